/*
 * Loads a scale capability XML file through the XmlFileProcessing base, validated against
 * Scale.xsd, and exposes what a label for that scale may hold: sub-category names, label
 * attributes, scale-wide settings and the allowed field types. ReadFile fills every cached member,
 * and scaleFields in particular stays empty until it runs, so GetField depends on it having been
 * called first. GetField and GetFieldUsingFieldType query the document again by field_type and
 * build a LabelField from the matching node. On failure, ReadFile and ReadFieldsName clear the
 * document, log to traceLog and rethrow wrapped exceptions, while repeated screen names are
 * gathered into duplicateFieldNames and raised together.
 */
using System;
using DormeTo.Utilities;
using System.Collections;
using System.Collections.Generic;
using System.Xml;


namespace LabelDesigner
{
    public class ScaleCapability : XmlFileProcessing
    {
        #region "Members"

        /// <summary>
        /// Static, so every instance hands the same schema name to the base constructor.
        /// </summary>
        private static string schemaFileName = "Scale.xsd";

        /// <summary>
        /// Stays 0 when the SCALE element has no max_fields attribute.
        /// </summary>
        private int maxFields;
        private string scaleName = "";
        private string scaleFilename = "";
        /// <summary>
        /// Changes only when an overlap attribute is present; bool.Parse accepts "true" or "False"
        /// in any case, and any other text throws FormatException, which ReadFile rethrows as
        /// XmlProcessingException.
        /// </summary>
        private bool allowOverlap = true;

        private string versionNumber = "";
        /// <summary>
        /// A comma-terminated list such as "Weight,Price,". This class appends to it but never
        /// clears it, so ReadFieldsName also sees names gathered by an earlier ReadFile.
        /// </summary>
        private string duplicateFieldNames = "";

        private Attributes attributes;

        /// <summary>
        /// Keyed by the internal sub_category code, with the screen_name as the value.
        /// </summary>
        private OrderedKeyCollection subCategories = new OrderedKeyCollection();
        /// <summary>
        /// Keyed by screen name plus custom name and valued by field_type, in insertion order so
        /// GetField can address entries by position.
        /// </summary>
        private OrderedKeyCollection scaleFields = new OrderedKeyCollection();
        private ApplicationData m_ApplicationData;
        private  TraceLog traceLog = new TraceLog("ScaleCapability");
        #endregion

        #region "Constructor\destructor"

        /// <summary>
        /// attributes is created empty here and is filled only by ReadFile or ReadLabelAttributes.
        /// </summary>
        public ScaleCapability(string fileName, ApplicationData data)
            : base(fileName, schemaFileName,data)
        {
            m_ApplicationData = data;
            attributes = new Attributes(m_ApplicationData);
        }
        #endregion

        #region "Public Properties"
        /// <summary>
        /// Returns the composite keys, so a non-custom field named "Price" is listed as "Price "
        /// with a trailing space.
        /// </summary>
        public ICollection FieldScreenNames => scaleFields.Keys;

        #endregion

        #region "Public Methods"

