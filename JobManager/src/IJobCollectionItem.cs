using System.ComponentModel;

namespace JobManager
{
  // the interface to be supported by any procedures that need to be run asynchronously or
  // some times displayed as a progress bar on the user interface
public interface IJobCollectionItem
  {
    // we can subscribe to receive progress change notification
    event ProgressChangedEventHandler ProgressChanged;
    // we can subscribe to job completion events
    event RunWorkerCompletedEventHandler Completed;
    /// <summary>
    /// The job whose progress and completion this item reports through the events above.
    /// </summary>
    IJob job
    {
      get;
    }
    bool isCompletedSucessfully
    {
      get;
    }
  }
}
