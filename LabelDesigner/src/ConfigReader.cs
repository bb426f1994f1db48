using System;
using System.Collections;
using System.Xml;

namespace LabelDesigner
{
    /// <summary>
    /// Handles all reading and saving of the configuration file and storing the
    /// configuration items in a hash table
    /// </summary>
    public class ConfigReader : XmlFileProcessing
    {

        #region Constants
        /// <summary>
        /// File layout: &lt;CONFIG&gt;&lt;ITEM key="name"&gt;value&lt;/ITEM&gt;…&lt;/CONFIG&gt;.
        /// </summary>
        private const string ROOT_ELEMENT = "CONFIG";
        private const string ITEM_ELEMENT = "ITEM";
        private const string KEY_ATTRIBUTE = "key";
        private static string schemaFileName = "";
        #endregion

        #region class variables
        private ApplicationData m_ApplicationData;
        private Hashtable configItems = new Hashtable();
        private TraceLog traceLog = new TraceLog("ConfigReader");
        #endregion

        #region constructors

        /// <summary>
        /// initializes the configuration item reader
        /// </summary>
        /// <param name="fileName">the full path to the configuration file</param>
        /// <param name="data">application wide shared data</param>
        public ConfigReader(string fileName, ApplicationData data)
            : base(fileName, schemaFileName, false, data)
        {
            m_ApplicationData = data;
            // The whole file is read into configItems during construction; the DOM is cleared
            // afterwards, and SaveConfig rebuilds the document from the table.
            ReadXML();
        }

        #endregion

        #region Member Functions
        
        /// <summary>
        /// Returns the value of the specified config item key
        /// Returns empty string if not found
        /// </summary>
        public string ConfigItemValue(string key)
        {
            // A missing key gives "" here, the same as a key stored with no value; use Contains to
            // tell the two apart.
            string configurationValue = "";
            if (configItems.Contains(key))
            {
                configurationValue = (string)configItems[key];
            }            
            return configurationValue;
        }
        
        
        /// <summary>
        /// returns whether the specified config item key exists
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public bool Contains(string key)
        {
            return configItems.Contains(key);
        }

        #region protected members

        /// <summary>
        /// Reads the configuration xml and populates the hashtable.
        /// </summary>
        private void ReadXML()
        {
            string k = "";
            string configItemValue = "";
            try
            {
                //  /CONFIG/ITEM
                XmlNodeList xnlConfigItems = SelectNodes("/" + ConfigReader.ROOT_ELEMENT + "/" + ConfigReader.ITEM_ELEMENT);

                //If missing, throw exception
                if (xnlConfigItems == null)
                {
                    throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString( "Config file") + " " + m_ApplicationData.LanguageResource.GetString("not valid"));
                }
                foreach(XmlNode aConfigItem in xnlConfigItems)
                {
                    configItemValue = "";
                    // An ITEM without a key attribute throws a NullReferenceException, and a
                    // repeated key makes Hashtable.Add throw. Both are rethrown as
                    // XmlProcessingException, so the whole load fails.
                    k = aConfigItem.Attributes[KEY_ATTRIBUTE].InnerText;
                    if (aConfigItem.InnerText != null)
                    {
                        configItemValue = aConfigItem.InnerText;
                    }

                    configItems.Add(k, configItemValue);
                }
            }
            catch (XmlProcessingException ex)
            {
                traceLog.WriteError(ex.ToString());
                // The original exception is logged in full, but only its message is carried into
                // the new exception.
                throw new XmlProcessingException(ex.Message);
            }
            catch (Exception ex)
            {
                traceLog.WriteError(ex.ToString());
                throw new XmlProcessingException(ex.Message);
            }
            finally
            {
                //Clear DOM when done.
                this.ClearDoc();
            }
        }


        #region save
        /// <summary>
        /// sets the value of the specified config item, adding the item if it does not exist
        /// </summary>
        /// <param name="key"></param>
        /// <param name="value"></param>
        public void SetConfigItemValue(string key, string value)
        {
            if (configItems.ContainsKey(key))
            {
                configItems[key] = value;
            }
            else
            {
                configItems.Add(key, value);
            }
        }

        /// <summary>
        /// Rewrites the whole file from configItems, overwriting the existing file. Hashtable order
        /// is not defined, so items may come out in a different order from the file that was read.
        /// </summary>
        public void SaveConfig()
        {
            XmlNode newConfigNode;
            System.Xml.XmlDocument newConfigFile;

            newConfigFile = new System.Xml.XmlDocument();

            try
            {
                XmlDeclaration declaration = newConfigFile.CreateXmlDeclaration("1.0", null, null);
                newConfigFile.AppendChild(declaration);
                newConfigNode = WriteXML(newConfigFile);
                newConfigFile.AppendChild(newConfigNode);

                using (XmlTextWriter writer = new XmlTextWriter(FileName, null))
                {
                    writer.Formatting = Formatting.Indented;
                    newConfigFile.WriteContentTo(writer);

                }
            }
            catch (System.IO.IOException e)
            {
                traceLog.WriteInfo("Could not save Config file in use by another application " + e);
                // Only IOException is translated into XmlProcessingException; any other error
                // propagates unchanged.
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not save config file in use by another application"));
            }
        }


        private XmlNode WriteXML(XmlDocument xDoc)
        {
            XmlElement settingsxDoc = xDoc.CreateElement(ROOT_ELEMENT);

            XmlElement itemElement;
            foreach (object key in configItems.Keys)
            {
                //<ITEM key="applicationName">Application Name</ITEM>

                itemElement = xDoc.CreateElement(ITEM_ELEMENT);
                itemElement.SetAttribute(KEY_ATTRIBUTE, (string)key);

                // Empty values become an empty ITEM element, which reads back as "", so the round
                // trip keeps the same value.
                if (!String.IsNullOrEmpty((string)configItems[key]))
                {
                    itemElement.InnerText = (string)configItems[key];
                }
                settingsxDoc.AppendChild(itemElement);
            }
            return settingsxDoc;
        }
        #endregion
        

        #endregion

        #endregion
    }
}
