/*
 * Loads XML files into an XmlDocument, optionally checks them against an XSD schema, and reads
 * attribute and text values from nodes with fallback defaults. The string overload of
 * LoadXmlDocumentFromFile opens the schema path as an XmlReader and hands it to the reader
 * overload, which loads, reads the schema and validates in that order. XML, schema, IO, argument
 * and invalid-operation failures come back as a LoadResult with Success false, an upper-case
 * message, and an ArgumentException naming the file without its directory, so callers test Success
 * instead of catching.
 */
#region Imports

using System;
using System.IO;
using System.Xml;
using System.Xml.Schema;
using System.Xml.XPath;

#endregion

namespace DormeTo.Utilities
{
    public static class XmlUtilities
    {
        #region Support Methods

        /// <summary>
        /// Falls back to defaultValue in three cases: the input is not an XmlNode, the attribute is
        /// absent, or its value is only whitespace (for example "  ").
        /// </summary>
        public static string GetAttributeValue(IXPathNavigable path, string attributeName, string defaultValue)
        {
            string value = defaultValue;
            XmlNode node = path as XmlNode;
            if (node != null)
            {
                XmlAttribute att = node.Attributes[attributeName];
                if (att != null)
                {
                    value = att.Value;
                }
                if (value.Trim().Length < 1)
                {
                    value = defaultValue;
                }
            }
            return value;
        }

        /// <summary>
        /// Only a non-XmlNode input yields defaultValue; a node with no text returns an empty
        /// string.
        /// </summary>
        public static string GetNodeValue(IXPathNavigable path, string defaultValue)
        {
            string value = defaultValue;
            XmlNode node = path as XmlNode;
            if (node != null)
            {
                value = node.InnerText;
            }
            return value;
        }

        public static LoadResult<XmlDocument> LoadXmlDocumentFromFile(string fullPath, string schemaFile)
        {
            ReturnInvoker<LoadResult<XmlDocument>> invoker = null;
            try
            {
                if (invoker == null)
                {
                    // Running the loader through DynamicInvoke wraps any exception it throws in a
                    // TargetInvocationException. This includes exceptions from XmlReader.Create on
                    // the schema path, and the catch below handles them.
                    invoker = delegate
                                  {
                                      // A null or empty schemaFile loads the document without
                                      // validation.
                                      return string.IsNullOrEmpty(schemaFile)
                                                 ? LoadXmlDocumentFromFile(fullPath, (XmlReader)null)
                                                 : LoadXmlDocumentFromFile(fullPath, XmlReader.Create(schemaFile));
                                  };
                }
                return (LoadResult<XmlDocument>)invoker.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException e)
            {
                // The exception thrown inside the delegate becomes the inner exception of an
                // ArgumentException that carries the schema file name.
                return new LoadResult<XmlDocument>(false, null, "SCHEMA FILE IS INVALID.", new ArgumentException(CommonUtilities.FilterFileName(schemaFile), e.InnerException));
            }
        }

        public static LoadResult<XmlDocument> LoadXmlDocumentFromFile(string fullPath, XmlReader schemaFileReader)
        {
            if (!File.Exists(fullPath))
            {
                return new LoadResult<XmlDocument>(false, null, "FILE DOES NOT EXISTS.", new ArgumentException(CommonUtilities.FilterFileName(fullPath)));
            }
            try
            {
                var doc = new XmlDocument();
                // With no resolver, loading does not fetch external resources such as referenced
                // DTDs or entities.
                doc.XmlResolver = null;
                doc.Load(fullPath);
                if (schemaFileReader != null)
                {
                    LoadResult<XmlDocument> result = null;
                    {
                        Exception readEception = null;
                        var failed = false;
                        try
                        {
                            // The handler records any event raised while reading the schema in
                            // failed instead of letting the read throw.
                            doc.Schemas.Add(XmlSchema.Read(schemaFileReader, delegate { failed = true; }));
                        }
                        catch (ArgumentException xse)
                        {
                            readEception = xse;
                        }
                        catch (XmlSchemaException xse)
                        {
                            readEception = xse;
                        }
                        catch (IOException e)
                        {
                            readEception = e;
                        }
                        if (readEception != null)
                        {
                            result = new LoadResult<XmlDocument>(false, null, "SCHEMA FILE IS INVALID.", readEception);
                        }
                        // If both an exception and a schema event occurred, this later assignment
                        // wins and the message is "SCHEMA FILE VALIDATION FAILED."
                        if (failed)
                        {
                            result = new LoadResult<XmlDocument>(false, null, "SCHEMA FILE VALIDATION FAILED.", new ArgumentException(string.Empty));
                        }
                        if (result != null)
                        {
                            return result;
                        }
                        // The failed flag is reused here and is still false, because any earlier
                        // failure has already returned.
                        if (doc.Schemas.Count > 0)
                        {
                            doc.Validate(delegate { failed = true; });
                        }
                        if (failed)
                        {
                            result = new LoadResult<XmlDocument>(false, null, "FAILED SCHEMA VALIDATION.", new ArgumentException(CommonUtilities.FilterFileName(fullPath)));
                        }
                        if (result != null)
                        {
                            return result;
                        }
                    }
                }
                // Reached when no schema reader was given, or when reading the schema and
                // validating the document raised no events.
                return new LoadResult<XmlDocument>(true, doc);
            }
            catch (InvalidOperationException e)
            {
                // Each handled exception type produces the same "XML LOAD FAILED." result, keeping
                // the original exception as the inner exception.
                return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED.", new ArgumentException(CommonUtilities.FilterFileName(fullPath), e));
            }
            catch (XmlSchemaException e)
            {
                return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED.", new ArgumentException(CommonUtilities.FilterFileName(fullPath), e));
            }
            catch (XmlException e)
            {
                return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED.", new ArgumentException(CommonUtilities.FilterFileName(fullPath), e));
            }
            catch (ArgumentException e)
            {
                return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED.", new ArgumentException(CommonUtilities.FilterFileName(fullPath), e));
            }
            catch (IOException e)
            {
                return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED.", new ArgumentException(CommonUtilities.FilterFileName(fullPath), e));
            }
        }

        #endregion
    }
}
