/*
 * Wraps a Hashtable in the IDictionary interfaces and adds two ways to persist it. Formatter
 * serialization goes through GetObjectData and the protected constructor, which flatten entries
 * into a "count" item followed by numbered "keyN"/"valueN" items. XML serialization goes through
 * WriteXml and ReadXml, which use a data element holding a count and one element per entry.
 * Because XML keys and values are written with ToString, ReadXml gets them back as strings.
 */
using System.Xml;
using System.Collections;
using System;
using System.Reflection;
using System.Runtime.Serialization;
using System.Windows.Forms;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace LabelDesigner
{
	#region SerializableDictionary Class

	/// <summary>
	/// Represents a Dictionary that can be XML Serialized.
	/// </summary>
	[Serializable]
	[XmlInclude(typeof(DictionaryEntry))]
	public class SerializableDictionary : IDictionary, ICollection, IEnumerable, IXmlSerializable, ISerializable
	{
		#region Member Variables

		/// <summary>
		/// Every dictionary member forwards to this table, so Add throws on a duplicate key while
		/// the indexer setter replaces the existing value.
		/// </summary>
		private Hashtable m_table;

		#endregion

		#region Constructor

		public SerializableDictionary()
		{
			m_table = new Hashtable();
		}

		/// <summary>
		/// Reads the entries in the same numbered order GetObjectData wrote them; if two restored
		/// keys are equal, Add throws.
		/// </summary>
		protected SerializableDictionary(SerializationInfo info, StreamingContext context)
		{
			m_table = new Hashtable();
			int itemCount = (int)info.GetValue("count", typeof(int));
			for (int i = 0; i < itemCount; i++) 
			{
				// Formatting the index with "0" and the invariant culture yields names like key0
				// and key12 in any locale, matching the names written in GetObjectData.
				object key = info.GetValue("key" + i.ToString("0", System.Globalization.CultureInfo.InvariantCulture), typeof(object));
				this.Add(key, info.GetValue("value" + i.ToString("0", System.Globalization.CultureInfo.InvariantCulture), typeof(object)));
			}

		}

		#endregion

		#region Public Methods
		
		/// <summary>
		/// Takes an entry boxed as a DictionaryEntry. The cast and the add run inside a delegate
		/// called through DynamicInvoke, so a wrong type or a duplicate key arrives wrapped in
		/// TargetInvocationException, is caught here, and the entry is left out without any error
		/// reaching the caller.
		/// </summary>
		public void Add(object key)
		{
			try
			{
				MethodInvoker add = delegate
				{
					DictionaryEntry entry = (DictionaryEntry)key;
					this.Add(entry.Key, entry.Value);
				};

				add.DynamicInvoke(new Object[] {});
			}
			catch(TargetInvocationException){}

		}
		public XmlSchema GetSchema()
		{
			return null;
		}

		public void WriteXml(XmlWriter writer)
		{
			// For a single entry "a" mapped to 1 the output is <data><count>1</count><element
			// key="a" value="1" /></data>, written inside the element the serializer opened.
			writer.WriteStartElement("data");

			writer.WriteStartElement("count");
			writer.WriteString( this.Count.ToString( System.Globalization.CultureInfo.InvariantCulture ) );
			writer.WriteEndElement();

			foreach (DictionaryEntry key in this)
			{
				writer.WriteStartElement("element");
				// A null value makes ToString throw NullReferenceException.
				writer.WriteAttributeString("key", key.Key.ToString());
				writer.WriteAttributeString("value", key.Value.ToString());
				writer.WriteEndElement();
			}
			writer.WriteEndElement();
		}

		/// <summary>
		/// Converts an XML Document to Key/Value Pairs.
		/// </summary>
		public void ReadXml(XmlReader reader)
		{
			// The first call consumes the wrapper element the serializer opened; the data and
			// count elements then have to follow in exactly the order WriteXml writes them.
			reader.ReadStartElement();

			reader.ReadStartElement("data");
			reader.ReadStartElement("count");
			// Text that is not a number throws FormatException.
			int itemCount = int.Parse(reader.ReadString(), System.Globalization.CultureInfo.InvariantCulture);
			reader.ReadEndElement();
				
			for (int i = 0; i < itemCount; i++) 
			{					
				// MoveToContent puts the reader on the element, so its attributes must be read
				// before ReadStartElement moves past it.
				reader.MoveToContent();
				this.Add(reader.GetAttribute("key"), reader.GetAttribute("value"));
				reader.ReadStartElement("element");

			}
			
			// Closes the data element, then the outer wrapper.
			reader.ReadEndElement();
			reader.ReadEndElement();
		}

		[System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags = System.Security.Permissions.SecurityPermissionFlag.SerializationFormatter)]
		public virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// "count" comes first so the constructor knows how many numbered pairs to read;
			// indices run from 0 to Count-1 in enumeration order.
			info.AddValue("count", this.Count);
			int itemCount = 0;
			foreach (DictionaryEntry de in this) 
			{
				info.AddValue("key" + itemCount.ToString("0", System.Globalization.CultureInfo.InvariantCulture), de.Key);
				info.AddValue("value" + itemCount.ToString("0", System.Globalization.CultureInfo.InvariantCulture), de.Value);
				itemCount++;
			}
			
		}
		#endregion

		#region IDictionary Members

		public void Add(object key, object value)
		{
			m_table.Add(key, value);
		}

		public void Clear()
		{
			m_table.Clear();
		}

		public bool Contains(object key)
		{
			return m_table.Contains(key);
		}

		/// <summary>
		/// Like Contains, this checks keys only.
		/// </summary>
		public bool ContainsKey(object key)
		{
			return m_table.Contains(key);
		}

		public IDictionaryEnumerator GetEnumerator()
		{
			return m_table.GetEnumerator();
		}

		public bool IsFixedSize
		{
			get { return m_table.IsFixedSize; }
		}

		public bool IsReadOnly
		{
			get { return m_table.IsReadOnly; }
		}

		public ICollection Keys
		{
			get { return m_table.Keys; }
		}

		public void Remove(object key)
		{
			m_table.Remove(key);
		}

		public ICollection Values
		{
			get { return m_table.Values; }
		}

		public object this[object key]
		{
			get
			{
				// A missing key returns null rather than throwing.
				return m_table[key];
			}
			set
			{
				m_table[key] = value;
			}
		}

		#endregion

		#region ICollection Members

		public void CopyTo(Array array, int index)
		{
			m_table.CopyTo(array, index);
		}
		/// <summary>
		/// The index argument is ignored: every entry is added to the target, and a key the target
		/// already holds makes Add throw.
		/// </summary>
		public void CopyTo(SerializableDictionary array, int index)
		{
			foreach (DictionaryEntry de in m_table)
				array.Add(de.Key, de.Value);
		}

		public int Count
		{
			get { return m_table.Count; }
		}

		public bool IsSynchronized
		{
			get { return m_table.IsSynchronized; }
		}

		public object SyncRoot
		{
			get { return m_table.SyncRoot; }
		}

		#endregion

		#region IEnumerable Members

		IEnumerator IEnumerable.GetEnumerator()
		{
			// Enumeration yields DictionaryEntry items, which WriteXml and GetObjectData cast to.
			return m_table.GetEnumerator();
		}

		#endregion
	}
	#endregion
}
