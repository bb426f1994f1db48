/*
 * Holds one editable attribute of a label field: its stored value, its kind, its choices and the
 * nested attributes tied to each choice. It converts that value between stored form, on-screen
 * text and XML. RetrieveScreenValue, ConvertScreenValue and ValueList translate through
 * ApplicationData's language resource and lookup tables, so m_ApplicationData must be set before
 * they, WriteXml or ToString run, either by the constructor or by SetApplicationData. Lookup
 * tables for each screen name live in tables and are read through GetAttributeTable or
 * GetAttributeOrderedTable. WriteXml writes one element named after fileName, scales Number values
 * by DP, and appends child elements for the nested attributes of the selected choice, either as
 * stored or merged against a target set.
 */
using System;
using System.Collections;
using System.Xml;
using System.Data;
using System.Globalization;
namespace LabelDesigner
{
	[Serializable]
	public class FieldAttributes
	{
		/// <summary>
		/// Used as the XML element name in WriteXml, so it must be a valid XML name or element
		/// creation fails.
		/// </summary>
		private string fileName = "";
		/// <summary>
		/// Key for lookups in tables and in the language resource, and the name reported in error
		/// messages.
		/// </summary>
		private string screenName = "";
		private bool condition;
		private bool conditionEnumNumber;
		private long min;
		private long max;
		/// <summary>
		/// Controls scaling in WriteXml: 1 multiplies the figure by 10, and 2 multiplies it by 100.
		/// </summary>
		private int dp;
		private FieldAttributeType type;
		/// <summary>
		/// Key into choices naming the chosen input kind of a SelectType attribute;
		/// RetrieveScreenValue reads the display text from the first nested attribute stored for
		/// this key.
		/// </summary>
		private string selectedType = "";
		private string tableName = "";
		/// <summary>
		/// Maps a stored choice key to its untranslated label, keeps insertion order, and can also
		/// be read by position.
		/// </summary>
		private OrderedKeyCollection choices;
		/// <summary>
		/// Maps a choice key to an OrderedKeyCollection of nested FieldAttributes that apply while
		/// that key is the value.
		/// </summary>
		private OrderedKeyCollection choiceAttributes;
		/// <summary>
		/// Holds only the value that the Value setter last replaced, one step back.
		/// </summary>
		private string oldValue = "";
		private string aValue = "";
		private bool customAttribute;
		/// <summary>
		/// Keyed by screen name. Each entry is either an OrderedKeyCollection of key to text or a
		/// Hashtable whose values are text or Condition objects.
		/// </summary>
		private SerializableDictionary tables = new SerializableDictionary();
		/// <summary>
		/// Not serialized, and field initializers do not run during binary deserialization, so this
		/// stays null until SetApplicationData recreates it.
		/// </summary>
		[NonSerialized]
		private TraceLog traceLog = new TraceLog("FieldAttribute");
		/// <summary>
		/// Sort column found by the last TableRef run of ValueList; it is kept in the instance
		/// between calls.
		/// </summary>
		private string temporderby = "";
		private string _defaultValue = "";
		/// <summary>
		/// Not serialized, so it must be supplied again through SetApplicationData after
		/// deserialization.
		/// </summary>
		[NonSerialized]
		private ApplicationData m_ApplicationData;  
		
		public OrderedKeyCollection ChoiceAttributes
		{
			get{ return choiceAttributes;}
		}
		
		public SerializableDictionary Tables
		{
			get {return tables;}
		}
		public FieldAttributes(ApplicationData data)
		{
			m_ApplicationData = data;
		}
		
		/// <summary>
		/// Call after deserialization to restore the two non-serialized references; the trace log
		/// is replaced only when it is missing.
		/// </summary>
		public void SetApplicationData(ApplicationData data)
		{
			m_ApplicationData = data;
			if(traceLog == null)
			{
				traceLog = new TraceLog("FieldAttribute");
			}
		}
		
		/// <summary>
		/// Copies the given entries into a new collection before storing it under choice, so later
		/// adds or removes on the caller's collection do not change what is kept here.
		/// </summary>
		public void AddChoiceAttributes(object choice, OrderedKeyCollection attributeChoices)
		{
			if(choiceAttributes == null)
			{
				choiceAttributes = new OrderedKeyCollection();
			}
			OrderedKeyCollection keys = new OrderedKeyCollection();
			foreach(string key in attributeChoices.Keys)
			{
				keys.Add(key, attributeChoices[key]);
			}
			choiceAttributes.Add(choice, keys);
		}
		
		/// <summary>
		/// Creates the collection on first use; until then the readers below return null, or 0 for
		/// NumberOfChoices.
		/// </summary>
		public void AddChoice(string key, string value)
		{
			if(choices == null)
			{
				choices = new OrderedKeyCollection();
			}
			choices.Add(key, value);
		}
		
