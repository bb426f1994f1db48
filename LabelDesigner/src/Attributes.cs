/*
 * Holds the label attributes of one field, built from the scale capability XML, and looks them up
 * and changes them by screen name or by file name. GetAttributesFromXml walks the XML recursively:
 * each choice under a select attribute gets its own nested Attributes, and that instance's
 * collection becomes the choice's sub-attributes. When a name is not a top-level key, the lookups
 * search the sub-attributes of each attribute's currently selected choice and check candidates
 * against the scale XML. The private XML helpers return their results through the shared
 * tempScreenName and tempTableName fields, which callers read straight after each call. The
 * setters convert incoming values by type and decimal places, and raise AttributeChanged unless
 * Initializing is set.
 */
using System;
using System.Collections;
using System.Xml.XPath;

namespace LabelDesigner
{
	/// <summary>
	/// Binary-serializable; the XmlInclude lets the XML serializer handle FieldAttributes values.
	/// The three NonSerialized fields are not carried by binary serialization.
	/// </summary>
	[Serializable()]
  [System.Xml.Serialization.XmlInclude(typeof(FieldAttributes))]
	public class Attributes
	{
    /// <summary>
    /// Ordered map from ScreenName to FieldAttributes, filled by AddAttribute and the object
    /// indexer. Sub-attributes of choices live in the choices' own collections, not here.
    /// </summary>
    private OrderedKeyCollection attributes = new OrderedKeyCollection();
    /// <summary>
    /// Ordered map from FileName to FieldAttributes. AddChoiceAttribute adds only here, so this
    /// index can hold attributes that are not in the screen-name collection.
    /// </summary>
    private OrderedKeyCollection attributeFileNames = new OrderedKeyCollection();
    /// <summary>
    /// While true, the setters skip trace logging, and SetAttributeUsingScreenName neither marks
    /// the attribute custom nor raises AttributeChanged.
    /// </summary>
    private bool m_initializing = false;
    [NonSerialized()] private EventHandler<AttributeChangedEventArgs> attributeChangeHandler;
    [NonSerialized()] private ApplicationData m_ApplicationData;
    [NonSerialized()] private TraceLog traceLog = new TraceLog("IAttributes");
    /// <summary>
    /// Scratch results of GetScreenNameByFileName, SearchScreenNameByFileName and
    /// SearchTableNameByFileName. Each helper resets some of them, so a caller must read them
    /// before the next helper call.
    /// </summary>
    string tempScreenName = "";
    string tempTableName = "";

		/// <summary>
		/// The ApplicationData supplies the scale capability reader, the common file-name map, the
		/// custom field name, the measurement settings and the language resources used below.
		/// </summary>
		public Attributes(ApplicationData data)
		{
      m_ApplicationData = data;
		}

    /// <summary>
    /// Empties the screen-name collection when the object is finalized; the file-name index is left
    /// as it is.
    /// </summary>
    ~Attributes()
    {
      if (attributes != null) {
        attributes.Clear();
      }
     
    }

    /// <summary>
    /// Replaces only the screen-name collection, with a clone of the source's made by
    /// ApplicationData.CloneObject; attributeFileNames still refers to the attributes it held
    /// before.
    /// </summary>
    public void CopyAttributes(Attributes source)
    {
      this.attributes = (OrderedKeyCollection)ApplicationData.CloneObject(source.Items);
    }

    public OrderedKeyCollection Items
    {
      get { return attributes; }
    }
    
    public OrderedKeyCollection AttributeFileNames
    {
      get { return attributeFileNames; }
    }

    /// <summary>
    /// Subscribers are kept in the non-serialized delegate field, so they are not part of a
    /// serialized copy.
    /// </summary>
    public event EventHandler<AttributeChangedEventArgs> AttributeChanged
    {
      add
      {
        attributeChangeHandler += value;
      }

      remove
      {
        attributeChangeHandler -= value;
      }
    }

    /// <summary>
    /// The null check covers the case of no subscribers.
    /// </summary>
    protected virtual void OnAttributeChanged(AttributeChangedEventArgs e)
    {
      if (attributeChangeHandler != null) {
        attributeChangeHandler(this, e);
      }
    }

    /// <summary>
    /// Get Attribute ScreenName using attributes that has FileName, not Value.
    /// This method uses Related FileName with FixedField.
    /// </summary>
    /// <param name="fileName">FileName that looking for in Scale.xml</param>
    /// <returns></returns>
    public string GetAttributeScreenName(string fileName)
    {
      string screenName = "";
      if (attributeFileNames != null) {
        // Tries the file-name index first and falls back to the choice-aware search. Returns an
        // empty string when neither finds the attribute, or when the index is null.
        FieldAttributes attr = (FieldAttributes) attributeFileNames[fileName];
        if (attr != null){
          screenName = attr.ScreenName;
        }else{
          attr = GetAttributeByFileName(fileName);
          if (attr != null) {
            screenName = attr.ScreenName;
          }
        }
      }//if(attributeFileNames != null
      return screenName;
    }

