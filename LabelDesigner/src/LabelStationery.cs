/*
 * Loads a stationery XML file into memory when the object is built, or starts an empty LABELS root
 * when the file is missing, and writes nothing at that point. GetLabel finds a STATIONERY entry by
 * its name attribute and copies its measures, image path and continuous flag into fields. It also
 * pushes the flag into the shared ApplicationData. The properties only read those fields, so they
 * give zeros and empty strings until a lookup succeeds. AddLabel appends an entry, saves the whole
 * document to the same path and then selects the entry. ToNode copies the selected entry into
 * another document.
 */
using System;
using System.Globalization;
using System.IO;
using System.Xml;

namespace LabelDesigner
{
    /// <summary>
    /// The stationery file (LABELS/STATIONERY entries, measures in hundredths of a millimetre, see
    /// EditLabelForm) and the label currently picked from it. GetLabel selects an entry; the
    /// measure properties then describe that entry in millimetres.
    /// </summary>
    public class LabelStationery : IDisposable
    {
        /// <summary>
        /// Holds the whole file in memory; FindNode searches it and AddLabel saves all of it.
        /// </summary>
        private XmlDocument doc = new XmlDocument();
        /// <summary>
        /// AddLabel saves to this path even when the file did not exist, which creates the file.
        /// </summary>
        private string fileName = "";
        /// <summary>
        /// Stays empty until GetLabel succeeds; ToNode then writes an empty name and no children.
        /// </summary>
        private string name = "";
        /// <summary>
        /// This and the other measure fields are in millimetres, after ReadMeasure has divided the
        /// stored hundredths by 100.
        /// </summary>
        private float rollWidth;
        private float labelHeight;
        private float leftMargin;
        private float rightMargin;
        private float gap;
        private string tracingImage = "";
        private bool continuous;
        private ApplicationData m_ApplicationData;
        private TraceLog traceLog = new TraceLog("LabelStationery");

        public LabelStationery(string file, ApplicationData data)
        {
            m_ApplicationData = data;
            fileName = file;
            // A missing file is not an error: a warning is logged and an empty root is created, so
            // FindNode and AddLabel still work.
            if (File.Exists(file))
            {
                using (XmlTextReader reader = new XmlTextReader(file))
                {
                    // With no resolver, the reader does not fetch external resources that the file
                    // refers to, such as a DTD.
                    reader.XmlResolver = null;
                    doc.Load(reader);
                }
            }
            else
            {
                traceLog.WriteWarning("Stationery file " + file + " does not exist");
                doc.AppendChild(doc.CreateElement("LABELS"));
            }
        }

        /// <summary>
        /// Selects the named stationery; false when the file holds no entry of that name.
        /// </summary>
        public bool GetLabel(string labelName)
        {
            XmlNode node = FindNode(labelName);
            if (node == null)
            {
                // On failure the fields of the previous selection are kept.
                return false;
            }

            name = labelName;
            rollWidth = ReadMeasure(node, "ROLL_WIDTH");
            labelHeight = ReadMeasure(node, "LABEL_HEIGHT");
            leftMargin = ReadMeasure(node, "MARGIN_LEFT");
            rightMargin = ReadMeasure(node, "MARGIN_RIGHT");
            gap = ReadMeasure(node, "GAP");
            tracingImage = node["IMAGE"] != null ? node["IMAGE"].InnerText : "";
            // The flag is true only for the exact text "true"; "True" or a missing attribute reads
            // as false.
            continuous = node.Attributes["continous"] != null && node.Attributes["continous"].Value == "true";
            m_ApplicationData.ContinueStationery = continuous;
            return true;
        }

        /// <summary>
        /// Adds a stationery entry (measures in millimetres), writes the file and selects the entry.
        /// </summary>
        public void AddLabel(string labelName, float roll, float height, float left, float right, float labelGap, string image, bool isContinuous)
        {
            // ValidName also rejects a null or empty name, so those names throw this same
            // exception.
            if (!ValidName(labelName))
            {
                throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("Label stationery") + " " + labelName + " " +
                    m_ApplicationData.LanguageResource.GetString("already defined"));
            }

