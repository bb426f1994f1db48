/*
 * Declares the contract for jobs that run on a BackgroundWorker and report their optional id or id
 * collection.
 */
using System.Collections.Generic;
using System.ComponentModel;

namespace JobManager
{
  public delegate void DoJobFnPtrType(BackgroundWorker bw, DoWorkEventArgs e);

  public interface IJob
  {
    void DoJob(BackgroundWorker bw, DoWorkEventArgs e);

    long? GetJobId(); // may return null

    ICollection<long> GetJobIds();
  }
}
