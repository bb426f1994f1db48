using System;
using System.Drawing;
using System.Xml;
using KeyboardDesigner.UI.Controls;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// The designer's user settings: language, edit-only mode, window place and tool bar layout,
    /// kept in KDE_Settings.xml in the designer's common data folder.
    /// </summary>
    internal class KDConfiguration
    {
        private const string SettingsFile = "KDE_Settings.xml";
        private XmlDocument _settings;

        public string Language { get; set; }

        /// <summary>When set, New, Open and Save As are off: the host opens and names the designs.</summary>
        public bool EditOnly { get; set; }

        public Rectangle WindowPos { get; set; }

        public bool MaxWindow { get; set; }

        /// <summary>A configuration with the defaults and the given language.</summary>
        public static KDConfiguration CreateDummyConfiguration(string language)
        {
            return new KDConfiguration { Language = language, WindowPos = new Rectangle(50, 50, 1024, 720) };
        }

        /// <summary>Reads the window place from the settings file; a missing or invalid file keeps the defaults.</summary>
        public void LoadSettings()
        {
            LoadResult<XmlDocument> result = XMLUtils.LoadXmlDocumentFromFile(Utils.GetFile(PathDir.COMMON_DORMETO_KD_PATH, SettingsFile), Schema.SETTING);
            if (!result.Success)
                return;
            _settings = result.ReturnObject;
            XmlNode window = _settings.SelectSingleNode("settings/window");
            if (window != null)
            {
                WindowPos = new Rectangle(int.Parse(XMLUtils.GetAttributeValue(window, "x", "50"), KDGlobal.FormatProvider),
                    int.Parse(XMLUtils.GetAttributeValue(window, "y", "50"), KDGlobal.FormatProvider),
                    int.Parse(XMLUtils.GetAttributeValue(window, "width", "1024"), KDGlobal.FormatProvider),
                    int.Parse(XMLUtils.GetAttributeValue(window, "height", "720"), KDGlobal.FormatProvider));
                MaxWindow = XMLUtils.GetAttributeValue(window, "maximized", "false").Equals("true", StringComparison.OrdinalIgnoreCase);
            }
        }

        /// <summary>Shows or hides the tool bars as the settings file last had them.</summary>
        public void LayoutToolBars(ToolStripManager manager)
        {
            if (_settings != null && manager != null)
                manager.ReadSettings(_settings);
        }

        public void SaveSettings(ToolStripManager manager)
        {
            XmlWriterSettings ws = new XmlWriterSettings { Indent = true };
            using (XmlWriter writer = XmlWriter.Create(Utils.GetFile(PathDir.COMMON_DORMETO_KD_PATH, SettingsFile), ws))
            {
                writer.WriteStartElement("settings");
                writer.WriteStartElement("window");
                writer.WriteAttributeString("x", WindowPos.X.ToString(KDGlobal.FormatProvider));
                writer.WriteAttributeString("y", WindowPos.Y.ToString(KDGlobal.FormatProvider));
                writer.WriteAttributeString("width", WindowPos.Width.ToString(KDGlobal.FormatProvider));
                writer.WriteAttributeString("height", WindowPos.Height.ToString(KDGlobal.FormatProvider));
                writer.WriteAttributeString("maximized", MaxWindow ? "true" : "false");
                writer.WriteEndElement();
                if (manager != null)
                    manager.WriteSettings(writer);
                writer.WriteEndElement();
            }
        }
    }
}