            XmlElement node = doc.CreateElement("STATIONERY");
            node.SetAttribute("continous", ApplicationData.ConvertToLowerString(isContinuous));
            node.SetAttribute("name", labelName);
            AppendMeasure(node, "ROLL_WIDTH", roll);
            AppendMeasure(node, "LABEL_HEIGHT", height);
            AppendMeasure(node, "MARGIN_LEFT", left);
            AppendMeasure(node, "MARGIN_RIGHT", right);
            AppendMeasure(node, "GAP", labelGap);
            XmlElement imageNode = doc.CreateElement("IMAGE");
            // A null image is stored as an empty IMAGE element.
            imageNode.InnerText = image ?? "";
            node.AppendChild(imageNode);
            // The node is in the document before Save, so FindNode still finds it in memory if the
            // save throws.
            doc.DocumentElement.AppendChild(node);
            doc.Save(fileName);
            // Reads the entry back, so the selected measures come from the stored text: 25.5 mm is
            // saved as 2550 and read back as 25.5.
            GetLabel(labelName);
        }

        /// <summary>
        /// True when the name is not empty and not yet used in the file.
        /// </summary>
        public bool ValidName(string labelName)
        {
            return !string.IsNullOrEmpty(labelName) && FindNode(labelName) == null;
        }

        /// <summary>
        /// The selected stationery as the design file's STATIONERY element.
        /// </summary>
        public XmlNode ToNode(XmlDocument target)
        {
            XmlElement node = target.CreateElement("STATIONERY");
            node.SetAttribute("name", name);
            XmlNode source = FindNode(name);
            if (source != null)
            {
                // Copies only the children, that is the measures in hundredths and IMAGE; of the
                // attributes, only name is set, so the continous flag is not carried over.
                node.InnerXml = source.InnerXml;
            }
            return node;
        }

        /// <summary>
        /// Returns the first entry whose name matches exactly, case included; a null or empty name,
        /// or a document with no root, gives null.
        /// </summary>
        private XmlNode FindNode(string labelName)
        {
            if (string.IsNullOrEmpty(labelName) || doc.DocumentElement == null)
            {
                return null;
            }

            // The path is relative, so only direct children of the root are searched.
            foreach (XmlNode node in doc.DocumentElement.SelectNodes("STATIONERY"))
            {
                if (node.Attributes["name"] != null && node.Attributes["name"].Value == labelName)
                {
                    return node;
                }
            }
            return null;
        }

        private static float ReadMeasure(XmlNode node, string element)
        {
            // A missing element reads as 0. Invariant culture lets "2500" parse the same in every
            // locale, and it becomes 25 mm.
            return node[element] == null ? 0f : float.Parse(node[element].InnerText, CultureInfo.InvariantCulture) / 100;
        }

        private void AppendMeasure(XmlElement node, string element, float value)
        {
            XmlElement child = doc.CreateElement(element);
            child.InnerText = (value * 100).ToString(CultureInfo.InvariantCulture);
            node.AppendChild(child);
        }

        public string FileName { get { return fileName; } }
        public string Name { get { return name; } }
        public float RollWidth { get { return rollWidth; } }
        /// <summary>
        /// Example: a roll of 60 with margins 2 and 3 gives 55; PrintableWidth uses the same
        /// formula.
        /// </summary>
        public float LabelWidth { get { return rollWidth - (leftMargin + rightMargin); } }
        public float LabelHeight { get { return labelHeight; } }
        public float LeftMargin { get { return leftMargin; } }
        public float RightMargin { get { return rightMargin; } }
        public float PrintableWidth { get { return rollWidth - (leftMargin + rightMargin); } }
        public string TracingImage { get { return tracingImage; } }

        public void Dispose()
        {
            // Empties only the in-memory document; the selected fields keep their values.
            doc.RemoveAll();
        }
    }
}