		/// <summary>
		/// A direct key hit in the top-level collection is returned at once. Otherwise each
		/// top-level attribute with choices is examined, but only through the choice equal to its
		/// current Value. screenName is looked up among that choice's sub-attributes first, then
		/// one level deeper through each sub-attribute's own selected choice. A candidate is
		/// accepted when the scale XML declares no table name for that choice and screen name, or
		/// when its TableName equals the declared one. Returns null when nothing matches.
		/// </summary>
		public FieldAttributes GetAttributeByName(string screenName)
		{
      object o = attributes[screenName];
      FieldAttributes attribute = null;
      FieldAttributes tempAttribute = null;
      FieldAttributes tempAttribute2 = null;
      FieldAttributes tempAttribute3 = null;
      bool exitForeach = false;

      // A non-null entry under screenName is the direct hit, and it skips the search below.
      if (o != null) {
        tempAttribute3 = (FieldAttributes)o;
      }

      if (tempAttribute3 == null) {
        foreach (object attrObj in attributes.Values){
          attribute = (FieldAttributes)attrObj;
          if (attribute.NumberOfChoices() > 0){
            foreach (string choice in attribute.ChoiceKeys()) {
              if (attribute.Value == choice) {
                OrderedKeyCollection tempChoices = attribute.AttributesForChoice(choice);
                tempAttribute = (FieldAttributes) tempChoices[screenName];
                if (tempAttribute != null) {
                  if (tempAttribute.ScreenName == screenName) {
                    // SearchTableNameByFileName writes tempTableName only when it finds a match,
                    // so it is cleared first to avoid reading the result of an earlier call.
                    tempTableName = "";
                    SearchTableNameByFileName(attribute.Value, screenName);
                    // An empty table name means the XML ties no table to this screen name, so the
                    // first candidate found is taken.
                    if (String.IsNullOrEmpty(tempTableName)) {
                      exitForeach = true;
                      break;
                    } else {
                      if ((tempAttribute.ScreenName == screenName) && (tempAttribute.TableName == tempTableName)) {
                        exitForeach = true;
                        break;
                      }
                    }
                  }
                } else {
                  // Second level: the screen name is absent from this choice, so each
                  // sub-attribute's currently selected choice is searched in turn.
                  foreach (string subChoice in tempChoices.Keys) {
                    FieldAttributes attr = (FieldAttributes)tempChoices[subChoice];
                    OrderedKeyCollection temp1 = attr.AttributesForChoice(attr.Value);

                    if (temp1 != null) {
                      tempAttribute2 = (FieldAttributes)temp1[screenName];
                      if (tempAttribute2 != null && tempAttribute2.ScreenName == screenName) {
                        tempTableName = "";
                        SearchTableNameByFileName(attr.Value, screenName);
                        if (String.IsNullOrEmpty(tempTableName)) {
                          exitForeach = true;
                          break;
                        } else {
                          if ((tempAttribute2.ScreenName == screenName) && (tempAttribute2.TableName == tempTableName)) {
                            exitForeach = true;
                            break;
                          }
                        }
                      }
                    }
                  }
                  // Ends the choice loop once the second level has found a match; the outer check
                  // at the end of the attribute loop then ends the whole search.
                  if (exitForeach)
                    break;
                }
              }//if (attribute.Value == choice)
            }//foreach (string choice in attribute.ChoiceKeys()
          }//if > 0
          if (exitForeach)
            break;
        }//foreach
      }//if (tempAttribute3 == null)


      // Selection order is the direct hit, then tempAttribute, then tempAttribute2. tempAttribute
      // holds whatever the last examined first-level choice produced, so it takes priority over a
      // second-level hit whenever it is non-null.
      if (tempAttribute != null) {
        tempAttribute3 = tempAttribute;
      } else if (tempAttribute2 != null) {
        tempAttribute3 = tempAttribute2;
      }

      return tempAttribute3;
    }

