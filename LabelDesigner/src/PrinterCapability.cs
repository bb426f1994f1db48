using System;
using System.Globalization;
using System.Xml;

namespace LabelDesigner
{
    /// <summary>
    /// The printer capability file as the printer editor (GalleNix PrinterItem) writes it: root PRINTER
    /// (attributes type, pseudonym, scale, renderer) holding DEADSPACE elements told apart by their type
    /// (PNPA, PSNPA) and one element per measure (CW, PW, PDCDL, PDCDR, XX, ZZ, MLFH, HD90), each in
    /// hundredths of a millimetre; the properties give millimetres. Every element is copied into the
    /// saved design by LabelDesign.WriteXml (a DEADSPACE under its type's name). PW is the print head's
    /// width, XX and ZZ its left and right dots (LabelDesign's XX is PrintHeadLeftDots), PDCDL and PDCDR
    /// the printer's left and right margins.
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
            XmlNode node = doc.DocumentElement.SelectSingleNode(element);
            return node == null ? 0f : float.Parse(node.InnerText, CultureInfo.InvariantCulture) / divisor;
        }

        public string PrinterFileName { get { return fileName; } }
        public string PrinterName { get { return Text("pseudonym"); } }
        public string Renderer { get { return Text("renderer"); } }
        public float PrinterHeadWidth { get { return Measure("PW", 100); } }
        public float CarriageWidth { get { return Measure("CW", 100); } }
        public float PrintHeadLeftDots { get { return Measure("XX", 100); } }
        public float PrintHeadRightDots { get { return Measure("ZZ", 100); } }
        public float PrinterLeftMargin { get { return Measure("PDCDL", 100); } }
        public float PrinterRightMargin { get { return Measure("PDCDR", 100); } }
        public float HD90 { get { return Measure("HD90", 100); } }
        public float PNPA { get { return Measure("DEADSPACE[@type='PNPA']", 100); } }
        public float PSNPA { get { return Measure("DEADSPACE[@type='PSNPA']", 100); } }

        public void Dispose()
        {
            doc.RemoveAll();
        }
    }
}
