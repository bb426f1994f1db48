/*
 * Builds a label field from a scale's field-type definition, reloads it from a saved design
 * element, and writes it back out, optionally checking its attributes against the same field type
 * on another scale and logging what happens to each one. The constructor creates the attribute
 * set, so it must run before InitializeUsingLabelDesignData. Both of them end in ReadLocation,
 * which copies the coordinate attributes into the base position and the screen rectangle. After
 * that, edits to a coordinate attribute reach AttributeChanged, which moves one edge and
 * recomputes the location.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Xml;

namespace LabelDesigner
{
    /// <summary>
    /// A field on the label: built from a FIELD_TYPE entry of the scale capability file (its own
    /// attributes plus the scale's COMMON_FIELD_ATTRIBUTES), filled from a saved FIELD element, and
    /// written back as one. The X1/Y1/X2/Y2 attributes (millimetres from the label's top left
    /// corner) and the on-screen location follow each other.
    /// </summary>
    [Serializable]
    public class LabelField : ScreenObject
    {
        [NonSerialized]
        private Attributes attributes;
        [NonSerialized]
        private ApplicationData m_ApplicationData;
        private string fieldType = "";
        private string uniqueKey = "";
        private int maxFieldCount = int.MaxValue;
        private string mismatchedAttributes = "";

        public LabelField(XmlNode fieldTypeNode, ApplicationData data)
            : base(data)
        {
            m_ApplicationData = data;
            attributes = new Attributes(data);

            // field_type and screen_name must be present: a missing one gives a null node, and
            // reading InnerText from it throws NullReferenceException.
            fieldType = fieldTypeNode.Attributes["field_type"].InnerText;
            ScreenName = fieldTypeNode.Attributes["screen_name"].InnerText;
            ScreenText = ScreenName;
            // The custom name is used only when custom_field is exactly "true" (case-sensitive)
            // and custom_name is non-empty; otherwise the screen text stays equal to the screen
            // name.
            if (fieldTypeNode.Attributes["custom_field"] != null && fieldTypeNode.Attributes["custom_field"].InnerText == "true" &&
                fieldTypeNode.Attributes["custom_name"] != null && !string.IsNullOrEmpty(fieldTypeNode.Attributes["custom_name"].InnerText))
            {
                OverrideFieldName = true;
                ScreenText = fieldTypeNode.Attributes["custom_name"].InnerText;
            }

            if (fieldTypeNode.Attributes["max_count"] != null)
            {
                // Non-numeric text makes int.Parse throw FormatException; without the attribute
                // the count stays int.MaxValue.
                maxFieldCount = int.Parse(fieldTypeNode.Attributes["max_count"].InnerText, CultureInfo.InvariantCulture);
            }

            // The field type's own attributes are read first, and the scale-wide common ones are
            // added afterwards through AddCommonAttributes.
            attributes.GetAttributesFromXml(attributes, fieldTypeNode, null);

            // The XPath is absolute, so the common attributes are found only when the capability
            // document's root element is SCALE.
            XmlNode common = fieldTypeNode.OwnerDocument.SelectSingleNode("/SCALE/COMMON_FIELD_ATTRIBUTES");
            if (common != null)
            {
                Attributes commonAttributes = new Attributes(data);
                commonAttributes.GetAttributesFromXml(commonAttributes, common, null);
                attributes.AddCommonAttributes(commonAttributes.Items);
            }

            // The handler is subscribed only after all attributes are loaded, and ReadLocation
            // then places the field once from the loaded coordinates.
            attributes.AttributeChanged += AttributeChanged;
            ReadLocation();
        }

        /// <summary>
        /// Fills the attributes from a saved FIELD element. Elements this field does not know are
        /// listed in MismatchedAttributes.
        /// </summary>
        public void InitializeUsingLabelDesignData(XmlNode node, ref bool conditionEnumVal)
        {
            // The list is cleared so that each call reports only the mismatches of this element.
            mismatchedAttributes = "";
            if (node["custom_name"] != null && node["custom_name"].Attributes["value"] != null && !string.IsNullOrEmpty(node["custom_name"].Attributes["value"].Value))
            {
                OverrideFieldName = true;
                ScreenText = node["custom_name"].Attributes["value"].Value;
            }

            attributes.Initializing = true;
            try
            {
                foreach (XmlNode child in node.ChildNodes)
                {
                    if (child.NodeType != XmlNodeType.Element)
                    {
                        continue;
                    }

                    // A missing value or type attribute is passed on as an empty string rather
                    // than null.
                    string value = child.Attributes["value"] != null ? child.Attributes["value"].InnerText : "";
                    string type = child.Attributes["type"] != null ? child.Attributes["type"].InnerText : "";
                    bool fixedFieldDSRNotDefault = false;
                    string mapped = attributes.SetAttributeUsingFileName(child.Name, value, type, ref fixedFieldDSRNotDefault);
                    // A child is reported when this field has no screen name for its element name,
                    // or when a non-empty value gets no mapped result. For example, an unknown
                    // child "X9" appends "X9, ", so the list keeps a trailing separator.
                    if (string.IsNullOrEmpty(attributes.GetAttributeScreenName(child.Name)) || (string.IsNullOrEmpty(mapped) && !string.IsNullOrEmpty(value)))
                    {
                        mismatchedAttributes += child.Name + ", ";
                    }
                }
            }
            finally
            {
                // The flag is cleared in finally, so a setter that throws does not leave the
                // attributes stuck in initializing mode.
                attributes.Initializing = false;
            }

            // Positions are read again after loading, so the field lands where the saved
            // X1/Y1/X2/Y2 values place it.
            ReadLocation();
        }

        /// <summary>
        /// Writes the field as a FIELD element. With a target field (the same field type on the
        /// scale the design is saved for) only the attributes the target knows are written, and
        /// each one is reported in conversionData when that list is given.
        /// </summary>
        public XmlElement WriteXml(XmlDocument doc, LabelField targetField, List<ConversionData> conversionData)
        {
            XmlElement element = doc.CreateElement("", "FIELD", "");
            element.SetAttribute("field_type", fieldType);

            foreach (object item in attributes.Items.Values)
            {
                FieldAttributes attribute = (FieldAttributes)item;
                // Without a target field, target stays null: every attribute is written with no
                // choice list and logged as OK.
                FieldAttributes target = targetField == null ? null : targetField.Attributes.GetAttributeByFileName(attribute.FileName);
                if (targetField != null && target == null)
                {
                    // An attribute the target scale lacks is left out of the element and logged
                    // with an empty new value.
                    AddConversionRow(conversionData, attribute.ScreenName, attribute.Value, "", "DestinationNotAvailable");
                    continue;
                }

                // The source value is written together with the target's choice list.
                element.AppendChild(attribute.WriteXml(doc, target == null ? null : target.ChoiceAttributes));
                AddConversionRow(conversionData, attribute.ScreenName, attribute.Value, attribute.Value, "OK");
            }

            if (targetField != null)
            {
                // A second pass adds the attributes that only the target has, using the target's
                // own values.
                foreach (object item in targetField.Attributes.Items.Values)
                {
                    FieldAttributes target = (FieldAttributes)item;
                    if (attributes.GetAttributeByFileName(target.FileName) == null)
                    {
                        element.AppendChild(target.WriteXml(doc));
                        AddConversionRow(conversionData, target.ScreenName, "", target.Value, "SourceNotAvailable");
                    }
                }
            }

            // custom_name is added only if no attribute already wrote that child, so the element
            // never gets two of them.
            if (OverrideFieldName && element["custom_name"] == null)
            {
                XmlElement custom = doc.CreateElement("custom_name");
                custom.SetAttribute("value", ScreenText);
                element.AppendChild(custom);
            }

            return element;
        }

        private static void AddConversionRow(List<ConversionData> conversionData, string property, string original, string newValue, string status)
        {
            // A null list turns off reporting; the XML is written the same way either way.
            if (conversionData == null)
            {
                return;
            }

            ConversionData row = new ConversionData();
            row.Property = property;
            row.OriginalValue = original;
            row.NewValue = newValue;
            row.RowStatus = status;
            conversionData.Add(row);
        }

        private void AttributeChanged(object sender, AttributeChangedEventArgs e)
        {
            // Each coordinate moves only its own edge of the field.
            float value = Coordinate(e.Attribute.FileName, float.NaN);
            if (float.IsNaN(value))
            {
                return;
            }

            // The far edges are saved first and restored after PositionX or PositionY is set, so
            // only the near edge moves. For example, X1 changing from 10 to 15 with X2 at 40
            // leaves the field 25 wide instead of 30.
            float x2 = PositionX2;
            float y2 = PositionY2;
            switch (e.Attribute.FileName)
            {
                case "X1":
                    PositionX = value;
                    PositionX2 = x2;
                    break;
                case "Y1":
                    PositionY = value;
                    PositionY2 = y2;
                    break;
                case "X2":
                    PositionX2 = value;
                    break;
                case "Y2":
                    PositionY2 = value;
                    break;
                default:
                    return;
            }
            // The screen location is recomputed from the updated positions.
            SetLocation(FindLocation());
        }

        /// <summary>
        /// Places the field where its X1/Y1/X2/Y2 attributes say.
        /// </summary>
        private void ReadLocation()
        {
            // A coordinate that is missing or unparsable keeps the field's current position on
            // that edge.
            float x1 = Coordinate("X1", PositionX);
            float y1 = Coordinate("Y1", PositionY);
            float x2 = Coordinate("X2", PositionX2);
            float y2 = Coordinate("Y2", PositionY2);
            // Width and height are the edge differences; for example, X1 = 5 and X2 = 25 give a
            // width of 20.
            SetLocation(new RectangleF(x1, y1, x2 - x1, y2 - y1));
            PositionX = x1;
            PositionY = y1;
            PositionX2 = x2;
            PositionY2 = y2;
        }

        private float Coordinate(string fileName, float fallback)
        {
            FieldAttributes attribute = attributes.GetAttributeByFileName(fileName);
            float value;
            // Parsing uses the invariant culture with NumberStyles.Float, so "12.5" is read but
            // "12,5" fails and returns the fallback.
            if (attribute == null || !float.TryParse(attribute.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out value))
            {
                return fallback;
            }

            // Only the exact string "imperial" triggers conversion through InchesToUnits; any
            // other measurement type returns the parsed number unchanged.
            if (m_ApplicationData.MeasurementType == "imperial")
            {
                value = m_ApplicationData.InchesToUnits(value);
            }
            return value;
        }

        public Attributes Attributes { get { return attributes; } }

        public string FieldType { get { return fieldType; } }

        public string UniqueKey
        {
            get { return uniqueKey; }
            set { uniqueKey = value; }
        }

        /// <summary>
        /// Most copies of this field type allowed on one label (FIELD_TYPE max_count; no limit without it).
        /// </summary>
        public int MaxFieldCount { get { return maxFieldCount; } }

        /// <summary>
        /// Comma-separated element names from the last InitializeUsingLabelDesignData call, ending
        /// in ", ", or empty when none were reported.
        /// </summary>
        public string MismatchedAttributes { get { return mismatchedAttributes; } }

        /// <summary>
        /// Value of the attribute mapped to "sectionID"; empty when the field has none.
        /// </summary>
        public string SectionId
        {
            get
            {
                foreach (object item in attributes.Items.Values)
                {
                    FieldAttributes attribute = (FieldAttributes)item;
                    // The mapping is looked up by screen name, and the first attribute whose
                    // mapping equals DataConstants.SectionId supplies the value.
                    if (m_ApplicationData.MappingValues[attribute.ScreenName] == DataConstants.SectionId)
                    {
                        return attribute.Value;
                    }
                }
                return "";
            }
        }
    }
}
