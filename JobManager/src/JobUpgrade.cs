using System;
using System.Collections.Generic;
using System.ComponentModel;
using Asset_Scanner;
using Database;
using log4net;

namespace JobManager
{
    /// <summary>
    /// This class manages the execution of the processes required for a firmware upgrade.
    /// The status of an individual job is not visible to a caller of DoJob. 
    /// postJob handlers can be used to check for success of
    /// individual jobs and success or failure can be processed by the post job handler or subsequently by the caller via the overall result.
    /// </summary>
    public class JobUpgrade : JobSequence
    {
        private static readonly ILog m_Logger = log4net.LogManager.GetLogger(typeof (JobUpgrade));

        NetworkScale m_scale = null;
        IProject m_project = null;
        bool m_backup = false;
        bool m_backupTotals = false;
        bool m_restore = false;
        string m_package = null;
        string m_task = null;
        Asset m_detectedScale = null;

        /// <summary>
        /// Null until the Re-Detect Scale item's post handler has run.
        /// </summary>
        public Asset getDetectedScale()
        {
            return m_detectedScale;
        }

        //for network upgrade
        public static JobUpgrade createNetworkJob(NetworkScale scale, IProject project, string package, string task)
        {
            // Network upgrade: no project backup, totals collected when the scale allows it, and
            // convert plus restore after detection.
            return new JobUpgrade(scale, project, true, false, true, package, task);
        }

        //for nwb local upgrade
        public static JobUpgrade createAdHocJob(NetworkScale scale, IProject project, string package, string task, bool backup)
        {
            // The backup flag drives both project backup and restore, so with false only the
            // firmware update and re-detect run. Totals are never collected here.
            return new JobUpgrade(scale, project, backup, backup, false, package, task);
        }
     
        
        internal JobUpgrade(NetworkScale scale, IProject project, bool restore, bool backup, bool backupTotals, string package, string task)
        {
            m_scale = scale;
            m_project = project;
            m_backup = backup; 
            m_backupTotals = backupTotals;
            m_restore = restore;
            m_package = package;
            m_task = task;
        }

        /// <summary>
        /// The order matters. Backups run before the firmware changes the scale, detection runs
        /// straight after the update, and the project is converted before it is restored. A network
        /// job with CollectTotals enabled builds five items.
        /// </summary>
        protected override void BuildJobList(ICollection<JobSequenceItem> jobList)
        {
            m_Logger.Info("building job sequence for upgrade of scale = " + m_scale.ScaleAddressWithPort);

            if (m_backup)
            {
                // The third argument is true only when ScaleUsage is Mismatch.
                jobList.Add(new JobSequenceItem(new JobScaleBackup(m_scale, m_project, NetworkScale.ScaleUsageEnum.Mismatch == m_scale.ScaleUsage), "Backup Project"));
            }

            if (m_backupTotals)
            {
                if (!m_scale.CollectTotals)
                {
                    m_Logger.Info("skipping collection of totals from scale = " + m_scale.ScaleAddressWithPort + " :collect totals is not enabled for this scale");
                }
                else
                {
                    jobList.Add(new JobSequenceItem(new JobScaleCollectTotals(m_scale, m_project), "Backup Totals"));
                }    
            }

            //call the job provided in our constructor
            jobList.Add(new JobSequenceItem(new JobRuaTaskAsCommsJob(m_scale, m_package, m_task), "Update Firmware"));

            //then call the RUA "auto detect" utility to re-read the firmware version
            jobList.Add(new JobSequenceItem(new JobScaleDetectAsCommsJob(m_scale), "Re-Detect Scale", postDetectJob));

            if (m_restore)
            {
                //convert project to new firmware version in tables and data files
                jobList.Add(new JobSequenceItem(new JobProjectConvertAsCommsJob(m_project), "Convert Project"));
          
                //restore the project to update it for the new firmware
                jobList.Add(new JobSequenceItem(new JobScaleRestore(m_project, false), "Restore Project"));
            }
        }

        /// <summary>
        /// Returns new args whose Argument is the re-detected scale, so later items get that scale
        /// and the detect job's Result is not carried forward. The old scale's NetworkID is copied
        /// onto the new one.
        /// </summary>
        private DoWorkEventArgs postDetectJob(IJob job, DoWorkEventArgs e)
        {
            if (job is JobScaleDetectAsCommsJob)
            {
                m_detectedScale = (((JobScaleDetectAsCommsJob) job).getDetectedScale());

                //construct a network scale from the message
                var newScale = m_detectedScale.GetNetworkScale();

                //ref the scale in the general db (preserve link to old comms table)
                newScale.NetworkID = m_scale.NetworkID;

                //pass this result on to the post
                return new DoWorkEventArgs(newScale);
            }
            else
            {
                // Any other job type leaves e unchanged and m_detectedScale null.
                m_Logger.Error("Was expecting a JobScaleDetectAsCommsJob and got type=" + job.GetType().FullName);
            }

            return e;
        }

        public static void DebugLogNow()
        {
            JobRuaTask.DebugLogNow();
        }

    }
}
