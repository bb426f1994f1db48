using System;
using System.Xml;
using System.Xml.Schema;

namespace LabelDesigner
{
    /// <summary>
    /// class for using XSD validated XML files
    /// 
    /// </summary>
    public class XmlFileProcessing : IDisposable
    {
        #region members

        private readonly ApplicationData m_ApplicationData;
        /// <summary>
        /// the name of the XML file
        /// </summary>
        private string fileName = "";
        /// <summary>
        /// the <see cref="XmlDocument"/> loaded
        /// </summary>
        private XmlDocument xmlDoc = null;
        /// <summary>
        /// the error description set by the parsing Exception
        /// </summary>
        private string m_ErrorDescription = "";

        // enable usage by XML API
        /// <summary>
        /// gets the internal <see cref="xmlDoc"/> object
        /// </summary>
        /// <returns>the <see cref="XmlDocument"/> object <see cref="xmlDoc" /></returns>
        public XmlDocument getXmlDoc()
        {
            return xmlDoc;
        }
        /// <summary>
        /// gets or sets the file name of the xml file
        /// </summary>
        public string FileName
        {
            get { return fileName; }
            set { fileName = value; }
        }
        #endregion

        /// <summary>
        /// the XML file extension
        /// </summary>
        private string m_Extension = "xml";
        /// <summary>
        /// the XML schema filename
        /// </summary>
        private string schemaFileName = "";
        /// <summary>
        /// the <see cref="TraceLog"/> for this class
        /// </summary>
        TraceLog traceLog = new TraceLog("XmlFileProcessing");

        /// <summary>
        /// true unless the constructor taking checkExtension sets it; the lazy reload in
        /// SelectNodes and SelectSingleNode uses this value too
        /// </summary>
        private bool checkExtension = true;

        /// <summary>
        /// constructor without loading an XML file
        /// </summary>
        public XmlFileProcessing(ApplicationData data)
        {
            m_ApplicationData = data;
        }
        /// <summary>
        /// constructor loading an XML file with given file name
        /// </summary>
        /// <param name="fileName">the file name to load</param>
        /// <param name="schemaFileName">the schema file name for validation</param>
        public XmlFileProcessing(string fileName, string schemaFileName, ApplicationData data)
            : this(data)
        {
            // the stored name always carries the extension, e.g. "label" becomes "label.xml";
            // LoadDom then finds it already present and does not append it again
            if (checkExtension && !fileName.EndsWith("." + Extension, StringComparison.Ordinal))
                fileName = fileName + "." + Extension;

            this.fileName = fileName;
            SchemaFileName = schemaFileName;
            xmlDoc = XmlFileProcessing.LoadDom(fileName, schemaFileName, traceLog, checkExtension, Extension, m_ApplicationData);
        }
        /// <summary>
        /// constructor loading an XML file with given file name
        /// </summary>
        /// <param name="fileName">the file name to load</param>
        /// <param name="schemaFileName">the schema file name for validation</param>
        /// <param name="checkExtension">indicator wether the extension must be checked</param>
        public XmlFileProcessing(string fileName, string schemaFileName, bool checkExtension, ApplicationData data)
            : this(data)
        {
            // stored as given; LoadDom only extends its own copy, so FileName can lack the
            // extension that was actually loaded
            this.fileName = fileName;
            this.checkExtension = checkExtension;
            SchemaFileName = schemaFileName;
            xmlDoc = XmlFileProcessing.LoadDom(fileName, schemaFileName, traceLog, checkExtension, Extension, m_ApplicationData);
        }


        /// <summary>
        /// gets the internal <see cref="xmlDoc"/> object
        /// </summary>
        /// <param name="nodes">the node selection string (XPATH)</param>
        /// <returns></returns>
        public XmlNodeList SelectNodes(string nodes)
        {
            // loads lazily when no document is held, e.g. after ClearDoc or when only FileName was
            // set; LoadDom throws if FileName is empty
            if (xmlDoc == null)
                xmlDoc = LoadDom(fileName, SchemaFileName, traceLog, checkExtension, Extension, m_ApplicationData);

            // checked after loading, so a load failure is reported before an empty selection
            // string
            if (string.IsNullOrEmpty(nodes))
            {
                traceLog.WriteInfo("No node selection string defined");
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("No node selection string defined"));
            }
            
