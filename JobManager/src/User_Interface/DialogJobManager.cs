/*
 * Shows jobs, their batches and each batch's instructions in three linked grids, and lets the user
 * refresh, export, import and delete jobs. Focusing a job reloads its batches, and focusing a
 * batch reloads its instructions, each through its own short-lived database context. Every long
 * operation follows the same pattern: the UI thread starts a worker thread with a wait dialog,
 * shows that dialog modally, and then joins the thread after the worker closes the dialog. Three
 * static locks keep a second thread out of a refresh that is already running. The job list given
 * to the constructor limits which jobs are loaded, and those jobs are acknowledged when the form
 * closes.
 */
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Ionic.Zip;
using JobManager.DB;
using JobManager.Exceptions;
using log4net;
using GalleNix;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.Serialization;
using System.Threading;
using System.Windows.Forms;
using static Database.LoggedInUserRights;
using static Database.SQLCEDatabaseFunctions;

namespace JobManager.User_Interface
{
    public partial class DialogJobManager : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Logger named after this form's type.
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType);

        /// <summary>
        /// Each helper saves and restores its grid's view state around a reload, keyed on the ID
        /// column, so a refresh does not lose the user's place.
        /// </summary>
        private readonly Database_Editor.GridViewRefreshHelper gridViewJob_RefreshHelper;
        private readonly Database_Editor.GridViewRefreshHelper gridViewBatch_RefreshHelper;
        private readonly Database_Editor.GridViewRefreshHelper gridViewInstruction_RefreshHelper;
        /// <summary>
        /// Stores are fetched once, when the instance is created, and are used only to turn
        /// STORE_ID values into store names in the batch grid.
        /// </summary>
        private readonly List<Database.StoreObject> m_Stores = GetStores(null);
        /// <summary>
        /// Empty means every job is loaded; otherwise only these job ids are loaded, and these ids
        /// are acknowledged when the form closes.
        /// </summary>
        private readonly IEnumerable<long> m_jobList;
        /// <summary>
        /// These locks are static, so they are shared by every instance of this dialog and not just
        /// this one.
        /// </summary>
        private static readonly object REFRESH_LOCK_JOB = new object();
        private static readonly object REFRESH_LOCK_BATCH = new object();
        private static readonly object REFRESH_LOCK_INSTRUCTION = new object();


        /// <summary>
        /// Set by refreshJobs when any loaded job is still Processing; the timer reads it to decide
        /// whether to refresh.
        /// </summary>
        private bool m_somethingChanged = false;
        private bool highlightFirstProblem = false;
        /// <summary>
        /// Starts empty, so if loading scales fails the network lookup finds nothing and falls back
        /// to other text.
        /// </summary>
        private List<Database.NetworkScale> networkScales = new List<Database.NetworkScale>();

        /// <summary>
        /// Sets up the grids and then translates their designer captions; the empty job list means
        /// all jobs are shown.
        /// </summary>
        public DialogJobManager()
        {
            InitializeComponent();
            // The helpers are created after InitializeComponent because they need the grid views
            // it creates.
            gridViewJob_RefreshHelper = new Database_Editor.GridViewRefreshHelper(gridView_Main, "ID");
            gridViewBatch_RefreshHelper = new Database_Editor.GridViewRefreshHelper(gridView_Batches, "ID");
            gridViewInstruction_RefreshHelper = new Database_Editor.GridViewRefreshHelper(gridView_Instructions, "ID");

            applyUserRights();
            // The designer texts act as the lookup keys, so this must run after
            // InitializeComponent.
            getScreenTexts();

            m_jobList = new long[] { };
        }

        /// <summary>
        /// Runs the default constructor first, then replaces the empty list with this one id, which
        /// the readonly field allows inside a constructor.
        /// </summary>
        public DialogJobManager(long jobId, bool highlightFirstProblem = false) : this()
        {
            m_jobList = new long[] { jobId };
            // When true, the Shown handler focuses the first failed job, batch and instruction.
            this.highlightFirstProblem = highlightFirstProblem;
        }

        /// <summary>
        /// Ids beyond 100 are still acknowledged on close, but refreshJobs then loads every job
        /// instead of filtering.
        /// </summary>
        public DialogJobManager(IEnumerable<long> jobList) : this()
        {
            m_jobList = jobList;
        }

        /// <summary>
        /// Loads the scale names before the first refresh so the batch grid can show names instead
        /// of raw ids.
        /// </summary>
        private void DialogJobManager_Load(object sender, EventArgs e)
        {
            try
            {
                networkScales = Database.SQLCEDatabaseFunctions.GetNetworkScales(true, false, false, false);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);

                // A failure here is only a warning; the dialog still opens.
                var message = string.Format(Localisation.Translate.GetScreenText("Failed to get a list of scales from the database, the batch details will show the Network ID instead.\r\n\r\nError was {0}"), ex.Message);

                ABMessageBox.ShowNoTranslate(message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }

            // Runs the full refresh flow with its wait dialog, which fills all three grids.
            barButtonItem_Refresh.PerformClick();

            // The job list is compared with the loaded row count to detect deleted jobs. Duplicate
            // ids also make the counts differ. With more than 100 ids every job is loaded, so no
            // comparison is made.
            if (m_jobList.Count() == 0 || m_jobList.Count() > 100 || m_jobList.Count() == gridView_Main.DataRowCount)
            {
                // Group rows have negative handles, so -1 is the first group; expanding it lets
                // data row 0 be focused and scrolled into view.
                gridView_Main.SetRowExpanded(-1, true);
                gridView_Main.FocusedRowHandle = 0;
                gridView_Main.MakeRowVisible(0);
            }
            else
            {
                // Hides the form before the message so an empty dialog is not seen behind it.
                Opacity = 0;
                ABMessageBox.Show("The job has been deleted from the database and can no longer be viewed", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                // Setting DialogResult during Load closes the modal form as soon as it is shown.
                DialogResult = DialogResult.OK;
            }
        }

        /// <summary>
        /// Walks down the three grids and stops at the first instruction with a non-OK result,
        /// under the first job and batch whose state is 3 or higher.
        /// </summary>
        private void DialogJobManager_Shown(object sender, EventArgs e)
        {
            if (highlightFirstProblem)
            {
                for (int i = 0; i < gridView_Main.DataRowCount; i++)
                {
                    // The state values match the designer's image combo: 0 Unprocessed, 1
                    // Processing, 2 OK, 3 Errors, 4 Cancelled, so 3 or higher means Errors or
                    // Cancelled.
                    var jobResult = (int)gridView_Main.GetRowCellValue(i, colJOB_STATE);

                    if (jobResult >= 3)
                    {
                        // Focusing the job raises FocusedRowChanged, which reloads the batch grid
                        // before the inner loop reads it.
                        gridView_Main.FocusedRowHandle = i;
                        gridView_Main.SelectRow(i);

                        for (int j = 0; j < gridView_Batches.DataRowCount; j++)
                        {
                            var result = (int)gridView_Batches.GetRowCellValue(j, colRESULT);

                            if (result >= 3)
                            {
                                // Focusing the batch reloads the instruction grid in the same way.
                                gridView_Batches.FocusedRowHandle = j;
                                gridView_Batches.SelectRow(j);

                                for (int k = 0; k < gridView_Instructions.DataRowCount; k++)
                                {
                                    var instructionResult = (int)gridView_Instructions.GetRowCellValue(k, colRESULT1);
                                    var instructionId = (long)gridView_Instructions.GetRowCellValue(k, colID2);
                                    // In the instruction result combo only 0 is OK, so unprocessed
                                    // (-1) and every failure code stop the search here.
                                    if (instructionResult != 0)
                                    {
                                        gridView_Instructions.FocusedRowHandle = k;
                                        gridView_Instructions.SelectRow(k);
                                        return;
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Marks every job passed to the constructor as acknowledged. With the default constructor
        /// the list is empty and nothing is written.
        /// </summary>
        private void DialogJobManager_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            try
            {
                //Set each job to acknowledged
                foreach (var jobId in m_jobList)
                {
                    JobBuilder.AcknowledgeJob(jobId);
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                // The error is shown, but closing is not cancelled.
                Common.Dialog_Exception.ShowDialog(ex);               
            }
        }

        /// <summary>
        /// Delete is only enabled on a real job row; group rows of the grouped job grid disable it.
        /// </summary>
        private void gridView_Main_FocusedRowChanged(object sender, FocusedRowChangedEventArgs e)
        {
            if (gridView_Main.IsDataRow(gridView_Main.FocusedRowHandle))
            {
                barButtonItem_DeleteSelected.Enabled = true;
            }
            else
            {
                barButtonItem_DeleteSelected.Enabled = false;
            }

            Cursor = Cursors.WaitCursor;
            // Reloads the batches for the newly focused job, which in turn reloads that batch's
            // instructions.
            refreshBatches(e.FocusedRowHandle);
            Cursor = Cursors.Default;
        }

        private void gridView_Main_RowCountChanged(object sender, EventArgs e)
        {
            // RowCount counts group rows as well, so Delete all processed jobs stays enabled
            // whenever any group is shown.
            if (gridView_Main.RowCount != 0)
            {
                barButtonItem_DeleteAllJobs.Enabled = true;
            }
            else
            {
                barButtonItem_DeleteSelected.Enabled = false;
                barButtonItem_DeleteAllJobs.Enabled = false;
            }
        }

        /// <summary>
        /// Replaces network ids with scale descriptions and store ids with store names for display
        /// only; the cell values and filtering are unchanged.
        /// </summary>
        private void gridView_Batches_CustomColumnDisplayText(object sender, CustomColumnDisplayTextEventArgs e)
        {
            GridView view;

            try
            {
                view = (GridView)sender;

                // While the auto filter row has focus, the handler returns early for every cell,
                // so raw values are shown.
                if (view.IsFilterRow(view.FocusedRowHandle))
                    return;

                if (e.Column == colNETWORK_ID && e.Value != null)
                {
                    // A network id with no matching scale, for example when loading scales failed,
                    // falls through to the batch's SCALE_ADDRESS.
                    var scale = networkScales.Where(w => w.NetworkID == (long)e.Value).FirstOrDefault();

                    if (scale != null)
                    {
                        e.DisplayText = scale.NetworkDescripion;
                    }
                    else
                    {
                        if (gridView_Batches.IsDataRow(e.ListSourceRowIndex))
                        {
                            var batch = (BATCH)gridView_Batches.GetRow(e.ListSourceRowIndex);
                            e.DisplayText = batch.SCALE_ADDRESS;
                        }
                    }
                }

                if (e.Column == colSTORE_ID && e.Value != null)
                {
                    // If no store matches, the default display text is kept.
                    var store = m_Stores.Where(w => w.ID == (long)e.Value).FirstOrDefault();

                    if (store != null)
                    {
                        e.DisplayText = store.StoreName;
                    }
                }
            }
            catch (Exception ex)
            {
                // Errors are only logged, because this handler runs during painting and a dialog
                // here would interrupt drawing.
                m_Logger.Error(ex);
            }
        }

        private void gridView_Batches_FocusedRowChanged(object sender, FocusedRowChangedEventArgs e)
        {
            // Reloads the instructions for the newly focused batch.
            Cursor = Cursors.WaitCursor;
            refreshInstructions(e.FocusedRowHandle);
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// While a snapshot is active, draws the bitmap held in the grid's Tag over the whole
        /// control at its top-left corner.
        /// </summary>
        private void gridControl_Paint(object sender, PaintEventArgs e)
        {
            var gridControl = (DevExpress.XtraGrid.GridControl)sender;

            if (gridControl.Tag != null)
                e.Graphics.DrawImage((Bitmap)gridControl.Tag, new Point(0, 0));
        }

        /// <summary>
        /// Opens the detail viewer for the focused instruction, or explains why it cannot.
        /// </summary>
        private void gridView_Instructions_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                var rowHandle = gridView_Instructions.FocusedRowHandle;

                // Group rows are skipped, so double-clicking a group header does nothing.
                if (!gridView_Instructions.IsGroupRow(rowHandle) && gridView_Instructions.IsDataRow(rowHandle))
                {
                    var instruction = (INSTRUCTION)gridView_Instructions.GetRow(rowHandle);

                    if (instruction != null)
                    {
                        // -1 is the unprocessed result in the instruction combo, which has no
                        // results to show.
                        if (instruction.RESULT != -1)
                        {
                            Cursor = Cursors.WaitCursor;

                            //This is the view you get when double-clicking the instruction to get furthur information, could show lots of data.
                            using (DialogInstructionViewerBasic instructionViewer = new DialogInstructionViewerBasic(instruction))
                            {
                                instructionViewer.ShowDialog(this);
                            }
                        }
                        else
                        {
                            ABMessageBox.Show("The instruction was not processed therefore there are no results to view", "Not Processed", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        }
                    }
                    else
                    {
                        // A null row is treated as a deleted instruction, so all views are
                        // reloaded from the database.
                        ABMessageBox.Show("The instruction has been deleted from the database, the views will now be refreshed", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        barButtonItem_Refresh.PerformClick();
                    }
                }
            }
            catch (SerializationException)
            {
                // A SerializationException from the viewer is reported as missing instruction
                // details rather than as a general error.
                ABMessageBox.Show("The details of the instruction cannot be found", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            catch (Exception exception)
            {
                m_Logger.Error(exception);
                Common.Dialog_Exception.ShowDialog(exception);
            }
            finally
            {
                // Runs on every path so the wait cursor set before the viewer opens is always
                // cleared.
                Cursor = Cursors.Default;
            }
        }

        /// <summary>
        /// The stored description is used as a translation key, so the grid shows the translated
        /// text.
        /// </summary>
        private void gridView_Main_CustomColumnDisplayText(object sender, CustomColumnDisplayTextEventArgs e)
        {
            var view = (GridView)sender;

            if (view.IsFilterRow(view.FocusedRowHandle))
                return;

            if (e.Column == colDESCRIPTION)
            {
                e.DisplayText = Localisation.Translate.GetScreenText((string)e.Value);
            }
        }

        /// <summary>
        /// Translates error codes, table names and action names for display; the stored values are
        /// left as they are.
        /// </summary>
        private void gridView_Instructions_CustomColumnDisplayText(object sender, CustomColumnDisplayTextEventArgs e)
        {
            var view = (GridView)sender;

            if (view.IsFilterRow(view.FocusedRowHandle))
                return;

            if (e.Column == colERROR_CODE)
            {
                // The error code is a string. Only these codes get a translated label; any other
                // code shows its raw text.
                switch ((string)e.Value)
                {
                    case "-1":
                        e.DisplayText = Localisation.Translate.GetScreenText("Unprocessed");
                        break;
                    case "0":
                        e.DisplayText = Localisation.Translate.GetScreenText("OK");
                        break;
                    case "-5":
                        e.DisplayText = Localisation.Translate.GetScreenText("Driver Crash!");
                        break;
                    case "-6":
                        e.DisplayText = Localisation.Translate.GetScreenText("Driver Failed To Start!");
                        break;
                    case "-7":
                        e.DisplayText = Localisation.Translate.GetScreenText("Failed To Find Driver!");
                        break;
                    case "-8":
                        e.DisplayText = Localisation.Translate.GetScreenText("Timed Out");
                        break;
                }
            }
            else if (e.Column == colTABLE_NAME)
            {
                // Table names go through the data-text translation, while action names use the
                // screen-text translation.
                if (e.Value != null)
                {
                    e.DisplayText = Localisation.Translate.GetDataText(e.Value.ToString());
                }
            }
            else if (e.Column == colACTION_NAME)
            {
                if (e.Value != null)
                {
                    e.DisplayText = Localisation.Translate.GetScreenText(e.Value.ToString());
                }
            }
        }

        /// <summary>
        /// The designer interval is 60000 ms, so this check runs once a minute and reloads only
        /// when the flag is set.
        /// </summary>
        private void timerRefresh_Tick(object sender, EventArgs e)
        {
            if (m_somethingChanged)
            {
                barButtonItem_Refresh.PerformClick();
                m_somethingChanged = false;
            }
        }

        /// <summary>
        /// Freezes all three grids behind bitmap snapshots, reloads the data on a worker thread
        /// while a wait dialog is shown, then restores the view state and removes the snapshots.
        /// </summary>
        private void barButtonItem_Refresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            try
            {
                using (DialogPleaseWait waitDialog = new DialogPleaseWait(0))
                {
                    waitDialog.Caption = "Refreshing...";
                    waitDialog.TopMost = false;

                    // View state is saved before the data is replaced so it can be restored
                    // afterwards.
                    gridViewJob_RefreshHelper.SaveViewInfo();
                    gridViewBatch_RefreshHelper.SaveViewInfo();
                    gridViewInstruction_RefreshHelper.SaveViewInfo();
                    snapShotGrid(true, gridView_Main);
                    snapShotGrid(true, gridView_Batches);
                    snapShotGrid(true, gridView_Instructions);
                    // BeginDataUpdate holds the grids back from reacting to each binding change
                    // until EndDataUpdate.
                    gridView_Main.BeginDataUpdate();
                    gridView_Batches.BeginDataUpdate();
                    gridView_Instructions.BeginDataUpdate();

                    var refreshJobThread = new Thread(refreshJobs);
                    refreshJobThread.Start(waitDialog);

                    // ShowDialog blocks until the worker closes the dialog in its finally block;
                    // Join then makes sure the thread has fully ended.
                    waitDialog.ShowDialog(this);
                    refreshJobThread.Join();

                    gridView_Main.EndDataUpdate();
                    gridView_Batches.EndDataUpdate();
                    gridView_Instructions.EndDataUpdate();
                    gridViewJob_RefreshHelper.LoadViewInfo();
                    gridViewBatch_RefreshHelper.LoadViewInfo();
                    gridViewInstruction_RefreshHelper.LoadViewInfo();
                    snapShotGrid(false, gridView_Main);
                    snapShotGrid(false, gridView_Batches);
                    snapShotGrid(false, gridView_Instructions);
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                // Whether or not the refresh succeeded, focus goes back to the first job whenever
                // there is at least one data row.
                if (gridView_Main.DataRowCount > 0)
                {
                    gridView_Main.SetRowExpanded(-1, true);
                    gridView_Main.FocusedRowHandle = 0;
                    gridView_Main.MakeRowVisible(0);
                }
            }
        }

       

        /// <summary>
        /// Nothing happens unless a target file is chosen; the export itself runs on a worker
        /// thread behind a wait dialog.
        /// </summary>
        private void barButtonItem_Export_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            try
            {
                if (SaveFileDialog_Export.ShowDialog() == DialogResult.OK)
                {
                    using (DialogPleaseWait waitDialog = new DialogPleaseWait(0))
                    {
                        waitDialog.Caption = "Exporting...";
                        waitDialog.TopMost = false;

                        var backupThread = new Thread(exportAllJobs);
                        backupThread.Start(waitDialog);

                        waitDialog.ShowDialog(this);
                        backupThread.Join();
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
        }

        /// <summary>
        /// Replaces the comms database with a chosen backup, after deleting the processed jobs
        /// currently loaded.
        /// </summary>
        private void barButtonItem_Import_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            try
            {
                if (OpenFileDialog_Export.ShowDialog() == DialogResult.OK)
                {
                    // Button2 makes No the default, so pressing Enter does not start the import.
                    var result = ABMessageBox.Show("Importing a backup will delete all current processed jobs. Are you sure?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);

                    if (result == System.Windows.Forms.DialogResult.Yes)
                    {
                        m_Logger.Debug("Deleting all jobs");

                        // This runs its own wait dialog and worker, and finishes before the import
                        // starts.
                        doDeleteAllJobs();

                        using (DialogPleaseWait waitDialog = new DialogPleaseWait(0))
                        {
                            // The worker needs both the dialog to close and the file path, so they
                            // travel together in one state object.
                            var stateObject = new ImportJobStateObject(waitDialog, OpenFileDialog_Export.FileName);

                            waitDialog.Caption = "Importing...";
                            waitDialog.TopMost = false;

                            var importThread = new Thread(importJobs);
                            importThread.Start(stateObject);

                            waitDialog.ShowDialog(this);
                            importThread.Join();
                        }
                    }
                }
            }
            catch (JobIsProcessingException jobProcesingEx)
            {
                // Only a JobIsProcessingException raised on this thread reaches here; errors
                // inside the worker threads are reported by the workers.
                ABMessageBox.ShowNoTranslate(jobProcesingEx.Message, Localisation.Translate.GetScreenText("Processing"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                // Refreshes in every case, so the grids show whatever the database holds after the
                // import, even a partial one.
                barButtonItem_Refresh.PerformClick();
            }
        }

        /// <summary>
        /// Asks for confirmation, deletes the focused job on a worker thread, then reloads the
        /// grids.
        /// </summary>
        private void barButtonItem_DeleteSelected_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            try
            {
                var result = ABMessageBox.Show("Are you sure you want to delete the selected job?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);

                if (result == System.Windows.Forms.DialogResult.Yes)
                {
                    using (DialogPleaseWait waitDialog = new DialogPleaseWait(0))
                    {
                        waitDialog.Caption = "Deleting...";
                        waitDialog.TopMost = false;

                        var deleteThread = new Thread(deleteJob);
                        deleteThread.Start(waitDialog);

                        waitDialog.ShowDialog(this);
                        deleteThread.Join();
                    }

                    barButtonItem_Refresh.PerformClick();
                }
            }
            catch (JobIsProcessingException jobProcesingEx)
            {
                ABMessageBox.ShowNoTranslate(jobProcesingEx.Message, Localisation.Translate.GetScreenText("Processing"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
        }

        /// <summary>
        /// Deletes processed jobs after confirmation; the refresh runs even if the user chooses No.
        /// </summary>
        private void barButtonItem_DeleteAllJobs_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            try
            {
                var result = ABMessageBox.Show("Are you sure you want to delete all processed jobs?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);

                if (result == System.Windows.Forms.DialogResult.Yes)
                {
                    doDeleteAllJobs();
                }
            }
            catch (JobIsProcessingException jobProcesingEx)
            {
                ABMessageBox.ShowNoTranslate(jobProcesingEx.Message, Localisation.Translate.GetScreenText("Processing"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                barButtonItem_Refresh.PerformClick();
            }
        }

        /// <summary>
        /// Worker body for the single delete: it reads the focused job and deletes it only when its
        /// state is 0, 2, 3 or 4.
        /// </summary>
        private void deleteJob(object o)
        {
            try
            {
                var job = (JOB)gridView_Main.GetFocusedRow();

                // State 1 (Processing) and any unlisted state fall through, and the job is not
                // deleted.
                switch (job.JOB_STATE)
                {
                    case 0:
                    case 2:
                    case 3:
                    case 4:
                        {
                            if (job != null)
                                JobBuilder.DeleteJob(job.ID);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                // The wait dialog is hidden first so the error dialog is not covered by it.
                if (o != null)
                    GalleNix.Common.SetDialogVisibility((Form)o, false);

                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                // Closing the dialog is what lets ShowDialog on the UI thread return, so it runs
                // on every path.
                if (o != null)
                    GalleNix.Common.CloseDialog((Form)o);
            }
        }

        /// <summary>
        /// Shared by Delete All and Import; it blocks the UI thread until the worker has finished.
        /// </summary>
        private void doDeleteAllJobs()
        {
            using (DialogPleaseWait waitDialog = new DialogPleaseWait(0))
            {
                waitDialog.Caption = "Deleting...";
                waitDialog.TopMost = false;

                var deleteThread = new Thread(deleteAllJobs);
                deleteThread.Start(waitDialog);

                waitDialog.ShowDialog(this);
                deleteThread.Join();
            }
        }

        /// <summary>
        /// Worker body: goes through only the jobs currently bound to the job grid, so with a job
        /// list it touches just those jobs, not the whole table.
        /// </summary>
        private void deleteAllJobs(object o)
        {
            try
            {
                foreach (var job in jOBBindingSource)
                {
                    JOB thisJob = (JOB)job;

                    // Only states 2, 3 and 4 (OK, Errors, Cancelled) count as processed;
                    // Unprocessed and Processing jobs are kept.
                    switch (thisJob.JOB_STATE)
                    {
                        case 2:
                        case 3:
                        case 4:
                            {
                                // An exception here stops the loop, and jobs already deleted stay
                                // deleted.
                                JobBuilder.DeleteJob(thisJob.ID);
                            }
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                if (o != null)
                    GalleNix.Common.SetDialogVisibility((Form)o, false);

                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                if (o != null)
                    GalleNix.Common.CloseDialog((Form)o);
            }
        }

        /// <summary>
        /// Worker body for Refresh: it reloads the jobs, saves changes for jobs that pass the
        /// IsJobStateInvalid check, sets the processing flag and cascades into the batches.
        /// </summary>
        private void refreshJobs(object o)
        {
            try
            {
                // A zero timeout means a refresh already running on another thread causes this one
                // to skip quietly; the finally block still closes the wait dialog.
                if (Monitor.TryEnter(REFRESH_LOCK_JOB, 0))
                {
                    try
                    {
                        using (var dbEntity = new MXBCommsEntities(ConnectionStringCommDB_Entity))
                        {
                            // Without ids, or with more than 100, every job is loaded; otherwise
                            // the query matches only the listed ids.
                            if (m_jobList.Count() == 0 || m_jobList.Count() > 100)
                            {
                                jOBBindingSource.DataSource = dbEntity.JOBs.ToList();
                            }
                            else
                            {
                                // The filter is built as an Or chain of equality tests, one per
                                // id, with at most 100 terms because of the check above.
                                jOBBindingSource.DataSource = dbEntity.JOBs
                                    .Where(BuildContainsExpression<JOB, long>(e => e.ID, m_jobList))
                                    .ToList();
                            }

                            foreach (JOB job in jOBBindingSource)
                            {
                                if (!JobBuilder.IsJobStateInvalid(job))
                                {
                                    // SaveChanges is called once for each job for which
                                    // IsJobStateInvalid returns false, so one refresh can save
                                    // several times.
                                    dbEntity.SaveChanges();
                                }
                            }
                            // The timer refreshes again while a listed job is still being processed.
                            m_somethingChanged = jOBBindingSource.Cast<JOB>().Any(j => j.JOB_STATE == (int)JobProcessor.JobStateEnum.Processing);

                            // Uses the job grid's current focus, which still reflects the data
                            // from before the refresh.
                            refreshBatches(gridView_Main.FocusedRowHandle);
                        }
                    }
                    finally
                    {
                        Monitor.Exit(REFRESH_LOCK_JOB);
                    }
                }
            }
            catch (Exception ex)
            {
                if (o != null)
                    GalleNix.Common.SetDialogVisibility((Form)o, false);

                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                if (o != null)
                    GalleNix.Common.CloseDialog((Form)o);
            }
        }

        /// <summary>
        /// Loads the batches of the job at rowHandle. An invalid handle clears the batch grid; a
        /// group row leaves the batches unchanged.
        /// </summary>
        private void refreshBatches(int rowHandle)
        {
            try
            {
                // Monitor locks are reentrant, so this only skips work when another thread holds
                // the lock; a nested call on the same thread still runs.
                if (Monitor.TryEnter(REFRESH_LOCK_BATCH, 0))
                {
                    try
                    {
                        if (!gridView_Main.IsValidRowHandle(rowHandle))
                        {
                            bATCHBindingSource.DataSource = null;
                            gridView_Batches.ClearSelection();
                        }
                        else
                        {
                            if (gridView_Main.IsDataRow(rowHandle))
                            {
                                var job = (JOB)gridView_Main.GetRow(rowHandle);

                                using (var dbEntity = new MXBCommsEntities(ConnectionStringCommDB_Entity))
                                {
                                    // ToList runs the query before the context is disposed, so the
                                    // grid binds to loaded objects.
                                    bATCHBindingSource.DataSource = dbEntity.BATCHes.Where(w => w.JOB.ID == job.ID).ToList();
                                }
                            }
                        }

                        // Batches are grouped by store, so the groups are expanded to show their
                        // rows.
                        gridView_Batches.ExpandAllGroups();
                        // Cascades to the instructions of whichever batch now has focus.
                        refreshInstructions(gridView_Batches.FocusedRowHandle);
                    }
                    finally
                    {
                        Monitor.Exit(REFRESH_LOCK_BATCH);
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
        }

        /// <summary>
        /// Loads the instructions of the batch at rowHandle, with the same invalid-handle and
        /// group-row rules as refreshBatches.
        /// </summary>
        private void refreshInstructions(int rowHandle)
        {
            try
            {
                if (Monitor.TryEnter(REFRESH_LOCK_INSTRUCTION, 0))
                {
                    try
                    {
                        if (!gridView_Batches.IsValidRowHandle(rowHandle))
                        {
                            iNSTRUCTIONBindingSource.DataSource = null;
                        }
                        else
                        {
                            if (gridView_Batches.IsDataRow(rowHandle))
                            {
                                var batch = (BATCH)gridView_Batches.GetRow(rowHandle);

                                using (var dbEntity = new MXBCommsEntities(ConnectionStringCommDB_Entity))
                                {
                                    iNSTRUCTIONBindingSource.DataSource = dbEntity.INSTRUCTIONs.Where(w => w.BATCH.ID == batch.ID).ToList();
                                }
                            }
                        }
                    }
                    finally
                    {
                        Monitor.Exit(REFRESH_LOCK_INSTRUCTION);
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
        }

        /// <summary>
        /// Worker body for Export: backs up the comms database into a fresh temp folder, zips every
        /// file it wrote into the archive root, and saves the archive to the chosen path.
        /// </summary>
        private void exportAllJobs(object o)
        {
            // The current tick count gives each run its own folder name.
            string tempDir = Path.Combine(Path.GetTempPath(), DateTime.Now.Ticks.ToString());

            try
            {
                Database.SQLCEDatabaseFunctions.BackupDatabaseBCP(tempDir, DatabaseNamesEnum.MXBCOMMS);

                using (ZipFile zip = new ZipFile())
                {
                    var files = Directory.GetFiles(tempDir);

                    Array.ForEach(files, backedupFile =>
                    {
                        m_Logger.Debug("Compressing file " + backedupFile);
                        // "." puts each file at the root of the archive, with no folder path.
                        zip.AddFile(backedupFile, ".");
                    });

                    m_Logger.Debug("Saving zip file to " + SaveFileDialog_Export.FileName);
                    zip.CompressionLevel = Ionic.Zlib.CompressionLevel.BestCompression;
                    zip.Save(SaveFileDialog_Export.FileName);
                }
            }
            catch (Exception ex)
            {
                if (o != null)
                    GalleNix.Common.SetDialogVisibility((Form)o, false);

                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                // The temp folder is removed even after a failure; a failed delete is only logged,
                // so it does not hide the export result.
                try
                {
                    if (Directory.Exists(tempDir))
                        Directory.Delete(tempDir, true);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                }

                if (o != null)
                    GalleNix.Common.CloseDialog((Form)o);
            }
        }

        /// <summary>
        /// Worker body for Import: extracts the chosen archive into a fresh temp folder, grants
        /// access to it and restores the comms database from it.
        /// </summary>
        private void importJobs(object o)
        {
            var state = (ImportJobStateObject)o;
            var projectsTempDir = Path.Combine(Path.GetTempPath(), DateTime.Now.Ticks.ToString());

            try
            {
                m_Logger.Debug("Extracting comms job file - " + state.ZipFileLocation);
                using (var archive = ZipFile.Read(state.ZipFileLocation))
                {
                    m_Logger.Debug("Extracting project to " + projectsTempDir);
                    // The root ends with exactly one separator, so a sibling folder that shares
                    // the prefix does not pass the check. For example, with a root of
                    // C:\Temp\123\, a target in C:\Temp\1234\ is rejected.
                    var extractRoot = Path.GetFullPath(projectsTempDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
                    foreach (ZipEntry file in archive)
                    {
                        // GetFullPath resolves ".." segments, so an entry such as ..\x.sdf
                        // resolves outside the root and fails the check.
                        var targetPath = Path.GetFullPath(Path.Combine(extractRoot, file.FileName));
                        if (!targetPath.StartsWith(extractRoot, StringComparison.OrdinalIgnoreCase))
                            throw new IOException("The backup entry '" + file.FileName + "' does not belong inside the extraction folder.");

                        file.Extract(projectsTempDir);
                    }
                }

                //Make sure the package has the correct access
                GalleNix.Common.GrantAccess(projectsTempDir);

                //Restore the db
                RestoreDatabase(projectsTempDir, DatabaseNamesEnum.MXBCOMMS, null);
            }
            catch (Exception ex)
            {
                if (o != null)
                    GalleNix.Common.SetDialogVisibility(state.WaitDialog, false);

                m_Logger.Error(ex);
                Common.Dialog_Exception.ShowDialog(ex);
            }
            finally
            {
                try
                {
                    // Cleanup runs on every path, so extracted files never stay in the temp
                    // folder.
                    if (Directory.Exists(projectsTempDir))
                        Directory.Delete(projectsTempDir, true);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                }

                if (o != null)
                    GalleNix.Common.CloseDialog(state.WaitDialog);
            }
        }

        /// <summary>
        /// With snapshotOn, captures the grid as it looks now into a bitmap in its Tag and paints
        /// that over the control; with it off, stops painting the image so the live grid shows
        /// again.
        /// </summary>
        private void snapShotGrid(bool snapshotOn, GridView gridView)
        {
            var gridControl = gridView.GridControl;

            if (snapshotOn)
            {
                gridControl.Tag = new Bitmap(gridControl.Size.Width, gridControl.Size.Height);
                var imageBounds = gridControl.Bounds;
                // DrawToBitmap takes a rectangle in bitmap coordinates, so the bounds are moved to
                // the origin. A grid at (24, 42) sized 634x305 becomes (0, 0, 634, 305).
                imageBounds.Offset(-gridControl.Location.X, -gridControl.Location.Y);
                gridControl.DrawToBitmap((Bitmap)gridControl.Tag, imageBounds);
                gridControl.Paint += gridControl_Paint;

                // Refresh forces an immediate repaint so the frozen image appears before the data
                // update begins.
                gridControl.Refresh();
            }
            else
            {
                gridControl.Paint -= gridControl_Paint;
                gridControl.Refresh();
            }
        }

        /// <summary>
        /// Without the job-history import right, the Import button is hidden and its events are
        /// suppressed.
        /// </summary>
        private void applyUserRights()
        {
            if (!IsSecuredFunctionAllowed(SecuredFunctionsEnum.AllowJobHistoryImport))
            {
                barButtonItem_Import.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                EventSuppressor.SuppressEvents(barButtonItem_Import, false);
            }
        }

        /// <summary>
        /// Replaces the designer captions with translated screen texts, including the grid columns
        /// and toolbar items.
        /// </summary>
        private void getScreenTexts()
        {
            Text = Localisation.Translate.GetScreenText(Text);

            layoutControlGroupJobs.Text = Localisation.Translate.GetScreenText(layoutControlGroupJobs.Text);
            layoutControlGroupBatch.Text = Localisation.Translate.GetScreenText(layoutControlGroupBatch.Text);
            layoutControlGroupInstructions.Text = Localisation.Translate.GetScreenText(layoutControlGroupInstructions.Text);
            simpleButton_OK.Text = Localisation.Translate.GetScreenText(simpleButton_OK.Text);

            GalleNix.Common.TranslateGrid(gridView_Batches);
            GalleNix.Common.TranslateGrid(gridView_Instructions);
            GalleNix.Common.TranslateGrid(gridView_Main);

            GalleNix.Common.TranslateBarManager(barManagerJob);
        }

        /// <summary>
        /// Builds x =&gt; sel(x) == v1 Or sel(x) == v2 ..., so {5, 9} gives (e.ID == 5) Or (e.ID ==
        /// 9), which the query provider can turn into SQL.
        /// </summary>
        private static Expression<Func<TElement, bool>> BuildContainsExpression<TElement, TValue>(Expression<Func<TElement, TValue>> valueSelector, IEnumerable<TValue> values)
        {
            if (null == valueSelector) { throw new ArgumentNullException("valueSelector"); }
            if (null == values) { throw new ArgumentNullException("values"); }

            // Reuses the selector's single parameter so its body stays bound inside the new
            // lambda; Single throws if there is not exactly one.
            ParameterExpression p = valueSelector.Parameters.Single();

            if (values.Any())
            {
                var equals = values.Select(value => (Expression)Expression.Equal(valueSelector.Body, Expression.Constant(value, typeof(TValue))));
                // On bools, Expression.Or is a logical OR that evaluates both sides.
                var body = equals.Aggregate<Expression>((accumulate, equal) => Expression.Or(accumulate, equal));

                return Expression.Lambda<Func<TElement, bool>>(body, p);
            }
            else
            {
                // An empty list gives a lambda that is always false, so the query returns no rows
                // instead of every row.
                ParameterExpression pe = Expression.Parameter(typeof(TElement), "e");
                var body = (Expression)Expression.Constant(false, typeof(bool));

                return Expression.Lambda<Func<TElement, bool>>(body, pe);
            }
        }
    }
}