        /// <summary>
        /// Reads the scale file and sets the class member variables
        /// in the scale data
        /// </summary>
        public void ReadFile()
        {
            // Declared outside the loops, so values carry across iterations; fieldType is not
            // reset per node, so a FIELD_TYPE without field_type reuses the previous node's type
            // and then fails the repeat check.
            string fieldDisplayName = "";
            string fieldType = "";
            string fieldScreenName = "";
            string fileName = "";
            try
            {
                //First read the TYPE_SUB_CATEGORY
                //elements. These map the (internal) sub category codes
                //to (external) display values. The key is the code name.
                XmlNode itemNode = SelectSingleNode("/SCALE/TYPE_SUB_CATEGORYS");
                // The sub-category section is optional; without it subCategories stays empty.
                if (itemNode != null)
                {
                    foreach (XmlNode subNode in itemNode)
                    {
                        // Children missing either attribute are skipped without error.
                        if (subNode.Attributes["sub_category"] != null && subNode.Attributes["screen_name"] != null)
                        {
                            subCategories.Add(subNode.Attributes["sub_category"].InnerText, subNode.Attributes["screen_name"].InnerText);
                        }
                    }
                }
                //read label attributes
                itemNode = SelectSingleNode("/SCALE/LABEL_ATTRIBUTES");

                try
                {
                    if (itemNode != null)
                    {
                        // The inner catch adds a localized prefix naming the scale attribute
                        // section; the outer catch then wraps that message again with its full
                        // ToString.
                        attributes.GetAttributesFromXml(attributes, itemNode, null);
                    }
                }
                catch (XmlProcessingException e)
                {
                    throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The scale attribute") + " " +
                        m_ApplicationData.LanguageResource.GetString("contains the following error") + "\n" + e.Message);
                }

                //the scale name
                scaleFilename = FileName;

                // If the document has no SCALE root, the attribute access below throws
                // NullReferenceException, which the general catch turns into
                // XmlProcessingException.
                itemNode = SelectSingleNode("/SCALE");
                if (itemNode.Attributes["scale_name"] != null)
                {
                    scaleName = itemNode.Attributes["scale_name"].InnerText;
                }

                if (itemNode.Attributes["version"] != null)
                {
                    versionNumber = itemNode.Attributes["version"].InnerText;
                }


                //max fields
                if (itemNode.Attributes["max_fields"] != null)
                {
                    // Invariant culture makes parsing independent of the UI culture; non-numeric
                    // text throws FormatException and ends up as XmlProcessingException.
                    maxFields = int.Parse(itemNode.Attributes["max_fields"].InnerText, System.Globalization.CultureInfo.InvariantCulture);
                }

                //overlap allowed
                if (itemNode.Attributes["overlap"] != null)
                {
                    allowOverlap = bool.Parse(itemNode.Attributes["overlap"].InnerText);
                }

                //read fields
                XmlNodeList fieldList = SelectNodes("/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE");
                // Tracks field_type values seen so far; a repeated type is a hard error, unlike a
                // repeated display key, which is only collected.
                ArrayList fieldTypes = new ArrayList();

                foreach (XmlNode subNode in fieldList)
                {
                    fieldScreenName = "";
                    // For custom fields custom_name is used, falling back to screen_name when
                    // empty; a custom field with no custom_name attribute throws
                    // NullReferenceException outside the inner try and aborts the whole read.
                    if (subNode.Attributes["custom_field"] != null && subNode.Attributes["custom_field"].InnerText == "true")
                    {
                        fieldScreenName = subNode.Attributes["custom_name"].InnerText;
                        if (String.IsNullOrEmpty(fieldScreenName))
                            fieldScreenName = subNode.Attributes["screen_name"].Value;
                    }
                    try
                    {
                        fieldDisplayName = "";
                        if (subNode.Attributes["screen_name"] != null)
                        {
                            fieldDisplayName = subNode.Attributes["screen_name"].InnerText;
                        }
                        if (subNode.Attributes["field_type"] != null)
                        {
                            fieldType = subNode.Attributes["field_type"].InnerText;
                        }

                        // The type is checked before the display name, so a node missing both
                        // reports the empty type.
                        if (String.IsNullOrEmpty(fieldType))
                            throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The file type of the field with the screen name") + " (" + fieldDisplayName + ") " +
                                m_ApplicationData.LanguageResource.GetString("is empty") + ".");

                        if (String.IsNullOrEmpty(fieldDisplayName))
                            throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The screen name of the field with the file name") + " (" + fileName + ") " +
                                m_ApplicationData.LanguageResource.GetString("is empty") + ".");

                        // The message shows only the part after the last backslash, e.g.
                        // "C:\caps\A.xml" gives "A.xml"; with no backslash LastIndexOf returns -1
                        // and the whole name is used.
                        if (fieldTypes.Contains(fieldType))
                            throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Field type") + " " + fieldType + " " +
                                                        m_ApplicationData.LanguageResource.GetString("already defined in scale cap file") + " " + FileName.Substring(FileName.LastIndexOf("\\", StringComparison.Ordinal) + 1));

