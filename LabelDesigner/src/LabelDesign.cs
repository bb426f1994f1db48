/*
 * Keeps one label design in memory: its placed fields, label attributes, stationery and the scale
 * and printer capability objects that limit what the design may hold. ReadLabelDesign and
 * ReadXmlDocument build a design from a SCALE_LABEL document, and the SaveLabelDesign overloads go
 * through CreateXmlLabel, ToXmlDocument and WriteXml to write one back, optionally with an HTML
 * report for a move to another scale. While editing, fields are added, removed and re-layered, and
 * UpdateFieldsStatus renumbers their keys, sets per-field and design-wide status flags and decides
 * whether the label is valid. Much of the layout state, such as temporary label size, centring
 * offsets, margins, zoom and scroll, lives in the shared ApplicationData. Status checks rely on
 * the offsets a load stores there.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml;

namespace LabelDesigner
{
  /// <summary>
  /// Builds on XmlFileProcessing, which supplies FileName, Extension, the loaded DOM that
  /// SelectSingleNode queries, ClearDoc and base disposal.
  /// </summary>
  public class LabelDesign : XmlFileProcessing
  {
    /// <summary>
    /// Raised once at the end of every UpdateFieldsStatus run, carrying the combined status flags.
    /// </summary>
    public event EventHandler<DesignStatusChangedEventArgs> DesignStatusChanged;
    /// <summary>
    /// Raised when a field is added, removed or moved and resized, and once more for a removal of
    /// several fields.
    /// </summary>
    public event EventHandler<DesignFieldChangedEventArgs> DesignFieldChanged;
    /// <summary>
    /// Label-level attributes. The constructors and the loader replace the initial set with the
    /// scale capability's ScaleAttributes, and AttributeChanged is attached to whichever set ends
    /// up here.
    /// </summary>
    private Attributes attributes;
    /// <summary>
    /// Placed fields keyed by UniqueKey, which is ScreenName + FieldType + "_" + copy number. For
    /// example, the second "Price" field of type "12" gets key "Price12_2".
    /// </summary>
    private OrderedKeyCollection fields = new OrderedKeyCollection();
    /// <summary>
    /// Field types, or node names when a FIELD node has no field_type, that the scale capability
    /// could not resolve while loading.
    /// </summary>
    private ArrayList invalidFields = new ArrayList();
    /// <summary>
    /// Rebuilt from the fields' SectionId values on every WriteXml call and not read anywhere else
    /// here.
    /// </summary>
    private OrderedKeyCollection sections = new OrderedKeyCollection();
    /// <summary>
    /// Scale and printer capability file names. ".xml" is appended in place when they lack it, so
    /// the longer name stays stored.
    /// </summary>
    private string scaleXMLFilename = "";
    private string printerXMLFilename = "";
    private string labelName = "";
    private string units = "0.1 mm";
    private string designId = "";
    /// <summary>
    /// Written as valid_label. Read from the file on load and recomputed by UpdateFieldsStatus.
    /// </summary>
    private bool validLabel = true;
    private bool receiptDesign;
    private ScaleCapability scaleCap;
    private PrinterCapability printerCap;
    private LabelStationery labelStationery;
    /// <summary>
    /// Mismatched attributes found while loading. Label-level ones go under "#Label Attributes".
    /// Field ones are keyed "count,#ScreenName#type=FieldType", where count numbers repeats of the
    /// same screen name and type.
    /// </summary>
    private Hashtable mismatchedAttributesHashtable = new Hashtable();
    /// <summary>
    /// Holds a DuplicateKeyException from reading the scale file, so loading can continue.
    /// KeyException exposes it.
    /// </summary>
    private DuplicateKeyException duplicateException;
    /// <summary>
    /// Counts how many fields share each ScreenName. It is keyed only by screen name, not by field
    /// type, and drives the copy numbers in UniqueKey.
    /// </summary>
    private OrderedKeyCollection fieldTypeCounts = new OrderedKeyCollection();
    /// <summary>
    /// Label size as laid out on screen. For 90 and 270 degrees, width and height are swapped
    /// against the stationery.
    /// </summary>
    private RectangleF labelSize = RectangleF.Empty;
    /// <summary>
    /// Orientation in degrees. It is set only by CheckAttributeMap from a mapped attribute value,
    /// or through the LabelOrientation setter.
    /// </summary>
    private float angleOfLabel;
    /// <summary>
    /// Design-wide flags aggregated from all fields by UpdateFieldsStatus.
    /// </summary>
    private FieldStatus status;
    /// <summary>
    /// Set by RemoveFields, so each RemoveField skips the status recompute. UpdateFieldsStatus
    /// clears it again.
    /// </summary>
    private bool multiDelete;
    private string traceImageFile = "";
    private readonly TraceLog traceLog = new TraceLog("LabelDesign");
    private string thumbnail = string.Empty;
    /// <summary>
    /// Only incremented, in AddLabelDesignField, so each added field gets a higher ZOrder than
    /// those added before it. SwapBringToFront and SwapSendToBack renumber from 1 on their own.
    /// </summary>
    private int zOrderValue;
    private ApplicationData m_ApplicationData;

    /// <summary>
    /// Bare constructor that ReadXmlDocument uses. The scale, printer and stationery objects stay
    /// null until the loader fills them.
    /// </summary>
    private LabelDesign(ApplicationData data) : base(data)
    {
      m_ApplicationData = data;
      Extension = m_ApplicationData.DesignFileExtension;
      attributes = new Attributes(m_ApplicationData);
    }

    /// <summary>
    /// Label Design which includes the fields, sections etc.
    /// </summary>
    /// <param name="labelId">Label id.</param>
    /// <param name="scaleFile">Scale capability.</param>
    /// <param name="printerFile">Printer capability file.</param>
    /// <param name="labelFile">Label stationery file.</param>
    /// <param name="data">Application data.</param>
    public LabelDesign(string labelId, ScaleCapability scaleFile, PrinterCapability printerFile, LabelStationery labelFile, ApplicationData data)
      : this(scaleFile, printerFile, labelFile, data)
    {
      // Runs after the chained constructor has set up the capabilities and the label size, and
      // only adds the label id written as label_id.
      designId = labelId;
    }
    /// <summary>
    /// Label Design which includes the fields, sections etc.
    /// </summary>
    public LabelDesign(ScaleCapability scaleFile, PrinterCapability printerFile, LabelStationery labelFile, ApplicationData data)
      : this(data)
    {
      scaleCap = scaleFile;
      // The Attributes built in the bare constructor is replaced here by the scale's own set. The
      // AttributeChanged handler is attached to this set at the end.
      attributes = scaleFile.ScaleAttributes;
      scaleXMLFilename = scaleFile.ScaleFileName;
      printerCap = printerFile;
      printerXMLFilename = printerFile.PrinterFileName;
      labelStationery = labelFile;
      Extension = m_ApplicationData.DesignFileExtension;
      // Starts from the unrotated stationery size. The rotation is applied only to the temporary
      // width and height below.
      labelSize = new RectangleF(0, 0, labelStationery.LabelWidth, labelStationery.LabelHeight);
      // The mapped attributes are read once here, before the temporary size is set. Later
      // orientation changes arrive through the AttributeChanged handler attached below.
      CheckMappedLabelAttributes();
      // Publishes the on-screen label size for the current orientation. For example, a 600 x 400
      // stationery at 90 degrees gives TempLabelWidth 400 and TempLabelHeight 600. Any other angle
      // leaves the temporary values as they were.
      if (LabelOrientation == 0 || LabelOrientation == 180)
      {
        m_ApplicationData.TempLabelWidth = labelSize.Width;
        m_ApplicationData.TempLabelHeight = labelSize.Height;
      }

      if (LabelOrientation == 90 || LabelOrientation == 270)
      {
        m_ApplicationData.TempLabelWidth = labelSize.Height;
        m_ApplicationData.TempLabelHeight = labelSize.Width;
      }

      // Keeps angleOfLabel in step with later edits to the mapped orientation attribute for as
      // long as this attribute set is used.
      attributes.AttributeChanged += AttributeChanged;
    }

    /// <summary>
    /// Passes the changed attribute's screen name and new value to the mapping check.
    /// </summary>
    private void AttributeChanged(object sender, AttributeChangedEventArgs ace)
    {
      CheckAttributeMap(ace.Attribute.ScreenName, ace.Attribute.Value);
    }

    /// <summary>
    /// Walks every scale attribute once, so a mapped orientation value already held in the set sets
    /// angleOfLabel.
    /// </summary>
    private void CheckMappedLabelAttributes()
    {
      foreach (FieldAttributes field in attributes.Items.Values)
      {
        CheckAttributeMap(field.ScreenName, field.Value);
      }
    }

    /// <summary>
    /// Looks the screen name up in the application's mapping table. Only the two orientation
    /// mapping ids have an effect: they parse the value with the invariant culture, so "90" becomes
    /// 90f. A non-numeric value makes float.Parse throw a FormatException.
    /// </summary>
    private void CheckAttributeMap(string key, string value)
    {
      string mapId = m_ApplicationData.MappingValues[key];

      // No mapping id means the attribute is not mapped, and nothing changes.
      if (mapId == null)
      {
        return;
      }

      switch (mapId)
      {
        case "orientationVar":
        case "orientationFixed":
          angleOfLabel = float.Parse(value, CultureInfo.InvariantCulture);
          break;
      }
    }

    /// <summary>
    /// Returns the text of the named group "value" from the first match, or an empty string when
    /// nothing matches. ExplicitCapture makes only named groups capture, and the search ignores
    /// case and lets ^ and $ match at each line.
    /// </summary>
    private static string GetMatchResult(string pattern, string data)
    {
      var regex = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Multiline | RegexOptions.ExplicitCapture);
      Match match = regex.Match(data);
      if (match.Success)
      {
        return match.Groups["value"].Value;
      }

      return string.Empty;
    }

    /// <summary>
    /// Creates XML label file.
    /// </summary>
    public void CreateXmlLabel(string saveFileName, Image thumbBitmap, bool async, string conversionReportName)
    {
      // An empty name throws before FileName or any other state is touched.
      if (string.IsNullOrEmpty(saveFileName))
      {
        traceLog.WriteInfo("No savefilename");
        throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Label design filename not defined"));
      }

      // FileName is changed before the document is built, so it keeps the new name even if writing
      // then fails.
      FileName = saveFileName;

      try
      {
        // Builds the whole document first, which can also write the conversion report, and only
        // then opens the target file.
        XmlDocument doc = ToXmlDocument(thumbBitmap, conversionReportName);

        // With a null encoding XmlTextWriter writes UTF-8. WriteContentTo writes the declaration
        // and the SCALE_LABEL root with indenting.
        using (XmlTextWriter xmlfile = new XmlTextWriter(saveFileName, null))
        {
          xmlfile.Formatting = Formatting.Indented;
          doc.WriteContentTo(xmlfile);
        }

        // The unsaved-changes flag is cleared only after the file has been written without an
        // IOException.
        m_ApplicationData.LabelChanged = false;
      }
      catch (IOException ex)
      {
        traceLog.WriteInfo("Could not save label design file in use by another application " + ex);
        throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Could not save label design file in use by another application"));
      }
    }

    /// <summary>
    /// Copies the fields into a list and sorts it with the shared LabelFieldSorter in ascending
    /// mode. Ascending is set on every call because the sorter instance is shared.
    /// </summary>
    private List<LabelField> ZOrderFields()
    {
      var zList = new List<LabelField>();

      foreach (object f in Fields)
      {
        zList.Add((LabelField)f);
      }

      LabelFieldSorter.Instance.Ascending = true;
      zList.Sort(LabelFieldSorter.Instance.Compare);
      return zList;
    }

    /// <summary>
    /// Converts to XML document.
    /// </summary>
    public XmlDocument ToXmlDocument(Image thumbBitmap, string conversionReportName)
    {
      XmlElement eLabel;
      XmlElement eFields;
      XmlElement eSCALE_LABEL;
      XmlDocument labelDoc;
      List<ConversionData> conversionData = new List<ConversionData>();
      Dictionary<string, List<ConversionData>> conversionData_Dict = new Dictionary<string, List<ConversionData>>();
      List<string> FieldsNotAvailableList = new List<string>();
      string targetScaleName = "";

      // With no report name the three report collections are set to null. Each field's WriteXml
      // then gets a null list, and every report step below is skipped.
      if (string.IsNullOrEmpty(conversionReportName))
      {//Check if null or empty 
        conversionData = null;
        conversionData_Dict = null;
        FieldsNotAvailableList = null;
      }

      try
      {
        // The target scale comes from scaleXMLFilename. Setting ScaleFileName before saving
        // therefore changes which fields survive and what the report compares against.
        if (!scaleXMLFilename.EndsWith(".xml", StringComparison.Ordinal))
        {
          scaleXMLFilename += ".xml";
        }
        // The target scale capability is loaded fresh from its file on each save instead of
        // reusing scaleCap.
        var targetscaleCap = new ScaleCapability(scaleXMLFilename, m_ApplicationData);
        XmlNode labelAttsNode = targetscaleCap.SelectSingleNode("/SCALE");
        // scale_name is optional. Without it the report shows an empty target name.
        if (labelAttsNode.Attributes["scale_name"] != null)
        {
          targetScaleName = labelAttsNode.Attributes["scale_name"].InnerText;
        }

        labelDoc = new XmlDocument();

        XmlDeclaration xmlDecl;
        xmlDecl = labelDoc.CreateXmlDeclaration("1.0", "utf-8", null);
        labelDoc.AppendChild(xmlDecl);

        // WriteXml builds the SCALE_LABEL root with its header attributes, stationery, printer,
        // orientation, attributes and sections. FIELDS and thumbnail are appended after those.
        eSCALE_LABEL = WriteXml(labelDoc);
        labelDoc.AppendChild(eSCALE_LABEL);

        eLabel = labelDoc.CreateElement("", "FIELDS", "");
        eSCALE_LABEL.AppendChild(eLabel);

        var targetscaleCapFields = new ArrayList(targetscaleCap.ReadFieldsName());
        // RemovedFields is emptied on every save and then lists the types of fields the target
        // scale does not support.
        m_ApplicationData.RemovedFields.Clear();

        if (FieldsNotAvailableList != null)
        {
          FieldsNotAvailableList.Clear();
        }

        List<LabelField> zOrder2 = new List<LabelField>();
        var zList = ZOrderFields();
        // Walks the fields in sorted order. A field whose type the target scale lacks is left out
        // of the file and recorded. A field whose foreground_field attribute is "true" is held
        // back, so it is written after all others.
        foreach (LabelField field in zList)
        {
          //Check if Target design scale has the same fields as Source design.
          if (targetscaleCapFields.Contains(field.FieldType))
          {//If present generate xml node
            if (field.Attributes.GetAttributeByFileName("foreground_field") != null)
            {
              if (field.Attributes.GetAttributeByFileName("foreground_field").Value != "true")
              {
                eFields = field.WriteXml(labelDoc, targetscaleCap.GetFieldUsingFieldType(field.FieldType), conversionData);
                eLabel.AppendChild(eFields);

                if (conversionData != null)
                {
                  // The report key is UniqueKey with "FieldType_" replaced by a space. For
                  // example, "Price12_2" of type "12" becomes "Price 2". The rows are cloned
                  // because the same list is cleared and refilled for the next field.
                  conversionData_Dict.Add(field.UniqueKey.Replace(field.FieldType + "_", " "), (List<ConversionData>)ApplicationData.CloneObject(conversionData));
                  conversionData.Clear();
                }
              }
              else
              {
                zOrder2.Add(field);
              }
            }
            else
            {
              eFields = field.WriteXml(labelDoc, targetscaleCap.GetFieldUsingFieldType(field.FieldType), conversionData);
              eLabel.AppendChild(eFields);

              if (conversionData != null)
              {
                conversionData_Dict.Add(field.UniqueKey.Replace(field.FieldType + "_", " "), (List<ConversionData>)ApplicationData.CloneObject(conversionData));
                conversionData.Clear();
              }
            }
          }
          else
          {//add to removed fields list
            m_ApplicationData.RemovedFields.Add(field.FieldType);

            if (FieldsNotAvailableList != null)
            {
              // The entry is ScreenText followed by what is left of UniqueKey after removing
              // ScreenName + FieldType + "_". For key "Price12_3" that leaves the copy number "3".
              FieldsNotAvailableList.Add(field.ScreenText + " " + field.UniqueKey.Replace(field.ScreenName + field.FieldType + "_", ""));
            }
          }
        }

        // Second pass: writes the held-back foreground fields, still in sorted order, so they
        // follow every other field inside FIELDS.
        foreach (LabelField field in zOrder2)
        {
          if (field.Attributes.GetAttributeByFileName("foreground_field").Value != "true")
          {
            continue;
          }

          eFields = field.WriteXml(labelDoc, targetscaleCap.GetFieldUsingFieldType(field.FieldType), conversionData);
          eLabel.AppendChild(eFields);

          if (conversionData != null)
          {
            conversionData_Dict.Add(field.UniqueKey.Replace(field.FieldType + "_", " "), (List<ConversionData>)ApplicationData.CloneObject(conversionData));
            conversionData.Clear();
          }
        }

        // The thumbnail element is always written. It is empty when no bitmap is given, otherwise
        // it holds the bitmap as Base64 PNG text.
        eFields = labelDoc.CreateElement("thumbnail");
        if (thumbBitmap != null)
        {
          eFields.InnerText = ImageToBase64(thumbBitmap, ImageFormat.Png);
        }

        eSCALE_LABEL.AppendChild(eFields);

        labelDoc.AppendChild(eSCALE_LABEL);

        #region Conversion Report
        // The report is written only after the whole document has been built. Its
        // ApplicationException for a bad path is not caught below and reaches the caller.
        if (!string.IsNullOrEmpty(conversionReportName))
        {
          GenerateConversionReport(conversionReportName, targetScaleName, conversionData_Dict, FieldsNotAvailableList);
        }

        #endregion

      }
      catch (XmlException ex)
      {
        // Only XmlException is logged with its stack trace and turned into a localized
        // XmlProcessingException.
        traceLog.WriteInfo(m_ApplicationData.LanguageResource.GetString("Saving design failed") + " " + ex.Message + "\n" + ex.StackTrace);
        throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Saving design failed"));
      }

      return labelDoc;
    }

    /// <summary>
    /// Encodes the image in the given format into memory and returns the bytes as a Base64 string.
    /// </summary>
    static string ImageToBase64(Image labelBitmap, ImageFormat format)
    {
      using (MemoryStream ms = new MemoryStream())
      {
        labelBitmap.Save(ms, format);
        byte[] imageBytes = ms.ToArray();
        return Convert.ToBase64String(imageBytes);
      }
    }

    /// <summary>
    /// Decodes the Base64 text and builds an image from a memory stream. The stream is not disposed
    /// here, because Image.FromStream needs its stream to stay open for the image's lifetime.
    /// </summary>
    public static Image Base64ToImage(string base64Data)
    {
      byte[] imageBytes = Convert.FromBase64String(base64Data);
      MemoryStream ms = new MemoryStream(imageBytes, 0, imageBytes.Length);
      ms.Write(imageBytes, 0, imageBytes.Length);
      return Image.FromStream(ms, true);
    }

    /// <summary>
    /// Writes an HTML table comparing each field's properties before and after the move to the
    /// target scale, then lists fields the target lacks.
    /// </summary>
    private void GenerateConversionReport(string conversionReportName, string targetScaleName, Dictionary<string, List<ConversionData>> conversionDictionery, List<string> FieldsNotAvailableList)
    {
      try
      {
        if (!string.IsNullOrEmpty(conversionReportName))
        {
          // A name that ends in neither ".htm" nor ".html" (case ignored) gets ".html" appended.
          // For example, "C:\\out\\report" becomes "C:\\out\\report.html".
          if (!conversionReportName.EndsWith(".htm", true, CultureInfo.CurrentCulture) && !conversionReportName.EndsWith(".html", true, CultureInfo.CurrentCulture))
          {
            conversionReportName += ".html";
          }

          // Only rooted paths whose directory already exists are accepted. A relative name such as
          // "report.html" is always rejected with an ApplicationException after being logged.
          if (Path.IsPathRooted(conversionReportName))
          {
            if (!Directory.Exists(Path.GetDirectoryName(conversionReportName)))
            {
              traceLog.WriteInfo(m_ApplicationData.LanguageResource.GetString("Label Conversion Report Error") + " " + m_ApplicationData.LanguageResource.GetString("Path") + " " + conversionReportName + " " + m_ApplicationData.LanguageResource.GetString("not correct"));
              throw new ApplicationException(m_ApplicationData.LanguageResource.GetString("Label Conversion Report Not Generated") + "\n" + m_ApplicationData.LanguageResource.GetString("Path") + " " + Path.GetDirectoryName(conversionReportName) + " " + m_ApplicationData.LanguageResource.GetString("not correct"));
            }
          }
          else
          {
            traceLog.WriteInfo(m_ApplicationData.LanguageResource.GetString("Label Conversion Report Error") + " " + m_ApplicationData.LanguageResource.GetString("Path") + " " + conversionReportName + " " + m_ApplicationData.LanguageResource.GetString("not correct"));
            throw new ApplicationException(m_ApplicationData.LanguageResource.GetString("Label Conversion Report Not Generated") + "\n" + m_ApplicationData.LanguageResource.GetString("Path") + " " + conversionReportName + " " + m_ApplicationData.LanguageResource.GetString("not correct"));
          }

          // The page has one table with four columns: field, property, value before and value
          // after.
          StringBuilder conversionReport = new StringBuilder();
          conversionReport.Append("<html>\n<head>\n<title>Conversion Report</title>\n<style>\n.headStyle{FONT-WEIGHT: bold;FONT-SIZE: 10pt;COLOR: #444444;FONT-FAMILY: Arial;BACKGROUND-COLOR: #bbbbbb;}\n.rowStyle{FONT-WEIGHT: normal;FONT-SIZE: 10pt;COLOR: #444444;FONT-FAMILY: Arial;BACKGROUND-COLOR: #fefeff;}\n.altRowStyle{FONT-WEIGHT: normal;FONT-SIZE: 10pt;COLOR: #444444;FONT-FAMILY: Arial;BACKGROUND-COLOR: #f1f1f0;}\n.hdrRowStyle{FONT-WEIGHT: bold;FONT-SIZE: 10pt;COLOR: #444444;FONT-FAMILY: Arial;BACKGROUND-COLOR: #e0e0e0;}\n</style>\n</head>\n<body>\n<table border='1' cellpadding='0' cellspacing='1'>\n");
          conversionReport.AppendFormat(CultureInfo.InvariantCulture, "<thead class='headStyle'><th colspan='4' align='left'><h1>Label Conversion Report</h1><br/><h3>Original - {0} &nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Converted to - {1}</h3></th></thead>\n", ScaleName, targetScaleName);
          conversionReport.Append("<thead class='headStyle'><th align='center' width=500>Field</th><th align='left' width=1000>Property</th><th align='left' width=2000>Original Value</th><th align='left' width=2000>New Value</th></thead>\n");
          bool flag;
          List<ConversionData> rows;
          // The first row of each field opens a cell that spans rows.Count rows and shows the
          // field key. flag is cleared after that first row, so later rows add only their three
          // cells. "OK" rows use rowStyle, and the two not-available states use altRowStyle.
          foreach (string key in conversionDictionery.Keys)
          {
            flag = true;
            rows = conversionDictionery[key];
            foreach (ConversionData row in rows)
            {
              switch (row.RowStatus)
              {
                case "OK":
                  conversionReport.AppendFormat(CultureInfo.InvariantCulture, "<tr class='rowStyle' align='left'>" + ((!flag) ? "" : "<td class='rowStyle' align='center' rowspan=" + rows.Count + " >{0}</td>") + "<td>{1}</td><td >{2}</td><td >{3}</td></tr>\n", key, row.Property, row.OriginalValue, row.NewValue);
                  break;
                case "SourceNotAvailable":
                  conversionReport.AppendFormat(CultureInfo.InvariantCulture, "<tr class='altRowStyle' align='left'>" + ((!flag) ? "" : "<td class='rowStyle' align='center' rowspan=" + rows.Count + " >{0}</td>") + "<td>{1}</td><td >{2}</td><td >{3}</td></tr>\n", key, row.Property, row.OriginalValue, row.NewValue);
                  break;
                case "DestinationNotAvailable":
                  conversionReport.AppendFormat(CultureInfo.InvariantCulture, "<tr class='altRowStyle' align='left'>" + ((!flag) ? "" : "<td class='rowStyle' align='center' rowspan=" + rows.Count + " >{0}</td>") + "<td>{1}</td><td >{2}</td><td >{3}</td></tr>\n", key, row.Property, row.OriginalValue, row.NewValue);
                  break;
              }

              flag = false;
            }
          }

          // The list is not null here, because a report is only requested when a report name is
          // given. Each missing field gets one row whose second cell spans three columns.
          for (int i = 0; i < FieldsNotAvailableList.Count; i++)
          {
            conversionReport.AppendFormat(CultureInfo.InvariantCulture, "<tr class='altRowStyle' align='left'><td class='rowStyle' align='center'>{0}</td><td align='center' colspan=3>{1}</td></tr>\n", FieldsNotAvailableList[i], "Not Available");
          }

          conversionReport.Append("</table>\n</body>\n</html>");

          // StreamWriter writes UTF-8 and replaces any existing file with the same name.
          using (TextWriter writer = new StreamWriter(conversionReportName))
          {
            writer.Write(conversionReport.ToString());
            writer.Flush();
            writer.Close();
          }
        }
      }
      catch (TargetInvocationException ex)
      {
        traceLog.WriteInfo(m_ApplicationData.LanguageResource.GetString("Label Conversion Report Error") + " " + ex.InnerException.Message + "\n" + ex.InnerException.StackTrace);
        throw;
      }
    }

    /// <summary>
    /// Writes XML.
    /// </summary>
    public XmlElement WriteXml(XmlDocument label)
    {
      XmlElement eLabel = null;
      XmlElement eSCALE_LABEL;
      XmlElement eSection;

      // Appends ".xml" to the stored scale file name if needed, then re-reads the scale's label
      // attribute definitions from that file for the ATTRIBUTES section.
      if (!scaleXMLFilename.EndsWith(".xml", StringComparison.Ordinal))
        scaleXMLFilename += ".xml";
      ScaleCapability scale = new ScaleCapability(scaleXMLFilename, m_ApplicationData);
      Attributes labelAttributes = scale.ReadLabelAttributes();

      eSCALE_LABEL = label.CreateElement("", "SCALE_LABEL", "");
      eSCALE_LABEL.SetAttribute("name", labelName);
      eSCALE_LABEL.SetAttribute("units", units);
      // Boolean flags are written in lower case. The loader reads them back with bool.Parse, which
      // accepts "true" and "false" in any case.
      eSCALE_LABEL.SetAttribute("receipt_design", ApplicationData.ConvertToLowerString(receiptDesign));
      eSCALE_LABEL.SetAttribute("scale_cap_file", scaleXMLFilename);
      eSCALE_LABEL.SetAttribute("printer_cap_file", printerXMLFilename);
      eSCALE_LABEL.SetAttribute("valid_label", ApplicationData.ConvertToLowerString(validLabel));
      //Update the Label ID with the new value
      if (m_ApplicationData.SaveDesignAs && labelAttributes.GetAttributeByName("Label Format ID") != null)
      {
        eSCALE_LABEL.SetAttribute("label_id", labelAttributes.GetAttributeByName("Label Format ID").Value);
        m_ApplicationData.SaveDesignAs = false;
      }
      else
      {
        eSCALE_LABEL.SetAttribute("label_id", designId);
      }

      eSCALE_LABEL.SetAttribute("trace_image", traceImageFile);
      // View state is saved with the invariant culture. The loader restores zoom and the scroll
      // positions from these attributes.
      eSCALE_LABEL.SetAttribute("zoom", m_ApplicationData.Zoom.ToString(CultureInfo.InvariantCulture));
      eSCALE_LABEL.SetAttribute("hscroll", m_ApplicationData.HScroll.ToString(CultureInfo.InvariantCulture));
      eSCALE_LABEL.SetAttribute("vscroll", m_ApplicationData.VScroll.ToString(CultureInfo.InvariantCulture));

      XmlNode statNode = labelStationery.ToNode(label);
      eSCALE_LABEL.AppendChild(statNode);

      // Copies the printer capability file into PRINTER. Each element below the PRINTER root
      // becomes an element named by its "type" attribute, or by its own name, holding its inner
      // XML as text. ReadInnerXml moves the reader past that element, so nested elements end up
      // inside the text and are not copied on their own.
      eLabel = label.CreateElement("PRINTER");
      if (!printerXMLFilename.EndsWith(".xml", StringComparison.Ordinal))
        printerXMLFilename += ".xml";
      using (XmlTextReader printerReader = new XmlTextReader(printerXMLFilename))
      {
        // With no resolver, the reader does not fetch external DTDs or entities while reading the
        // printer file.
        printerReader.XmlResolver = null;
        while (printerReader.Read())
        {
          if (printerReader.NodeType.Equals(XmlNodeType.Element) && printerReader.Name != "PRINTER")
          {
            if (printerReader.HasAttributes && printerReader.GetAttribute("type") != null)
            {
              eSection = label.CreateElement(printerReader.GetAttribute("type"));
            }
            else
            {
              eSection = label.CreateElement(printerReader.Name);
            }

            eSection.InnerText = Convert.ToString(printerReader.ReadInnerXml(), CultureInfo.InvariantCulture);
            eLabel.AppendChild(eSection);
          }
        }
      }

      eSCALE_LABEL.AppendChild(eLabel);

      eLabel = label.CreateElement("", "ORIENTATION", "");
      eLabel.SetAttribute("value", angleOfLabel.ToString(CultureInfo.InvariantCulture));
      eSCALE_LABEL.AppendChild(eLabel);

      // Writes the scale's attributes in its order. When the design also has an attribute, its
      // value is reset to the scale's default if the scale lists allowed values and the value is
      // not among them. The design's attribute is written when its type matches the scale's,
      // otherwise the scale's definition is written.
      eLabel = label.CreateElement("", "ATTRIBUTES", "");
      // Once any attribute with NumberCondition and type ConditionEnumeration is met, later plain
      // attributes are skipped and later NumberCondition ones are written. Before that, the
      // reverse holds. For example, plain A, number-condition enum B, plain C and number-condition
      // D give A, B and D.
      bool useNumberCondition = false;
      foreach (string key in labelAttributes.AttributeFileNames.Keys)
      {
        if (attributes.AttributeFileNames.Contains(key))
        {
          FieldAttributes fieldAttribute = attributes[attributes.GetAttributeScreenName(key)] as FieldAttributes;
          FieldAttributes labelAttribute = labelAttributes[labelAttributes.GetAttributeScreenName(key)] as FieldAttributes;

          if (labelAttribute.ValueList().Count > 0 &&
              !labelAttribute.ValueList().Contains(fieldAttribute.Value))
          {
            // This changes the design's own attribute value in place, not just the output.
            fieldAttribute.Value = labelAttribute.DefaultValue;
          }

          //Set the Number Condition aspect of it.
          if (fieldAttribute.NumberCondition && fieldAttribute.AttributeType == FieldAttributeType.ConditionEnumeration)
          {
            useNumberCondition = true;
          }

          if ((!fieldAttribute.NumberCondition && !useNumberCondition) || (fieldAttribute.NumberCondition && useNumberCondition))
          {
            if (fieldAttribute.AttributeType == labelAttribute.AttributeType)
            {
              eLabel.AppendChild(fieldAttribute.WriteXml(label));
            }
            else
            {
              eLabel.AppendChild(labelAttribute.WriteXml(label));
            }
          }
        }
        else
        {
          var attribute = labelAttributes[labelAttributes.GetAttributeScreenName(key)] as FieldAttributes;
          if (attribute.NumberCondition && attribute.AttributeType == FieldAttributeType.ConditionEnumeration)
          {
            useNumberCondition = true;
          }

          if ((!attribute.NumberCondition && !useNumberCondition) || (attribute.NumberCondition && useNumberCondition))
          {
            eLabel.AppendChild(attribute.WriteXml(label));
          }
        }
      }

      eSCALE_LABEL.AppendChild(eLabel);

      eLabel = label.CreateElement("", "SECTIONS", "");
      //adding the default section value for all fields
      RectangleF section = new RectangleF(0, 0, 0, 0);
      sections.Clear();
      // Collects the distinct non-empty SectionId values. Every section is set to start at 0,0
      // with the full label width and height, with height taken from LabelHeight.
      foreach (LabelField field in fields.Values)
      {
        if (sections.Contains(field.SectionId))
        {
          section = (RectangleF)sections[field.SectionId];
          section.X = 0;
          section.Y = 0;
          section.Width = LabelWidth;
          //Adjust the height to account for continue stationery
          section.Height = LabelHeight;
          sections[field.SectionId] = section;
        } // add a new section only if the key is not empty
        else if (!string.IsNullOrEmpty(field.SectionId))
        {
          var newSection = new RectangleF(0, 0, LabelWidth, LabelHeight);
          sections.Add(field.SectionId, newSection);
        }
      }

      if (sections.Count > 0)
      {
        foreach (string key in sections.Keys)
        {
          section = (RectangleF)sections[key];
          eSection = label.CreateElement("", "SECTION", "");
          eSection.SetAttribute("id", key);
          // x2 and y2 carry the section's width and height. With X and Y at zero these equal the
          // far corner.
          eSection.SetAttribute("x1", section.X.ToString(CultureInfo.InvariantCulture));
          eSection.SetAttribute("y1", section.Y.ToString(CultureInfo.InvariantCulture));
          eSection.SetAttribute("x2", section.Width.ToString(CultureInfo.InvariantCulture));
          eSection.SetAttribute("y2", section.Height.ToString(CultureInfo.InvariantCulture));
          eLabel.AppendChild(eSection);
        }

        // SECTIONS is added only when at least one field has a section id.
        eSCALE_LABEL.AppendChild(eLabel);
      }

      return eSCALE_LABEL;
    }

    /// <summary>
    /// Saves the label design.
    /// </summary>
    public void SaveLabelDesign(Image thumbBitmap)
    {
      // Saves to the current FileName. If none has been set, CreateXmlLabel throws.
      CreateXmlLabel(FileName, thumbBitmap, true, "");
    }

    /// <summary>
    /// Saves the label design.
    /// </summary>
    public void SaveLabelDesign(string fileName, Image thumbBitmap)
    {
      CreateXmlLabel(fileName, thumbBitmap, true, "");
    }

    /// <summary>
    /// Only this overload passes a report name, which makes ToXmlDocument also write the conversion
    /// report.
    /// </summary>
    public void SaveLabelDesign(string fileName, Image thumbBitmap, bool async, string conversionReportName)
    {
      CreateXmlLabel(fileName, thumbBitmap, async, conversionReportName);
    }

    /// <summary>
    /// Static method for getting a Label Design object from file loaded.
    /// </summary>
    public static LabelDesign ReadLabelDesign(string labelDesignFileName, ApplicationData data, bool converting)
    {
      var trace = new TraceLog("LabelDesign");
      // Parses the file with the design extension and a trace log, then builds the design from the
      // resulting document.
      XmlDocument xDoc = LoadDom(labelDesignFileName, "", trace, true, data.DesignFileExtension, data);
      LabelDesign doc = ReadXmlDocument(xDoc, data, converting);
      // FileName is assigned only after a successful read. Error messages raised while reading are
      // built before this point.
      doc.FileName = labelDesignFileName;
      return doc;
    }

    /// <summary>
    ///    Static method for getting a Label Design object from XML Document object.
    /// </summary>
    /// <returns></returns>
    public static LabelDesign ReadXmlDocument(XmlDocument xmlDoc, ApplicationData applicationData, bool converting)
    {
      // Starts from the bare constructor. The stationery, capabilities and attributes are filled
      // in below as the document is read.
      var labelDesign = new LabelDesign(applicationData);
      var trace = new TraceLog("LabelDesign");
      // Numbers mismatched fields per ScreenName_FieldType, so repeated fields get distinct keys
      // in mismatchedAttributesHashtable.
      var fieldCounter = new Hashtable();

      labelDesign.fields.Clear();
      labelDesign.mismatchedAttributesHashtable.Clear();

      LabelField field = null;
      try
      {
        // The document is loaded into the base class so SelectSingleNode can query it. ClearDoc
        // drops it again on every exit path.
        labelDesign.LoadDomFromXDoc(xmlDoc);
        //reads SCALE_LABEL nodes
        XmlNode nodes = labelDesign.SelectSingleNode("/SCALE_LABEL");
        // Without a SCALE_LABEL root nothing is read, and an empty design is returned.
        if (nodes != null)
        {
          // Each required node or attribute missing throws a localized XmlProcessingException. A
          // missing trace_image only logs a warning.
          if (nodes["STATIONERY"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("STATIONERY tag missing"));
          }

          if (nodes["STATIONERY"].Attributes["name"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("STATIONERY name attribute missing"));
          }

          if (nodes.Attributes["scale_cap_file"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("scale_cap_file attribute missing"));
          }

          if (nodes.Attributes["printer_cap_file"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("printer_cap_file attribute missing"));
          }

          if (nodes.Attributes["valid_label"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("valid_label attribute missing"));
          }

          if (nodes.Attributes["name"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("name attribute missing"));
          }

          if (nodes.Attributes["units"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("units attribute missing"));
          }

          if (nodes.Attributes["receipt_design"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("receipt_design attribute missing"));
          }

          if (nodes.Attributes["label_id"] == null)
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("label_id attribute missing"));
          }

          if (nodes.Attributes["trace_image"] == null)
          {
            trace.WriteWarning(applicationData.LanguageResource.GetString("trace_image attribute missing"));
          }

          // The stationery comes from the application's current stationery file if there is one.
          // Otherwise it comes from the stationery directory under DataPath, or, while converting,
          // from the stationery directory without the DataPath prefix.
          if (applicationData.LabelStationery != null && !string.IsNullOrEmpty(applicationData.LabelStationery.FileName))
          {
            labelDesign.labelStationery = new LabelStationery(applicationData.LabelStationery.FileName, applicationData);
          }
          else if (!converting)
          {

            labelDesign.labelStationery = new LabelStationery(applicationData.DataPath + applicationData.StationeryDir + "\\" + applicationData.StationeryFileName, applicationData);
          }
          else
          {
            labelDesign.labelStationery = new LabelStationery(applicationData.StationeryDir + "\\" + applicationData.StationeryFileName, applicationData);
          }


          // A non-empty stationery name that the stationery file does not define stops the load.
          // An empty name skips this check.
          if (!string.IsNullOrEmpty(nodes["STATIONERY"].Attributes["name"].InnerText) &&
              !labelDesign.labelStationery.GetLabel(nodes["STATIONERY"].Attributes["name"].InnerText))
          {
            // Positions 0, 3 and 4 are name, scale_cap_file and printer_cap_file in the order
            // WriteXml sets them. The values are kept in application data and StationeryError is
            // set before the load is aborted.
            applicationData.LabelName = nodes.Attributes.Item(0).Value.ToString();
            applicationData.ScaleFileName = nodes.Attributes.Item(3).Value.ToString();
            applicationData.PrinterFileName = nodes.Attributes.Item(4).Value.ToString();
            applicationData.StationeryError = true;
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("Stationery name is not defined in label design") + " " + nodes.Attributes["name"].InnerText);
          }

          if (string.IsNullOrEmpty(nodes.Attributes["scale_cap_file"].InnerText))
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("Scale capability file name missing"));
          }

          if (string.IsNullOrEmpty(nodes.Attributes["printer_cap_file"].InnerText))
          {
            throw new XmlProcessingException(applicationData.LanguageResource.GetString("Printer capability file name missing"));
          }

          string scaleFileName = nodes.Attributes["scale_cap_file"].InnerText;
          if (!scaleFileName.EndsWith(".xml", StringComparison.Ordinal))
            scaleFileName += ".xml";
          labelDesign.scaleXMLFilename = scaleFileName;

          // A duplicate key while reading the scale file is kept for KeyException and does not
          // stop the load.
          try
          {
            labelDesign.scaleCap = new ScaleCapability(labelDesign.scaleXMLFilename, applicationData);
            labelDesign.scaleCap.ReadFile();
            applicationData.ScaleCapability = labelDesign.scaleCap;
          }
          catch (DuplicateKeyException drx)
          {
            labelDesign.duplicateException = drx;
          }

          // This Attributes object is dropped right after AddScreenNames. The design uses the
          // scale capability's attribute set.
          Attributes attributes = new Attributes(applicationData);
          attributes.AddScreenNames();
          attributes = null;
          labelDesign.attributes = labelDesign.scaleCap.ScaleAttributes;

          XmlNode attribute = labelDesign.SelectSingleNode("/SCALE_LABEL/ATTRIBUTES");
          // Loads the label attribute values from the file, which also sets the orientation
          // through the mapping check. Any names that could not be matched are recorded as
          // mismatched.
          string attmissing = labelDesign.InitializeLabelAttributes(attribute);
          if (!string.IsNullOrEmpty(attmissing))
          {
            labelDesign.mismatchedAttributesHashtable.Add("#Label Attributes", attmissing);
          }

          string printerFileName = nodes.Attributes["printer_cap_file"].InnerText;
          if (!printerFileName.EndsWith(".xml", StringComparison.Ordinal))
            printerFileName += ".xml";
          labelDesign.printerXMLFilename = printerFileName;

          labelDesign.printerCap = new PrinterCapability(labelDesign.printerXMLFilename, applicationData);
          // bool.Parse throws on anything other than "true" or "false". The general catch below
          // turns that into a load failure.
          labelDesign.validLabel = bool.Parse(nodes.Attributes["valid_label"].InnerText);
          labelDesign.labelName = nodes.Attributes["name"].InnerText;
          labelDesign.units = nodes.Attributes["units"].InnerText;
          labelDesign.receiptDesign = bool.Parse(nodes.Attributes["receipt_design"].InnerText);
          labelDesign.designId = nodes.Attributes["label_id"].InnerText;
          labelDesign.traceImageFile = "";
          // The trace image is taken from the stationery, not from the file's trace_image
          // attribute.
          labelDesign.traceImageFile = labelDesign.labelStationery.TracingImage;

          // Orientation here comes from the loaded attributes. Any angle other than 0, 90, 180 or
          // 270 leaves labelSize empty.
          if (labelDesign.LabelOrientation == 0 || labelDesign.LabelOrientation == 180)
          {
            labelDesign.labelSize = new RectangleF(0, 0, labelDesign.LabelWidth, labelDesign.LabelHeight);
          }
          else if (labelDesign.LabelOrientation == 90 || labelDesign.LabelOrientation == 270)
          {
            labelDesign.labelSize = new RectangleF(0, 0, labelDesign.LabelHeight, labelDesign.LabelWidth);
          }

          applicationData.TempOrientation = labelDesign.LabelOrientation;
          applicationData.TempLabelWidth = labelDesign.labelSize.Width;
          applicationData.TempLabelHeight = labelDesign.labelSize.Height;

          //Read the attribute values
          if (nodes.Attributes["zoom"] != null)
          {
            // Zoom and scroll values are read as doubles and rounded by Convert.ToInt32 to the
            // nearest integer, with halves going to the even one, so "2.5" becomes 2. Zoom is
            // reset to the default value even when the attribute is missing.
            double zoomValue = Convert.ToDouble(nodes.Attributes["zoom"].Value, CultureInfo.InvariantCulture);
            applicationData.DefaultZoomValue = Convert.ToInt32(zoomValue, CultureInfo.InvariantCulture);
          }

          applicationData.Zoom = applicationData.DefaultZoomValue;

          if (nodes.Attributes["hscroll"] != null)
          {
            double horizon = Convert.ToDouble(nodes.Attributes["hscroll"].Value, CultureInfo.InvariantCulture);
            applicationData.HScroll = Convert.ToInt32(horizon, CultureInfo.InvariantCulture);
          }

          if (nodes.Attributes["vscroll"] != null)
          {
            double vertical = Convert.ToDouble(nodes.Attributes["vscroll"].Value, CultureInfo.InvariantCulture);
            applicationData.VScroll = Convert.ToInt32(vertical, CultureInfo.InvariantCulture);
          }

          // Centres the label in the display area. For example, a display 1000 units wide and a
          // label 600 wide give TempX 200. UpdateFieldsStatus subtracts these offsets to get label
          // coordinates.
          applicationData.TempX = (applicationData.PixelsToUnitsXF(applicationData.DPWidth) - labelDesign.labelSize.Width) / 2;
          applicationData.TempY = (applicationData.PixelsToUnitsXF(applicationData.DPHeight) - labelDesign.labelSize.Height) / 2;
          applicationData.LabelSize = labelDesign.labelSize.Size;
          //read fields <FIELD>
          XmlNode fldnodes = labelDesign.SelectSingleNode("/SCALE_LABEL/FIELDS");
          string fieldTypeValue = "";

          foreach (XmlNode node in fldnodes)
          {
            field = null;
            fieldTypeValue = "";
            if (node.Attributes["field_type"] != null)
            {
              fieldTypeValue = node.Attributes["field_type"].InnerText;
              // Resolves each FIELD node against the scale capability by its field_type. Nodes
              // that do not resolve end up in invalidFields.
              field = labelDesign.scaleCap.GetFieldUsingFieldType(fieldTypeValue);
            }

            if (field != null)
            {
              int count = 0;
              // The custom name is set or cleared for every node before the field is initialized,
              // so a name never carries over from the previous node.
              if (node["custom_name"] != null && node["custom_name"].Attributes["value"] != null)
              {
                applicationData.FieldCustomName = node["custom_name"].Attributes["value"].Value;
              }
              else
              {
                applicationData.FieldCustomName = "";
              }

              bool conditionEnumVal = false;

              field.InitializeUsingLabelDesignData(node, ref conditionEnumVal);
              // When initialization reports a condition enumeration, the node is read again as
              // field type "251".
              if (conditionEnumVal)
              {
                field = labelDesign.scaleCap.GetFieldUsingFieldType("251");
                if (field != null)
                {
                  field.InitializeUsingLabelDesignData(node, ref conditionEnumVal);
                }
              }

              // Repeated mismatches are numbered per screen name and type. For example, the second
              // mismatched "Price" of type "12" is stored under "2,#Price#type=12".
              if (!string.IsNullOrEmpty(field.MismatchedAttributes))
              {
                if (fieldCounter.Contains(string.Format("{0}_{1}", field.ScreenName, field.FieldType)))
                {
                  count = (int)fieldCounter[string.Format("{0}_{1}", field.ScreenName, field.FieldType)];
                  fieldCounter[string.Format("{0}_{1}", field.ScreenName, field.FieldType)] = ++count;
                }
                else
                {
                  count = 1;
                  fieldCounter.Add(string.Format("{0}_{1}", field.ScreenName, field.FieldType), count);
                }

                labelDesign.mismatchedAttributesHashtable.Add(string.Format("{0},#{1}#type={2}", count, field.ScreenName, field.FieldType), field.MismatchedAttributes);
              }

              // Adding assigns the field's z-order, copy number and UniqueKey in file order.
              labelDesign.AddLabelDesignField(field);
            }
            else
            {
              labelDesign.invalidFields.Add(string.IsNullOrEmpty(fieldTypeValue) ? node.Name : fieldTypeValue);
              trace.WriteError(string.Format("ReadLabelDesign Invalid field {0} not added to design", string.IsNullOrEmpty(fieldTypeValue) ? node.Name : fieldTypeValue));
            }
          } //End for Reading FIELD nodes

          XmlNode thumbNode = labelDesign.SelectSingleNode("/SCALE_LABEL/thumbnail");
          if (thumbNode != null)
          {
            labelDesign.thumbnail = thumbNode.InnerText;
          }
        }

        // The handler is attached only after all attributes have been loaded, so reading them does
        // not go through AttributeChanged.
        labelDesign.attributes.AttributeChanged += labelDesign.AttributeChanged;
        labelDesign.ClearDoc();
      }
      catch (XmlProcessingException ex)
      {
        // Every failure path clears the loaded document and logs before rethrowing. The message
        // names the file by the part after its last backslash.
        labelDesign.ClearDoc();
        trace.WriteError("ReadLabelDesign " + ex);

        // The space before "failed" is included only when FileName is not empty.
        throw new XmlProcessingException(String.Format("{0} {1}{2}{3}\n{4}",
          new object[] {applicationData.LanguageResource.GetString("Loading Design"), labelDesign.FileName.Substring(labelDesign.FileName.LastIndexOf("\\", StringComparison.Ordinal) + 1),
                    string.IsNullOrEmpty(labelDesign.FileName)?"":" ", applicationData.LanguageResource.GetString("failed"),ex.Message}), ex);
      }
      catch (XmlValidationException vex)
      {
        labelDesign.ClearDoc();
        string arg = vex.Message;
        string moremsg = "";
        trace.WriteError("ReadLabelDesign " + vex);

        // Long validation messages are cut at the first newline at or after character 455, and the
        // user is pointed to the log. A message longer than 455 characters with no newline after
        // that point is cut at character 455.
        if (vex.Message.Length > 455)
        {
          int cutIndex = vex.Message.IndexOf("\n", 455, StringComparison.Ordinal);
          arg = vex.Message.Substring(0, cutIndex < 0 ? 455 : cutIndex);
          moremsg += "\n\n" + applicationData.LanguageResource.GetString("See log file for more details");
        }

        throw new XmlValidationException(String.Format("{0} {1} {2}\n{3} \n{4}",
          new object[] {applicationData.LanguageResource.GetString("Loading Design"), labelDesign.FileName.Substring(labelDesign.FileName.LastIndexOf("\\", StringComparison.Ordinal) + 1),
                    applicationData.LanguageResource.GetString("failed"),arg,moremsg}), vex);
      }
      catch (XmlException ex)
      {
        // Plain XML parse errors are rethrown as XmlProcessingException with the parser's message.
        // Any other exception gets the same treatment in the last catch.
        labelDesign.ClearDoc();
        trace.WriteError("ReadLabelDesign " + ex);
        throw new XmlProcessingException(String.Format("{0} {1}",
          new object[] {applicationData.LanguageResource.GetString("Loading Design failed"), ex.Message}), ex);
      }
      catch (Exception ex)
      {
        labelDesign.ClearDoc();
        trace.WriteError("ReadLabelDesign " + ex);

        throw new XmlProcessingException(String.Format("{0} \n{1}", new object[] { applicationData.LanguageResource.GetString("Loading Design failed"), ex.Message }), ex);
      }

      return labelDesign;
    }
    /// <summary>
    /// Initializes the label attributes.
    /// </summary>
    /// <param name="nodes">The nodes.</param>
    /// <returns></returns>
    public string InitializeLabelAttributes(XmlNode nodes)
    {
      // Reads each child node's value and type attributes into the label attributes, recursing
      // into child nodes first. Returns a list of "key, " entries for names the set does not know,
      // or whose non-empty value could not be mapped. For example, an unknown node <foo
      // value="x"/> adds "foo, ".
      string key = "";
      string val = "";
      string type = "";
      string nodeList = "";
      string mappedValue;
      string attrScreenName;

      if (nodes != null)
      {
        attributes.Initializing = true;
        foreach (XmlNode node in nodes)
        {
          key = node.Name;
          val = "";
          type = "";
          if (node.HasChildNodes)
          {
            nodeList += InitializeLabelAttributes(node);
          }

          if (key != null)
          {
            if (node.Attributes["value"] != null)
            {
              val = node.Attributes["value"].InnerText;
            }

            if (node.Attributes["type"] != null)
            {
              type = node.Attributes["type"].InnerText;
            }

            bool checkChange = false;
            mappedValue = attributes.SetAttributeUsingFileName(key, val, type, ref checkChange);
            attrScreenName = attributes.GetAttributeScreenName(key);

            if (string.IsNullOrEmpty(attrScreenName) || (string.IsNullOrEmpty(mappedValue) && !string.IsNullOrEmpty(val)))
            {
              nodeList += key + ", ";
            }

            // Every loaded attribute also goes through the mapping check, so a mapped orientation
            // in the file sets angleOfLabel.
            CheckAttributeMap(attrScreenName, mappedValue);
          }
        }
      }
      else
      {
        traceLog.WriteError("No Label attributes found");
      }


      attributes.Initializing = false;
      return nodeList;
    }

    /// <summary>
    /// Updates the field attribute.
    /// </summary>
    /// <param name="fieldKeyName">Name of the key.</param>
    /// <param name="attributeScreenName">Name of the attribute screen.</param>
    /// <param name="screenValue">The screen value.</param>
    /// <param name="selectType">Type of the select.</param>
    /// <returns></returns>
    public bool UpdateFieldAttribute(string fieldKeyName, string attributeScreenName, string screenValue, string selectType)
    {
      bool updateSucceeded = false;
      // Looks the field up by its UniqueKey. Returns false without changing anything when the key
      // is not in the design.
      LabelField field = (LabelField)fields[fieldKeyName];
      if (field != null)
      {
        field.Attributes.SetAttributeUsingScreenName(attributeScreenName, screenValue, selectType);
        updateSucceeded = true;
      }

      return updateSucceeded;
    }

    /// <summary>
    /// Undoes the field attribute.
    /// </summary>
    /// <param name="fieldKeyName">Name of the key.</param>
    /// <param name="attributeScreenName">Name of the attribute screen.</param>
    /// <param name="screenValue">The screen value.</param>
    /// <param name="selectType">Type of the select.</param>
    /// <returns></returns>
    public bool UndoFieldAttribute(string fieldKeyName, string attributeScreenName, string screenValue, string selectType)
    {
      bool updateSucceeded = false;
      // Unlike UpdateFieldAttribute, this matches the field by the invariant-culture text of its
      // GetHashCode value, not by its UniqueKey, and stops at the first match.
      for (int i = 0; i < fields.Count; i++)
      {
        if (fields[i] != null)
        {
          if (fields[i].GetHashCode().ToString(CultureInfo.InvariantCulture) == fieldKeyName)
          {
            ((LabelField)fields[i]).Attributes.SetAttributeUsingScreenName(attributeScreenName, screenValue, selectType);

            updateSucceeded = true;
            break;
          }
        }
      }

      return updateSucceeded;
    }

    /// <summary>
    /// Gets the field.
    /// </summary>
    /// <param name="fieldStoreIndex">Index of the field store.</param>
    /// <returns></returns>
    public LabelField GetField(int fieldStoreIndex)
    {
      // Both lookups go to the scale capability's field definitions, not to the fields placed on
      // this design.
      return scaleCap.GetField(fieldStoreIndex);
    }

    /// <summary>
    /// Gets the field by type.
    /// </summary>
    /// <param name="fieldType">Type of the field.</param>
    /// <returns></returns>
    public LabelField GetFieldByType(string fieldType)
    {
      return scaleCap.GetFieldUsingFieldType(fieldType);
    }

    /// <summary>
    /// Gets the field by key.
    /// </summary>
    /// <param name="key">The key.</param>
    /// <returns></returns>
    public LabelField GetFieldByKey(string key)
    {
      LabelField fieldValue = null;
      for (int i = 0; i < fields.Count; i++)
      {
        // Matches on the hash-code text, the same as UndoFieldAttribute. Returns null when no
        // field matches.
        if (fields[i].GetHashCode().ToString(CultureInfo.InvariantCulture) == key)
        {
          fieldValue = (LabelField)fields[i];
          break;
        }
      }

      return fieldValue;
    }

    /// <summary>
    /// Fieldses the moved resized.
    /// </summary>
    /// <param name="movedFields">The moved fields.</param>
    public void FieldsMovedResized(LabelField[] movedFields)
    {
      if (movedFields != null)
      {
        // Only raises the change event. Positions are not changed here.
        OnDesignFieldChanged(new DesignFieldChangedEventArgs(ActionHistory.FieldMoveResize, movedFields));
      }
    }

    /// <summary>
    /// Undoes the field move resize.
    /// </summary>
    /// <param name="field">The field.</param>
    public void UndoFieldMoveResize(LabelField field)
    {
      // Writes the field's current positions back into its four coordinate attributes. For
      // imperial measurement, units are converted to inches and rounded to each attribute's DP
      // decimal places. Fields not in the design are ignored.
      if (field != null && fields.Contains(field.UniqueKey))
      {
        if (m_ApplicationData.MeasurementType == "imperial")
        {
          UpdateFieldAttribute(field.UniqueKey, "X1 Coordinate", Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(field.PositionX), field.Attributes.GetAttributeByName("X1 Coordinate").DP), CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "X2 Coordinate", Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(field.PositionX2), field.Attributes.GetAttributeByName("X2 Coordinate").DP), CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "Y1 Coordinate", Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(field.PositionY), field.Attributes.GetAttributeByName("Y1 Coordinate").DP), CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "Y2 Coordinate", Convert.ToString(Math.Round(m_ApplicationData.UnitsToInches(field.PositionY2), field.Attributes.GetAttributeByName("Y2 Coordinate").DP), CultureInfo.InvariantCulture), "");
        }
        else
        {
          UpdateFieldAttribute(field.UniqueKey, "X1 Coordinate", field.PositionX.ToString(CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "X2 Coordinate", field.PositionX2.ToString(CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "Y1 Coordinate", field.PositionY.ToString(CultureInfo.InvariantCulture), "");
          UpdateFieldAttribute(field.UniqueKey, "Y2 Coordinate", field.PositionY2.ToString(CultureInfo.InvariantCulture), "");
        }
      }
    }

    /// <summary>
    /// Adds the label design field.
    /// </summary>
    /// <param name="field">The field.</param>
    public void AddLabelDesignField(LabelField field)
    {
      // Each added field gets the next z value, so it sits above every field added before it.
      zOrderValue++;
      field.ZOrder = zOrderValue;
      int copyNumbers = 0;

      /*
        Add the Id to the Hastable if does not exist. 
        Field Status - Will +1 every time the user adds the identical field to the design.
        OffLabel - If the Field Bounding Box intersects with rectangle that represents the Label size.
        Overlap - If the Field Bounding Box intersects with any other field in teh design.
      */
      if (fieldTypeCounts.Contains(field.ScreenName))
      {
        // A repeat screen name takes the next copy number. For example, a third "Price" of type
        // "12" becomes copy 3 with key "Price12_3".
        copyNumbers = (int)fieldTypeCounts[field.ScreenName];
        copyNumbers++;

        // Flagged only above MaxFieldCount, the same rule that UpdateFieldsStatus uses.
        if (copyNumbers > field.MaxFieldCount)
        {
          field.Status = FieldStatus.FieldCopyCountExceeded;
        }
        else
        {
          field.Status &= ~FieldStatus.FieldCopyCountExceeded;
        }

        // fields.Count is measured before this field is added, and this check runs only for
        // repeated screen names. Status is assigned, not combined, so a field past both limits
        // keeps only LabelFieldCountExceeded.
        if (fields.Count > scaleCap.MaxFieldCount)
        {
          field.Status = FieldStatus.LabelFieldCountExceeded;
        }
        else
        {
          field.Status &= ~FieldStatus.LabelFieldCountExceeded;
        }

        if (field.Status != 0)
        {
          traceLog.WriteInfo("Status of " + field.ScreenName + field.FieldType + "_" + copyNumbers + " is " + field.Status);
        }

        field.CopyNumber = copyNumbers;
        field.UniqueKey = field.ScreenName + field.FieldType + "_" + copyNumbers;
        fields.Add(field.UniqueKey, field);
        fieldTypeCounts[field.ScreenName] = copyNumbers;
      }
      else
      {
        // copyNumbers is still 0 here, so the log line ends in "_0" even though the field becomes
        // copy 1.
        if (field.Status != 0)
        {
          traceLog.WriteInfo("Status of " + field.ScreenName + field.FieldType + "_" + copyNumbers + " is " + field.Status);
        }

        field.UniqueKey = field.ScreenName + field.FieldType + "_1";
        fields.Add(field.UniqueKey, field);
        field.CopyNumber = 1;
        fieldTypeCounts.Add(field.ScreenName, 1);
      }

      // Raises the change event for each single add.
      OnDesignFieldChanged(new DesignFieldChangedEventArgs(true, field));
    }

    /// <summary>
    /// Removes the field.
    /// </summary>
    /// <param name="field">The field.</param>
    public void RemoveField(LabelField field)
    {
      int fieldCount = 0;
      // The screen name must already be counted, otherwise an ArgumentException is thrown and
      // nothing is removed. The key is rebuilt from ScreenName, FieldType and CopyNumber, and
      // matches UniqueKey while the two stay in step.
      if (fieldTypeCounts.Contains(field.ScreenName))
      {
        fieldCount = (int)fieldTypeCounts[field.ScreenName];
        if (fieldCount == 1)
        {
          // The count entry is removed when its last copy goes. The remaining copies keep their
          // old numbers until UpdateFieldsStatus renumbers them.
          fieldTypeCounts.Remove(field.ScreenName);
        }
        else
        {
          --fieldCount;
          fieldTypeCounts[field.ScreenName] = fieldCount;
        }

        fields.Remove(field.ScreenName + field.FieldType + "_" + field.CopyNumber);
      }
      else
      {
        throw new ArgumentException("Field " + field.ScreenName + " not on label");
      }

      // During a multi-field removal the status recompute is left to RemoveFields, which runs it
      // once at the end.
      if (!multiDelete)
      {
        UpdateFieldsStatus();
      }

      OnDesignFieldChanged(new DesignFieldChangedEventArgs(false, field));
    }

    /// <summary>
    /// Swaps the bring to front.
    /// </summary>
    /// <param name="selectedFields">The selected fields.</param>
    public void SwapBringToFront(ArrayList selectedFields)
    {
      // Sorts the selection with FieldSorter, then renumbers the other fields from 1 in their
      // current layer order and gives the selection the highest values. For example, A=1, B=2, C=3
      // with A selected become B=1, C=2, A=3.
      FieldSorter.Instance.Ascending = true;
      selectedFields.Sort(FieldSorter.Instance);

      var zList = new List<LabelField>();

      for (int i = 0; i < fields.Count; i++)
      {
        zList.Add((LabelField)fields[i]);
      }

      LabelFieldSorter.Instance.Ascending = true;
      zList.Sort(LabelFieldSorter.Instance.Compare);

      int zValue = 1;

      foreach (LabelField f in zList)
      {
        if (!selectedFields.Contains(f))
        {
          f.ZOrder = zValue++;
        }
      }

      foreach (LabelField f in selectedFields)
      {
        f.ZOrder = zValue++;
      }
    }

    /// <summary>
    /// Swaps the send to back.
    /// </summary>
    /// <param name="selectedFields">The selected fields.</param>
    public void SwapSendToBack(ArrayList selectedFields)
    {
      // Mirror of SwapBringToFront: the sorted selection takes the lowest values and the rest
      // follow in layer order. For example, A=1, B=2, C=3 with C selected become C=1, A=2, B=3.
      FieldSorter.Instance.Ascending = true;
      selectedFields.Sort(FieldSorter.Instance);

      var zList = new List<LabelField>();

      for (int i = 0; i < fields.Count; i++)
      {
        zList.Add((LabelField)fields[i]);
      }

      LabelFieldSorter.Instance.Ascending = true;
      zList.Sort(LabelFieldSorter.Instance.Compare);

      int zValue = 1;

      foreach (LabelField f in selectedFields)
      {
        f.ZOrder = zValue++;
      }

      foreach (LabelField f in zList)
      {
        if (!selectedFields.Contains(f))
        {
          f.ZOrder = zValue++;
        }
      }
    }

    /// <summary>
    /// Updates the fields status.
    /// </summary>
    public void UpdateFieldsStatus()
    {
      // Rebuilds fieldTypeCounts and the field collection from scratch in the current order. This
      // gives fields consecutive copy numbers and keys, sets each field's status flags, then
      // combines them into the design status and the valid flag.
      int copyNumbers = 0;
      fieldTypeCounts.Clear();
      var updatedFields = new OrderedKeyCollection();
      int labelStatus = 0;
      int overlapStatus = 0;
      int fieldCountStatus = 0;
      int copyCountStatus = 0;
      RectangleF fieldRect = RectangleF.Empty;
      RectangleF labelRect = RectangleF.Empty;

      //The label size starts from the printer size if the machine prints outside the printer
      //head area, namely (df_top, df_bottom; from the printer design file).
      //But the first field location starts from 0,0 of the printer head.
      // ie label_rect_ptr->size.width = label_width + df_left + df_right;
      //    label_rect_ptr->size.height = label_height + df_top + df_bottom;

      float marginLeft = 0f, marginRight = 0f, marginTop = 0f, marginBottom = 0f;

      // Maps the printer's left, right and bottom margins onto the sides of the rotated label.
      // Each angle leaves one side with no margin, and angles other than the four right angles
      // leave all margins at zero.
      if (LabelOrientation == 0)
      {
        marginLeft = m_ApplicationData.TempLeftMargin;
        marginRight = m_ApplicationData.TempRightMargin;
        marginBottom = m_ApplicationData.TempBottomMargin;
        marginTop = 0;
      }
      else if (LabelOrientation == 90)
      {
        marginLeft = m_ApplicationData.TempBottomMargin;
        marginRight = 0;
        marginBottom = m_ApplicationData.TempRightMargin;
        marginTop = m_ApplicationData.TempLeftMargin;
      }
      else if (LabelOrientation == 180)
      {
        marginLeft = m_ApplicationData.TempRightMargin;
        marginRight = m_ApplicationData.TempLeftMargin;
        marginBottom = 0;
        marginTop = m_ApplicationData.TempBottomMargin;
      }
      else if (LabelOrientation == 270)
      {
        marginLeft = 0;
        marginRight = m_ApplicationData.TempBottomMargin;
        marginBottom = m_ApplicationData.TempLeftMargin;
        marginTop = m_ApplicationData.TempRightMargin;
      }

      // Printable rectangle at the origin. For example, a 600 x 400 label at 0 degrees with
      // margins of 10 left, 10 right and 20 bottom gives 580 x 380.
      labelRect.Width = labelSize.Width - (marginLeft + marginRight);
      labelRect.Height = labelSize.Height - (marginBottom + marginTop);
      /*
         1) As we go through the list of fields we would like to count how many fields of the same
         type are on the design and give each field an index so we know how to
         know how many copies of any field we could have.
         Store the type in a Hashtable as the key the value will be the number of copies encountered.
         2) Process each field to see what its overlap status is and what is it's size with respect to
         the Label size.
      */
      foreach (LabelField f in fields.Values)
      {
        if (fieldTypeCounts.Contains(f.ScreenName))
        {
          copyNumbers = (int)fieldTypeCounts[f.ScreenName];
          copyNumbers++;

          // The copy past the field's MaxFieldCount is flagged. For example, with a limit of 2 the
          // third "Price" is flagged and the first two are cleared.
          if (copyNumbers > f.MaxFieldCount)
          {
            copyCountStatus++;
            f.Status |= FieldStatus.FieldCopyCountExceeded;
          }
          else
          {
            f.Status &= ~FieldStatus.FieldCopyCountExceeded;
          }

          f.UniqueKey = f.ScreenName + f.FieldType + "_" + copyNumbers;
          f.CopyNumber = copyNumbers;
          updatedFields.Add(f.ScreenName + f.FieldType + "_" + copyNumbers, f);
          fieldTypeCounts[f.ScreenName] = copyNumbers;

          // updatedFields.Count is this field's position in the walk. With a scale limit of 50,
          // the 51st field and every later one are flagged.
          if (updatedFields.Count > scaleCap.MaxFieldCount)
          {
            f.Status |= FieldStatus.LabelFieldCountExceeded;
            fieldCountStatus++;
          }
          else
          {
            f.Status &= ~FieldStatus.LabelFieldCountExceeded;
          }
        }
        else
        {
          updatedFields.Add(f.ScreenName + f.FieldType + "_1", f);
          f.UniqueKey = f.ScreenName + f.FieldType + "_1";
          f.CopyNumber = 1;
          fieldTypeCounts.Add(f.ScreenName, 1);
          if (updatedFields.Count > scaleCap.MaxFieldCount)
          {
            f.Status |= FieldStatus.LabelFieldCountExceeded;
            fieldCountStatus++;
          }
          else
          {
            f.Status &= ~FieldStatus.LabelFieldCountExceeded;
          }

          if (f.CopyNumber <= f.MaxFieldCount)
          {
            f.Status &= ~FieldStatus.FieldCopyCountExceeded;
          }
        }

        // OverlapCount is kept on the field itself. Here it is only counted toward the design's
        // Overlapping flag.
        if (f.OverlapCount > 0)
        {
          overlapStatus++;
        }

        /*
          So this bit of code checks to see if the field rectangle is totally encapsulated in the label
          (this is what the union call does) when you take the union of two rectangles the result is the rectangle
          that completely overlaps the area that they overlap... so if the rect does not equal the label size then
          one of these rectangles has a bounding box that goes outside the bounding box of the other rectangle
         */
        fieldRect = f.FindLocation();
        // Moves the field from display coordinates into label coordinates by removing the centring
        // offsets from loading and then the left and top margins.
        fieldRect.Offset(-m_ApplicationData.TempX, -m_ApplicationData.TempY);
        fieldRect.Offset(-marginLeft, -marginTop);
        // For example, a 580 x 380 label rectangle and a 20 x 10 field at x 570 give a union 590
        // wide, so the field is marked off-label. A negative position also widens the union.
        var rect = RectangleF.Union(fieldRect, labelRect);
        var unionRectSize = rect.Size;
        if (unionRectSize.Width > labelRect.Width || rect.Size.Height > labelRect.Height)
        {
          f.Status |= FieldStatus.OffLabel;
          labelStatus++;
        }
        else
        {
          f.Status &= ~FieldStatus.OffLabel;
        }
      }

      // The renumbered collection replaces the old one, and the multi-delete flag is cleared.
      fields.Clear();
      fields = updatedFields;
      multiDelete = false;
      if (copyCountStatus > 0)
      {
        status |= FieldStatus.FieldCopyCountExceeded;
      }
      else
      {
        status &= ~FieldStatus.FieldCopyCountExceeded;
      }

      if (fieldCountStatus > 0)
      {
        status |= FieldStatus.LabelFieldCountExceeded;
      }
      else
      {
        status &= ~FieldStatus.LabelFieldCountExceeded;
      }

      if (labelStatus > 0)
      {
        status |= FieldStatus.OffLabel;
      }
      else
      {
        status &= ~FieldStatus.OffLabel;
      }

      if (overlapStatus > 0)
      {
        status |= FieldStatus.Overlapping;
      }
      else
      {
        status &= ~FieldStatus.Overlapping;
      }

      OnDesignStatusChanged(new DesignStatusChangedEventArgs(status));

      // Overlaps make the label invalid only when the scale disallows them. Off-label fields and
      // either count limit always do.
      if ((!scaleCap.OverlapAllowed && (status & FieldStatus.Overlapping) > 0) |
          ((status & FieldStatus.OffLabel) > 0) |
          ((status & FieldStatus.FieldCopyCountExceeded) > 0) |
          ((status & FieldStatus.LabelFieldCountExceeded) > 0))
      {
        validLabel = false;
      }
      else
      {
        validLabel = true;
      }
    }
    /// <summary>
    /// Changes the size of the label.
    /// </summary>
    public void ChangeLabelSize()
    {
      // Recomputes labelSize from the current orientation. Other angles leave it unchanged, and
      // the temporary size in ApplicationData is not touched.
      if (angleOfLabel == 0 || angleOfLabel == 180)
      {
        labelSize = new RectangleF(0, 0, LabelWidth, LabelHeight);
      }
      else if (angleOfLabel == 90 || angleOfLabel == 270)
      {
        labelSize = new RectangleF(0, 0, LabelHeight, LabelWidth);
      }
    }

    /// <summary>
    /// Removes the fields.
    /// </summary>
    /// <param name="fields">The fields.</param>
    public void RemoveFields(LabelField[] fields)
    {
      // The parameter hides the fields member, so this loop and the Length test below use the
      // array passed in.
      multiDelete = true;
      foreach (LabelField field in fields)
      {

        MethodInvoker m = null;
        m = delegate
        {
          RemoveField(field);
        };
        try
        {
          // DynamicInvoke wraps whatever RemoveField throws, such as its ArgumentException, in a
          // TargetInvocationException. A failed removal is therefore logged and the loop carries
          // on with the next field.
          m.DynamicInvoke();
        }
        catch (TargetInvocationException tarEx)
        {
          traceLog.WriteError("RemoveField failed " + tarEx.InnerException);
        }
      }

      // One status recompute covers the whole batch. Each removed field has already raised its own
      // event, and the batch event is added only for more than one field.
      UpdateFieldsStatus();

      if (fields.Length > 1)
      {
        OnDesignFieldChanged(new DesignFieldChangedEventArgs(false, fields));
      }
    }

    /// <summary>
    /// Fields the count.
    /// </summary>
    /// <param name="screenName">Name of the screen.</param>
    /// <returns></returns>
    public int FieldCount(string screenName)
    {
      // Casts the stored count to int, so it expects the screen name to have an entry.
      return (int)fieldTypeCounts[screenName];
    }

    /// <summary>
    /// Updates the field type counts.
    /// </summary>
    /// <param name="screenText">The screen text.</param>
    public void UpdateFieldTypeCounts(string screenText)
    {
      // Adds one to the count for a screen name, or starts it at 1. No field is added, and the
      // next UpdateFieldsStatus recounts from the fields themselves.
      int i = 0;
      if (fieldTypeCounts.Contains(screenText))
      {
        i = (int)fieldTypeCounts[screenText];
        i++;
        fieldTypeCounts[screenText] = i;
      }
      else
      {
        fieldTypeCounts.Add(screenText, 1);
      }
    }

    /// <summary>
    /// When the status of the design changes this event is called and the subscribers notified.
    /// </summary>
    /// <param name="e"></param>
    protected virtual void OnDesignStatusChanged(DesignStatusChangedEventArgs e)
    {
      if (DesignStatusChanged != null)
      {
        DesignStatusChanged(this, e);
      }
    }

    /// <summary>
    /// When the design is changed with a field add, delete or move this event is called
    /// </summary>
    /// <param name="e"></param>
    protected virtual void OnDesignFieldChanged(DesignFieldChangedEventArgs e)
    {
      if (DesignFieldChanged != null)
      {
        DesignFieldChanged(this, e);
      }
    }

    protected override void Dispose(bool disposing)
    {
      // Releases the scale, printer and stationery objects this design holds. Nulling them makes a
      // second call skip them.
      if (disposing)
      {
        if (scaleCap != null)
        {
          scaleCap.Dispose();
          scaleCap = null;
        }

        if (printerCap != null)
        {
          printerCap.Dispose();
          printerCap = null;
        }

        if (labelStationery != null)
        {
          labelStationery.Dispose();
          labelStationery = null;
        }
      }

      base.Dispose(disposing);
    }

    /// <summary>
    /// get the sorted field list
    /// </summary>
    public OrderedKeyCollection FieldSubcategories
    {
      get
      {
        return scaleCap.FieldSubcategories;
      }
    }

    /// <summary>
    /// The name of the scale.
    /// </summary>
    public string ScaleName
    {
      get
      {
        return scaleCap.ScaleName;
      }
    }

    /// <summary>
    /// The version number of the scale.
    /// </summary>
    public string ScaleVersionNumber
    {
      get
      {
        return scaleCap.VersionNumber;
      }
    }

    /// <summary>
    /// Renderer and PrinterName come from the printer capability, which must already be loaded.
    /// </summary>
    public string Renderer
    {
      get
      {
        return printerCap.Renderer;
      }
    }

    public string PrinterName
    {
      get
      {
        return printerCap.PrinterName;
      }
    }

    public string LabelName
    {
      get
      {
        return labelName;
      }
      // Empty or null values are ignored, so the name can be changed but not cleared. LabelId
      // behaves the same way.
      set
      {
        if (!string.IsNullOrEmpty(value))
        {
          labelName = value;
        }
      }
    }

    public string LabelId
    {
      get
      {
        return designId;
      }
      set
      {
        if (!string.IsNullOrEmpty(value))
        {
          designId = value;
        }
      }
    }

    /// <summary>
    /// Collection of field names (keys).
    /// </summary>
    public ICollection FieldScreenNames
    {
      get
      {
        return scaleCap.FieldScreenNames;
      }
    }

    /// <summary>
    /// Collection of fields.
    /// </summary>
    public ICollection Fields
    {
      get
      {
        return fields.Values;
      }
    }
    /// <summary>
    /// Collection of scale fields.
    /// </summary>
    public ICollection ScaleFields
    {
      get
      {
        return scaleCap.FieldSubcategories.Values;
      }
    }

    /// <summary>
    /// Collection of fields' keys.
    /// </summary>
    public ICollection FieldKeys
    {
      get
      {
        return fields.Keys;
      }
    }

    /// <summary>
    /// Exception thrown when initializing scale capability.
    /// </summary>
    public DuplicateKeyException KeyException
    {
      get
      {
        return duplicateException;
      }
    }

    /// <summary>
    /// The printer xml capability filename.
    /// </summary>
    public string PrinterFileName
    {
      // The getter reads the loaded capability. The setter changes only the name that WriteXml
      // writes and reads the PRINTER section from, and does not reload printerCap.
      get
      {
        return printerCap.PrinterFileName;
      }
      set
      {
        printerXMLFilename = value;
      }
    }

    /// <summary>
    /// The scale xml capability filename.
    /// </summary>
    public string ScaleFileName
    {
      get
      {
        return scaleCap.ScaleFileName;
      }
      // The setter changes only the scale file name used when saving, which picks the target scale
      // in ToXmlDocument. scaleCap is not reloaded.
      set
      {
        scaleXMLFilename = value;
      }
    }

    /// <summary>
    /// The label design xml filename.
    /// </summary>
    public string DesignFileName
    {
      get
      {
        return FileName;
      }
      set
      {
        FileName = value;
      }
    }

    /// <summary>
    /// The tracing image.
    /// </summary>
    public string TracingImageFileName
    {
      get { return traceImageFile; }
      set { traceImageFile = value; }
    }

    /// <summary>
    /// Name of the invalid fields loaded from a label design file.
    /// </summary>
    public ArrayList InvalidFieldTypes
    {
      get
      {
        return invalidFields;
      }
    }

    public FieldStatus Status
    {
      get { return status; }
    }

    public string Thumbnail
    {
      get { return thumbnail; }
      set { thumbnail = value; }
    }

    /// <summary>
    /// If the label is printable.
    /// </summary>
    public bool IsValidLabel
    {
      get
      {
        return validLabel;
      }
    }

    /// <summary>
    /// Printer none printing area (NPA).
    /// </summary>
    public float StoreNameAreaHeight
    {
      get
      {
        // Returns the same printer value as the PNPA property.
        return printerCap.PNPA;
      }
    }

    /// <summary>
    /// The printer's left margin.
    /// </summary>
    public float PrinterLeftMargin
    {
      get
      {
        return printerCap.PrinterLeftMargin;
      }
    }
    /// <summary>
    /// The printer's right margin.
    /// </summary>
    public float PrinterRightMargin
    {
      get
      {
        return printerCap.PrinterRightMargin;
      }
    }

    /// <summary>
    /// The label's left margin.
    /// </summary>
    public float LeftMargin
    {
      get
      {
        return labelStationery.LeftMargin;
      }
    }

    /// <summary>
    /// The label's right margin.
    /// </summary>
    public float RightMargin
    {
      get
      {
        return labelStationery.RightMargin;
      }
    }

    /// <summary>
    /// The label width.
    /// </summary>
    public float LabelWidth
    {
      get
      {
        return labelStationery.LabelWidth;
      }
    }

    /// <summary>
    /// The label height.
    /// </summary>
    public float LabelHeight
    {
      get
      {
        // With continuous stationery the height includes PrintHeadLeftDots. For example, 400 + 24
        // gives 424, and that height is also used for the written sections.
        if (m_ApplicationData.ContinueStationery)
        {
          return labelStationery.LabelHeight + PrintHeadLeftDots;
        }
        else
        {
          return labelStationery.LabelHeight;
        }
      }
    }

    /// <summary>
    /// Printable width of the label.
    /// </summary>
    public float PrintableWidth
    {
      get
      {
        return labelStationery.PrintableWidth;
      }
    }

    /// <summary>
    /// The width of the printer.
    /// </summary>
    public float CarriageWidth
    {
      get
      {
        return printerCap.CarriageWidth;
      }
    }

    /// <summary>
    /// The width of the printer head.
    /// </summary>
    public float PrinterHeadWidth
    {
      get
      {
        return printerCap.PrinterHeadWidth;
      }
    }
    /// <summary>
    /// The left most dot of a printer head display area.
    /// </summary>
    public float PrintHeadLeftDots
    {
      get
      {
        return printerCap.PrintHeadLeftDots;
      }
    }
    /// <summary>
    /// The right most dot of a printer head display area.
    /// </summary>
    public float PrintHeadRightDots
    {
      get
      {
        return printerCap.PrintHeadRightDots;
      }
    }
    /// <summary>
    /// The dots between the printer's margin to its physical edge.
    /// </summary>
    public float HD90
    {
      get { return printerCap.HD90; }
    }

    /// <summary>
    /// Set the stationery label.
    /// </summary>
    public string StationeryLabelName
    {
      get
      {
        return labelStationery.Name;
      }
      set
      {
        // Switches the stationery to the named label. The boolean result GetLabel returns is
        // discarded, so an unknown name is not reported here.
        labelStationery.GetLabel(value);
      }
    }

    /// <summary>
    /// Gets or sets the label orientation
    /// </summary>
    public float LabelOrientation
    {
      get
      {
        return angleOfLabel;
      }
      set
      {
        // Setting the angle does not recompute labelSize. ChangeLabelSize does that.
        angleOfLabel = value;
      }
    }

    /// <summary>
    /// The label attributes.
    /// </summary>
    public Attributes LabelAttributes
    {
      get
      {
        return attributes;
      }
    }

    /// <summary>
    /// If the label can have overlapping fields.
    /// </summary>
    public bool OverlapAllowed
    {
      get
      {
        return scaleCap.OverlapAllowed;
      }
    }

    /// <summary>
    /// The hashtable of attributes which don't match in a processed labels.
    /// </summary>
    public Hashtable MismatchedAttributesHashtable
    {
      get
      {
        return mismatchedAttributesHashtable;
      }
    }

    /// <summary>
    /// The printer none printing area; under region to be cut out by the blade.
    /// </summary>
    public float PNPA
    {
      get
      {
        return printerCap.PNPA;
      }
    }

    /// <summary>
    /// Printer None Printable Area (PNPA).
    /// </summary>
    public float PSNPA
    {
      get
      {
        return printerCap.PSNPA;
      }
    }

    /// <summary>
    /// The xx distance.
    /// </summary>
    public float XX
    {
      get
      {
        // Returns the same printer value as PrintHeadLeftDots.
        return printerCap.PrintHeadLeftDots;
      }
    }
  }/*End of LabelDesign class*/
}/*End of namespace LabelDesigner*/