    /// <summary>
    /// Walks the top-level attributes in order. For an attribute with choices, it tests the
    /// sub-attributes of its selected choice and then one level deeper; otherwise it tests the
    /// attribute itself. A file name found in HTScreenNameArray (the common field attributes) is
    /// verified with GetScreenNameByFileName. Any other file name is verified with
    /// SearchScreenNameByFileName under the ATTRIBUTE_CHOICE named by FieldCustomName. A candidate
    /// passes when the XML gives no screen name, or when its screen name (and its table name, if
    /// one is given) matches.
    /// </summary>
    public FieldAttributes GetAttributeByFileName(string fileName)
		{
      FieldAttributes attribute = null;
      FieldAttributes attrTemp = null;
      FieldAttributes attrTemp2 = null;

      bool exitForeach = false;

      foreach (object o in attributes.Values) {
        attribute = (FieldAttributes)o;
        if (attribute.NumberOfChoices() > 0) {
          foreach (string choice in attribute.ChoiceKeys()){
            if (attribute.Value == choice) {

              OrderedKeyCollection tempChoices = attribute.AttributesForChoice(choice);
              foreach (FieldAttributes attr in tempChoices.Values) {
                // Common file name: only a sub-attribute whose FileName equals fileName is checked
                // against the XML.
                if (m_ApplicationData.HTScreenNameArray.ContainsKey(fileName)) {
                  if (attr.FileName != fileName) {
                    continue;
                  }
                  GetScreenNameByFileName(attribute.Value, fileName);
                  if (String.IsNullOrEmpty(tempScreenName)) {
                    exitForeach = true;
                    attrTemp = attr;
                    break;
                  } else {
                    if ((attr.FileName == fileName) && (attr.ScreenName == tempScreenName)) {
                      exitForeach = true;
                      attrTemp = attr;
                      break;
                    }
                  }
                  // For common file names the deeper search below is never reached, whether or not
                  // this candidate matched.
                  continue;
                } else {
                  // Non-common file name: a sub-attribute with a different FileName falls through
                  // to the deeper search below. A matching one that fails the screen-name or
                  // table-name check is skipped with continue.
                  if (attr.FileName == fileName) {

                    SearchScreenNameByFileName(m_ApplicationData.FieldCustomName, attribute.Value, fileName);
                    if (String.IsNullOrEmpty(tempScreenName)) {
                      if (attr.FileName != fileName)
                        continue;
                      exitForeach = true;
                      attrTemp = attr;
                      break;
                    } else {
                      if (String.IsNullOrEmpty(tempTableName)) {
                        if ((attr.FileName != fileName) || (attr.ScreenName != tempScreenName))
                          continue;
                        exitForeach = true;
                        attrTemp = attr;
                        break;
                      } else {
                        if ((attr.FileName != fileName) || (attr.ScreenName != tempScreenName) || (attr.TableName != tempTableName))
                          continue;
                        exitForeach = true;
                        attrTemp = attr;
                        break;
                      }
                    }
                  }
                }
                
                // Re-fetches the sub-attribute by its ScreenName, the key AddAttribute uses, and
                // searches the sub-attributes of that attribute's selected choice.
                FieldAttributes anotherField = (FieldAttributes)tempChoices[attr.ScreenName];
                OrderedKeyCollection tempChoices2 = anotherField.AttributesForChoice(anotherField.Value);

                if (tempChoices2 != null) {
                  foreach (FieldAttributes attr2 in tempChoices2.Values) {
                    if (attr2.FileName == fileName) {
                      SearchScreenNameByFileName(m_ApplicationData.FieldCustomName, anotherField.Value, fileName);
                      // At this depth only the file name and the screen name are compared; a
                      // declared table name is not checked. A hit goes to attrTemp2.
                      if (String.IsNullOrEmpty(tempScreenName)){
                        exitForeach = true;
                        attrTemp2 = attr2;
                        break;
                      }else{
                        if ((attr2.FileName == fileName && attr2.ScreenName == tempScreenName)){
                          exitForeach = true;
                          attrTemp2 = attr2;
                          break;
                        }
                      }
                    }
                  }
                }
              }//foreach (FieldAttributes attr in tempChoices.Values
              // Stops scanning the choice keys of this attribute once a match is found; the check
              // at the end of the outer loop ends the walk.
              if (exitForeach)
                break;
            }//if(attribute.Value == choice
          }//foreach (string choice in attribute.ChoiceKeys())
        } else {
          // Attribute without choices: tested directly, using the same two verification modes as
          // the sub-attributes above.
          if (m_ApplicationData.HTScreenNameArray.ContainsKey(fileName)) {
            if (attribute.FileName != fileName) {
              continue;
            }
            GetScreenNameByFileName(attribute.Value, fileName);
            if (String.IsNullOrEmpty(tempScreenName)) {
              exitForeach = true;
              attrTemp = attribute;
              break;
            } else {
              if ((attribute.FileName == fileName) && (attribute.ScreenName == tempScreenName)) {
                exitForeach = true;
                attrTemp = attribute;
                break;
              }
            }
          } else {

            if (attribute.FileName == fileName) {
              SearchScreenNameByFileName(m_ApplicationData.FieldCustomName, attribute.Value, fileName);
              if (String.IsNullOrEmpty(tempScreenName)) {
                if (attribute.FileName != fileName)
                  continue;
                exitForeach = true;
                attrTemp = attribute;
                break;
              } else {
                if (String.IsNullOrEmpty(tempTableName)) {
                  if ((attribute.FileName != fileName) || (attribute.ScreenName != tempScreenName))
                    continue;
                  exitForeach = true;
                  attrTemp = attribute;
                  break;
                } else {
                  if ((attribute.FileName != fileName) || (attribute.ScreenName != tempScreenName) || (attribute.TableName != tempTableName))
                    continue;
                  exitForeach = true;
                  attrTemp = attribute;
                  break;
                }
              }
            }
          }
        }
        if (exitForeach)
          break;
      }//foreach (object o in attributes.Values) {
      // A direct or first-level hit (attrTemp) wins over a deeper hit (attrTemp2); the result is
      // null when neither was found.
      attribute = null;

      if (attrTemp != null) {
        attribute = attrTemp;
      } else if (attrTemp2 != null) {
        attribute = attrTemp2;
      }

      return attribute;
		}

    /// <summary>
    /// Streams the scale XML forward from the start. At each node whose value attribute equals
    /// FaValue, it reads the next node, skipping at most one comment node. If that node's
    /// element_name equals FileName, it records screen_name and table_name and stops. A value match
    /// whose next node has another element_name clears both results and scanning continues, so both
    /// stay empty when nothing matches.
    /// </summary>
    private void GetScreenNameByFileName(string FaValue, string FileName)
    {
      bool exitFor = false;
      tempScreenName = "";
      tempTableName = "";

      using (System.Xml.XmlReader reader = m_ApplicationData.getScaleCapabilityReader()) {
        while (reader.Read()) {
          string value = reader.GetAttribute("value");

          if (value == FaValue) {
            reader.Read();
            if (reader.NodeType == System.Xml.XmlNodeType.Comment) {
              reader.Read();
            }

            string fileName = reader.GetAttribute("element_name");

            tempScreenName = "";
            tempTableName = "";

            if (fileName == FileName) {
              exitFor = true;

              tempScreenName = reader.GetAttribute("screen_name");

              // A missing table_name leaves tempTableName empty, as it was cleared just above.
              if (reader.GetAttribute("table_name") == null) {
                break;
              }
              
              tempTableName = reader.GetAttribute("table_name");
        
              break;
            }
          }

          if (exitFor) {
            break;
          }
        }
      }
    }

