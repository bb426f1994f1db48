/*
 * Collects log4net messages in an in-memory XML document and writes the whole document to a file
 * only when FlushToFile or Close is called. The constructor builds the XML declaration and a root
 * "log" element tagged with the application name, the local UTC offset and the daylight-saving
 * flag. Each DoAppend call adds one "log_entry" child holding a local date, a time and the message
 * text. Saving writes the full accumulated document to the file each time.
 */
using System;
using System.Globalization;
using System.Reflection;
using System.Windows.Forms;
using System.Xml;
using log4net.Appender;
using log4net.Core;

namespace LAC.BL
{
    internal class LacXmlAppender : IAppender
    {
        private readonly XmlDocument m_logDocument;
        private readonly XmlNode m_rootNode;
        private readonly string m_fileName = string.Empty;
        private string m_name = string.Empty;

        public LacXmlAppender(string fileName, string applicationName)
        {
            m_logDocument = new XmlDocument();
            m_logDocument.AppendChild(m_logDocument.CreateXmlDeclaration("1.0", "utf-8", "yes"));

            m_rootNode = m_logDocument.CreateElement("log");

            XmlAttribute attr = m_logDocument.CreateAttribute("application");
            attr.Value = applicationName;
            m_rootNode.Attributes.Append(attr);

            attr = m_logDocument.CreateAttribute("time_zone");
            // Taken once at construction, so a later offset change is not reflected; for example,
            // UTC+2 yields "02:00:00".
            attr.Value = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now).ToString();
            m_rootNode.Attributes.Append(attr);

            attr = m_logDocument.CreateAttribute("daylight_saving_time");
            attr.Value = TimeZone.CurrentTimeZone.IsDaylightSavingTime(DateTime.Now).ToString();
            m_rootNode.Attributes.Append(attr);

            m_logDocument.AppendChild(m_rootNode);

            m_fileName = fileName;
        }

        #region IAppender Members

        public string Name
        {
            get { return m_name; }
            set { m_name = value; }
        }

        public void DoAppend(LoggingEvent loggingEvent)
        {
            // Events without a message object are dropped without adding an entry.
            if (loggingEvent.MessageObject == null)
                return;

            XmlNode entryNode = m_logDocument.CreateElement("log_entry");
            XmlAttribute attr = m_logDocument.CreateAttribute("date");
            // Stamped from the current local clock at append time, not from the event's own
            // timestamp; invariant culture keeps the digits fixed, e.g. "20240115".
            attr.Value = DateTime.Now.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
            entryNode.Attributes.Append(attr);

            attr = m_logDocument.CreateAttribute("time");
            // Minute precision only, on a 24-hour clock, e.g. "14:07".
            attr.Value = DateTime.Now.ToString("HH:mm", CultureInfo.InvariantCulture);
            entryNode.Attributes.Append(attr);

            entryNode.InnerText = loggingEvent.MessageObject.ToString();
            m_rootNode.AppendChild(entryNode);
        }

        public void FlushToFile()
        {
            MethodInvoker mi = null;
            try
            {
                if (mi == null)
                {
                    mi = delegate
                    {
                        m_logDocument.Save(m_fileName);
                    };
                }
                // DynamicInvoke wraps any exception from Save in TargetInvocationException, which
                // the catch below discards, so a failed save is not reported.
                mi.DynamicInvoke();
            }
            catch (TargetInvocationException)
            {
            }
        }

        public void Close()
        {
            FlushToFile();
        }

        #endregion
    }
}
