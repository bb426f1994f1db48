using System;
using System.IO;
using System.Xml;
using System.Xml.Schema;
using KeyboardDesigner.BL.Language;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Utility functions to be shared by hard coded schema handlers
/// Most of the stuff is for querying an XmlDocument for its schema/nodes
internal static class XMLUtils
{
/// Get the property value of a node from the root of the xml document
/// The root XmlElement of the XmlDocument object (not from the XmlDocument object itself)
/// Type of property required (search parameter)
/// Name of property required (search parameter)
/// What to return if no such property was found neither is the root element valid
public static string GetPropertyValue(XmlNode rootElement, string propertyType, string propertyName, string defaultValue)
{
bool found = false;
return GetPropertyValue(rootElement, propertyType, propertyName, defaultValue, out found);
}
/// Get the property value of a node from the root of the xml document
/// The root XmlElement of the XmlDocument object (not from the XmlDocument object itself)
/// Type of property required (search parameter)
/// Name of property required (search parameter)
/// What to return if no such property was found neither is the root element valid
/// Flags if found in xml file
public static string GetPropertyValue(XmlNode rootElement, string propertyType, string propertyName, string defaultValue, out bool found)
{
found = false;
if ((rootElement == null) || string.IsNullOrEmpty(propertyType) || string.IsNullOrEmpty(propertyName))
return defaultValue;
// The values are put into XPath without escaping, so a name containing a quote breaks the query.
XmlNode node = rootElement.SelectSingleNode("property[@type='" + propertyType + "'][@name='" + propertyName + "']");
if (node != null)
{
found = true;
// The match returns the node's inner text, not an attribute.
return GetNodeValue(node, defaultValue);
}
return defaultValue;
}
/// Get the value of any attribute node (not necessarily from the document root)
/// The XmlNode to extract the attribute name from
/// Attribute name as declared in the xsd schema
/// Default value if none is found
/// The value of the attribute node found
public static string GetAttributeValue(XmlNode node, string attributeName) { return GetAttributeValue(node, attributeName, string.Empty); }
public static string GetAttributeValue(XmlNode node, string attributeName, string defaultValue)
{
string value = defaultValue;
if (node != null)
{
XmlAttribute attribute = node.Attributes[attributeName];
if (attribute != null)
value = attribute.Value;
// An attribute that is blank or only whitespace counts as missing, and the default is returned
// instead.
if (value.Trim().Length < 1)
value = defaultValue;
}
return value;
}
/// Get the value of any node (not necessarily from the document root)
/// The XmlNode to extract the attribute name from
/// Default value if none is found
/// The value of the node found
public static string GetNodeValue(XmlNode node) { return GetNodeValue(node, string.Empty); }
public static string GetNodeValue(XmlNode node, string defaultValue)
{
string value = defaultValue;
if (node != null)
value = node.InnerText;
return value;
}
/// Open a specified XML file and load it into an XmlDocument
/// Full path to the file
/// The schema type to validate against else none at all
/// A LoadResult packed XmlDocument
public static LoadResult<XmlDocument> LoadXmlDocumentFromFile(string fullPath, Schema schema)
{
// Validation is turned on for every schema except NONE.
return LoadXmlDocumentFromFile(fullPath, schema, schema != Schema.NONE);
}
/// Open a specified XML file and load it into an XmlDocument
/// Full path to the file
/// The schema type to validate against else none at all
/// Flag to validate document against schema
/// An XmlDocument if successful null otherwise
public static LoadResult<XmlDocument> LoadXmlDocumentFromFile(string fullPath, Schema schema, bool validate)
{
// A missing file gives a failed result instead of throwing.
if (!File.Exists(fullPath))
return new LoadResult<XmlDocument>(false, null, "FILE DOES NOT EXISTS",
new KDLoadResultException("XMLUtils::LoadXmlDocumentFromFile",
Utils.FilterFileName(fullPath)));
try
{
XmlDocument document = new XmlDocument();
document.Load(fullPath);
if (validate)
{
string schemaFile = Utils.GetFile(PathDir.SCHEMAS, GetSchemaFile(schema));
bool failed = false;
Exception exception = null;
LoadResult<XmlDocument> result = null;
try
{
// Errors raised while the schema is read only set a flag. They are reported after the exception
// checks below.
document.Schemas.Add(XmlSchema.Read(XmlReader.Create(schemaFile), (obj, args) =>
{
KDLogger.WriteEntry("Schama file " + Utils.FilterFileName(schemaFile) + " Load Error :" + args.Message);
failed = true;
}));
}
catch (ArgumentException argEx)
{
exception = argEx;
}
catch (XmlSchemaException SmEx)
{
exception = SmEx;
}
catch (IOException IoEx)
{
exception = IoEx;
}
// A load exception is reported before a validation flag, but the flag check that follows can still
// overwrite the result.
if (exception != null)
{
KDLogger.WriteEntry("Schama file " + Utils.FilterFileName(schemaFile) + " Load Failed :" +
exception.Message);
result = new LoadResult<XmlDocument>(false, null, "SCHEMA FILE LOAD FAILED", exception);
}
if (failed)
result = new LoadResult<XmlDocument>(false, null, "SCHEMA FILE VALIDATION FAILED",
new KDLoadResultException("XMLUtils::LoadXmlDocumentFromFile",
Utils.FilterFileName(schemaFile)));
if (result != null)
return result;
// Validation only runs when the schema was actually added, and the same failed flag collects both
// kinds of error.
if (document.Schemas.Count > 0)
document.Validate((obj, args) =>
{
KDLogger.WriteEntry("Error while validating " + Utils.FilterFileName(fullPath) + " by " +
Utils.FilterFileName(schemaFile) + " :" + args.Message);
failed = true;
});
if (failed)
return new LoadResult<XmlDocument>(false, null, "SCHEMA VALIDATION FAILED",
new KDLoadResultException("XMLUtils::LoadXmlDocumentFromFile",
Utils.FilterFileName(fullPath)));
}
// Without validation, any well-formed file succeeds.
return new LoadResult<XmlDocument>(true, document);
}
catch (InvalidOperationException ioEx)
{
KDLogger.WriteEntry("XML file " + Utils.FilterFileName(fullPath) + " Load failed :" + ioEx.Message);
}
catch (XmlSchemaException SmEx)
{
KDLogger.WriteEntry("XML file " + Utils.FilterFileName(fullPath) + " Load failed :" + SmEx.Message);
}
catch (XmlException xmlEx)
{
KDLogger.WriteEntry("XML file " + Utils.FilterFileName(fullPath) + " Load failed :" + xmlEx.Message);
}
catch (ArgumentException argEx)
{
KDLogger.WriteEntry("XML file " + Utils.FilterFileName(fullPath) + " Load failed :" + argEx.Message);
}
catch (IOException IoEx)
{
KDLogger.WriteEntry("XML file " + Utils.FilterFileName(fullPath) + " Load failed :" + IoEx.Message);
}
// Every caught exception is logged and then turns into the same generic failure.
return new LoadResult<XmlDocument>(false, null, "XML LOAD FAILED",
new KDLoadResultException("XMLUtils::LoadXmlDocumentFromFile",
Utils.FilterFileName(fullPath)));
}
/// Retrieves the schema definition file for a given type
/// Type to query
/// xsd schema file name in relation to \Schemas\ directory
private static string GetSchemaFile(Schema schema)
{
switch (schema)
{
case Schema.CAPABILITY:
return "KDE_Capability.xsd";
case Schema.DESIGN:
return "KDE_Design.xsd";
case Schema.TABLE:
return "Tables.xsd";
case Schema.CONFIG:
return "Configuration.xsd";
case Schema.LANGUAGE:
return "Language.xsd";
case Schema.OPERATION:
return "KDE_Operation.xsd";
case Schema.SETTING:
return "KDE_Settings.xsd";
default:
// An unknown schema gives an empty file name, and Utils.GetFile then gets that empty name.
return string.Empty;
}
}
/// Wrapper for inserting a property element (more succinctly)
/// The XmlWriter currently in use, e.g. KDOutlineText()
/// Required, the hbypeType of the property to insert
/// Required, name of property to isert (See HardCodedSchema for each type documentation)
/// The value of the property
internal static void WritePropery(XmlWriter writer, string propertyType, string propertyName, string value)
{
// If the writer or either name is missing, nothing is written at all.
if ((writer == null) || string.IsNullOrEmpty(propertyType) || string.IsNullOrEmpty(propertyName))
return;
// A null value becomes an empty element instead of being skipped.
value = value ?? string.Empty;
writer.WriteStartElement("property");
writer.WriteAttributeString("type", propertyType);
writer.WriteAttributeString("name", propertyName);
writer.WriteString(value);
writer.WriteEndElement();
}
}
}