    /// <summary>
    /// Loads the whole scale XML into an XPathDocument. It then selects the second-level
    /// ATTRIBUTE_CHOICE nodes nested under the first-level choice whose value is CustomName. For
    /// the first of these whose value is FaValue and whose first child has element_name FileName,
    /// it records that child's screen_name and table_name. Both results stay empty when no node
    /// matches.
    /// </summary>
    private void SearchScreenNameByFileName(string CustomName, string FaValue, string FileName)
    {
      bool exitFor = false;
      tempScreenName = "";
      tempTableName = "";
      using (System.Xml.XmlReader reader = m_ApplicationData.getScaleCapabilityReader()) {
        XPathDocument xpath = new XPathDocument(reader);
        XPathNavigator navigator = xpath.CreateNavigator();
        // CustomName is placed inside the quoted predicate as it stands, so it selects choices
        // whose value attribute equals it exactly.
        XPathExpression path = navigator.Compile(@"/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE/ATTRIBUTES/ATTRIBUTE_SELECT/ATTRIBUTE_CHOICE[@value='" + CustomName + @"']/ATTRIBUTE_SELECT/ATTRIBUTE_CHOICE");
        XPathNodeIterator nodes = navigator.Select(path);

        while (nodes.MoveNext()) {
          XPathNavigator searchNode = nodes.Current.Clone();
          if (searchNode.GetAttribute("value", "") == FaValue) {
            searchNode.MoveToFirstChild();
            if (searchNode.GetAttribute("element_name", "") == FileName) {
              exitFor = true;
              tempScreenName = searchNode.GetAttribute("screen_name", "");
              if (searchNode.GetAttribute("table_name", "") == null) {
                break;
              }

              tempTableName = searchNode.GetAttribute("table_name", "");
              break;
            }
          }

          if (exitFor) {
            break;
          }
        }
      }
    }
    
    /// <summary>
    /// Despite the name, this matches by screen name. It finds the first-level ATTRIBUTE_CHOICE
    /// whose value is FaValue and whose first child's screen_name equals ScreenName, then sets
    /// tempTableName to that child's table_name. tempScreenName is cleared, and tempTableName is
    /// left unchanged when nothing matches, which is why GetAttributeByName clears it before each
    /// call.
    /// </summary>
    private void SearchTableNameByFileName(string FaValue, string ScreenName)
    {
      bool exitFor = false;
      tempScreenName = "";

      using (System.Xml.XmlReader reader = m_ApplicationData.getScaleCapabilityReader()) {
        XPathDocument xpath = new XPathDocument(reader);
        XPathNavigator navigator = xpath.CreateNavigator();
        XPathExpression path = navigator.Compile(@"/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE/ATTRIBUTES/ATTRIBUTE_SELECT/ATTRIBUTE_CHOICE[@value='" + FaValue + @"']");
        XPathNodeIterator nodes = navigator.Select(path);

        while (nodes.MoveNext()) {
          XPathNavigator searchNode = nodes.Current.Clone();

          if (searchNode.GetAttribute("value", "") == FaValue) {
            searchNode.MoveToFirstChild();
            if (searchNode.GetAttribute("screen_name", "") == ScreenName) {
              exitFor = true;
              if (searchNode.GetAttribute("table_name", "") != null) {
                tempTableName = searchNode.GetAttribute("table_name", ""); 
                break;
              } else {
                tempTableName = "";
                break;
              }
              
            }
          }
          if (exitFor) {
            break;
          }
        }
      }
      
    }

    /// <summary>
    /// Set by the owner around bulk loading; see m_initializing for what it suppresses.
    /// </summary>
    public bool Initializing
    {
      set { m_initializing = value; }
      get { return m_initializing; }
    }
    
