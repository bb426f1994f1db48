/*
 * Exercises building and processing communication jobs against the comms database that the
 * SqlServerFixture class fixture provides. BuildSendChangesJob creates a temp project database
 * with two departments and a network of two scales, then builds a SendChanges job. The tests read
 * jobs, batches and instructions back through the entity context, process jobs against the driver
 * prepared by StartDriverSetup, and drive the job manager dialog through reflection on its
 * non-public fields. They also cover conversion for scales of other phases, totals import and
 * deletion refusal. One BackgroundWorker is shared by every build and processing call.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using Database;
using Driver_Adapter;
using JobManager.DB;
using Xunit;

namespace JobManager.Tests
{
    public class JobTests : IClassFixture<SqlServerFixture>
    {
        /// <summary>
        /// The worker reports progress and supports cancellation; the tests hand it to JobBuilder
        /// and JobProcessor and never start it themselves.
        /// </summary>
        private static readonly BackgroundWorker Worker = new BackgroundWorker { WorkerReportsProgress = true, WorkerSupportsCancellation = true };

        /// <summary>A project database from the XM SERIES capability file with two departments, and a network of two scales.</summary>
        private static long BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales)
        {
            // Database joins its text editor folder with a backslash; the project database reads its fonts there.
            Directory.CreateDirectory(EditorManager.TextEditorLocation);
            // Each call makes a uniquely named folder, so every test builds its own project
            // database.
            string folder = Path.Combine(Path.GetTempPath(), "mxproject-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path.Combine(folder, "Data", "Database"));
            db = new MXDatabase(Path.Combine(folder, "Data", "Database", "Database.xml"), false, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"), false);
            MXTable departments = db.GetDepartmentTable();
            departments.AddRecord(new Dictionary<string, object> { { "DID", 1 }, { "DESC", "Fruit" } });
            departments.AddRecord(new Dictionary<string, object> { { "DID", 2 }, { "DESC", "Bakery" } });
            // One store is added to the settings database, and both scales are assigned to it by
            // its ID.
            StoreObject store = SQLCEDatabaseFunctions.AddUpdateStore(new StoreObject("Market", "", "", "", "", "", "", "", "", 0, ""));
            string version = db.Version;
            // Two scales on the same network 7, with internal and physical IDs 1 and 2 and ports
            // 3001 and 3002 on loopback. Their network version is copied from the database version
            // so that it matches.
            scales = Enumerable.Range(1, 2).Select(i => new NetworkScale
            {
                NetworkID = 7, StoreID = store.ID, NetworkDescripion = "Deli", NetworkType = "XM SERIES", NetworkVersion = version,
                InternalMachineID = i, PhysicalMachineID = i, ScaleDescription = "Deli " + i, ScaleAddress = "127.0.0.1", ScalePort = 3000 + i,
                ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, Enabled = true, Platform = "XM", ScaleVersion = "9.1"
            }).ToArray();
            // The job covers only the department table; with two scales the build is expected to
            // produce one batch per scale, so BatchCount is 2.
            PostedJobDetails posted = JobBuilder.BuildJob(db, new List<string> { departments.TableName }, JobBuilder.CommunicationsTypeEnum.SendChanges, scales, Worker, new DoWorkEventArgs(null));
            Assert.Equal(2, posted.BatchCount);
            return posted.ID.Value;
        }

        /// <summary>What the installation and the settings provide: the driver's run folders, its address and ports.</summary>
        private static void StartDriverSetup()
        {
            // The driver's RunDir files ship beside the Driver_Adapter assembly and are copied
            // into Driver.RunDirFileDirectory, overwriting earlier copies.
            string driverDirectory = Path.Combine(Path.GetDirectoryName(typeof(Driver).Assembly.Location), "Drivers", "MXAPI");
            Directory.CreateDirectory(Driver.RunDirFileDirectory);
            foreach (string file in Directory.GetFiles(Path.Combine(driverDirectory, "RunDir")))
                File.Copy(file, Path.Combine(Driver.RunDirFileDirectory, Path.GetFileName(file)), true);
            Driver.DriverAddress = "127.0.0.1";
            // A port range no earlier run has used (a driver port left in TIME_WAIT cannot be bound again at once).
            var probe = new System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0);
            probe.Start();
            // The system-chosen free port becomes the start of the range; the listener is stopped
            // so the driver can bind that port later.
            MXSettings.Comms_PortNumberStart = ((System.Net.IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            // The range runs from start to start + 20 inclusive, which is 21 ports; the loop below
            // creates a run folder for each.
            MXSettings.Comms_PortNumberEnd = MXSettings.Comms_PortNumberStart + 20;
            // The port run folders exist beforehand (Mono cannot set the access rights Driver_Adapter gives a new one).
            for (int port = MXSettings.Comms_PortNumberStart; port <= MXSettings.Comms_PortNumberEnd; port++)
                Directory.CreateDirectory(Path.Combine(Driver.RunDirFileDirectory, port.ToString()));
            // Init is called only after the address, the ports and the folders are in place.
            Driver.Init();
        }

        [Fact]
        public void SendChangesJobForANetworkOfScales()
        {
            long jobId = BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);

            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                // Include loads the batches and their instructions together with the job, so the
                // checks below work on rows that are already loaded.
                JOB job = context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == jobId);
                Assert.Equal((int)JobBuilder.CommunicationsTypeEnum.SendChanges, job.JOB_TYPE);
                // Each batch address is the scale's address and port joined by a colon. The
                // addresses are sorted because the order of the batches is not checked.
                Assert.Equal(new[] { "127.0.0.1:3001", "127.0.0.1:3002" }, job.BATCHes.Select(b => b.SCALE_ADDRESS).OrderBy(a => a));
                // The job's stored instruction total must equal the count over all of its batches.
                Assert.Equal(job.TOTAL_INSTRUCTION_COUNT, job.BATCHes.Sum(b => b.INSTRUCTIONs.Count));
                foreach (BATCH batch in job.BATCHes)
                {
                    INSTRUCTION[] dept = batch.INSTRUCTIONs.Where(i => i.TABLE_SHORTNAME == "DEPT").ToArray();
                    // Each batch holds two DEPT instructions, one for each department added.
                    Assert.Equal(2, dept.Length);
                    // Each instruction's fields are kept in the batch's blob file.
                    var fields = (IEnumerable<Field>)GalleNix.Common.DeserializeObject(Common.readFields(dept[0], true));
                    // The fields of the first DEPT instruction are expected to include DESC =
                    // Fruit, the first department added.
                    Assert.Contains(fields, f => f.Name == "DESC" && f.Value == "Fruit");
                }
            }

            // Processing starts the mx-api stand-in, which refuses the licensing instruction sent first:
            // every batch fails with the driver's licence refusal, and the job ends in error.
            StartDriverSetup();
            var e = new DoWorkEventArgs(null);
            // ProcessJob reports its outcome through the event args' Result and not through a
            // return value.
            JobProcessor.ProcessJob(jobId, Worker, e);

            Assert.Equal(JobProcessor.JobStateEnum.ProcessedError, e.Result);
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                JOB job = context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == jobId);
                // Every batch, one per scale, is marked as executed with errors.
                Assert.All(job.BATCHes, b => Assert.Equal((int)BatchResult.ExecutedErrors, b.RESULT));
                foreach (BATCH batch in job.BATCHes)
                {
                    // The instruction with the lowest ID in each batch carries the error; its code
                    // is stored as the enum's integer in string form.
                    INSTRUCTION first = batch.INSTRUCTIONs.OrderBy(i => i.ID).First();
                    Assert.Equal(((int)Response.ErrorDetailEnum.UnspecifiedError).ToString(), first.ERROR_CODE);
                    // The stored response is deserialized from the batch's blob, and its error
                    // description names the licensing exception.
                    var response = (Response)GalleNix.Common.DeserializeObject(Common.readResponse(first, true));
                    Assert.Contains("FailedToLicenseDriverException", response.ResponseError.Description);
                }
            }
        }
        /// <summary>The dialog lists the job, processed to the licence refusal; Refresh, pressed again and again, and "Delete all processed jobs" answered No keep it listed, Yes deletes it.</summary>
        [Fact]
        public void DialogJobManagerListsTheJobItsBatchesAndInstructions()
        {
            StartDriverSetup();
            long jobId = BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            JobProcessor.ProcessJob(jobId, Worker, new DoWorkEventArgs(null));
            // The dialog is opened with the rights of the admin user from the settings database.
            LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Single(u => u.ID == "admin"));

            using (var dialog = new User_Interface.DialogJobManager(jobId))
            {
                dialog.Show();
                // Pumps the message loop for about a second (20 times 50 ms) so the dialog can
                // fill its grids before any rows are counted.
                for (int i = 0; i < 20; i++) { System.Windows.Forms.Application.DoEvents(); System.Threading.Thread.Sleep(50); }
                // Reads a non-public instance field of the dialog by name; rows then casts it to a
                // grid view and counts its data rows.
                Func<string, object> field = name => typeof(User_Interface.DialogJobManager)
                    .GetField(name, System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).GetValue(dialog);
                Func<string, int> rows = name => ((DevExpress.XtraGrid.Views.Grid.GridView)field(name)).DataRowCount;
                // Clicks the item as a user can, enabled, answering its question with the given button; a window another thread opens (an error) is closed and kept.
                var errors = new List<string>();
                // Clicks a bar item only if it is enabled. A 200 ms timer, which fires from the
                // message loop the click may enter, watches the open forms while the click runs.
                Action<string, System.Windows.Forms.DialogResult> click = (name, answer) =>
                {
                    var watch = new System.Windows.Forms.Timer { Interval = 200 };
                    watch.Tick += (s, e) =>
                    {
                        // The list is copied first, because closing forms changes OpenForms. A
                        // form that needs Invoke belongs to another thread, so its title is
                        // recorded and it is closed on its own thread. A message box is given the
                        // answer, and setting DialogResult closes a modal form.
                        foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToList())
                            if (f.InvokeRequired) { errors.Add(f.Text); f.BeginInvoke((Action)f.Close); }
                            else if (f.GetType().Name == "MessageBoxForm") f.DialogResult = answer;
                    };
                    var item = (DevExpress.XtraBars.BarItem)field(name);
                    Assert.True(item.Enabled, name);
                    watch.Start();
                    // PerformClick runs the handler to completion before returning, and the
                    // watching timer is disposed only then.
                    item.PerformClick();
                    watch.Dispose();
                };
                Action listed = () =>
                {
                    // When listed: one job in the main grid, its two batches, and more than two
                    // instructions.
                    Assert.Equal(1, rows("gridView_Main"));
                    Assert.Equal(2, rows("gridView_Batches"));
                    Assert.True(rows("gridView_Instructions") > 2);
                };
                listed();
                // Refresh is pressed twice, and the listing is checked after each press.
                click("barButtonItem_Refresh", System.Windows.Forms.DialogResult.None);
                listed();
                click("barButtonItem_Refresh", System.Windows.Forms.DialogResult.None);
                listed();
                // Answering No to "Delete all processed jobs" leaves the processed job listed.
                click("barButtonItem_DeleteAllJobs", System.Windows.Forms.DialogResult.No);
                listed();
                // Answering Yes deletes it, and both the job and batch grids empty.
                click("barButtonItem_DeleteAllJobs", System.Windows.Forms.DialogResult.Yes);
                Assert.Equal(0, rows("gridView_Main"));
                Assert.Equal(0, rows("gridView_Batches"));
                // No window from another thread, such as an error, appeared during any click.
                Assert.Empty(errors);
            }
        }

        /// <summary>Opened on more than 100 jobs, as the upgrade wizard does for many scales, the dialog lists every job and reports none deleted.</summary>
        [Fact]
        public void DialogJobManagerOnMoreThanAHundredJobsListsThem()
        {
            // This first job is built only to get the database and the scales.
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            // Builds 101 RebootWarm jobs, one more than a hundred. Each job has no tables and goes
            // to the first scale only.
            long[] jobIds = Enumerable.Range(0, 101).Select(i => JobBuilder.BuildJob(db, new List<string>(), JobBuilder.CommunicationsTypeEnum.RebootWarm, scales.Take(1), Worker, new DoWorkEventArgs(null)).ID.Value).ToArray();
            LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Single(u => u.ID == "admin"));

            var messages = new List<string>();
            // The timer is started before the dialog opens, so it records and answers OK to any
            // message box shown while the dialog loads.
            var watch = new System.Windows.Forms.Timer { Interval = 200 };
            watch.Tick += (s, e) =>
            {
                foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToList())
                    if (f.GetType().Name == "MessageBoxForm") { messages.Add(f.Text); f.DialogResult = System.Windows.Forms.DialogResult.OK; }
            };
            watch.Start();
            using (var dialog = new User_Interface.DialogJobManager(jobIds))
            {
                dialog.Show();
                for (int i = 0; i < 20; i++) { System.Windows.Forms.Application.DoEvents(); System.Threading.Thread.Sleep(50); }
                watch.Dispose();
                // No message box appeared while the dialog loaded.
                Assert.Empty(messages);
                Assert.True(dialog.Visible);
                var grid = (DevExpress.XtraGrid.Views.Grid.GridView)typeof(User_Interface.DialogJobManager)
                    .GetField("gridView_Main", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).GetValue(dialog);
                // The main grid must hold more rows than the 101 job IDs passed in.
                Assert.True(grid.DataRowCount > jobIds.Length);
            }
        }

        /// <summary>A job being processed, its first scale's driver gone and its second's still running, is not deleted.</summary>
        [Fact]
        public void DeleteJobRefusesAJobWithABatchStillRunningAfterADeadOne()
        {
            long jobId = BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            int deadPid;
            // Runs a process that exits at once, so its ID no longer belongs to a running process.
            using (var gone = System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("true") { UseShellExecute = false }))
            {
                gone.WaitForExit();
                deadPid = gone.Id;
            }
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                JOB job = context.JOBs.Include("BATCHes").Single(j => j.ID == jobId);
                // The job is marked as being processed, which is the state the deletion checks.
                job.JOB_STATE = (int)JobProcessor.JobStateEnum.Processing;
                BATCH[] batches = job.BATCHes.OrderBy(b => b.ID).ToArray();
                // Ordered by ID, the first batch points at the ended process and the second at
                // this test's own process, which is still running.
                batches[0].MXAPI_PID = deadPid;
                batches[1].MXAPI_PID = System.Diagnostics.Process.GetCurrentProcess().Id;
                context.SaveChanges();
            }

            // Deletion is refused with JobIsProcessingException, even though the first batch's
            // driver is gone, and the job remains in the database.
            Assert.Throws<Exceptions.JobIsProcessingException>(() => JobBuilder.DeleteJob(jobId));
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
                Assert.True(context.JOBs.Any(j => j.ID == jobId));
        }

        [Fact]
        public void UpdateItemCacheJobOfTheCapacityCheckHasABatchPerScale()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            // The item tables the scheduler's CheckCapacity task names.
            PostedJobDetails posted = JobBuilder.BuildJob(db, new List<string> { "ITEM", "ITEM in Band" }, JobBuilder.CommunicationsTypeEnum.UpdateItemCache, scales, Worker, new DoWorkEventArgs(null));
            // The UpdateItemCache job for the two item tables is expected to have one batch for
            // each of the two scales.
            Assert.Equal(2, posted.BatchCount);
        }

        /// <summary>Set Date and Time sends the scale the current time; Collect Event Logs reads the event log table.</summary>
        [Fact]
        public void SetDateAndTimeAndCollectEventLogsJobsAskTheScaleForWhatTheyAreNamed()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            // Builds a job of the given type for the first scale only and returns that job's
            // single instruction for the given table.
            Func<JobBuilder.CommunicationsTypeEnum, string, INSTRUCTION> built = (type, table) =>
            {
                PostedJobDetails posted = JobBuilder.BuildJob(db, new List<string>(), type, scales.Take(1), Worker, new DoWorkEventArgs(null));
                using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
                    return context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == posted.ID.Value).BATCHes.Single().INSTRUCTIONs.Single(i => i.TABLE_SHORTNAME == table);
            };
            // One second is subtracted because the sent time has whole seconds: for example, built
            // at 12:00:00.700 it is sent as 12:00:00, which is still after 11:59:59.700.
            DateTime before = DateTime.Now.AddSeconds(-1);
            INSTRUCTION date = built(JobBuilder.CommunicationsTypeEnum.SetDateAndTime, "DT");
            string sent = ((IEnumerable<Field>)GalleNix.Common.DeserializeObject(Common.readFields(date, true))).Single(f => f.Name == "DT").Value;
            // The sent value is parsed with the invariant culture in the exact format "yyyy-MM-dd
            // HH:mm:ss".
            Assert.InRange(DateTime.ParseExact(sent, "yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture), before, DateTime.Now);

            INSTRUCTION eventLogs = built(JobBuilder.CommunicationsTypeEnum.CollectEventLogs, "ELR");
            // Collecting event logs is a ReadOne of the ELR table that carries no fields.
            Assert.Equal("ReadOne", eventLogs.ACTION_NAME);
            Assert.Empty((IEnumerable<Field>)GalleNix.Common.DeserializeObject(Common.readFields(eventLogs, true)));
        }

        /// <summary>Sent to a scale of a phase whose capability file holds the EAN as a number, a PLU with no EAN goes with the EAN's default.</summary>
        [Fact]
        public void SendChangesToAScaleOfAnotherPhaseSendsAnEmptyNumberAsItsDefault()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            // The convertor reads the capability files next to the program, here the test host: it is pointed at a folder holding the phase's file.
            string capabilities = Path.Combine(Path.GetTempPath(), "mxcapabilities-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(capabilities);
            var capability = System.Xml.Linq.XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"));
            // Picks the single EAN column of the table whose short_name is PLU; the column's
            // grandparent element carries that short_name.
            var ean = capability.Descendants("column").Single(c => (string)c.Parent.Parent.Attribute("short_name") == "PLU" && (string)c.Attribute("short_name") == "EAN");
            // Makes the EAN a number in the range 0 to 9999999999999 with default 0.
            ean.SetAttributeValue("validation_type", "range");
            ean.SetAttributeValue("range", "0-9999999999999");
            ean.SetAttributeValue("default", "0");
            // The copy is saved as the network type and the phase joined by an underscore, here
            // "XM SERIES_9.2.xml".
            capability.Save(Path.Combine(capabilities, "XM SERIES_9.2.xml"));
            // Points the convertor's non-public static capability folder at the temp folder; the
            // field is not reset afterwards.
            typeof(JobBuilder).Assembly.GetType("JobManager.Convertors.CapValidatedCopyConvertor")
                .GetField("defaultDatabaseCapabilityFolder", System.Reflection.BindingFlags.Static | System.Reflection.BindingFlags.NonPublic).SetValue(null, capabilities);
            MXTable products = db.GetProductTable();
            // The product is added without an EAN value.
            products.AddRecord(new Dictionary<string, object> { { "DID", 1 }, { "PLU", 5 }, { "DESC", "Apples" } });
            // Only the first scale gets phase 9.2, and only that scale is given to the job.
            scales[0].NetworkVersion = "9.2";

            PostedJobDetails posted = JobBuilder.BuildJob(db, new List<string> { products.TableName }, JobBuilder.CommunicationsTypeEnum.SendChanges, scales.Take(1), Worker, new DoWorkEventArgs(null));
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                INSTRUCTION plu = context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == posted.ID.Value).BATCHes.Single().INSTRUCTIONs.Single(i => i.TABLE_SHORTNAME == "PLU");
                // The EAN is sent as "0", the default from the altered capability file.
                Assert.Equal("0", ((IEnumerable<Field>)GalleNix.Common.DeserializeObject(Common.readFields(plu, true))).Single(f => f.Name == "EAN").Value);
            }
        }

        /// <summary>Sent to a scale of a phase whose capability file has no department table, the departments go unchanged.</summary>
        [Fact]
        public void SendChangesToAScaleOfAPhaseWithoutTheTableCopiesItUnchanged()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            string capabilities = Path.Combine(Path.GetTempPath(), "mxcapabilities-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(capabilities);
            var capability = System.Xml.Linq.XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"));
            // Removes the DEPT table from the copy saved for phase 9.3.
            capability.Root.Elements("table").Single(t => (string)t.Attribute("short_name") == "DEPT").Remove();
            capability.Save(Path.Combine(capabilities, "XM SERIES_9.3.xml"));
            typeof(JobBuilder).Assembly.GetType("JobManager.Convertors.CapValidatedCopyConvertor")
                .GetField("defaultDatabaseCapabilityFolder", System.Reflection.BindingFlags.Static | System.Reflection.BindingFlags.NonPublic).SetValue(null, capabilities);
            scales[0].NetworkVersion = "9.3";

            PostedJobDetails posted = JobBuilder.BuildJob(db, new List<string> { db.GetDepartmentTable().TableName }, JobBuilder.CommunicationsTypeEnum.SendChanges, scales.Take(1), Worker, new DoWorkEventArgs(null));
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                INSTRUCTION[] dept = context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == posted.ID.Value).BATCHes.Single().INSTRUCTIONs.Where(i => i.TABLE_SHORTNAME == "DEPT").OrderBy(i => i.ID).ToArray();
                Assert.Equal(2, dept.Length);
                // Both DEPT instructions are still built, and the first one carries DESC = Fruit
                // unchanged.
                Assert.Equal("Fruit", ((IEnumerable<Field>)GalleNix.Common.DeserializeObject(Common.readFields(dept[0], true))).Single(f => f.Name == "DESC").Value);
            }
        }

        /// <summary>Totals collected from the two scales of a network, one totals file each, are both moved into the project's totals folder.</summary>
        [Fact]
        public void ImportTotalsToDiskKeepsTheTotalsOfEachScaleOfANetwork()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            // A CollectTotals job over both scales, so there is one batch for each scale.
            long jobId = JobBuilder.BuildJob(db, new List<string>(), JobBuilder.CommunicationsTypeEnum.CollectTotals, scales, Worker, new DoWorkEventArgs(null)).ID.Value;
            // What each scale's driver answers: to the totals instruction, the file it wrote the totals to.
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                // Writes a response for every instruction of the job, as each scale's driver
                // would.
                foreach (INSTRUCTION instruction in context.JOBs.Include("BATCHes.INSTRUCTIONs").Single(j => j.ID == jobId).BATCHes.SelectMany(b => b.INSTRUCTIONs))
                {
                    var response = new Response();
                    // Only ALLTOT instructions get a record, whose CLOB field holds the path of a
                    // new temp file; all other instructions get an empty response.
                    if (instruction.TABLE_SHORTNAME == "ALLTOT")
                    {
                        response.Records.Add(new ResponseRecord());
                        response.Records[0].PayloadFields.Add(new ResponseField("CLOB", Path.GetTempFileName()));
                    }
                    // The batch's stream is opened before the response is written and closed after
                    // it, once for each instruction.
                    Common.openStream(instruction.BATCH.ID);
                    Common.writeResponse(instruction, GalleNix.Common.SerializeObject(response));
                    Common.closeStream(instruction.BATCH.ID);
                }
                context.SaveChanges();
            }
            // This folder is not created beforehand.
            string totals = Path.Combine(Path.GetTempPath(), "mxtotals-" + Guid.NewGuid().ToString("N"));

            JobProcessor.ImportTotalsToDisk(jobId, totals);

            // Both totals files, one per scale, end up in the folder.
            Assert.Equal(2, Directory.GetFiles(totals, "*.7.totals").Length);
        }

        [Fact]
        public void RebootJobRunsThroughAJobGroupToTheLicenceFailure()
        {
            BuildSendChangesJob(out MXDatabase db, out NetworkScale[] scales);
            StartDriverSetup();
            // A reboot job for the first scale only; the driver was prepared just before it.
            var reboot = new JobScaleReboot(scales[0]);

            // DoJob lets the licence refusal escape as FailedToLicenseDriverException.
            Assert.Throws<Driver_Adapter.Exceptions.FailedToLicenseDriverException>(() => reboot.DoJob(Worker, new DoWorkEventArgs(null)));

            // The job is still recorded after the failure, and its stored state is ProcessedError.
            long jobId = reboot.GetJobId().Value;
            using (var context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
                Assert.Equal((int)JobProcessor.JobStateEnum.ProcessedError, context.JOBs.Single(j => j.ID == jobId).JOB_STATE);
        }
    }
}
