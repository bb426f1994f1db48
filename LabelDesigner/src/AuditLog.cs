/*
 * Appends timestamped records of label and field attribute changes to a text file, but only when
 * the shared ApplicationData's LogUserActions is exactly "YES". All instances share one file name,
 * one writer reference and one Mutex through static fields. The constructor counts instances and
 * creates the mutex on first use, and the finaliser closes it once the count reaches zero. Each
 * write joins DataPath, the name given to SetLogName and ".txt", then opens the file, writes one
 * line, flushes and closes it.
 */
using System;
using System.Threading;
using System.IO;
using System.Globalization;

namespace LabelDesigner
{
    public class AuditLog
    {
        private static StreamWriter logFile = null;
        private static Mutex mutex = null;
        private static string filename = "";
        private static readonly object instanceLock = new object();
        /// <summary>
        /// Counts live instances so that only the last finalised instance closes the shared mutex.
        /// </summary>
        private static int instanceCount = 0;
        private ApplicationData m_ApplicationData;

        public AuditLog(ApplicationData data)
        {
            m_ApplicationData = data;

            lock (instanceLock)
            {
                instanceCount++;
                // Created under the lock, so constructors on different threads end up sharing a
                // single mutex.
                if (mutex == null)
                {
                    mutex = new Mutex();
                }
            }
        }

        ~AuditLog()
        {
            // The writer is closed after every entry, so the finaliser only clears the reference
            // and closes the shared mutex once no instance remains.
            logFile = null;
            lock (instanceLock)
            {
                instanceCount--;
                if (mutex != null && instanceCount == 0)
                {
                    mutex.Close();
                    mutex = null;
                }
            }
        }

        public void WriteLog(bool isFieldAttribute,string fieldKey, string attributeName, string newValue)
        {
            if (m_ApplicationData.LogUserActions == "YES")
            {
                WriteLogEntry(isFieldAttribute, fieldKey, attributeName, newValue);
            }
        }

        public void WriteLog(bool isFieldAttribute, string attributeName, string newValue)
        {
            if (m_ApplicationData.LogUserActions == "YES")
            {
                WriteLogEntry(isFieldAttribute, "", attributeName, newValue);
            }
        }

        private void WriteLogEntry(bool isFieldAttribute, string fieldKey, string attributeName, string newValue)
        {
            string tmpString = "Label";

            if (isFieldAttribute)
            {
                tmpString = "Field";
            }

            tmpString += " " + fieldKey;

            // If the finaliser has already cleared the mutex, the entry is skipped without
            // writing; otherwise WaitOne blocks until any other writer releases it.
            if (mutex != null && mutex.WaitOne())
            {
                try
                {
                if (logFile == null)
                {
                    // A new file is created only when a log name is set and no such file exists;
                    // every other case appends, which also creates a missing file.
                    if (!string.IsNullOrEmpty(filename) && !File.Exists(m_ApplicationData.DataPath + filename + ".txt"))
                    {
                        logFile = File.CreateText(m_ApplicationData.DataPath + filename + ".txt");
                    }
                    else
                    {
                        logFile = File.AppendText(m_ApplicationData.DataPath + filename + ".txt");
                    }
                }

                // For a label attribute the key is empty, so Width set to 50 is written as
                // "<dd/MM/yyyy HH:mm:ss : Label -Width> 50".
                logFile.WriteLine("<" + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) + " : " + tmpString + "-" + attributeName + "> " + newValue);

                logFile.Flush();
                // Closing after each line means no file handle stays open between entries.
                logFile.Close();
                logFile = null;
                }
                finally
                {
                    // A file that cannot be opened or written still releases the mutex.
                    mutex.ReleaseMutex();
                }
            }
        }

        /// <summary>
        /// Static, so the new name applies to the next write from every instance.
        /// </summary>
        public static void SetLogName(string value)
        {
            filename = value;
        }
    }
}
