using System;
using Database;
using log4net;
using System.ComponentModel;
using static Driver_Adapter.Driver;

namespace JobManager
{
  // download all 'receive' records 
  internal class JobScaleBackup : JobScaleComms, IJob
  {
    private readonly static ILog m_Logger = LogManager.GetLogger(typeof(JobScaleBackup));
    private bool m_configTablesOnly;

    /// <summary>
    /// configTablesOnly selects the readable settings tables instead of the default receive tables.
    /// </summary>
    internal JobScaleBackup(NetworkScale scale, IProject projectToBackupInto, bool configTablesOnly = false)
      : base(scale, projectToBackupInto)
    {
      m_configTablesOnly = configTablesOnly;
    }

    // job main line function must take these parameters.
    public void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
    {
      bw.ProgressChanged += new ProgressChangedEventHandler(_ProgressChanged);
      // download all data records on the device
      // set default MX communication type to receive
      var tableNamesToBackup = JobBuilder.GetTableNamesFromTableList(m_configTablesOnly ? JobBuilder.GetReadableConfigTableList(m_project.Database) : JobBuilder.GetDefaultReceiveTableList(m_project.Database));
      m_Logger.Debug("building backup job table count=" + tableNamesToBackup.Count);
      PostedJobDetails job = JobBuilder.BuildJob(m_project.Database, tableNamesToBackup, JobBuilder.CommunicationsTypeEnum.Receive, new NetworkScale[] { m_scale }, bw, e);
      if (e.Cancel)
      {
        e.Result = JobProcessor.JobStateEnum.Cancelled;
      }
      else
      {
        try
        {
          // Set first so the catch below can mark this job failed by its id.
          SetJobId(job.ID);
          long? batch_id = JobBuilder.GetFirstBatchId(job.ID);
          m_Logger.Debug("backup job batch id =" + batch_id);
          // setup the datebase loader
          DatabaseLoader databaseLoader = new DatabaseLoader(batch_id.Value, m_project, m_scale);
          m_Logger.Debug("running backup job");
          // run job processor as part of this job
          IJob jobProcess = new JobProcessor.JobProcessJob(job.ID.Value, databaseLoader, new ResponseRecordReadComplete(databaseLoader.ResponseRecordReadComplete), null, null);
          // Runs on the same worker and event args, so its result and cancel flag become this
          // job's.
          jobProcess.DoJob(bw, e);
          // if changed save project db
          if (m_project.Database.IsChanged)
          {
            m_project.Database.Save(true); // Backup job : if we don't force it saves into ServiceBACK-UP.sqlite
          }
        }
        catch (Exception)
        {
          // cleanup the job if we fail - should remove batch table schemas at the same time which might leave the database in a bad state
          JobProcessor.SetJobStatus(GetJobId(), true, e.Cancel);
          throw;
        }
      }
      // A new delegate with the same target and method removes the one added above.
      bw.ProgressChanged -= new ProgressChangedEventHandler(_ProgressChanged);
      // e.Result must hold a job state here: the cancel branch sets it, otherwise the inner job
      // does.
      checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)e.Result, "backup");
      m_Logger.Debug("backup job finished without throwing exception");
    }
  }
}
