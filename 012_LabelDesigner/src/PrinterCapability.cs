using System;
using System.Globalization;
using System.Xml;

namespace LabelDesigner
{
    /// <summary>
    /// The printer capability file: root PRINTER (attributes scale, name, renderer) holding one
    /// element per measure. Measures are in hundredths of a millimetre like the carriage width CW
    /// that the compatibility check reads; the properties give millimetres (dots for PHLD/PHRD).
    /// Every element is copied into the saved design by LabelDesign.WriteXml.
    /// </summary>
    public class PrinterCapability : IDisposable
    {
        private XmlDocument doc = new XmlDocument();
        private string fileName;
        private ApplicationData m_ApplicationData;

        public PrinterCapability(string file, ApplicationData data)
        {
            m_ApplicationData = data;
            fileName = file;
            try
            {
                using (XmlTextReader reader = new XmlTextReader(file))
                {
                    reader.XmlResolver = null;
                    doc.Load(reader);
                }
            }
            catch (Exception e)
            {
                throw new XmlProcessingException(data.LanguageResource.GetString("Printer capability file") + " " + file + "\n" + e.Message, e);
            }

            if (doc.DocumentElement == null || doc.DocumentElement.Name != "PRINTER")
            {
                throw new XmlProcessingException(data.LanguageResource.GetString("PRINTER tag missing") + " " + file);
            }
        }

        private string Text(string attribute)
        {
            return doc.DocumentElement.GetAttribute(attribute);
        }

        private float Measure(string element, float divisor)
        {
            XmlNode node = doc.DocumentElement[element];
            return node == null ? 0f : float.Parse(node.InnerText, CultureInfo.InvariantCulture) / divisor;
        }

        public string PrinterFileName { get { return fileName; } }
        public string PrinterName { get { return Text("name"); } }
        public string Renderer { get { return Text("renderer"); } }
        public float PrinterHeadWidth { get { return Measure("PHW", 100); } }
        public float CarriageWidth { get { return Measure("CW", 100); } }
        public float PrintHeadLeftDots { get { return Measure("PHLD", 1); } }
        public float PrintHeadRightDots { get { return Measure("PHRD", 1); } }
        public float PrinterLeftMargin { get { return Measure("PLM", 100); } }
        public float PrinterRightMargin { get { return Measure("PRM", 100); } }
        public float HD90 { get { return Measure("HD90", 100); } }
        public float PNPA { get { return Measure("PNPA", 100); } }
        public float PSNPA { get { return Measure("PSNPA", 100); } }

        public void Dispose()
        {
            doc.RemoveAll();
        }
    }
}