		/// <summary>
		/// Looks up by key; the int overload below reads by position instead, so pass an int only
		/// when a position is meant.
		/// </summary>
		public string Choice(object key)
		{
			if(choices == null)
			{
				return null;
			}
			else
			{
				return (string)choices[key];
			}
		}
		
		/// <summary>
		/// Returns null, not an empty collection, when no choice was ever added.
		/// </summary>
		public ICollection ChoiceKeys()
		{
			if(choices == null)
			{
				return null;
			}
			else
			{
				return choices.Keys;
			}
		}
		
		public ICollection ChoiceValues()
		{
			if(choices == null)
			{
				return null;
			}
			else
			{
				return choices.Values;
			}
		}
		
		public string Choice(int index)
		{
			if(choices == null)
			{
				return null;
			}
			else
			{
				return (string)choices[index];
			}
		}
		
		/// <summary>
		/// Reports 0 rather than null when there are no choices, so it is the check to make before
		/// iterating ChoiceValues.
		/// </summary>
		public int NumberOfChoices()
		{
			if(choices == null)
			{
				return 0;
			}
			else
			{
				return choices.Count;
			}
		}
		
		/// <summary>
		/// Gives the nested attributes stored for one choice key, or null when none have been added
		/// for any choice.
		/// </summary>
		public OrderedKeyCollection AttributesForChoice(object key)
		{
			if(choiceAttributes == null)
			{
				return null;
			}
			else
			{
				return (OrderedKeyCollection)choiceAttributes[key];
			}
		}
		
		/// <summary>
		/// Builds the list of screen texts a user can pick for this attribute, chosen by
		/// AttributeType. The entries are display text, and ConvertScreenValue turns a picked entry
		/// back into the stored value.
		/// </summary>
		public ArrayList ValueList()
		{
			ArrayList valueList = new ArrayList();
			// Index 0 is the translated word for false and index 1 the one for true.
			if(this.type == FieldAttributeType.Bool)
			{
					valueList.Add(m_ApplicationData.LanguageResource.GetString("false"));
					valueList.Add(m_ApplicationData.LanguageResource.GetString("true"));
			}
			else if(this.type == FieldAttributeType.Enumeration)
			{
				// Reads the ordered table by position, so entries come out in stored order.
				OrderedKeyCollection atrrs = GetAttributeOrderedTable(ScreenName);
				int i = 0;
				int numChoices = 0;
				if(atrrs != null)
				{
					numChoices = atrrs.Count;
					for(i = 0; i < numChoices; i++)
					{
						valueList.Add(((string)atrrs[i]));
					}
				}
			}
			else if(this.type == FieldAttributeType.ConditionEnumeration)
			{
				// Order follows the Hashtable and is not fixed; each entry is the translated
				// screen name of a Condition.
				Hashtable conditions = GetAttributeTable(ScreenName);
				if(conditions != null)
				{
					foreach(string conditionName in conditions.Keys)
					{
						Condition condition = (Condition)conditions[conditionName];
						valueList.Add(m_ApplicationData.LanguageResource.GetString(condition.ScreenName));
					}
				}
			}
			else if(this.type == FieldAttributeType.TableRef)
			{
				bool foundOrder = false;
				// Scans the scale capability XML for the first element whose screen_name and
				// table_name match this attribute, takes its orderby attribute or empty when there
				// is none, and stops there. When no element matches, the value from the previous
				// call is kept and goes through the check below.
				using(XmlReader reader = m_ApplicationData.getScaleCapabilityReader())
				{
					while(reader.Read())
					{
						if(reader.GetAttribute("screen_name") != null && (reader.GetAttribute("screen_name").ToString() == ScreenName) && (reader.GetAttribute("table_name").ToString() == tableName))
						{
							if(reader.GetAttribute("orderby") != null)
							{
								temporderby = reader.GetAttribute("orderby");
								foundOrder = true;
								break;
							}
							else 
							{
								foundOrder = true;
								temporderby = "";
								break;
							}
						}
						else if(foundOrder == true)
							break;
					}
				}
				// Only id, name and ordering are accepted as sort columns; anything else,
				// including empty, becomes ordering. Example: an orderby of code is replaced by
				// ordering.
				if(temporderby == "" || (temporderby != "id" && temporderby != "name" && temporderby != "ordering"))
				{
					temporderby = "ordering";
				}
				if(string.IsNullOrEmpty(temporderby))
				{
					
					Hashtable values = (Hashtable)m_ApplicationData.Tables[tableName];
					if(values != null)
					{
						foreach(string tableRef in values.Keys)
						{
							valueList.Add((m_ApplicationData.LanguageResource.GetString((string)values[tableRef])));
						}
					}
				}
				else
				{
					DataTable sortedValues = new DataTable();
					sortedValues.Locale =System.Globalization.CultureInfo.InvariantCulture;
					// The rows for tableName come from HTTableData; when that table is missing,
					// nothing is added.
					sortedValues = (DataTable)m_ApplicationData.HTTableData[tableName];
					if(sortedValues!=null)
					{
					string filterOrder = "";
					string filterRepeat = "";
					// For a string sort column, the first select keeps rows with a non-empty value
					// sorted by it, and the second picks rows where it is empty. Other column
					// types use numeric filters instead.
					if (sortedValues.Columns[temporderby].DataType == Type.GetType("System.String"))
					{
						filterOrder = temporderby + " <> ''";
						filterRepeat = temporderby + " = ''";
					}
					else
					{
						filterOrder = temporderby + " <> - 1";
						filterRepeat = temporderby + " = 0";
					}
					DataRow[] validPartsOrder = sortedValues.Select(filterOrder, temporderby);
					DataRow[] validPartsRepeat = sortedValues.Select(filterRepeat, temporderby);
					
					// Rows from the first select are added first, each by its name column,
					// followed by the rows from the second select.
					foreach (DataRow currentRow in validPartsOrder)
					{
						valueList.Add(currentRow["name"].ToString());
					}
					
					foreach (DataRow currentRow in validPartsRepeat)
					{
						valueList.Add(currentRow["name"].ToString());
					}
					}
				}
			}
			else if(this.type == FieldAttributeType.SelectType)
			{
				// SelectType lists the raw choice labels without translation.
				if(NumberOfChoices() != 0)
				{
					foreach(string choice in ChoiceValues())
					{
						valueList.Add(choice);
					}
					
				}
			}
			else
			{
				// Any other type lists the choice labels passed through the language resource;
				// with no choices the list stays empty.
				if(NumberOfChoices() != 0)
				{
					foreach(string choice in ChoiceValues())
					{
						valueList.Add(m_ApplicationData.LanguageResource.GetString(choice));
					}
				}
			} 
			return valueList;
		}
		