    /// <summary>
    /// Resolves the attribute through the file-name index, then through the choice-aware search,
    /// and stores the converted value. Returns the value finally stored, or an empty string when no
    /// attribute is found. fixedFieldDSRNotDefault is only ever set to true here, never reset. A
    /// value that cannot be parsed as a number makes float.Parse or double.Parse throw, and the
    /// exception is not caught here.
    /// </summary>
    public string SetAttributeUsingFileName(string fileName, string value, string selectType, ref bool fixedFieldDSRNotDefault)
		{
      string status = "";
      FieldAttributes attr = null;

      if (attributeFileNames != null) {
        attr = (FieldAttributes) attributeFileNames[fileName];

        if (attr == null)
          attr = GetAttributeByFileName(fileName);
        
        if (attr != null) {

          // Select-type attributes keep both the chosen value and the type name.
          if (attr.AttributeType == FieldAttributeType.SelectType) {
            
            attr.Value = value;
            attr.SelectedType = selectType;

          } else if (attr.AttributeType == FieldAttributeType.Number
              && m_ApplicationData.MappingValues[attr.ScreenName] != null
              && attr.ScreenName.IndexOf("Orientation", StringComparison.Ordinal) <= -1) {

            // Mapped numbers other than orientations: imperial X1/X2/Y1/Y2 coordinates are first
            // converted with UnitsToInches. The value is then scaled down by DP, so "1234" with DP
            // 2 becomes 12.34. A DP other than 1 or 2 leaves the number unscaled.
            float temp = 0.000F;

            if (m_ApplicationData.MeasurementType == "imperial") {
              if ((attr.ScreenName == "X1 Coordinate" || attr.ScreenName == "X2 Coordinate" ||
                     attr.ScreenName == "Y1 Coordinate" || attr.ScreenName == "Y2 Coordinate")){

                temp = m_ApplicationData.UnitsToInches(float.Parse(value, System.Globalization.CultureInfo.InvariantCulture));
              } else {  
                temp = float.Parse(value, System.Globalization.CultureInfo.InvariantCulture);
              }
            } else {
              temp = float.Parse(value, System.Globalization.CultureInfo.InvariantCulture);
            }

            if (attr.DP == 1) {
              temp = temp / 10;
            } else if (attr.DP == 2) {
              temp = temp / 100;
            }

            // The trace line shows the old Value next to the new number, because it is written
            // before the assignment below.
            if (!Initializing) { traceLog.WriteInfo(String.Format("{0} {1} f:{2}", attr.ScreenName, attr.Value, temp.ToString(System.Globalization.CultureInfo.InvariantCulture))); }
            attr.Value = temp.ToString(System.Globalization.CultureInfo.InvariantCulture);

          } else if (attr.AttributeType == FieldAttributeType.Number) {
            // Other numbers are parsed as double and scaled by DP before formatting. With DP 0,
            // "#" formats 0 as an empty string, so the plain ToString result "0" is stored
            // instead.
            double temp = double.Parse(value, System.Globalization.CultureInfo.InvariantCulture);
            if (!Initializing) { traceLog.WriteInfo(String.Format("{0} {1} f:{2}", attr.ScreenName, attr.Value, temp.ToString(System.Globalization.CultureInfo.InvariantCulture))); }
            if (attr.DP == 0) {
              if (!String.IsNullOrEmpty(temp.ToString("#", System.Globalization.CultureInfo.InvariantCulture))) {
                attr.Value = temp.ToString("#", System.Globalization.CultureInfo.InvariantCulture);
              } else {
                attr.Value = temp.ToString(System.Globalization.CultureInfo.InvariantCulture);
              }
            } else if (attr.DP == 1) {
              // The "#.0" and "#.00" patterns drop the leading zero, so "5" with DP 1 becomes
              // ".5". Zero and negative results use the default format instead, giving "0" or, for
              // example, "-0.5".
              temp /= 10;
              if (temp > 0.0) {
                attr.Value = temp.ToString("#.0", System.Globalization.CultureInfo.InvariantCulture);
              } else {
                attr.Value = temp.ToString(System.Globalization.CultureInfo.InvariantCulture);
              }
            } else if (attr.DP >= 2) {
              temp /= 100;
              if (temp > 0.0) {
                attr.Value = temp.ToString("#.00", System.Globalization.CultureInfo.InvariantCulture);
              } else {
                attr.Value = temp.ToString(System.Globalization.CultureInfo.InvariantCulture);
              }
            }
          } else if (attr.AttributeType == FieldAttributeType.FixedString) {
            // DSR is not saved in label templates when it has its default value
            if (fileName == "DSR" && attr.AttributeType == FieldAttributeType.FixedString && attr.Value != value) {
              // Fixed strings are changed only for the DSR file name, and only when the value
              // actually differs. The ref flag then tells the caller the DSR is not at its
              // default.
              attr.Value = value;
              fixedFieldDSRNotDefault = true;
            }
          } else {
            attr.Value = value;
          }

          // Fall back to the default when the value is not in the attribute's table
          Hashtable table = attr.GetAttributeTable(attr.ScreenName);

          // The membership test uses the raw incoming value, not the converted one, so a converted
          // number stays only when the raw text is a key of the table.
          if (table != null && !table.ContainsKey(value))
          {
            attr.Value = attr.DefaultValue;
          }
          
          status = attr.Value;
          
          // The trace line is written after the table fallback, so it reflects the final stored
          // value.
          if (!Initializing) { traceLog.WriteInfo(String.Format("SetAttributeUsingFilename : {0} custom", attr.ScreenName)); }
        }
      }

      return status;
		}

		/// <summary>
		/// Resolves the attribute with GetAttributeByName and does nothing when it is not found.
		/// When not initializing, the attribute is marked custom and AttributeChanged is raised,
		/// even if the value was left unchanged (an unknown enumeration value or a fixed string).
		/// </summary>
		public void SetAttributeUsingScreenName(string screenName, string value,string selectType)
		{
			FieldAttributes attribute =  GetAttributeByName(screenName);
      if (attribute != null)
      {
			  if (attribute.AttributeType == FieldAttributeType.SelectType)
        {
          attribute.Value = value;
          attribute.SelectedType = selectType;
        }
        else if (attribute.AttributeType == FieldAttributeType.ConditionEnumeration)
        {
          // AddConditionEnums stores a Hashtable from value to Condition under the screen name.
          // The matching condition's Number is copied into NumberCondition, and the value is
          // stored even when no condition matches.
          Hashtable temptable = (Hashtable)attribute.Tables[screenName];
          Condition condition  = (Condition) temptable[value];
          if (condition != null)
            attribute.NumberCondition = condition. Number;
          attribute.Value = value;
        }
        else if (attribute.AttributeType == FieldAttributeType.TableRef)
        {
          attribute.Value = value;
        }
        else if (attribute.AttributeType == FieldAttributeType.Enumeration)
        {
          // Only a value equal, by ordinal comparison, to one of the table's keys is stored;
          // anything else leaves the current value.
          Hashtable temptable = attribute.GetAttributeTable(screenName);
          if (temptable != null){
            foreach (String key in temptable.Keys){
              if (key.Equals(value)){
                attribute.Value = key;
                break;
              }
            }
          }
        }
        else if (attribute.AttributeType != FieldAttributeType.FixedString)
        {
          attribute.Value = value;
        }

        if (!Initializing) {
          attribute.CustomAttribute = true;
          OnAttributeChanged(new AttributeChangedEventArgs(attribute));
        }
      }
		}

