/*
 * Re-detects one scale by broadcasting a scan to its address with Asset_Scanner, without creating
 * a database job. The last detected asset is stored in the field and returned as e.Result. If
 * nothing is found the job throws, so the worker reports an error. Progress is reported at 30 and
 * then at 100.
 */
using Database;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Threading;
using System.Xml.XPath;

namespace JobManager
{
    class JobScaleDetect : IJob
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleDetect));

        protected NetworkScale m_scale = null;

        protected Asset_Scanner.Asset m_detectedScale = null;

        internal JobScaleDetect(NetworkScale scale)
        {
            m_scale = scale;
        }

        public virtual long? GetJobId()
        {
            return null;
        }
        public virtual System.Collections.Generic.ICollection<long> GetJobIds()
        {
            return new long[0];
        }

        public virtual void DoJob(System.ComponentModel.BackgroundWorker bw, System.ComponentModel.DoWorkEventArgs e)
        {
            m_Logger.Info("starting re-detection of scale = " + m_scale.ScaleAddressWithPort);

            bw.ReportProgress(30, "Scale re-detection");

            Asset_Scanner.Scanner newScanner = new Asset_Scanner.Scanner();
            // With events off, the result is read from LastDetectedScale after StartScanBroadcast
            // returns.
            newScanner.EnableRaisingEvents = false;
            newScanner.StartScanBroadcast(m_scale.ScaleAddress);

            Asset_Scanner.Asset scale = newScanner.LastDetectedScale;

            if (null == scale)
            {
                throw new ApplicationException("Could not re-detect scale at address = " + m_scale.ScaleAddressWithPort);
            }

            m_detectedScale = scale;
            e.Result = m_detectedScale;

            bw.ReportProgress(100, "Scale re-detection");

            m_Logger.Info("re-detection of scale = " + m_detectedScale.ActiveIPAddress + ":" + m_detectedScale.HostPort + " complete.");
        }


        /// <summary>
        /// Turns every "SERIES" into "Series", for example "XSERIES" into "XSeries", the reverse of
        /// the case change in JobRuaTaskAsCommsJob.fixNetworkType.
        /// </summary>
        internal static string fixScaleType(string scaleType)
        {
            return scaleType.Replace("SERIES", "Series");
        }
    }
}