		/// <summary>
		/// Returns the entry for name as an OrderedKeyCollection and writes an error to the trace
		/// log whenever it is missing, returning null.
		/// </summary>
		public OrderedKeyCollection GetAttributeOrderedTable(string name)
		{
			OrderedKeyCollection attrs = (OrderedKeyCollection)tables[name];
		if(attrs == null)
			{
				traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("Table") + " " + screenName + " " + m_ApplicationData.LanguageResource.GetString("not found"));
			}
			return attrs;
		}
		
		/// <summary>
		/// Accepts either entry shape. An OrderedKeyCollection is copied key by key into a new
		/// Hashtable, which loses its order, while a Hashtable is returned as stored. Returns null
		/// when no entry exists.
		/// </summary>
		public Hashtable GetAttributeTable(string name)
		{
			Hashtable attrs = null;
			if(tables[name] != null)
			{
				if(tables[name] is OrderedKeyCollection)
				{
					OrderedKeyCollection keys = (OrderedKeyCollection)tables[name];
					attrs = new Hashtable();
					foreach(string key in keys.Keys)
					{
						attrs.Add(key, keys[key]);
					}
				}
				else
				{
					attrs = (Hashtable)tables[name];
				}
				
			}
			// The error is logged only when some tables are loaded, so an attribute with no tables
			// at all returns null silently.
			if(tables.Count > 0 && attrs == null)
			{
				traceLog.WriteError(m_ApplicationData.LanguageResource.GetString("Table") + " " + screenName + " " + m_ApplicationData.LanguageResource.GetString("not found"));
			}
			return attrs;
		}
		
		/// <summary>
		/// Debug text listing file name, screen name with its translation, value and type, plus the
		/// selected input kind, and for Enumeration every key and value pair.
		/// </summary>
		public override string ToString()
		{
			string txt = "";
			txt += "FieldAttribute\n";
			txt = txt + "filename: " + fileName + "\n";
			txt = txt + "screenName: " + screenName + " is " + m_ApplicationData.LanguageResource.GetString(screenName) + "\n";
			txt = txt + "Value: " + aValue + "\n";
			txt = txt + "type: " + type.ToString() + "\n";
			// Looks up the selected kind's label by key in choices.
			if(choices != null && !string.IsNullOrEmpty(selectedType))
			{
				txt = txt + "selected input type: " + (choices[selectedType].ToString()) + "\n";
			}
			Hashtable attrs = null;
			string key;
			string value;
			if(type == FieldAttributeType.Enumeration)
			{
				attrs = GetAttributeTable(screenName);
				foreach(object objKey in attrs.Keys)
				{
					key = (string)objKey;
					value = (string)attrs[objKey];
					txt = txt + " enum name: " + key + " value: " + value + "\n";
				}
			}
			
			return txt;
		}
		