    /// <summary>
    /// Indexer by key: replaces an existing entry or appends a new one. Only the screen-name
    /// collection is touched, not the file-name index.
    /// </summary>
    public object this[object key]
    {
      get {
        return attributes[key];
      }
      set {
        if (attributes.Contains(key)) {
          attributes[key] = value;
        } else {
					attributes.Add(key, value);
				}
      }
    }

    /// <summary>
    /// Positional access in insertion order.
    /// </summary>
    public object this[int index]
    {
      get {
        return attributes[index];
      }
      set {
        attributes[index] = value;
      }
    }

    /// <summary>
    /// Returns null instead of failing for an index outside 0..Count-1.
    /// </summary>
    public FieldAttributes GetAttribute(int index)
    {
      if (attributes.Count > index && index >= 0) {
        return (FieldAttributes)attributes[index];
      }
      return null;
    }

    /// <summary>
    /// Registers the attribute under its ScreenName and under its FileName, so it can be found both
    /// ways.
    /// </summary>
    public void AddAttribute(FieldAttributes attribute)
    {
      attributes.Add(attribute.ScreenName, attribute);
      attributeFileNames.Add(attribute.FileName, attribute);
    }

    /// <summary>
    /// Choice sub-attributes become reachable by file name here without joining the top-level
    /// screen-name collection.
    /// </summary>
    public void AddChoiceAttribute(FieldAttributes attribute)
    {
      attributeFileNames.Add(attribute.FileName, attribute);
    }

		/// <summary>
		/// Adds each attribute in key order and raises AttributeChanged for each one, whatever the
		/// Initializing flag.
		/// </summary>
		public void AddCommonAttributes(OrderedKeyCollection commonAttributes)
		{
			foreach(string Key in commonAttributes.Keys) {
        AddAttribute((FieldAttributes) commonAttributes[Key]);
        OnAttributeChanged(new AttributeChangedEventArgs((FieldAttributes) commonAttributes[Key]));
			}
		}

    /// <summary>
    /// Convenience overload for attributes that are not under a CONDITION node.
    /// </summary>
    public void GetAttributesFromXml(Attributes field, System.Xml.XmlNode nodeList, FieldAttributes attributeIn){
      GetAttributesFromXml(field, nodeList, attributeIn, false);
    }

