using System;
using System.Xml;


namespace LabelDesigner
{
	/// <summary>
		/// The Object that holds the Serialized Xml document that represents the Label Fields
	/// </summary>
	[Serializable]
	public class FieldXmlObjects
	{
		private int m_FieldsCount;
		/// <summary>
		/// Starts empty rather than null, so Fields returns a string even after the parameterless
		/// constructor.
		/// </summary>
		private String  m_FieldsDoc = "";
		
		/// <summary>
		/// Default Constructor for the Object that holds the Serialized Xml document that represents the Label Fields
		/// </summary>
		public FieldXmlObjects()
		{
		}
		/// <summary>
		/// Constructor for the Object that holds the Serialized Xml document that represents the Label Fields
		/// </summary>
		public FieldXmlObjects(XmlDocument fields, int size)
		{
			// The count is stored as given and never checked against the elements in the document.
			FieldsCount = size;
			// Only the XML text is stored, so the [Serializable] object holds a string rather than
			// an XmlDocument. A null document throws here.
			FieldsDoc = fields.InnerXml;
		}
		/// <summary>
		/// Property that represents the Fields Count
		/// </summary>
		public int Count
		{
			get
			{
				return FieldsCount;
			}
		}
		/// <summary>
		/// Property that represents the Fields Xml document
		/// </summary>
		public string Fields
		{
			get
			{
				return FieldsDoc;
			}
		}
		/// <summary>
		/// Field Property that represents the Field Doc Count
		/// </summary>
		public int FieldsCount
		{
			get
			{
				return m_FieldsCount;
			}
			set
			{
				m_FieldsCount = value;
			}
		}
		/// <summary>
		/// Field Property that represents the Fields Xml Document
		/// </summary>
		public string FieldsDoc
		{
			get
			{
				return m_FieldsDoc;
			}
			set
			{
				m_FieldsDoc = value;
			}
		}
	}
}