		/// <summary>
		/// Writes without a target set, so nested attributes are written as stored.
		/// </summary>
		public XmlElement WriteXml(XmlDocument label)
		{
			return this.WriteXml(label, null);
		}
	
		/// <summary>
		/// With targetChoiceAttributes, the children follow the target's list for the same choice.
		/// A stored child is kept when it has the same fileName and its Value is one of the target
		/// child's allowed values; otherwise the target child is written in its place.
		/// </summary>
		public XmlElement WriteXml(XmlDocument label, OrderedKeyCollection targetChoiceAttributes)
		{
			FieldAttributes subAttr = null;
			XmlElement attrElement = null;
			XmlElement subAttrElement = null;
			XmlElement subSubAttrElement = null;
		try{
			// An invalid fileName makes CreateElement throw XmlException, which is rethrown as
			// XmlProcessingException naming this attribute.
			attrElement = label.CreateElement("", fileName, "");
		}
		catch(System.Xml.XmlException)
		 {
		 	throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not create XML element for attribute") + " " + screenName + " " + m_ApplicationData.LanguageResource.GetString("fileName is") + " " + fileName);
		 }
	        // Numbers that have a mapping entry, and whose screen name does not contain
	        // ORIENTATION, are written as whole numbers after scaling.
	        if(this.type == FieldAttributeType.Number && m_ApplicationData.MappingValues[this.screenName] != null && this.screenName.IndexOf("ORIENTATION", StringComparison.Ordinal) <= -1)
		    {
		        float newValue =0f;
		        // In imperial mode only the four coordinate attributes go through InchesToUnits;
		        // other mapped numbers are written from the stored figure.
		        if(m_ApplicationData.MeasurementType == "imperial")
		        {
		            if(this.screenName == "X1 Coordinate" || this.screenName == "X2 Coordinate" || this.screenName == "Y1 Coordinate" || this.screenName == "Y2 Coordinate")
		            {
		                newValue = m_ApplicationData.InchesToUnits(float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture));
		            }
		            else
		            {
		                newValue = float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture);
		            }
		        }
		        else
		        {
		            newValue = float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture);
		        }
		        // DP 1 multiplies the figure by 10 and DP 2 by 100, while any other DP leaves it
		        // unscaled. Example: 1.25 with DP 2 becomes 125.
		        if(this.DP != 0)
		        {
		            if(this.DP == 1)
		            {
		                newValue = newValue * 10;
		            }
		            else if(this.DP == 2)
		            {
		                newValue = newValue * 100;
		            }
		        }
		        // Going through decimal drops float noise (0.53 * 100 is 52.999996, read as 53);
		        // the cast then truncates, so 12.345 with DP 2 gives 1234.
		        int whole = (int)(decimal)newValue;
		        attrElement.SetAttribute("value", whole.ToString(System.Globalization.CultureInfo.InvariantCulture));	
		     
		    }	
		    else if(this.type == FieldAttributeType.Number)
		    {
		        // Numbers without a mapping entry are scaled too, and here any DP of 2 or more
		        // multiplies by 100. The result is written as a float, so a fraction can remain.
		        // Example: 0.5 with DP 0 writes 0.5, and 2.5 with DP 1 writes 25.
		        float newValue = 0;
		        if(this.DP == 0)
		        {
		            newValue = float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture);
		        }
		        else if(this.DP == 1)
		        {
		            newValue = float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture)*10;
		        }
		        else if(this.DP >= 2)
		        {
		            newValue = float.Parse(this.aValue, System.Globalization.CultureInfo.InvariantCulture)*100;
		        }
		        attrElement.SetAttribute("value", newValue.ToString(System.Globalization.CultureInfo.InvariantCulture));
		    } 
		    else
		    {
		        // Every other type writes the stored value unchanged.
		        attrElement.SetAttribute("value" , this.aValue);
		    }
		    // TableRef also records the table name and repeats the value as table_ref.
		    if(this.type == FieldAttributeType.TableRef)
		    {
		        attrElement.SetAttribute("table_name", this.tableName);
		        attrElement.SetAttribute("table_ref", this.aValue);
		    }
		    if(this.type == FieldAttributeType.SelectType)
		    {
		    	
		        attrElement.SetAttribute("type", this.selectedType);
		    }
		    // custom_field is written only when the flag is true.
		    if(customAttribute)
		    {
		        attrElement.SetAttribute("custom_field" , ApplicationData.ConvertToLowerString(customAttribute));
		    }
		    // The children are the entries stored in choiceAttributes under the current value.
		    if(this.choices != null && this.choices.Count > 0 && this.type != FieldAttributeType.SelectType)//SelectType choices and choice attributes are irrelevant
		    {
		        try
		        {
		            // When nothing is stored for the current value, the resulting null makes the
		            // loops below throw, and the general catch at the end reports that as
		            // XmlProcessingException.
		            OrderedKeyCollection attrChoice = (OrderedKeyCollection)this.choiceAttributes[this.aValue];
		            if(targetChoiceAttributes == null)
		            {
		                foreach(string choiceKey in attrChoice.Keys)
		                {
		                    subAttr = ((FieldAttributes)attrChoice[choiceKey]);
		                    subAttrElement = label.CreateElement("", subAttr.fileName, "");
		                    // Nested numbers are parsed as double and scaled by DP the same way as
		                    // the unmapped branch above.
		                    if(subAttr.AttributeType == FieldAttributeType.Number)
		                    {
		                        double newValue = 0;
		                        if(subAttr.DP == 0)
		                        {
		                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture);
		                        }
		                        else if(subAttr.DP == 1)
		                        {
		                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*10;
		                        }
		                        else if(subAttr.DP >= 2)
		                        {
		                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*100;
		                        }
		                        subAttrElement.SetAttribute("value", newValue.ToString(System.Globalization.CultureInfo.InvariantCulture));
		                    }
		                    else
		                    {
		                        subAttrElement.SetAttribute("value" , subAttr.aValue);
		                    }
		                    attrElement.AppendChild(subAttrElement);
		                }
		            }
		            else
		            {
		                bool found = false;
		                // The target's children for the same choice decide which elements are
		                // written and in what order; stored children with no counterpart in the
		                // target are not written.
		                OrderedKeyCollection mergeChoice = (OrderedKeyCollection)targetChoiceAttributes[this.aValue];
		                FieldAttributes subTargetAttr = null;
		                foreach(string choiceKey2 in mergeChoice.Keys)
		                {
		                    subTargetAttr = (FieldAttributes)mergeChoice[choiceKey2];
		                    found = false;
		                    FieldAttributes subKeyAttr = null;
		                    // Searches the stored children for one with the same fileName whose
		                    // value the target child allows.
		                    foreach(string choiceKey in attrChoice.Keys)
		                    {
		                        subAttr = (FieldAttributes)attrChoice[choiceKey];
		                        if(subAttr.fileName == subTargetAttr.fileName)
		                        {
		                        	// Each screen text in the target's ValueList is turned back
		                        	// into a stored value and compared with the stored child's
		                        	// Value. Example: for a Bool target, the screen text for true
		                        	// converts to 'true', so a stored child whose Value is 'true'
		                        	// matches.
		                        	if(subTargetAttr.ValueList().Count > 0)
		                        	{
		                        		foreach(string value in subTargetAttr.ValueList())
		                        		{
		                        			if (subTargetAttr.ConvertScreenValue(value) == subAttr.Value)
		                        			{
		                        				found = true;
		                        				break;
		                        			}
		                        			found = false;
		                        		}
		                        	}
		                        	else
		                        	{
		                            // A target child with no list of values accepts any stored
		                            // child that has the same fileName.
		                            found = true;
		                            break;
		                        }
		                        }
		                        else
		                        {
		                        found = false;
		                        }
		                        if(found)
		                        {             	
		                            break;
		                        }
		                    }
		                    // A match keeps the stored child and its value; otherwise the target
		                    // child is written with its own value.
		                    if(found == true)
		                    {            	
		                        subKeyAttr = subAttr;
		                    }
		                    else
		                    {            	
		                        subKeyAttr = subTargetAttr;
		                    }
		                    subAttrElement = label.CreateElement("", subKeyAttr.fileName, "");
		                    if(subKeyAttr.AttributeType == FieldAttributeType.Number)
		                    {
		                        double newValue = 0;
		                        if(subKeyAttr.DP == 0)
		                        {
		                            newValue = double.Parse(subKeyAttr.aValue, System.Globalization.CultureInfo.InvariantCulture);
		                        }
		                        else if(subKeyAttr.DP == 1)
		                        {
		                            newValue = double.Parse(subKeyAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*10;
		                        }
		                        else if(subKeyAttr.DP >= 2)
		                        {
		                            newValue = double.Parse(subKeyAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*100;
		                        }
		                        subAttrElement.SetAttribute("value", newValue.ToString(System.Globalization.CultureInfo.InvariantCulture));
		                    }
		                    else
		                    {
		                        subAttrElement.SetAttribute("value" , subKeyAttr.aValue);
		                    }
		                    // One level further down, the chosen child's nested attributes for its
		                    // own value become grandchild elements, picked by the same
		                    // match-or-fall-back rule.
		                    if(subKeyAttr.choices != null && subKeyAttr.choices.Count > 0 && subKeyAttr.type != FieldAttributeType.SelectType)
		                    {
		                        try
		                        {
		                            // The lookup uses subKeyAttr, the chosen child, so the nested
		                            // choices come from that entry.
		                            OrderedKeyCollection subAttrChoice = (OrderedKeyCollection)subKeyAttr.choiceAttributes[subKeyAttr.aValue];
		                            if(targetChoiceAttributes == null)
		                            {
		                                foreach(string choiceKey in subAttrChoice.Keys)
		                                {
		                                    subAttr = (FieldAttributes)subAttrChoice[choiceKey];
		                                    subSubAttrElement = label.CreateElement("", subAttr.fileName, "");
		                                    if(subAttr.AttributeType == FieldAttributeType.Number)
		                                    {
		                                        double newValue = 0;
		                                        if(subAttr.DP == 0)
		                                        {
		                                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture);
		                                        }
		                                        else if(subAttr.DP == 1)
		                                        {
		                                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*10;
		                                        }
		                                        else if(subAttr.DP >= 2)
		                                        {
		                                            newValue = double.Parse(subAttr.aValue, System.Globalization.CultureInfo.InvariantCulture)*100;
		                                        }
		                                        subSubAttrElement.SetAttribute("value", newValue.ToString(System.Globalization.CultureInfo.InvariantCulture));
		                                    }
		                                    else
		                                    {
		                                        subSubAttrElement.SetAttribute("value" , subAttr.aValue);
		                                    }
		                                    subAttrElement.AppendChild(subSubAttrElement);
		                                }
		                            }
		                            else
		                            {
		                                found = false;
		                                OrderedKeyCollection targetSubAttrChoice = (OrderedKeyCollection)subKeyAttr.choiceAttributes[subKeyAttr.Value];
		                                FieldAttributes subTargetAttr2 = null;
		                                foreach(string choiceKey3 in targetSubAttrChoice.Keys)
		                                {
		                                    subTargetAttr2 = (FieldAttributes)targetSubAttrChoice[choiceKey3];
		                                    found = false;
		                                    FieldAttributes subKeyAttr2 = null;
		                                    foreach(string choiceKey in subAttrChoice.Keys)
		                                    {
		                                        subAttr = (FieldAttributes)subAttrChoice[choiceKey];
		                                        if(subAttr.fileName == subTargetAttr2.fileName)
		                                        {
		                                        	if(subTargetAttr2.ValueList() != null && subTargetAttr2.ValueList().Count > 0)
		                                        	{
		                                        		foreach(string value in subTargetAttr2.ValueList())
		                                        		{
		                                        			if (subTargetAttr2.ConvertScreenValue(value) == subAttr.Value)
		                                        			{
																found = true;
																break;
		                                        			}
		                                        			found = false;
		                                        		}
                                        		}
		                                        	else
		                                        	{
		                                            found = true;
		                                            break;
		                                        }
		                                        }
		                                        else
		                                        {
		                                        found = false;
		                                        }
		                                        if(found)
		                                        {             	
		                                            break;
		                                        }
		                                    }
		                                    if(found == true)
		                                    {            	
		                                        subKeyAttr2 = subAttr;
		                                    }
		                                    else
		                                    {            	
		                                        subKeyAttr2 = subTargetAttr2;
		                                    }
		                                    subSubAttrElement = label.CreateElement("", subKeyAttr2.fileName, "");
		                                    if(subKeyAttr2.AttributeType == FieldAttributeType.Number)
		                                    {
		                                        double newValue = 0;
		                                        if(subKeyAttr2.DP == 0)
		                                        {
		                                            newValue = double.Parse(subKeyAttr2.aValue, System.Globalization.CultureInfo.InvariantCulture);
		                                        }
		                                        else if(subKeyAttr2.DP == 1)
		                                        {
		                                            newValue = double.Parse(subKeyAttr2.aValue, System.Globalization.CultureInfo.InvariantCulture)*10;
		                                        }
		                                        else if(subKeyAttr2.DP >= 2)
		                                        {
		                                            newValue = double.Parse(subKeyAttr2.aValue, System.Globalization.CultureInfo.InvariantCulture)*100;
		                                        }
		                                        subSubAttrElement.SetAttribute("value", newValue.ToString(System.Globalization.CultureInfo.InvariantCulture));
		                                    }
		                                    else
		                                    {
		                                        subSubAttrElement.SetAttribute("value", subKeyAttr2.aValue);
		                                    }
		                                    subAttrElement.AppendChild(subSubAttrElement);
		                                }
		                            }
		                        }
		                        catch(System.Xml.XmlException)
		                        {
		                        	// An XmlException here reports the nested attribute read last,
		                        	// by its screen name and file name.
		                        	throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not create XML element for attribute") + " " + subAttr.screenName + " " + m_ApplicationData.LanguageResource.GetString("fileName is") + " " + subAttr.fileName);
		                        }
		                        catch(Exception)
		                        {
		                        	// Any other failure, such as text that does not parse as a
		                        	// number or a missing choice entry, is reported against this
		                        	// attribute.
		                        	throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not create XML element for attribute") + " " + screenName + " " + m_ApplicationData.LanguageResource.GetString("fileName is") + " " + fileName);
		                        }
		                    }
		                    // Each child is appended only after its own nested elements are built,
		                    // so the output keeps the order of the list being walked.
		                    attrElement.AppendChild(subAttrElement);
		                }
		            } 
		        }   // end try for targeted merges
		        catch(System.Xml.XmlException)
		        {
		        	throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not create XML element for attribute") + " " + subAttr.screenName + " " + m_ApplicationData.LanguageResource.GetString("fileName is") + " " + subAttr.fileName);
		        }
		        catch(Exception)
		        {
		        	throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not create XML element for attribute") + " " + screenName + " " + m_ApplicationData.LanguageResource.GetString("fileName is") + " " + fileName);
		        }
		    }
		    return attrElement;
		}
		
		public string FileName
		{
			get { return fileName;}
			set { fileName = value;}
		}
		
		public string ScreenName
		{
			get { return screenName;}
			set { screenName = value;}
		}
		
		public bool Condition
		{
			get { return condition;}
			set { condition = value;}
		}
		
		public bool NumberCondition
		{
			get { return conditionEnumNumber;}
			set { conditionEnumNumber = value;}
		}
		
		/// <summary>
		/// The setter moves the previous value into OldValue before storing the new one, so every
		/// set, even with the same text, replaces OldValue.
		/// </summary>
		public string Value
		{
			get { return aValue;}
			set { 
				oldValue = aValue;
				aValue = value;
			}
		}
		
		public string OldValue
		{
			get { return oldValue;}
		}
		
		public long Minimum
		{
			get { return min;}
			set { min = value;}
		}
		
		public long Maximum
		{
			get { return max;}
			set { max = value;}
		}
		
		public int DP
		{
			get { return dp;}
			set { dp = value;}
		}
		
		public string DefaultValue
		{
			get { return _defaultValue;}
			set { _defaultValue = value;}
		}
		
		public FieldAttributeType AttributeType
		{
			get { return type;}
			set { type = value;}
		}
		
		/// <summary>
		/// Turns the stored value into the text shown on screen, chosen by AttributeType; returns
		/// an empty string when no choice or table key matches.
		/// </summary>
		public string RetrieveScreenValue()
		{
			string returnValue = "";
			string xmlStr = "";
			// The stored value is pushed into the first nested attribute of the selected input
			// kind, and that attribute's own screen text is returned, so this call also changes
			// that nested attribute's Value and OldValue.
			if(this.type == FieldAttributeType.SelectType)
			{
				foreach(string choiceKey in choices.Keys)
				{
					xmlStr = m_ApplicationData.LanguageResource.GetString((string)choices[choiceKey]);
					if(choiceKey.Equals(SelectedType))
					{
						OrderedKeyCollection attrChoice = (OrderedKeyCollection)choiceAttributes[choiceKey];
						((FieldAttributes)attrChoice[0]).Value =  aValue;
						returnValue = ((FieldAttributes)attrChoice[0]).RetrieveScreenValue();
						break;
					}
				}
			}  
			else if(this.type == FieldAttributeType.Select)
			{
				// Select returns the translated label of the choice whose key equals Value.
				foreach(string choiceKey in choices.Keys)
				{
					xmlStr = m_ApplicationData.LanguageResource.GetString((string)choices[choiceKey]);
					if(choiceKey.Equals(Value))
					{
						returnValue = xmlStr;
						break;
					}
				}		
			}
			else if(this.type == FieldAttributeType.Enumeration)
			{
				// Enumeration returns the table text stored for the key equal to Value, without
				// translation.
				Hashtable attrs = GetAttributeTable(screenName);
				if(attrs != null)
				{
					foreach(string attrKey in attrs.Keys)
					{
						xmlStr = (string)attrs[attrKey];
						if(attrKey.Equals(Value))
						{
							returnValue = xmlStr;
							break;
						}
					}
				}
			}  
			else if(this.type == FieldAttributeType.TableRef)
			{
				// TableRef shows the stored value as it is.
				returnValue = Value;
			}
			else if(this.type == FieldAttributeType.ConditionEnumeration)
			{
				// ConditionEnumeration returns the translated screen name of the Condition stored
				// under Value.
				Hashtable attrs = GetAttributeTable(screenName);
				if(attrs != null)
				{
					foreach(string attrKey in attrs.Keys)
					{
						Condition condition = (Condition)attrs[attrKey];
						xmlStr = m_ApplicationData.LanguageResource.GetString(condition.ScreenName);
						if(attrKey.Equals(Value))
						{
							returnValue = xmlStr;
							break;
						}
					}
				}
			}
			else if(this.type == FieldAttributeType.Bool)
			{
				// Bool passes Value, such as 'true', through the language resource.
				returnValue = m_ApplicationData.LanguageResource.GetString(Value);
			}
			else
			{
				returnValue = Value;
			}
			return returnValue;
		}
		
		/// <summary>
		/// The reverse of RetrieveScreenValue: finds the stored key whose screen text equals
		/// valueIn, or returns an empty string when nothing matches. Comparisons are exact and
		/// case-sensitive.
		/// </summary>
		public string ConvertScreenValue(string valueIn)
		{
			string returnValue = "";
			string xmlStr = "";
			if(this.type == FieldAttributeType.SelectType)
			{
				foreach(string choiceKey in choices.Keys)
				{
					xmlStr = m_ApplicationData.LanguageResource.GetString((string)choices[choiceKey]);
					if(xmlStr.Equals(valueIn))
					{
						returnValue = choiceKey;
						break;
					}
				}
			}  
			else if(this.type == FieldAttributeType.Select)
			{
				foreach(string choiceKey in choices.Keys)
				{
					xmlStr = m_ApplicationData.LanguageResource.GetString((string)choices[choiceKey]);
					if(xmlStr.Equals(valueIn))
					{
						returnValue = choiceKey;
						break;
					}
				}		
			}
			else if(this.type == FieldAttributeType.Enumeration)
			{
				Hashtable attrs = GetAttributeTable(screenName);
				if(attrs != null)
				{
					foreach(string attrKey in attrs.Keys)
					{
						xmlStr = (string)attrs[attrKey];
						if(xmlStr.Equals(valueIn))
						{
							returnValue = attrKey;
							break;
						}
					}
				}
			}  
			else if(this.type == FieldAttributeType.TableRef)
			{
				// TableRef matches valueIn against the untranslated names in
				// ApplicationData.Tables for this table.
				Hashtable values = (Hashtable)m_ApplicationData.Tables[this.tableName];
				if(values != null)
				{
					foreach(string tableKey in values.Keys)
					{
						xmlStr = (string)values[tableKey];
						if(xmlStr.Equals(valueIn))
						{
							returnValue = tableKey;
							break;
						}
					}
				}
			}
			else if(this.type == FieldAttributeType.ConditionEnumeration)
			{
				Hashtable attrs = GetAttributeTable(screenName);
				if(attrs != null)
				{
					foreach(string attrKey in attrs.Keys)
					{
						Condition condition = (Condition)attrs[attrKey];
						xmlStr = m_ApplicationData.LanguageResource.GetString(condition.ScreenName);
						if(xmlStr.Equals(valueIn))
						{
							returnValue = attrKey;
							break;
						}
					}
				}
			}
			else if(this.type == FieldAttributeType.Bool)
			{
				// Any text other than the translated word for true becomes 'false', including
				// empty or unknown text.
				if(valueIn == m_ApplicationData.LanguageResource.GetString("true"))
				{
					returnValue = "true";
				}
				else
				{
					returnValue = "false";
				}
			}
			else if(this.type == FieldAttributeType.Number)
			{
				double test;
				// Parses with the current culture and writes back in InvariantCulture's n format,
				// which adds group separators and two decimals. Example, under a culture that uses
				// a point for decimals: '1234.5' becomes '1,234.50'. Text that does not parse is
				// passed through unchanged.
				if(double.TryParse(valueIn,out test))
				{
					returnValue = test.ToString("n", System.Globalization.CultureInfo.InvariantCulture);
				}
				else
				{
					returnValue = valueIn;
				}
			}
			else
			{
				returnValue = valueIn;
			}
			return returnValue;
		}
		
		public string SelectedType
		{
			get {return selectedType;}
			set {selectedType = value;}
		}
		
		public string TableName
		{
			get { return tableName;}
			set {tableName = value;}
		}
		
		public bool CustomAttribute
		{
			get { return customAttribute;}
			set { customAttribute = value;}	
		}
	}
}