                        // Key example: screen_name "Price" with custom_name "Unit" gives "Price
                        // Unit"; a non-custom field gives "Price ".
                        scaleFields.Add(fieldDisplayName + " " + fieldScreenName, fieldType);
                        // Recorded after the Add, so if the Add throws, the type is not remembered
                        // as seen.
                        fieldTypes.Add(fieldType);

                    }
                    catch (DuplicateKeyException)
                    {

                        // Uses a substring test, so a name already contained in the list, such as
                        // "Tare" inside "Tare Weight,", is not appended again.
                        if (duplicateFieldNames.IndexOf(subNode.Attributes["screen_name"].InnerText,StringComparison.Ordinal) < 0)
                            duplicateFieldNames += subNode.Attributes["screen_name"].InnerText + ",";
                    }
                }

                //Common fields
                XmlNode commonFields = SelectSingleNode("/SCALE/COMMON_FIELD_ATTRIBUTES");

                // A missing COMMON_FIELD_ATTRIBUTES section makes this foreach throw
                // NullReferenceException; the loop only checks that each node has a screen name
                // and stores nothing.
                foreach (XmlNode subNode in commonFields)
                {
                    fileName = "";
                    try
                    {
                        if (subNode != null && subNode.Attributes != null)
                        {
                            fieldDisplayName = "";
                            if (subNode.Attributes["screen_name"] != null)
                            {
                                fieldDisplayName = subNode.Attributes["screen_name"].InnerText;
                            }

                            if (String.IsNullOrEmpty(fieldDisplayName))
                                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The screen name of the field with the file name") + " (" + fileName + ") " +
                                    m_ApplicationData.LanguageResource.GetString("is empty") + ".");
                        }
                    }
                    catch (DuplicateKeyException)
                    {
                        if (duplicateFieldNames.IndexOf(subNode.Attributes["screen_name"].InnerText,StringComparison.Ordinal) < 0)
                            duplicateFieldNames += subNode.Attributes["screen_name"].InnerText + ",";
                    }
                }
            }
            catch (XmlException e)
            {
                // Clears the loaded document before rethrowing; the new exception carries the
                // original's ToString, stack trace included, as its message, not as an inner
                // exception.
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlException(e.ToString());
            }
            catch (XmlProcessingException e)
            {
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlProcessingException(e.ToString());
            }
            catch (Exception e)
            {
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlProcessingException(e.ToString());
            }
            // Raised after the try, so the catch blocks do not rewrap it; by then every other
            // member has already been loaded.
            if (!String.IsNullOrEmpty(duplicateFieldNames))
                throw new DuplicateKeyException(duplicateFieldNames);
        }

        /// <summary>
        ///  Read the different field types allowed by scale
        /// </summary>
        /// <returns>Array list of the different field types</returns>
        public ArrayList ReadFieldsName()
        {
            // Not reset per node, so a FIELD_TYPE without field_type repeats the previous value,
            // or "" if none came before; no uniqueness check is made, so repeated types are
            // returned as they appear.
            string fileType = "";
            ArrayList fieldTypes;
            try
            {
                //read fields
                XmlNodeList fieldList = SelectNodes("/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE");
                fieldTypes = new ArrayList();
                fieldTypes.Clear();
                foreach (XmlNode subNode in fieldList)
                {                    
                    try
                    {
                        if (subNode.Attributes["field_type"] != null)
                        {
                            fileType = subNode.Attributes["field_type"].InnerText;
                        }
                        fieldTypes.Add(fileType);
                    }
                    catch (DuplicateKeyException)
                    {

                        if (duplicateFieldNames.IndexOf(subNode.Attributes["screen_name"].InnerText,StringComparison.Ordinal) < 0)
                            duplicateFieldNames += subNode.Attributes["screen_name"].InnerText + ",";
                    }
                }
                // Thrown inside the try, so it passes through one of the catches below: the
                // document is cleared and the caller receives a rewrapped exception rather than a
                // DuplicateKeyException.
                if (!String.IsNullOrEmpty(duplicateFieldNames))
                    throw new DuplicateKeyException(duplicateFieldNames);
            }
            catch (XmlException e)
            {
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlException(e.ToString());
            }
            catch (XmlProcessingException e)
            {
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlProcessingException(e.ToString());
            }
            catch (Exception e)
            {
                ClearDoc();
                traceLog.WriteError(e.ToString());
                throw new XmlProcessingException(e.ToString());
            }
            return fieldTypes;
        }

        /// <summary>
        /// Reads from the scale the label attributes
        /// </summary>
        /// <returns>Attributes of the scale</returns>
        public Attributes ReadLabelAttributes()
        {
            ReturnInvoker<Attributes> r=null;
            try
            {
                if (r == null)
                    r = () =>
                    {
                        XmlNode itemNode = SelectSingleNode("/SCALE/LABEL_ATTRIBUTES");

                        try
                        {
                            //read label attributes
                            if (itemNode != null)
                                attributes.GetAttributesFromXml(attributes, itemNode, null);
                            return attributes;
                        }
                        catch (XmlProcessingException e)
                        {
                            throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The scale attribute") + " " +
                                m_ApplicationData.LanguageResource.GetString("contains the following error") + "\n" + e.Message);
                        }
                    };
                // DynamicInvoke runs the delegate via reflection, so any exception inside it,
                // including the localized XmlProcessingException, arrives wrapped in
                // TargetInvocationException and the method returns null; on success it returns the
                // same instance as ScaleAttributes, filled again.
                return (Attributes)r.DynamicInvoke(new object[0]);
            }
            catch(System.Reflection.TargetInvocationException)
            { return null; }
        }

        /// <summary>
        /// Builds the field from the field at the given index
        /// </summary>
        /// <param name="fieldIndex">Field index</param>
        /// <returns></returns>
        public LabelField GetField(int fieldIndex)
        {
            string fieldType = "";
            LabelField field = null;

            try
            {
                // Indexes scaleFields by position in ReadFile's insertion order, and the stored
                // value is the field_type string.
                fieldType = (string)scaleFields[fieldIndex];

                // Picks the first FIELD_TYPE whose field_type matches; ReadFile rejects repeated
                // types, so a file it accepted has at most one match.
                XmlNode subNode = SelectSingleNode("/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE[@field_type='" + fieldType + "']");
                // XmlProcessingException from building the field is rethrown with the field type
                // named; XmlException, DuplicateKeyException and NullReferenceException are logged
                // and the method returns null; other exceptions propagate.
                field = new LabelField(subNode, m_ApplicationData);
            }
            catch (XmlProcessingException e)
            {
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The field type") + " " + fieldType + " " +
                    m_ApplicationData.LanguageResource.GetString("contains the following error") + "\n" + e.Message);
            }
            catch (XmlException e)
            {
                System.Diagnostics.Debug.WriteLine(e);
                traceLog.WriteError(e.ToString());
            }
            catch (DuplicateKeyException e)
            {
                System.Diagnostics.Debug.WriteLine(e);
                traceLog.WriteError(e.ToString());
            }
            catch (NullReferenceException e)
            {
                System.Diagnostics.Debug.WriteLine(e);
                traceLog.WriteError(e.ToString());
            }

            // Still null when one of the logged exceptions occurred.
            return field;
        }


        /// <summary>
        /// Get the field information from the scapcap file using the field type
        /// </summary>
        /// <param name="fieldType">Field Type</param>

        public LabelField GetFieldUsingFieldType(string fieldType)
        {
            LabelField field = null;


            try
            {
                XmlNode subNode = SelectSingleNode("/SCALE/FIELD_TYPES_ALLOWED/FIELD_TYPE[@field_type='" + fieldType + "']");

                // Unlike GetField, an unknown field type yields null without constructing a
                // LabelField.
                if (subNode != null)
                {
                    field = new LabelField(subNode, m_ApplicationData);
                }

            }
            catch (XmlProcessingException e)
            {
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("The field type") + " " + fieldType + " " +
                    m_ApplicationData.LanguageResource.GetString("contains the following error") + "\n" + e.Message);
            }
            catch (XmlException e)
            {
                // The type and message are concatenated with no separator, e.g.
                // "GetFieldUsingFieldType WEIGHTSome error".
                traceLog.WriteError("GetFieldUsingFieldType " + fieldType + e.Message);
            }
            catch (DuplicateKeyException e)
            {
                traceLog.WriteError("GetFieldUsingFieldType " + fieldType + e.Message);
            }
            catch (NullReferenceException e)
            {

                traceLog.WriteError("GetFieldUsingFieldType " + fieldType + e.Message);

            }

            return field;
        }
        #endregion

        #region "Public Properties"


        /// <summary>
        /// The scale name
        /// </summary>
        public string ScaleName => scaleName;

        /// <summary>
        /// Overlap allowed in the scale
        /// </summary>
        public bool OverlapAllowed => allowOverlap;

        /// <summary>
        /// Scale filename
        /// </summary>
        public string ScaleFileName => scaleFilename;

        /// <summary>
        /// Sub categorys
        /// </summary>
        public OrderedKeyCollection FieldSubcategories => subCategories;
        /// <summary>
        /// Returns the label attributes defined in the scale cap
        /// </summary>
        public Attributes ScaleAttributes => attributes;

        /// <summary>
        /// Maximum number of fields
        /// </summary>
        public int MaxFieldCount => maxFields;

        /// <summary>
        /// Empty string when the SCALE element has no version attribute or ReadFile has not run.
        /// </summary>
        public string VersionNumber => versionNumber;

        #endregion

    }
}