    /// <summary>
    /// Processes the direct child nodes of nodeList. Elements other than ATTRIBUTES and CONDITION
    /// describe attributes or choices; ATTRIBUTES children are skipped without recursion. CONDITION
    /// recurses with condition set to true, so every attribute beneath it is flagged as a
    /// condition. The field parameter is only passed on to the recursive calls.
    /// </summary>
    public void GetAttributesFromXml(Attributes field, System.Xml.XmlNode nodeList, FieldAttributes attributeIn, Boolean condition)
    {
      FieldAttributes attr = null;
      string screenName = "";
      string choiceValue = "";
      bool addToField = false;

      foreach (System.Xml.XmlNode node in nodeList)
      {
        // Choice elements create no FieldAttributes, so attr stays null for them. The element-name
        // chain below never matches a choice element, so it does not touch attr in that case.
        if (node.NodeType == System.Xml.XmlNodeType.Element && node.Name != "ATTRIBUTES" && node.Name != "CONDITION")
        {
          if (node.Name != "ATTRIBUTE_CHOICE" && node.Name != "ATTRIBUTE_TYPE_CHOICE")
          {
            attr = new FieldAttributes(m_ApplicationData);
            System.Xml.XmlNode fileName = node.Attributes["element_name"];
            attr.FileName = fileName.InnerText;

            System.Xml.XmlNode screen_name = node.Attributes["screen_name"];
            attr.ScreenName = screen_name.InnerText;

            // A missing or empty file name, a missing or empty screen name, or a file name
            // containing a space aborts loading with a localized XmlProcessingException.
            if (String.IsNullOrEmpty(attr.FileName)){
              throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The file name of the attribute with the screen name") + " (" + attr.ScreenName + ") " + m_ApplicationData.LanguageResource.GetString("is empty") + ".");
            }

            if (String.IsNullOrEmpty(attr.ScreenName)){
              throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The screen name of the attribute with the file name") + " (" + attr.FileName + ") " + m_ApplicationData.LanguageResource.GetString("is empty") + ".");
            }

            if (attr.FileName.IndexOf(" ", StringComparison.Ordinal) >= 0){
              throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The file name of the attribute with the screen name") + " (" + attr.ScreenName + ") " + m_ApplicationData.LanguageResource.GetString("contains a space") + ".");
            }


            // The default attribute wins over value. Both the current Value and DefaultValue start
            // from it, and DefaultValue is what SetAttributeUsingFileName restores.
            if (node.Attributes["default"] != null) {
              attr.Value = node.Attributes["default"].InnerText;
              attr.DefaultValue = node.Attributes["default"].InnerText;
            }
            else {
              attr.Value = node.Attributes["value"].InnerText;
              attr.DefaultValue = node.Attributes["value"].InnerText;
            }
            attr.Condition = condition;
            attr.CustomAttribute = false;

          }
          else
          {
            // addToField is reset before a choice, so the shared add step at the end never adds
            // anything for choice elements.
            addToField = false;
            try
            {
              // ATTRIBUTE_TYPE_CHOICE keys its choice by the type attribute, ATTRIBUTE_CHOICE by
              // value. The choice's children are parsed into a fresh Attributes, and its
              // collection becomes attributeIn's sub-attributes for that choice.
              screenName = node.Attributes["screen_name"].InnerText;
              if (node.Name == "ATTRIBUTE_TYPE_CHOICE")
              {
                choiceValue = node.Attributes["type"].InnerText;
              }
              else
              {
                choiceValue = node.Attributes["value"].InnerText;
              }

              if (attributeIn != null)
              {
                attributeIn.AddChoice(choiceValue, screenName);
                Attributes choices = new Attributes(m_ApplicationData);
                choices.GetAttributesFromXml(choices, node, null);

                attributeIn.AddChoiceAttributes(choiceValue, choices.attributes);

                // The temporary instance's collection is cleared after being handed over.
                choices.attributes.Clear();
                choices = null;

              }

            }
            catch (DuplicateKeyException e)
            {
              // A duplicate choice is logged as a warning and loading continues without it; a
              // top-level choice (attributeIn null) is simply ignored.
              traceLog.WriteWarning("Duplicate choice value \"" + e.Message + "\" for \"" + attributeIn.ScreenName + "\" attribute. \nThe choice value could not be added.\nPlease check the scale XML file.");
            }
            choiceValue = "";
            screenName = "";
          }
          if (node.Name == "ATTRIBUTE_STRING")
          {
            attr.AttributeType = FieldAttributeType.String;

            // String attributes need both min_length and max_length attributes, which are parsed
            // as invariant integers.
            attr.Minimum = Int32.Parse(node.Attributes["min_length"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            attr.Maximum = Int32.Parse(node.Attributes["max_length"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_BOOL")
          {
            attr.AttributeType = FieldAttributeType.Bool;
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_FIXED_STRING")
          {
            attr.AttributeType = FieldAttributeType.FixedString;
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_NUMBER")
          {
            attr.AttributeType = FieldAttributeType.Number;
            // Limits default to 0..9999 when min_value or max_value is absent.
            attr.Maximum = 9999;
            attr.Minimum = 0;
            if (node.Attributes["max_value"] != null)
            {
              attr.Maximum = Int32.Parse(node.Attributes["max_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }
            if (node.Attributes["min_value"] != null)
            {
              attr.Minimum = Int32.Parse(node.Attributes["min_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }

            // The XML default is stored in scaled units and divided by 10 or 100 for DP 1 or 2; DP
            // 0 or any other DP keeps the number as is. Without a dp attribute, DP becomes 2, so a
            // default of "150" is stored as "1.5". The limits are not scaled.
            if (node.Attributes["dp"] != null)
            {
              attr.DP = Int32.Parse(node.Attributes["dp"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
              float valueInFloat = 0.0F;
              valueInFloat = float.Parse(attr.Value, System.Globalization.CultureInfo.InvariantCulture);
              if (attr.DP == 0)
              {
                //do nothing
              }
              else if (attr.DP == 1)
              {
                valueInFloat = valueInFloat / 10;
              }
              else if (attr.DP == 2)
              {
                valueInFloat = valueInFloat / 100;
              }
              attr.Value = valueInFloat.ToString(System.Globalization.CultureInfo.InvariantCulture);
            }
            else
            {
              attr.DP = 2;
              float valueInFloat = 0.0F;
              valueInFloat = float.Parse(attr.Value, System.Globalization.CultureInfo.InvariantCulture);

              valueInFloat = valueInFloat / 100;
              attr.Value = valueInFloat.ToString(System.Globalization.CultureInfo.InvariantCulture);
            }

            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_COLOUR")
          {
            attr.AttributeType = FieldAttributeType.Color;
            // Colour limits default to 0..0xffffff, the 24-bit RGB range.
            attr.Maximum = 0xffffff;
            attr.Minimum = 0;
            if (node.Attributes["max_value"] != null)
            {
              attr.Maximum = Int32.Parse(node.Attributes["max_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }
            if (node.Attributes["min_value"] != null)
            {
              attr.Minimum = Int32.Parse(node.Attributes["min_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }
            addToField = true;
          }
          else if (node.Name == "CONDITION_NUMBER")
          {
            // A condition number is an ordinary number attribute flagged NumberCondition, with its
            // limits parsed as 64-bit values.
            attr.NumberCondition = true;
            attr.AttributeType = FieldAttributeType.Number;
            attr.Maximum = 9999;
            attr.Minimum = 0;
            if (node.Attributes["max_value"] != null)
            {
              attr.Maximum = Int64.Parse(node.Attributes["max_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }
            if (node.Attributes["min_value"] != null)
            {
              attr.Minimum = Int64.Parse(node.Attributes["min_value"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
            }
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_TABLE_REF")
          {
            attr.AttributeType = FieldAttributeType.TableRef;
            attr.TableName = node.Attributes["table_name"].InnerText;
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_ENUM"){
            attr.AttributeType = FieldAttributeType.Enumeration;
            AddEnums(node, attr);
            addToField = true;
          }
          else if (node.Name == "CONDITION_ENUM"){
            attr.AttributeType = FieldAttributeType.ConditionEnumeration;
            AddConditionEnums(node, attr);
            addToField = true;
          }
          else if (node.Name == "OPERATOR_ENUM"){
            // An operator list is loaded like an enumeration but flagged NumberCondition.
            attr.AttributeType = FieldAttributeType.Enumeration;
            attr.NumberCondition = true;
            AddEnums(node, attr);
            addToField = true;
          }
          else if (node.Name == "ATTRIBUTE_SELECT")
          {
            // A select attribute is added before recursing, and it becomes attributeIn so that its
            // child choice elements attach to it. addToField stays false, so it is not added a
            // second time below.
            attr.AttributeType = FieldAttributeType.Select;
            AddAttribute(attr);

            GetAttributesFromXml(field, node, attr);
            addToField = false;
          }
          else if (node.Name == "ATTRIBUTE_TYPE_SELECT")
          {
            attr.AttributeType = FieldAttributeType.SelectType;
            attr.SelectedType = node.Attributes["selected_type"].InnerText;
            
            AddAttribute(attr);

            GetAttributesFromXml(field, node, attr);
            addToField = false;
          }
        }
        else if (node.Name == "CONDITION"){
          GetAttributesFromXml(field, node, null, true);
        }
        // Adds each finished non-select attribute to this instance. attr is cleared afterwards so
        // that nothing carries over to the next node.
        if (attr != null)
        {
          if (addToField){
            AddAttribute(attr);
          }
        }
        attr = null;
      }
    }

    /// <summary>
    /// Collects the file names of the attributes under COMMON_FIELD_ATTRIBUTES in the scale capability XML.
    /// </summary>
    public void AddScreenNames()
    {
      // Streams the scale XML and collects every element_name found inside COMMON_FIELD_ATTRIBUTES
      // into HTScreenNameArray, with the file name as both key and value and no duplicates.
      // Reading stops at the section's end element. This map selects the verification mode in
      // GetAttributeByFileName.
      bool commonNode = false;
      using (System.Xml.XmlReader reader = m_ApplicationData.getScaleCapabilityReader()) {
        while (reader.Read()) {

          if (reader.NodeType == System.Xml.XmlNodeType.Element && reader.LocalName == "COMMON_FIELD_ATTRIBUTES") {
            commonNode = true;
          }

          if (reader.NodeType == System.Xml.XmlNodeType.EndElement && reader.LocalName == "COMMON_FIELD_ATTRIBUTES") {
            commonNode = false;
            break;
          }

          string fileName = reader.GetAttribute("element_name");
          
          if (commonNode && fileName != null && !m_ApplicationData.HTScreenNameArray.ContainsKey(fileName)) {
            m_ApplicationData.HTScreenNameArray.Add(fileName, fileName);
          }
        }
      }
    }
    
    /// <summary>
    /// Builds an ordered map from each child element's value to its localized screen name. The map
    /// is stored in the attribute's Tables under its ScreenName only when no table is there yet, so
    /// the first one stored stays.
    /// </summary>
    private void AddEnums(System.Xml.XmlNode node, FieldAttributes attr)
    {
      OrderedKeyCollection keyCol = new OrderedKeyCollection();

      foreach (System.Xml.XmlNode Attri in node.ChildNodes){
        if (Attri.NodeType != System.Xml.XmlNodeType.Element) {
          continue;
        }
        keyCol.Add(Attri.Attributes["value"].InnerText, m_ApplicationData.LanguageResource.GetString(Attri.Attributes["screen_name"].InnerText));
      }
      if (!attr.Tables.Contains(attr.ScreenName)){
        attr.Tables.Add(attr.ScreenName, keyCol);
      }
    }

    /// <summary>
    /// Builds a Hashtable from each child element's value to a Condition holding its number type
    /// and its screen name, which is not localized. Hashtable.Add throws on a repeated value. As
    /// with AddEnums, an existing table under the screen name is kept.
    /// </summary>
    private static void AddConditionEnums(System.Xml.XmlNode node, FieldAttributes attr)
    {
      Hashtable table = new Hashtable();
      foreach (System.Xml.XmlNode Attri in node.ChildNodes)
      {

        if (Attri.NodeType != System.Xml.XmlNodeType.Element) {
          continue;
        }
        Condition cond = new Condition();
        cond.SetNumberType(Attri.Attributes["number"].InnerText);
        
        cond.ScreenName = Attri.Attributes["screen_name"].InnerText;
        table.Add(Attri.Attributes["value"].InnerText, cond);
      }
      if (!attr.Tables.Contains(attr.ScreenName))
      {
        attr.Tables.Add(attr.ScreenName, table);
      }
    }
  }
  /// <summary>
  /// Carries the attribute whose value was set or added, for AttributeChanged subscribers.
  /// </summary>
  [Serializable()]
  public class AttributeChangedEventArgs : EventArgs
  {
    FieldAttributes attribute;
    public AttributeChangedEventArgs(FieldAttributes attribute)
    { this.attribute = attribute; }

    public FieldAttributes Attribute
    {
      get { return attribute; }
    }
  }
}