            // every failure of the XPath selection is rethrown as XmlProcessingException with the
            // file name in front
            try
            {
                return xmlDoc.SelectNodes(nodes);
            }
            catch (XmlException xmlexception)
            {
                traceLog.WriteInfo(fileName + " " + xmlexception.Message);
                throw new XmlProcessingException(fileName + " " + xmlexception.Message);
            }
            catch (Exception ex)
            {
                traceLog.WriteInfo(fileName + " " + ex.Message);
                throw new XmlProcessingException(fileName + " " + ex.Message);
            }
        }

        public XmlNode SelectSingleNode(string selectNode)
        {
            if (xmlDoc == null)
                xmlDoc = LoadDom(fileName, SchemaFileName, traceLog, checkExtension, Extension, m_ApplicationData);

            if (string.IsNullOrEmpty(selectNode))
            {
                traceLog.WriteInfo("No node selection string defined");
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("No node selection string defined"));
            }

            try
            {
                return xmlDoc.SelectSingleNode(selectNode);
            }
            catch (XmlException xmlexception)
            {
                traceLog.WriteInfo(fileName + " " + xmlexception.Message);
                throw new XmlProcessingException(fileName + " " + xmlexception.Message);
            }
            catch (Exception ex)
            {
                traceLog.WriteInfo(fileName + " " + ex.Message);
                throw new XmlProcessingException(fileName + " " + ex.Message);
            }
        }




        /// <summary>
        /// loads the XML document from a given document
        /// this method is used from other classes to load a previously loaded file
        /// which contains some special version informations
        /// </summary>
        /// <param name="xmlDocument">the previously loaded <see cref="XmlDocument"/></param>
        protected void LoadDomFromXDoc(XmlDocument xmlDocument)
        {
            // replaces the document without any validation; later selections use it and do not
            // reload from FileName
            xmlDoc = xmlDocument;
        }

        /// <summary>
        /// loads the XML document from a given filename
        /// </summary>
        /// <param name="fileName">the file name to load</param>
        /// <param name="schemaFileName">the schema file name for validation</param>
        /// <param name="traceLog">a <see cref="TraceLog"/> object for tracing errors in the IDE</param>
        /// <returns>a valid <see cref="XmlDocument"/> object to be used</returns>
        protected static XmlDocument LoadDom(string fileName, string schemaFileName, TraceLog traceLog, bool checkExtension, string extension, ApplicationData applicationData)
        {
            if (string.IsNullOrEmpty(fileName))
            {
                traceLog.WriteInfo("No filename defined");
                throw new XmlProcessingException(applicationData.LanguageResource.GetString("No filename defined"));
            }

            if (checkExtension && !fileName.EndsWith("." + extension, StringComparison.Ordinal))
                fileName = fileName + "." + extension;

            // the path is split at the last backslash only for the message, e.g. "C:\data\a.xml"
            // gives file "a.xml" and folder "C:\data"; without a backslash the folder is shown as
            // ".\"
            if (!System.IO.File.Exists(fileName))
            {
                string datei = "";
                string ordner = "";
                if (fileName.LastIndexOf("\\", StringComparison.Ordinal) >= 0)
                {
                    datei = fileName.Substring(fileName.LastIndexOf("\\", StringComparison.Ordinal) + 1);
                    ordner = fileName.Substring(0, fileName.LastIndexOf("\\", StringComparison.Ordinal));
                }
                else
                {
                    datei = fileName;
                    ordner = ".\\";
                }
                traceLog.WriteInfo(applicationData.LanguageResource.GetString("File") + " " + datei + " " + applicationData.LanguageResource.GetString("does not exist") + "\n\nLocation:" + ordner);
                throw new XmlProcessingException(applicationData.LanguageResource.GetString("File") + " " + datei + " " + applicationData.LanguageResource.GetString("does not exist") + "\n\nLocation:" + ordner);
            }

            // the schema name gets ".xsd" appended and, unless it holds a drive path (":\"), is
            // looked up in the data folder, e.g. "label" becomes DataPath + "schemas\label.xsd";
            // DataPath is joined directly, so it has to end with a backslash
            if (!string.IsNullOrEmpty(schemaFileName) && !schemaFileName.EndsWith(".xsd", StringComparison.Ordinal))
                schemaFileName += ".xsd";

            if (!string.IsNullOrEmpty(schemaFileName) && !schemaFileName.Contains(":\\"))
                schemaFileName = applicationData.DataPath + "schemas\\" + schemaFileName;

            XmlDocument xmlDoc = new XmlDocument();
            XmlReaderSettings xmlReaderSettings = new XmlReaderSettings();

            try
            {
                // validation only happens when the final name ends in ".xml" (ordinal, case
                // sensitive); "label.XML" or other extensions load without a schema
                if (fileName.EndsWith(".xml", StringComparison.Ordinal))
                {
                    // on XML load ValidationType.Schema is forced, so a XSD-file must be validated
                    xmlReaderSettings.ValidationType = ValidationType.Schema;
                    // errors raised while adding the schema are rethrown below with the file name
                    // in front
                    xmlReaderSettings.Schemas.Add(null, schemaFileName);
                }
                else
                {
                    xmlReaderSettings.ValidationType = ValidationType.None;
                }
            }
            catch (System.IO.IOException ioex)
            {
                throw new XmlProcessingException(fileName + " " + ioex.Message);
            }
            catch (Exception aex)
            {
                throw new XmlProcessingException(fileName + " " + aex.Message);
            }


            // declared before the handler because the handler closes it; it is assigned below
            // before Load runs, and validation events only fire during Load
            XmlReader reader = null;
            string validationErrors = string.Empty;
            bool breakValidating = false;

            // warnings are reported too, so a schema warning also ends up in validationErrors and
            // makes the load fail
            xmlReaderSettings.ValidationFlags |= XmlSchemaValidationFlags.ReportValidationWarnings;
            // collected messages fail the load at the end; when the handler closes the reader,
            // Load throws and breakValidating keeps the IO and general catch blocks quiet, so the
            // collected messages are reported as XmlValidationException instead
            xmlReaderSettings.ValidationEventHandler += delegate(object sender, ValidationEventArgs args)
            {
                validationErrors += applicationData.LanguageResource.GetString("Validation") + " " + args.Message + "\n";
                // defined a 500 bytes limit when validating
                // reason: some customers use too long cutting images wich results in endless time delays
                if (validationErrors.Length < 500)
                {
                    breakValidating = true;
                    xmlDoc.RemoveAll();
                    reader.Close();
                }
            };

            reader = XmlReader.Create(fileName, xmlReaderSettings);
            validationErrors = "";

            try
            {
                xmlDoc.Load(reader);
                reader.Close();
            }
            catch (System.IO.IOException ioex)
            {
                // the document is emptied on every load failure, so no partly loaded content is
                // returned
                xmlDoc.RemoveAll();
                reader.Close();
                if (!breakValidating)
                    throw new XmlProcessingException(fileName + " " + ioex.Message);
            }
            catch (XmlException xex)
            {
                // an XmlException is always rethrown, even after the handler stopped validating,
                // so validation messages collected so far are lost in that case
                xmlDoc.RemoveAll();
                reader.Close();
                throw new XmlProcessingException(fileName + " " + xex.Message);
            }
            catch (Exception aex)
            {
                xmlDoc.RemoveAll();
                reader.Close();
                if (!breakValidating)
                    throw new XmlProcessingException(fileName + " " + aex.Message);
            }

            // a document with validation messages is never returned, even if Load itself succeeded
            if (!String.IsNullOrEmpty(validationErrors))
                throw new XmlValidationException(fileName + " " + applicationData.LanguageResource.GetString("failed validation") + "\n" + validationErrors);

            return xmlDoc;
        }

        #region Dispose

        /// <summary>
        /// dispose this class
        /// automatically clearing document
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // only a real Dispose call clears the document; there is nothing unmanaged to release
            if (disposing)
                ClearDoc();
        }
        /// <summary>
        /// public dispose method
        /// automatically clearing document
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// clear the loaded <see cref="XmlDocument"/>
        /// together with automatically disposing
        /// all references are set to null
        /// </summary>
        public void ClearDoc()
        {
            try
            {
                // setting xmlDoc to null makes the next selection reload the file from FileName
                if (xmlDoc != null)
                    xmlDoc.RemoveAll();

                xmlDoc = null;
            }
            catch (Exception ex)
            {
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Closing textReader failed") + " " + ex.Message);
            }
        }

        #endregion

        #region Properties

        /// <summary>
        /// gets or sets the XSD scheme filename
        /// </summary>
        private string SchemaFileName
        {
            get { return schemaFileName; }
            set { schemaFileName = value; }
        }

        /// <summary>
        /// gets or sets the extension of the file
        /// </summary>
        protected string Extension
        {
            get { return m_Extension; }
            set { m_Extension = value; }
        }

        /// <summary>
        /// gets or sets the written error description
        /// </summary>
        protected string ErrorDescription
        {
            get { return m_ErrorDescription; }
            set { m_ErrorDescription = value; }
        }

        #endregion
    }
}
