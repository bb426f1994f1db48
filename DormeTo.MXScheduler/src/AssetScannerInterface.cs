/*
 * Runs a UDP broadcast scan for scales and collects every detected scale whose role is not Client.
 * StartScanning clears a shared static list, attaches handlers to a Scanner and starts the
 * broadcast, and ASC_ScaleDetected adds scales to that list as they are reported. The same list
 * instance is returned on every call, so the next scan clears what an earlier caller received.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Asset_Scanner;
using log4net;
using GalleNix;
using Database;

namespace DormeTo.MXScheduler
{
    class AssetScannerInterface
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(MXSchedulerService));
        private static readonly List<Asset> m_scannedScales = new List<Asset>();


        internal static List<Asset> StartScanning()
        {
            m_Logger.Debug("Starting UDP scan");
            m_scannedScales.Clear();

            using (Scanner scanner = new Scanner())
            {
                try
                {
                    scanner.ScaleDetected += new Scanner.ScaleDetectedEventHandler(ASC_ScaleDetected);
                    scanner.ScanCompleted += new Scanner.ScanCompletedEventHandler(ASC_ScanCompleted);
                    scanner.StartScanBroadcast();
                }
                catch (Exception e)
                {
                    m_Logger.Error(e);
                }
                finally
                {
                    // Detaching in finally runs even after an exception, so the handlers do not
                    // stay attached to the scanner.
                    scanner.ScaleDetected -= new Scanner.ScaleDetectedEventHandler(ASC_ScaleDetected);
                    scanner.ScanCompleted -= new Scanner.ScanCompletedEventHandler(ASC_ScanCompleted);
                }
            }
            m_Logger.DebugFormat("Returning {0} detected scales", m_scannedScales.Count);
            return m_scannedScales;

        }

        private static void ASC_ScaleDetected(Asset Asset)
        {

            // Null detections are ignored rather than added.
            if (Asset != null)
            {
                m_Logger.DebugFormat("Scale detected with address - {0}:{1}. Role = {2}", Asset.ActiveIPAddress, Asset.HostPort, Asset.Role);
                if (Asset.Role != Database.NetworkScale.ScaleUsageEnum.Client)
                {
                    m_scannedScales.Add(Asset);
                }
            }

        }
        private static void ASC_ScanCompleted()
        {
            m_Logger.Debug("Scan completed");
        }
    }
}
