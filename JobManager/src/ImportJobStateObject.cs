namespace JobManager
{
    /// <summary>
    /// //object passed between wait dialog and job - contains details of this instance
    /// </summary>
    public class ImportJobStateObject
    {
        public readonly GalleNix.DialogPleaseWait WaitDialog;
        public readonly string ZipFileLocation;

        /// <summary>
        /// Prepare state object to be passed to BackgroundWorker
        /// </summary>
        /// <param name="WaitDialog">DialogPleaseWait instance that's containing a running ImportCmmJob.</param>
        public ImportJobStateObject(GalleNix.DialogPleaseWait WaitDialog, string ZipFileLocation)
        {
            // Both fields are readonly, so one state object ties a single wait dialog to a single
            // zip path for the whole run.
            this.WaitDialog = WaitDialog;
            this.ZipFileLocation = ZipFileLocation;
        }
    }
}
