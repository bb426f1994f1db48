using log4net;
using GalleNix;
using MXTool;
using System;

namespace DormeTo.MXScheduler
{
    class IPCServer : IMXSchedulerIPC
    {
        private static ILog m_Logger = LogManager.GetLogger(typeof(IPCServer));

        /// <summary>
        /// The busy state belongs to the service; this class holds no state of its own.
        /// </summary>
        public IsBusy IsBusy()
        {
            return MXSchedulerService.IsBusy;
        }

        public void StartTask(Int32 taskId)
        {
            MXSchedulerService.Instance.OnTimedEvent((long)taskId);
        }

        /// <summary>
        /// Forces immediate send of changes to the terminals.  No other activities will proceed while sending is in progress.
        /// </summary>
        public bool? SendChanges()
        {

            return MXSchedulerService.ExecuteSpecificTask(ScheduledTask.Type.SendChanges);


        }

        public void AcceptChangesAndSave()
        {

            // The same factory is used by the Database (as well as other code)
            // But since AcceptChanges has a result on all factories, we'll do it by
            // hand here to avoid messing up any other code that might be executing
            // ie. sending changes to terminals.


             MXTool.Project proj = global::MXTool.Projects.GetMXBusinessProject();
            proj.Open(true);
            // Changes are accepted on the database of the project opened above, then saved.
            proj.Database.AcceptChanges(false);
            proj.Database.Save(false);
        }
    }
}
