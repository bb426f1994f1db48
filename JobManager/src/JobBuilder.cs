/*
 * Builds scale communication jobs in the comms database. Each job gets one BATCH per selected
 * scale, and each batch holds driver instructions serialized from either fixed function tables or
 * the in-memory item database. BuildJob drives the flow: createAndSaveJob, then BuildBatch for
 * each scale, which first adds an MXAPI configuration instruction and then the type-specific
 * instructions through AddInstructionToBatch. Instruction bytes pass through two static
 * MemoryStreams and static worker fields, which BuildJob sets and then resets under a lock. Other
 * members acknowledge and delete jobs, write an MXI.BIN export, route keyboard and scale-settings
 * rows to individual scales, and look up batch details.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Linq;
using Database;
using System.Data;
using Driver_Adapter;
using System.IO;
using log4net;
using Localisation;
using System.ComponentModel;
using Ionic.Zip;
using JobManager.Exceptions;
using JobManager.DB;
using GalleNix;
using System.Data.Common;
using System.Diagnostics;
using System.Data.Entity;

namespace JobManager
{
    public class JobBuilder
    {
        /// <summary>
        /// Outcome of a build, stored in the worker's Result by BuildJob. Generating is the
        /// starting value, so if an exception escapes the build the state stays Generating and the
        /// job is deleted.
        /// </summary>
        public enum JobGenerationEnum
        {
            Generating,
            Generated,
            NotGeneratedAsNoInstructions,
            GenerationCancelled
        }

        /// <summary>
        /// The numeric value is stored on each JOB through the (int) cast in createAndSaveJob, so
        /// changing a value changes what new jobs record. Values 3 and 10 are not assigned.
        /// </summary>
        public enum CommunicationsTypeEnum
        {
            Send = 0,
            Receive = 1,
            SendChanges = 2,
            Restore = 4,
            RebootWarm = 5,
            RebootCold = 6,
            RebootFactory = 7,
            DeleteItemFile = 8,
            GetSystemLogs = 9,
            CollectTotals = 11,
            LoadCommsResults = 12,
            DetectScale = 13,
            SetDateAndTime = 14,
            GetAssetDetails = 15,
            UpdateFirmware = 16,
            ConvertProject = 17,
            PingScales = 18,
            CollectEventLogs = 19,
            UpdateItemCache = 20
        }

        /// <summary>
        /// Short name of the configuration table that GenerateMXAPIConfigurationInstructions writes
        /// into every batch.
        /// </summary>
        public const string STR_MXAPICONFIG = "MXAPICONFIG";
        /// <summary>
        /// Entry in the selected table names that is not a real table: its presence makes
        /// GenerateIMDbInstructions append a warm reboot after the data instructions.
        /// </summary>
        public const string STR_REB_WARM = "REB_WARM";

        private const string STR_AssetInformation = "Asset information";
        private const string STR_ASSET = "ASSET";
        private const string STR_DiagnosticLogs = "Diagnostic Logs";
        private const string STR_DIAG = "DIAG";
        private const string STR_Reboot = "Reboot";
        private const string STR_REB = "REB";
        private const string STR_RT = "RT";
        private const string STR_AllTotals = "All Totals";
        private const string STR_ALLTOT = "ALLTOT";
        private const string STR_TOTSPD = "TOTSPD";
        /// <summary>
        /// Value written to the TOTSPD field of the single totals collection instruction.
        /// </summary>
        private const string STR_TOTALS_PERIOD_TWO = "2";
        private const string STR_DateAndTime = "Date And Time";
        private const string STR_DT = "DT";
        private const string STR_SLOGR = "SLOGR";
        private const string STR_MXAPI_Configuration = "MXAPI Configuration";

        /// <summary>
        /// Starting capacity of the shared static buffers and of the per-call buffer in
        /// writeDriverAdaptorTablesToStream. tidyTempBuffers shrinks the shared buffers back to
        /// this size.
        /// </summary>
        private const int TEMP_BUFFER_SIZE = 65535;

        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(JobBuilder));

        /// <summary>
        /// Shared across all calls. AddInstructionToBatch empties it before each instruction and
        /// copies it out with ToArray, so its contents are only meaningful until the next
        /// instruction is written.
        /// </summary>
        private static readonly MemoryStream m_OutputStream = new MemoryStream(TEMP_BUFFER_SIZE);
        /// <summary>
        /// Scratch stream passed to writeToMxApiStream next to m_OutputStream. It is emptied before
        /// each instruction in the same way.
        /// </summary>
        private static readonly MemoryStream m_TempBuffer = new MemoryStream(TEMP_BUFFER_SIZE);

        /// <summary>
        /// The integer value is what goes into the RT field. With default numbering, Warm sends
        /// "0", Cold "1" and Factory "2", so reordering the members changes what scales receive.
        /// </summary>
        public enum RebootTypeEnum
        {
            Warm,
            Cold,
            Factory
        }

        /// <summary>
        /// Set by BuildJob at the start of every build. GenerateIMDBInstructionsFromTableList reads
        /// both for cancellation, so they refer to whichever worker last called BuildJob.
        /// </summary>
        private static BackgroundWorker m_worker;
        private static DoWorkEventArgs m_workerEventArgs;

        /// <summary>
        /// Length must be set to zero first because MemoryStream rejects a Capacity below its
        /// current Length. Resetting Capacity releases any growth caused by a large instruction.
        /// </summary>
        private static void tidyTempBuffers()
        {
            m_OutputStream.SetLength(0);
            m_TempBuffer.SetLength(0);
            m_OutputStream.Capacity = TEMP_BUFFER_SIZE;
            m_TempBuffer.Capacity = TEMP_BUFFER_SIZE;
        }

        /// <summary>
        /// Uses the enum name as the job description, for example CollectTotals gives the
        /// description "CollectTotals".
        /// </summary>
        internal static DB.JOB createAndSaveJob(MXBCommsEntities context, CommunicationsTypeEnum communicationsType)
        {
            return createAndSaveJob(context, communicationsType.ToString(), communicationsType);
        }


        /// <summary>
        /// The job is saved at once with ID 0 passed in, so the row exists before any batch is
        /// attached to it and before BuildJob reads job.ID.
        /// </summary>
        internal static DB.JOB createAndSaveJob(MXBCommsEntities context, string jobDescription, CommunicationsTypeEnum communicationsType)
        {
            DB.JOB job = DB.JOB.CreateJOB(0, jobDescription, (int)communicationsType, DateTime.Now);
            context.AddToJOBs(job);
            context.SaveChanges();
            return job;
        }

        /// <summary>
        /// Links the batch in both directions and saves it before returning, so that BuildBatch can
        /// use batch.ID straight away to open the batch's stream.
        /// </summary>
        internal static DB.BATCH createAndSaveBatch(MXBCommsEntities context, DB.JOB job, NetworkScale scale)
        {
            DB.BATCH batch = DB.BATCH.CreateBATCH(0, scale.NetworkID, scale.StoreID);
            batch.SCALE_ADDRESS = scale.ScaleAddressWithPort;
            batch.JOB = job;
            job.BATCHes.Add(batch);
            context.SaveChanges();
            return batch;
        }


        /// <summary>
        /// Builds a driver adapter response for the given attempt
        /// </summary>
        internal static Response BuildResponse(
            string errorCode,
            string productName,
            IEnumerable<KeyValuePair<string, string>> statusMetadata = null,
            IEnumerable<KeyValuePair<string, string>> recordMetadata = null,
            IEnumerable<KeyValuePair<string, string>> recordPayload = null)
        {
            // An empty or null errorCode adds no error at all. Status metadata, record metadata
            // and payload are each added only when supplied.
            Response response = new Response();

            // Add Error
            if (!String.IsNullOrEmpty(errorCode))
            {
                // When the product has no error table, ResponseError stays unset, but the raw code
                // is still added as the ATTEMPT_ERROR_CODE status field below.
                var errorProduct = Driver.ErrorCodes(productName);
                if (errorProduct != null)
                {
                    // int.Parse only runs when an error table was found, so a non-numeric code
                    // throws FormatException only for known products.
                    response.ResponseError = errorProduct.Get(
                        int.Parse(errorCode));
                }

                ResponseField errorField = new ResponseField(
                    "ATTEMPT_ERROR_CODE",
                    errorCode);
                response.InstructionStatus.Fields.Add(errorField);
            }

            // Add Status Metadata
            if (statusMetadata != null)
            {
                foreach (var pair in statusMetadata)
                {
                    ResponseField statusField = new ResponseField(pair.Key, pair.Value);
                    response.InstructionStatus.Fields.Add(statusField);
                }
            }

            // Add a Record
            if ((recordMetadata != null) || (recordPayload != null))
            {
                // A single record is created when either sequence is given. Metadata pairs go to
                // its Fields and payload pairs to its PayloadFields.
                ResponseRecord record = response.Records.AddNew();

                // Add Record Metadata
                if (recordMetadata != null)
                {
                    foreach (var pair in recordMetadata)
                    {
                        ResponseField recordField = new ResponseField(pair.Key, pair.Value);
                        record.Fields.Add(recordField);
                    }
                }

                // Add Record Payload
                if (recordPayload != null)
                {
                    foreach (var pair in recordPayload)
                    {
                        ResponseField recordField = new ResponseField(pair.Key, pair.Value);
                        record.PayloadFields.Add(recordField);
                    }
                }
            }

            return response;
        }

        /// <summary>
        /// Returns details of the posted job, or details with a null ID, BatchCount 0 and empty
        /// JobType when the job was cancelled or produced no batches. Those details are null if the
        /// build failed before they were created. The outcome is also written to
        /// workerEventArgs.Result.
        /// </summary>
        public static PostedJobDetails BuildJob(MXDatabase imdb, List<string> selectedTableNames, CommunicationsTypeEnum communicationsType, IEnumerable<NetworkScale> networkScales, BackgroundWorker worker, DoWorkEventArgs workerEventArgs)
        {
            m_Logger.Debug("Building Job");

            // Locking on the static logger makes concurrent BuildJob calls run one at a time. They
            // share the static buffers and worker fields.
            lock ( m_Logger )
            {
                m_worker = worker;
                m_workerEventArgs = workerEventArgs;

                // Only Send, Receive, SendChanges and Restore need the item database; every other
                // type may pass null.
                if (imdb == null && jobNeedsDatabase(communicationsType))
                {
                    throw new ApplicationException("imdb is null");
                }

                if (networkScales == null)
                {
                    throw new ApplicationException("networkScales is null");
                }
                // Count() enumerates networkScales here, and the foreach below enumerates it
                // again.
                if (networkScales.Count() == 0)
                {
                    throw new ApplicationException("There are no scales");
                }

                // Runs for every job type before the database work starts, using the UI language
                // setting.
                Allergens.WriteAllergensTxtFile(MXSettings.Int_Language_UI);

                // Nullable so the finally block can hand it to DeleteJob even when job creation
                // never happened; DeleteJob does nothing for null.
                var jobId = (long?)null;
                
                PostedJobDetails postedJobDetail = null;
                // Only set to Generated after the context is disposed without error. Any other
                // final value causes the job to be deleted in the finally block.
                var state = JobGenerationEnum.Generating;

                try
                {
                    var batchCount = 0;

                    m_Logger.Debug("Beginning job transaction");

                    string connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
                    m_Logger.Debug("Connection String = " + connectionString);

                    using (MXBCommsEntities context = new MXBCommsEntities(connectionString))
                    {
                        string typeName = Enum.GetName(typeof(CommunicationsTypeEnum), communicationsType);
                        m_Logger.DebugFormat("Job type is - {0} ({1})", typeName, (int)communicationsType);

                        m_Logger.Debug("Opening connection to MXBComms");
                        // Opening the connection explicitly keeps one connection open across the
                        // many SaveChanges calls made through this context.
                        context.Connection.Open();

                        DB.JOB job = createAndSaveJob(context, typeName, communicationsType);
                        jobId = job.ID;

                        foreach (var networkScale in networkScales)
                        {
                            // Checked before each scale. Breaking out leaves the remaining scales
                            // without batches, and the state later becomes GenerationCancelled.
                            if (m_worker.CancellationPending)
                            {
                                m_workerEventArgs.Cancel = true;
                                break;
                            }

                            // Progress value 0 marks the start of a scale and 1 its end, with the
                            // state telling whether a batch was produced.
                            m_worker.ReportProgress(0, new JobBuilderProgressNotification(
                                networkScale.NetworkID,
                                networkScale.NetworkDescripion,
                                networkScale.ScaleAddressWithPort,
                                JobBuilderProgressNotification.JobGenerationStateEnum.Generating));

                            //Create, add and save a batch
                            BATCH batch = BuildBatch(context, ref job, ref imdb, selectedTableNames, communicationsType, networkScale);

                            if (batch != null)
                            {
                                batchCount++;
                                // Running total over all batches. For example, batches with 12 and
                                // 30 instructions give 42.
                                job.TOTAL_INSTRUCTION_COUNT += batch.INSTRUCTIONs.Count;

                                // Save after the batch has been built.
                                context.SaveChanges();
                                m_Logger.DebugFormat("Batch {0} created with {1} instructions", batch.ID, batch.INSTRUCTIONs.Count);

                                // Once saved, the instructions and batch are detached so the
                                // context stops tracking them, which keeps it from growing with
                                // every scale. ToArray takes a copy because detaching can alter
                                // the collection being enumerated.
                                foreach (var instruction in batch.INSTRUCTIONs.ToArray())
                                {
                                    context.Detach(instruction);
                                }
                                context.Detach(batch);

                                m_worker.ReportProgress(1, new JobBuilderProgressNotification(
                                    networkScale.NetworkID,
                                    networkScale.NetworkDescripion,
                                    networkScale.ScaleAddressWithPort,
                                    JobBuilderProgressNotification.JobGenerationStateEnum.Generated));
                            }
                            else
                            {
                                m_worker.ReportProgress(1, new JobBuilderProgressNotification(
                                    networkScale.NetworkID,
                                    networkScale.NetworkDescripion,
                                    networkScale.ScaleAddressWithPort,
                                    JobBuilderProgressNotification.JobGenerationStateEnum.NoInstructions));
                            }
                        }

                        // Set even for cancelled or empty jobs; those are deleted in the finally
                        // block anyway.
                        job.POSTED_DATETIME = DateTime.Now; /* Save the postdatetime. */
                        context.SaveChanges();

                        // Created while the context is still open and the job still attached.
                        postedJobDetail = new PostedJobDetails(job.ID, Translate.GetScreenText(job.DESCRIPTION), batchCount, job.POSTED_DATETIME);
                    }

                    // Cancellation wins over everything else. Otherwise a job with at least one
                    // batch is Generated and one with none is NotGeneratedAsNoInstructions.
                    if (!m_workerEventArgs.Cancel)
                    {
                        if (batchCount != 0)
                        {
                            state = JobGenerationEnum.Generated;
                            m_Logger.DebugFormat("Job with ID {0} committed.", jobId);
                        }
                        else
                        {
                            state = JobGenerationEnum.NotGeneratedAsNoInstructions;
                            m_Logger.Debug("No batches were generated");
                        }
                    }
                    else
                    {
                        state = JobGenerationEnum.GenerationCancelled;
                        m_Logger.Debug("User cancelled job generation");
                    }
                }
                finally
                {
                    // Written in finally so the worker's caller sees an outcome even when an
                    // exception is propagating.
                    m_workerEventArgs.Result = state;
                    
                    // If it is not generated, then delete the job
                    if (state != JobGenerationEnum.Generated)
                    {
                        // Deletes the job and its batches for every outcome except Generated, then
                        // blanks the returned details so callers cannot use the deleted ID.
                        DeleteJob(jobId);
                        jobId = null;
                        if (postedJobDetail != null)
                        {
                            postedJobDetail.BatchCount = 0;
                            postedJobDetail.ID = null;
                            postedJobDetail.JobType = "";
                        }
                    }
                    // Runs on every path so a large build does not leave the shared buffers at
                    // their grown capacity.
                    tidyTempBuffers();
                }

                return postedJobDetail;
            }
        }

        /// <summary>
        /// True only for the four types that build instructions from the item database tables;
        /// UpdateItemCache also uses that path but is not listed here.
        /// </summary>
        private static bool jobNeedsDatabase(CommunicationsTypeEnum communicationsType)
        {
            switch (communicationsType)
            {
                case CommunicationsTypeEnum.Send:
                case CommunicationsTypeEnum.Receive:
                case CommunicationsTypeEnum.SendChanges:
                case CommunicationsTypeEnum.Restore:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Creates and saves one batch for a scale, fills it according to the communications type,
        /// and returns it. It returns null after deleting the batch when no instructions were
        /// added. imdb is passed by ref to the generators.
        /// </summary>
        private static DB.BATCH BuildBatch(MXBCommsEntities context, ref DB.JOB job, ref MXDatabase imdb, List<string> selectedTableNames, CommunicationsTypeEnum communicationsType, Database.NetworkScale networkScale)
        {
            m_Logger.DebugFormat("Building batch for scale {0} {1}", networkScale.NetworkID, networkScale.ScaleAddressWithPort);
            GalleNix.Common.LogObjectProperties(networkScale);

            // Send follows the user's overwrite setting, Restore always overwrites, and every
            // other type passes false.
            var overWriteScaleData = false;
            if (communicationsType == CommunicationsTypeEnum.Send)
            {
                overWriteScaleData = MXSettings.Comms_OverwriteScaleData;
            }
            else if (CommunicationsTypeEnum.Restore == communicationsType)
            {
                overWriteScaleData = true;
            }

            var sendChanged = communicationsType == CommunicationsTypeEnum.SendChanges;

            // Looked up by the scale's store ID. FirstOrDefault leaves it null when no store
            // matches, and it is passed on as is.
            var store = SQLCEDatabaseFunctions.GetStores(networkScale.StoreID).FirstOrDefault();

            // The band table is taken only when a database is supplied; function-only jobs pass
            // null.
            MXTable imdbBandTable = null;
            if (imdb != null)
            {
                imdbBandTable = imdb.GetBandTable();
            }
            ScaleCommsParameters scaleCommsParameters = new ScaleCommsParameters(
                networkScale.NetworkID,
                networkScale.InternalMachineID,
                networkScale.NetworkType,
                networkScale.NetworkVersion,
                networkScale.ScaleAddress,
                networkScale.ScalePort,
                networkScale.ServicePort,
                networkScale.TransactionPort,
                overWriteScaleData,
                false,
                networkScale.ScaleUsage,
                null,
                sendChanged,
                store,
                imdbBandTable);

            //Create, add and save batch
            DB.BATCH batch = createAndSaveBatch(context, job, networkScale);
            // Opened after the batch is saved because it is keyed by batch.ID, and closed once all
            // instructions have been added.
            Common.openStream(batch.ID);

            //Generate the instruction for the comms results
            GenerateMXAPIConfigurationInstructions(scaleCommsParameters, ref batch);

            // Function types each map to a fixed driver table from GetFunctionTable. Ping builds
            // its own table, and the data types build tables from the item database.
            // ConvertProject and LoadCommsResults reach the default branch and throw.
            switch (communicationsType)
            {
                case CommunicationsTypeEnum.CollectEventLogs:
                    GenerateCollectEventLogsInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.CollectTotals:
                    GenerateCollectTotalsInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.DeleteItemFile:
                    GenerateDeleteItemFileInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.GetSystemLogs:
                    GenerateCollectDiagnosticsLogsInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.SetDateAndTime:
                    GenerateSetDateAndTimeInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.RebootCold:
                    GenerateRebootScaleInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch, RebootTypeEnum.Cold);
                    break;
                case CommunicationsTypeEnum.RebootFactory:
                    GenerateRebootScaleInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch, RebootTypeEnum.Factory);
                    break;
                case CommunicationsTypeEnum.RebootWarm:
                    GenerateRebootScaleInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch, RebootTypeEnum.Warm);
                    break;
                case CommunicationsTypeEnum.GetAssetDetails:
                    GenerateAssetDetailsInstructions(scaleCommsParameters, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.DetectScale:
                    GenerateDetectScaleInstructions(scaleCommsParameters, context, ref imdb, GetFunctionTable(communicationsType), ref batch);
                    break;
                case CommunicationsTypeEnum.PingScales:
                    GeneratePingScaleInstructions(scaleCommsParameters, context, ref imdb, ref batch);
                    break;
                case CommunicationsTypeEnum.Send:
                case CommunicationsTypeEnum.Receive:
                case CommunicationsTypeEnum.SendChanges:
                case CommunicationsTypeEnum.Restore:
                case CommunicationsTypeEnum.UpdateItemCache:
                    GenerateIMDbInstructions(scaleCommsParameters, context, ref imdb, selectedTableNames, ref batch, communicationsType, networkScale);
                    break;
                default:
                    throw new ApplicationException("Unknown communications type " + (int)communicationsType);
            }
            Common.closeStream(batch.ID);
            
            // An empty batch is taken off the job, deleted and saved. Returning null makes
            // BuildJob report NoInstructions for this scale.
            if (batch.INSTRUCTIONs.Count == 0)
            {
                job.BATCHes.Remove(batch);
                context.DeleteObject(batch);
                context.SaveChanges();

                m_Logger.DebugFormat("Building batch for scale {0} {1} contains no instructions and will therefore not be posted",
                    networkScale.NetworkID, networkScale.ScaleAddressWithPort);
                return null;
            }

            return batch;
        }

        /// <summary>
        /// Deletes all the jobs in the communications database (for debug purposes only)
        /// </summary>
        [Conditional("DEBUG")]
        public static void DeleteAllJobs()
        {
            // Conditional("DEBUG") removes calls to this method from callers compiled without
            // DEBUG. Each job is saved separately, and compaction in finally runs even if a
            // deletion fails.
            string connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
            m_Logger.Debug("Connection String = " + connectionString);

            try
            {
                using (MXBCommsEntities context = new MXBCommsEntities(connectionString))
                {
                    context.CommandTimeout = 600000; // 10 minutes

                    // Include loads each job's batches in the same query, so job.BATCHes is
                    // populated when it is copied with ToArray.
                    foreach (DB.JOB job in context.JOBs.Include("BATCHes").ToArray())
                    {
                        foreach (BATCH batch in job.BATCHes.ToArray())
                        {
                            m_Logger.DebugFormat("Deleting batch {0}", batch.ID);

                            // The batch's stream is deleted by batch ID before the entity itself
                            // is marked for deletion.
                            Common.deleteStream(batch.ID);
                            context.DeleteObject(batch);
                        }

                        m_Logger.DebugFormat("Deleting job {0}", job.ID);
                        context.DeleteObject(job);

                        m_Logger.Debug("Saving changes");
                        context.SaveChanges();
                    }
                }
            }
            finally
            {
                Database.SQLCEDatabaseFunctions.CompactDatabase(Database.SQLCEDatabaseFunctions.MXBCOMMS);
            }
        }

        /// <summary>
        /// Sets ACKNOWLEDGED to 1, the value DeleteAllAcknowledgedJobs selects on. A null ID is
        /// logged, and an unknown ID does nothing.
        /// </summary>
        public static void AcknowledgeJob(long? JobId)
        {
            if (JobId.HasValue)
            {
                string connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
                m_Logger.Debug("Connection String = " + connectionString);

                using (MXBCommsEntities context = new MXBCommsEntities(connectionString))
                {
                    DB.JOB job = context.JOBs.Where((j) => j.ID == JobId).FirstOrDefault();
                    if (job != null)
                    {
                        job.ACKNOWLEDGED = 1;

                        m_Logger.Debug("Saving changes");
                        context.SaveChanges();

                        m_Logger.DebugFormat("Job {0} acknowledged", JobId);
                    }
                }
            }
            else
            {
                m_Logger.Trace("JobID passed in is null");
            }
        }

        /// <summary>
        /// Delete all the acknowledged jobs and their batches
        /// </summary>
        public static void DeleteAllAcknowledgedJobs()
        {
            string connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
            m_Logger.Debug("Connection String = " + connectionString);

            try
            {
                using (MXBCommsEntities context = new MXBCommsEntities(connectionString))
                {
                    context.CommandTimeout = 600000; // 10 minutes

                    // Only jobs with ACKNOWLEDGED equal to 1 are removed, each saved separately so
                    // earlier deletions persist if a later one fails.
                    DB.JOB[] allAcknowledgedJobs = (from j in context.JOBs.Include("BATCHes")
                                                     where j.ACKNOWLEDGED == 1
                                                     select j).ToArray();

                    foreach (DB.JOB job in allAcknowledgedJobs)
                    {
                        foreach (BATCH batch in job.BATCHes.ToArray())
                        {
                            m_Logger.DebugFormat("Deleting batch {0}", batch.ID);
                            context.DeleteObject(batch);
                            // The batch's stream is deleted after the entity is marked, the
                            // opposite order from DeleteAllJobs and DeleteJob.
                            Common.deleteStream(batch.ID);
                        }

                        m_Logger.DebugFormat("Deleting job {0}", job.ID);
                        context.DeleteObject(job);

                        m_Logger.Debug("Saving changes");
                        context.SaveChanges();
                    }
                }
            }
            finally
            {
                // Compaction runs in finally, so it happens even when a deletion throws.
                Database.SQLCEDatabaseFunctions.CompactDatabase(Database.SQLCEDatabaseFunctions.MXBCOMMS);
            }
        }

        /// <summary>
        /// Deletes the given job from MXBCOMMS, removing constituent batches and large internal
        /// fields to reclaim space.
        /// </summary>
        /// <param name="JobId">The job ID to delete.</param>
        /// <remarks>Checks that the given job is not being processed, if it is
        /// it will throw a exception saying it cannot be removed.</remarks>
        public static void DeleteJob(long? JobId)
        {
            // A null ID is only logged; nothing is deleted or compacted.
            if (JobId.HasValue)
            {
                string connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;
                m_Logger.Debug("Connection String = " + connectionString);

                using (MXBCommsEntities context = new MXBCommsEntities(connectionString))
                {
                    context.CommandTimeout = 600000; // 10 minutes

                    // Include loads the batches with the job so they can be deleted in the same
                    // pass.
                    DB.JOB job = context.JOBs.Include("BATCHes").Where((j) => j.ID == JobId).FirstOrDefault();
                    if (job != null)
                    {
                        // A PENDING job is promoted to COMPLETE when none of its batches has a
                        // live process. IsJobStateInvalid returns false in that case and may
                        // already have marked dead batches as NoSend.
                        if (job.JOB_STATE == (int)DB.JOB.jobState.PENDING && !IsJobStateInvalid(job))
                        {
                            job.JOB_STATE = (int)DB.JOB.jobState.COMPLETE;
                        }

                        // Example: a PENDING job whose batch PID has no running process becomes
                        // COMPLETE and is deleted. If the PID belongs to a running process,
                        // IsJobStateInvalid restores PENDING and the exception below is thrown.
                        // Jobs in any other state are deleted directly.
                        if (job.JOB_STATE != (int)DB.JOB.jobState.PENDING)
                        {
                            foreach (BATCH batch in job.BATCHes.ToArray())
                            {
                                m_Logger.DebugFormat("Deleting batch file {0}", batch.ID);

                                Common.deleteStream(batch.ID);
                                context.DeleteObject(batch);
                            }

                            m_Logger.DebugFormat("Deleting job {0}", job.ID);
                            context.DeleteObject(job);

                            m_Logger.Debug("Saving changes");
                            context.SaveChanges();
                        }
                        else
                        {
                            // Thrown inside the using block, so compaction below is skipped for
                            // this case.
                            throw new JobIsProcessingException(string.Format(Translate.GetScreenText("Failed to delete job {0} as it is currently being processed"), JobId));
                        }
                    }
                }

                // Runs after the context is disposed, for any non-null ID, even when no job with
                // that ID existed.
                SQLCEDatabaseFunctions.CompactDatabase(SQLCEDatabaseFunctions.MXBCOMMS);
            }
            else
            {
                m_Logger.Trace("JobID passed in is null");
            }
        }

        /// <summary>
        /// Checks that the job state of the given job is ok. 
        /// It can get into a bad state to due the job communications running process being closed completing the batches 
        /// but not marking the job state correctly.
        /// </summary>
        /// <param name="job">The job to check the state of.</param>
        /// <returns>True if a batch of the job is still being processed, false otherwise.</returns>
        public static bool IsJobStateInvalid(DB.JOB job)
        {
            // Returns true as soon as any batch's MXAPI_PID matches a running process, and false
            // otherwise, including when no batch has a PID.
            bool AreRunning = false;
            var originalJobState = job.JOB_STATE;
            // Load fetches the batches from the database even when the caller did not include
            // them.
            job.BATCHes.Load();
            foreach (DB.BATCH batch in job.BATCHes)
            {
                if (batch.MXAPI_PID != null)
                {
                    //can get an argument exception for processes that are not running
                    try
                    {
                        // Checks for any running process with that ID. GetProcessById throws
                        // ArgumentException when none exists, which the catch below treats as a
                        // dead batch.
                        if (Process.GetProcessById(batch.MXAPI_PID.Value) != null)
                        {
                            AreRunning = true;
                            break;
                        }
                    }
                    catch (ArgumentException)
                    {
                        // Ignore any batch not found errors
                        m_Logger.DebugFormat("Batch {0} has a PID of {1} which is not running.", batch.ID, batch.MXAPI_PID);

                        // Changes are made only in the context, not saved here; the caller's
                        // SaveChanges persists them. A dead batch found before a running one keeps
                        // its NoSend result even after the job state is restored.
                        batch.RESULT = (int)MXBCommsClient.JobResultsEnum.NoSend;
                        job.JOB_STATE = (int)DB.JOB.jobState.COMPLETE;
                    }
                }
            }
            if (AreRunning)
            {
                // A running batch puts the job back in the state it had on entry, undoing any
                // COMPLETE set for dead batches seen earlier.
                job.JOB_STATE = originalJobState;
            }
            return AreRunning;
        }

        /// <summary>
        /// Maps each function type to its driver table: display name, short name and table action.
        /// The three reboot types share one table, because the reboot kind travels in the RT field.
        /// Data types and PingScales are not handled and throw.
        /// </summary>
        private static Table GetFunctionTable(CommunicationsTypeEnum communicationsType)
        {
            m_Logger.Trace("Generating driver adapter table for function " + communicationsType);

            switch (communicationsType)
            {
                case CommunicationsTypeEnum.SetDateAndTime:
                    return new Table(STR_DateAndTime, STR_DT, Table.TableActionEnum.Send);
                case CommunicationsTypeEnum.CollectEventLogs:
                    return new Table("ELR", "ELR", Table.TableActionEnum.ReadOne);
                case CommunicationsTypeEnum.CollectTotals:
                    return new Table(STR_AllTotals, STR_ALLTOT, Table.TableActionEnum.ReadAndDelete);
                case CommunicationsTypeEnum.DeleteItemFile:
                    return new Table("PLU", "PLU", Table.TableActionEnum.Delete);
                case CommunicationsTypeEnum.DetectScale:
                    return new Table("PING1", "PING1", Table.TableActionEnum.ReadOne);
                case CommunicationsTypeEnum.GetSystemLogs:
                    return new Table(STR_DiagnosticLogs, STR_DIAG, Table.TableActionEnum.Read);
                case CommunicationsTypeEnum.RebootWarm:
                case CommunicationsTypeEnum.RebootCold:
                case CommunicationsTypeEnum.RebootFactory:
                    return new Table(STR_Reboot, STR_REB, Table.TableActionEnum.Send);
                case CommunicationsTypeEnum.GetAssetDetails:
                    return new Table(STR_AssetInformation, STR_ASSET, Table.TableActionEnum.Read);
                default:
                    throw new ApplicationException("Unsupported function type!");
            }
        }

        /// <summary>
        /// These are tables that are not downloaded by the driver
        /// </summary>
        private static bool IsDataTableSupported(string tableShortName)
        {
            // Comparison is case-insensitive, so "asset" and "ASSET" both give false. Any short
            // name not listed, including DKYB and SS, gives true.
            switch (tableShortName.ToUpperInvariant())
            {
                case STR_ASSET:
                case STR_DIAG:
                case STR_SLOGR:
                case "KEY":
                case "TRN":
                case "TRNLN":
                    return false;
                default:
                    return true;
            }
        }

        /// <summary>
        /// Adds one Send instruction whose fields are driver settings taken from application
        /// settings.
        /// </summary>
        private static void GenerateMXAPIConfigurationInstructions(ScaleCommsParameters scaleCommsParameters, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating MXAPI Configuration instruction");

            //MXAPI Configuration
            var table1 = new Table(Translate.GetScreenText(STR_MXAPI_Configuration), STR_MXAPICONFIG, Table.TableActionEnum.Send);

            //add fields
            var instruction1 = new Instruction(Table.TableActionEnum.Send);
            // The session log and audit buffer fields are sent only with driver debug on. LOGCLOB
            // is added only when the logging level is "ALWAYS" in any letter case.
            if (MXSettings.Comms_DriverDebugEnabled)
            {
                instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\ENVIRONMENT\\SESSIONLOG", "yes"));
                instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\ENVIRONMENT\\AUDITMEMBUFSIZE", "0"));
                if (MXSettings.Comms_DriverLoggingLevel.ToUpperInvariant() == "ALWAYS")
                {
                    instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\DRIVER\\SYSTEM\\LOGCLOB", "yes"));
                }
            }
            // Sent on every batch as the literal text "true" or "false".
            instruction1.Fields.Add(new Field(
                "SOFTWARE\\DORMETO\\DRIVER\\SYSTEM\\CASHUP_SCALE",
                MXSettings.Comms_CashUpAtScale ? "true" : "false"));

            string allergenLanguageCode;
            // The UI language name selects a three-letter code. Any name not listed, including
            // English, falls back to "Eng", so adding a language requires a case here.
            switch (MXSettings.Int_Language_UI)
            {
                case "Français":
                    allergenLanguageCode = "Fre";
                    break;
                case "Nederlands":
                    allergenLanguageCode = "Ned";
                    break;
                case "Deutsch":
                    allergenLanguageCode = "Deu";
                    break;
                case "Italiano":
                    allergenLanguageCode = "Ita";
                    break;
                case "Español":
                    allergenLanguageCode = "Esp";
                    break;
                default:
                    allergenLanguageCode = "Eng";
                    break;
            }

            instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\DRIVER\\SYSTEM\\ALLERGENMODE", "HIGHLIGHT"));
            instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\DRIVER\\SYSTEM\\ALLERGENFIELDS", MXSettings.Comms_AllergenList));
            instruction1.Fields.Add(new Field("SOFTWARE\\DORMETO\\DRIVER\\SYSTEM\\ALLERGENLANG", allergenLanguageCode));

            AddInstructionToBatch(scaleCommsParameters, ref batch, table1, instruction1);

        }

        /// <summary>
        /// A single Send instruction carrying TOTSPD, written against the ReadAndDelete totals
        /// table given by GetFunctionTable.
        /// </summary>
        private static void GenerateCollectTotalsInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating totals collection instructions");

            //GroupTotals
            Instruction instruction1 = new Instruction(Table.TableActionEnum.Send);
            instruction1.Fields.Add(new Field(STR_TOTSPD, STR_TOTALS_PERIOD_TWO, Field.FieldTypeEnum.Normal));

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        /// <summary>
        /// One ReadOne instruction with no fields, against the table given by GetFunctionTable.
        /// </summary>
        private static void GenerateCollectEventLogsInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating event logs collection instructions");

            Instruction instruction1 = new Instruction(Table.TableActionEnum.ReadOne);

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        private static void GenerateCollectDiagnosticsLogsInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating diagnostics logs instructions");

            // Dots are stripped before parsing, so a phase "36.00" becomes 3600. Any other
            // non-digit character makes Convert.ToInt32 throw FormatException.
            int intScalePhase = Convert.ToInt32(scaleCommsParameters.ScalePhase.Replace(".", ""));
            var logIDs = GetSupportedDiagnosticLogIDs(
                    scaleCommsParameters.ScaleType,
                    intScalePhase);

            // Scale types without a list return null, and no diagnostic instructions are added for
            // them.
            if (logIDs != null)
            {
                // One Read instruction per log ID, carrying the ID in DLRC and a fixed LFE of
                // "100". For example, an XS SERIES scale gets five instructions, for IDs 1, 2, 4,
                // 5 and 6.
                foreach (var logID in logIDs)
                {
                    //DiagnosticLogs
                    Instruction instruction1 = new Instruction(Table.TableActionEnum.Read);

                    instruction1.Fields.Add(new Field("DLRC", logID.ToString(), Field.FieldTypeEnum.Normal));
                    instruction1.Fields.Add(new Field("LFE", "100", Field.FieldTypeEnum.Normal));

                    AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
                }
            }
        }

        private static void GenerateDeleteItemFileInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating delete item file instructions");

            // A single Delete instruction against the PLU table, carrying one field named "MX
            // Dummy Field" with an empty value.
            Instruction instruction1 = new Instruction(Table.TableActionEnum.Delete);
            instruction1.Fields.Add(new Field("MX Dummy Field", "", Field.FieldTypeEnum.Normal));

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        private static void GenerateRebootScaleInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch, JobBuilder.RebootTypeEnum rebootType)
        {
            m_Logger.Trace("Generating reboot instructions");

            //Reboot
            Instruction instruction1 = new Instruction(new Field(STR_RT, ((int)rebootType).ToString(), Field.FieldTypeEnum.Normal), Table.TableActionEnum.Send);

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        private static void GenerateSetDateAndTimeInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating set date and time instructions");

            //SetDateAndTime
            Instruction instruction1 = new Instruction(Table.TableActionEnum.Send);
            // The date written here is the current time.
            DateTime date = DateTime.Now;
            // Local time at build time, not at sending time, in 24-hour format with a fixed
            // pattern.
            instruction1.Fields.Add(new Field(STR_DT, date.ToString("yyyy-MM-dd HH:mm:ss"), Field.FieldTypeEnum.Normal));

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        private static void GenerateAssetDetailsInstructions(ScaleCommsParameters scaleCommsParameters, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating get asset details instructions");

            //GetAssetDetails
            Instruction instruction1 = new Instruction(Table.TableActionEnum.Read);

            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);
        }

        private static void GeneratePingScaleInstructions(ScaleCommsParameters scaleCommsParameters, MXBCommsEntities context, ref MXDatabase imdb, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating ping scales instructions");

            // Builds its own "Ping" table with short name PING1 instead of calling
            // GetFunctionTable. Only one ReadOne instruction is added.
            Instruction instruction1 = new Instruction(Table.TableActionEnum.ReadOne);
            Table ping = new Table("Ping", "PING1", Table.TableActionEnum.ReadOne);
            AddInstructionToBatch(scaleCommsParameters, ref batch, ping, instruction1);
        }

        /// <summary>
        /// Adds a ReadOne machine-details instruction, and with a database also Receive
        /// instructions for the machine and network-parameter tables. The scale-settings table is
        /// added too unless multi-scale mode is on.
        /// </summary>
        private static void GenerateDetectScaleInstructions(ScaleCommsParameters scaleCommsParameters, MXBCommsEntities context, ref MXDatabase imdb, Table table, ref DB.BATCH batch)
        {
            m_Logger.Trace("Generating detect scale instructions");

            //Get Machine Details
            Instruction instruction1 = new Instruction(Table.TableActionEnum.ReadOne);
            AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction1);

            if (imdb != null)
            {
                //Get Machine Table
                List<MXTable> configTables = new List<MXTable>
                {
                    imdb.GetMachineTable(),
                    imdb.GetNetworkParametersTable()
                };

                if (!MXSettings.App_MultiScaleMode)
                {
                    configTables.Add(imdb.GetScaleSettingsTable());
                }

                // The timestamp is read only by the SendChanges branch, so DateTime.Now has no
                // effect on these Receive instructions.
                GenerateIMDBInstructionsFromTableList(scaleCommsParameters, imdb, ref configTables, context, ref batch, CommunicationsTypeEnum.Receive, DateTime.Now, null);
            }
        }

        /// <summary>
        /// Chooses and orders the database tables to send. Only tables whose TableName appears in
        /// selectedTableNames are kept. networkScale may be null, as in the export path, in which
        /// case DKYB and SS are added without per-scale routing.
        /// </summary>
        private static List<MXTable> GenerateTableList(ScaleCommsParameters scaleCommsParameters, ref MXDatabase imdb, List<string> selectedTableNames, CommunicationsTypeEnum communicationsType, NetworkScale networkScale)
        {
            m_Logger.Trace("Generating IMDb instructions");

            m_Logger.TraceFormat("The following {0} tables are selected :{1}", selectedTableNames.Count, string.Join(",", selectedTableNames.ToArray()));

            List<MXTable> dataTables = new List<MXTable>();

            // Editable tables that are neither configuration nor totals, sorted by translated
            // name. DKYB is left out because GetRoutedTable adds it separately.
            var nonConfigurationTables = (from table in imdb.Tables.Cast<MXTable>()
                                          where table.ShortName != "DKYB"
                                          && IsDataTableSupported(table.ShortName)
                                          && selectedTableNames.Contains(table.TableName)
                                          && table.Editable
                                          && table.Type.ToLowerInvariant() != "configuration"
                                          && table.Type.ToLowerInvariant() != "totals"
                                          orderby table.TableNameTranslated
                                          select table).ToList();

            // Configuration tables sorted by translated name, with no Editable check. DKYB and SS
            // are left out because GetRoutedTable adds them.
            var configurationTables = (from table in imdb.Tables.Cast<MXTable>()
                                       where table.ShortName != "DKYB"
                                       && table.ShortName != "SS"
                                       && IsDataTableSupported(table.ShortName)
                                       && selectedTableNames.Contains(table.TableName)
                                       && table.Type.ToLowerInvariant() == "configuration"
                                       orderby table.TableNameTranslated
                                       select table).ToList();

            // The routed keyboard table goes after the other data tables, and the routed
            // scale-settings table after the configuration tables.
            GetRoutedTable(scaleCommsParameters, ref imdb, selectedTableNames, communicationsType, ref nonConfigurationTables, networkScale, "DKYB");
            GetRoutedTable(scaleCommsParameters, ref imdb, selectedTableNames, communicationsType, ref configurationTables, networkScale, "SS");

            // Set on the shared parameters so the Table objects built later can use it.
            scaleCommsParameters.BarcodeTable = imdb.GetBarcodeTable();

            // Data tables come before configuration tables; ReOrderTablesForDownload may then move
            // TRSCH and TRACE to the front.
            dataTables.AddRange(nonConfigurationTables);
            dataTables.AddRange(configurationTables);

            RemoveUnsupportedTables(scaleCommsParameters, dataTables);

            ReOrderTablesForDownload(communicationsType, dataTables);

            return dataTables;
        }

        private static void GenerateIMDbInstructions(ScaleCommsParameters scaleCommsParameters, MXBCommsEntities context, ref MXDatabase imdb, List<string> selectedTableNames, ref DB.BATCH batch, CommunicationsTypeEnum communicationsType, NetworkScale networkScale)
        {
            // Data instructions are added first, so the optional warm reboot is the last
            // instruction of the batch.
            List<MXTable> dataTables = GenerateTableList(scaleCommsParameters, ref imdb, selectedTableNames, communicationsType, networkScale);

            GenerateIMDBInstructionsFromTableList(scaleCommsParameters, imdb, ref dataTables, context, ref batch, communicationsType, networkScale.TimeStamp, networkScale);

            //Generate warm reboot at the end.
            if (selectedTableNames.Contains(STR_REB_WARM))
            {
                // Only these scales support the warm reboot request.
                switch (networkScale.NetworkType)
                {
                    // The warm reboot is appended only for these network types; for any other type
                    // the REB_WARM selection is ignored.
                    case "XS SERIES":
                    case "XSM SERIES":
                    case "M SERIES":
                        GenerateRebootScaleInstructions(
                         scaleCommsParameters,
                         GetFunctionTable(CommunicationsTypeEnum.RebootWarm),
                         ref batch,
                         RebootTypeEnum.Warm);
                        break;
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// Turns each database table into a driver Table, applying the filters for the job type,
        /// then runs the scale-specific converters. It adds every resulting instruction to the
        /// batch in order. On cancellation it returns early, leaving instructions already added in
        /// the batch.
        /// </summary>
        private static void GenerateIMDBInstructionsFromTableList(ScaleCommsParameters scaleCommsParameters, MXDatabase imdb, ref List<MXTable> tables, MXBCommsEntities context, ref DB.BATCH batch, CommunicationsTypeEnum communicationsType, DateTime timeStamp, NetworkScale networkScale)
        {
            List<Table> commsTables_Driver = new List<Table>();
            // One set shared by every Table built in this call, passed to each constructor.
            HashSet<string> forcedRecordIds = new HashSet<string>();

            foreach (var mxTable in tables)
            {
                if (mxTable != null)
                {
                    m_Logger.Trace("Generating instructions for table " + mxTable.TableName);
                    // Runs before the emptiness check, so a PLUEDIT or FNCT table filled with
                    // defaults on a Send is not skipped.
                    LoadDefaultDataIntoEmptyTable(mxTable, communicationsType);

                    // if communications type is not a Receive and over write scales data is disabled and the table rows is empty
                    if (communicationsType != CommunicationsTypeEnum.Receive && !scaleCommsParameters.OverWriteScaleData && mxTable.Rows.Count == 0)
                    {
                        m_Logger.Trace("Table is empty");
                        continue;
                    }

                    //Create a commsTable
                    Table commsTable = null;
                    if (communicationsType == CommunicationsTypeEnum.SendChanges)
                    {
                        // Only rows changed since the scale's timestamp for its band, then
                        // keyboard, product and label filters in that order.
                        IQueryable<DataRow> changedRows = mxTable.GetChanges(timeStamp, scaleCommsParameters.BandID, networkScale);
                        changedRows = FilterUnusedKeyboards(networkScale, mxTable, changedRows);
                        changedRows = FilterProducts(networkScale, mxTable, changedRows);
                        changedRows = FilterLabels(networkScale, mxTable, changedRows);

                        commsTable = new Table(networkScale, scaleCommsParameters, mxTable, changedRows, Table.TableActionEnum.Send, forcedRecordIds, true);
                    }
                    else if (communicationsType == CommunicationsTypeEnum.Receive)
                    {
                        IQueryable<DataRow> allRows = mxTable.Rows.Cast<DataRow>().AsQueryable();

                        // Every row is passed to a ReadOne table, with no filtering.
                        commsTable = new Table(networkScale, scaleCommsParameters, mxTable, allRows, Table.TableActionEnum.ReadOne, forcedRecordIds, true);
                    }
                    else if (communicationsType == CommunicationsTypeEnum.Send || CommunicationsTypeEnum.Restore == communicationsType || communicationsType == CommunicationsTypeEnum.UpdateItemCache)
                    {
                        IQueryable<DataRow> changedRows = mxTable.Rows.Cast<DataRow>().AsQueryable();
                        changedRows = FilterUnusedKeyboards(networkScale, mxTable, changedRows);
                        changedRows = FilterProducts(networkScale, mxTable, changedRows);
                        changedRows = FilterLabels(networkScale, mxTable, changedRows);

                        // The last argument is true for Send but false for Restore and
                        // UpdateItemCache, although all three send every filtered row.
                        commsTable = new Table(networkScale, scaleCommsParameters, mxTable, changedRows, Table.TableActionEnum.Send, forcedRecordIds, CommunicationsTypeEnum.Send == communicationsType);
                    }

                    if (commsTable != null)
                    {
                        commsTables_Driver.Add(commsTable);
                    }
                }

                //Stop if the cancel button has been clicked
                if (m_worker.CancellationPending)
                {
                    m_workerEventArgs.Cancel = true;
                    return;
                }
            }

            //Perform all conversions.
            List<Table> finalCommsTables = JobManager.Convertors.ConvertorFactory.Convert(imdb, scaleCommsParameters.ScaleType, scaleCommsParameters.ScalePhase, commsTables_Driver);

            //Cycle through all tables
            foreach (Table table in finalCommsTables)
            {
                //Cycle through all instructions
                foreach (Instruction instruction in table.Instructions)
                {
                    //Add the instruction to the batch
                    AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction);

                    //Stop if the cancel button has been clicked
                    if (m_worker.CancellationPending)
                    {
                        m_workerEventArgs.Cancel = true;
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Keeps only the products of the scale's department when sending only assigned departments is enabled.
        /// </summary>
        private static IQueryable<DataRow> FilterProducts(NetworkScale networkScale, MXTable mxTable, IQueryable<DataRow> rows)
        {
            // Only PLU and PLUBAND rows are filtered, and only when the scale has a machine
            // record. Example: a scale with DID 3 and the setting on, given rows with DID 3, 5 and
            // 3, keeps two rows. With the setting off every row is kept.
            if (networkScale.MachineRecord != null)
            {
                if (mxTable.ShortName == "PLU" || mxTable.ShortName == "PLUBAND")
                {
                    int scaleDepartmentId = Convert.ToInt32(networkScale.MachineRecord.GetColumn("DID").Value);
                    bool sendOnlyAssignedDepartment = MXSettings.Comms_SendOnlyAssignedDept;

                    List<DataRow> filteredRows = new List<DataRow>();
                    foreach (DataRow row in rows)
                    {
                        int departmentId = Convert.ToInt32(row[mxTable.GetColumnLongName("DID")]);
                        if (sendOnlyAssignedDepartment)
                        {
                            if (departmentId == scaleDepartmentId)
                            {
                                filteredRows.Add(row);
                            }
                        }
                        else
                        {
                            filteredRows.Add(row);
                        }
                    }

                    return filteredRows.AsQueryable();
                }
            }

            return rows;
        }

        /// <summary>
        /// Only label formats below 100 are sent to XS series scales.
        /// </summary>
        private static IQueryable<DataRow> FilterLabels(NetworkScale networkScale, MXTable mxTable, IQueryable<DataRow> rows)
        {
            if (mxTable.ShortName == "LFMT" && networkScale.NetworkType == "XS SERIES")
            {
                // Example: on an XS SERIES scale, a label format with PFID 99 is kept and one with
                // 100 is dropped. The filter is applied lazily when the rows are enumerated.
                return rows.Where(row => Convert.ToInt32(row[mxTable.GetColumnLongName("PFID")]) < 100);
            }

            return rows;
        }

        /// <summary>
        /// Keeps only the keyboards that are assigned to the scale.
        /// </summary>
        private static IQueryable<DataRow> FilterUnusedKeyboards(NetworkScale networkScale, MXTable mxTable, IQueryable<DataRow> changedDataTable)
        {
            // Applies only to DKYB rows for XM SERIES and XT SERIES scales with a machine record.
            // A row is kept when its KID equals the machine's keyboard ID for its KTY type.
            if (networkScale.MachineRecord != null && mxTable.ShortName == "DKYB")
            {
                if (networkScale.NetworkType == "XM SERIES" || networkScale.NetworkType == "XT SERIES")
                {
                    List<DataRow> usedKeyboards = new List<DataRow>();
                    foreach (DataRow row in changedDataTable)
                    {
                        int keyboardId = Convert.ToInt32(row[mxTable.GetColumnLongName("KID")]);
                        int keyboardType = Convert.ToInt32(row[mxTable.GetColumnLongName("KTY")]);

                        // Example: with KDIDP set to 4, an XMMain keyboard with KID 4 is kept and
                        // one with KID 5 is dropped. A KTY value not listed here drops the row.
                        switch (keyboardType)
                        {
                            case (int)GalrorenCol.KeyboardTypeEnum.XMMain:
                                if (Convert.ToInt32(networkScale.MachineRecord.GetColumn("KDIDP").Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                            case (int)GalrorenCol.KeyboardTypeEnum.XMMoreBar:
                                if (Convert.ToInt32(networkScale.MachineRecord.GetColumn("KDIDF").Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                            case (int)GalrorenCol.KeyboardTypeEnum.XMFixed:
                                if (Convert.ToInt32(networkScale.MachineRecord.GetColumn("KDIDD").Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                            case (int)GalrorenCol.KeyboardTypeEnum.XMPayment:
                                if (Convert.ToInt32(networkScale.MachineRecord.GetColumn("KDIDPAY").Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                            case (int)GalrorenCol.KeyboardTypeEnum.XMUserFunctions:
                                IMDbColumn column = networkScale.MachineRecord.GetColumn("KDIDU");
                                // For user-function keyboards only, a machine record without a
                                // KDIDU column keeps every such row.
                                if (column == null || Convert.ToInt32(column.Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                            case (int)GalrorenCol.KeyboardTypeEnum.XMOperators:
                                if (Convert.ToInt32(networkScale.MachineRecord.GetColumn("KDIDO").Value) == keyboardId)
                                {
                                    usedKeyboards.Add(row);
                                }
                                break;
                        }
                    }

                    changedDataTable = usedKeyboards.AsQueryable();
                }
            }

            return changedDataTable;
        }


        /// <summary>
        /// Re-orders tables so that dependencies are resolved during a Send.
        /// </summary>
        private static void ReOrderTablesForDownload(CommunicationsTypeEnum communicationsType, List<MXTable> tables)
        {
            // Only send-type jobs are reordered. Example: [A, TRACE, B, TRSCH] becomes [TRACE, A,
            // B, TRSCH] and then [TRSCH, TRACE, A, B], so TRSCH ends up first with TRACE second.
            switch (communicationsType)
            {
                case CommunicationsTypeEnum.Send:
                case CommunicationsTypeEnum.SendChanges:
                case CommunicationsTypeEnum.Restore:
                    var traceTable = tables.FirstOrDefault(table => table.ShortName == "TRACE");
                    if (traceTable != null)
                    {
                        tables.Remove(traceTable);
                        tables.Insert(0, traceTable);
                    }

                    var trSchedTable = tables.FirstOrDefault(table => table.ShortName == "TRSCH");
                    if (trSchedTable != null)
                    {
                        tables.Remove(trSchedTable);
                        tables.Insert(0, trSchedTable);
                    }
                    break;
                default:
                    break;
            }
        }

        private static void RemoveUnsupportedTables(ScaleCommsParameters scaleCommsParameters, List<MXTable> dataTables)
        {
            //If we have a M sries remove the EFT table as it is not supported
            if (scaleCommsParameters.ScaleType == "M SERIES")
            {
                var table = dataTables.FirstOrDefault(i => i.ShortName == "EFT");
                if (table != null)
                {
                    m_Logger.Debug("Removing EFT table from data tables to generate instructions for");
                    dataTables.Remove(table);
                }
            }

            // BAND tables are collected first and removed afterwards, because a List cannot be
            // changed while it is enumerated.
            List<MXTable> tablesToBeRemoved = new List<MXTable>();
            foreach (MXTable table in dataTables)
            {
                switch (table.ShortName)
                {
                    case "BAND":
                        tablesToBeRemoved.Add(table);
                        break;
                }
            }

            foreach (MXTable table in tablesToBeRemoved)
            {
                m_Logger.DebugFormat("Removing {0} table from data tables to generate instructions for", table.ShortName);
                dataTables.Remove(table);
            }
        }

        //Only load default data if we are sending the tables for the first time and they are empty
        private static void LoadDefaultDataIntoEmptyTable(MXTable mxTable, CommunicationsTypeEnum communicationsType)
        {
            // Only Send jobs fill empty PLUEDIT or FNCT tables. The default rows are added to the
            // in-memory database itself, so later steps and later scales see them.
            if (communicationsType == CommunicationsTypeEnum.Send &&
                mxTable.Rows.Count == 0)
            {
                switch (mxTable.ShortName)
                {
                    case "PLUEDIT":
                    case "FNCT":
                        m_Logger.Debug(mxTable.ShortName + " table is empty, default data will be loaded into it");

                        // The table's DataSet must be an MXDatabase for this cast to succeed.
                        MXDatabase mxDatabase = (MXDatabase)mxTable.DataSet;
                        mxDatabase.AddDefaultRecordsForTable(mxTable.ShortName, false);

                        m_Logger.DebugFormat("Loaded {0} into {1}", mxTable.Rows.Count, mxTable.ShortName);
                        break;
                    default:
                        break;
                }
            }
        }

        public static void ExportDatabaseToMxi(string ExportLocation, ref MXDatabase imdb, List<string> selectedTableNames, string NetworkType, string NetworkVersion)
        {
            // FileMode.Create replaces an existing MXI.BIN in the export folder.
            string tmpFilename = Path.Combine(ExportLocation, "MXI.BIN");
            using (FileStream imdbMXIStream = new FileStream(tmpFilename, FileMode.Create))
            {
                // A single standalone scale with network and machine ID 1, no address and zero
                // ports. It has no store and no band table, and true in the tenth argument.
                ScaleCommsParameters scaleCommsParameters = new ScaleCommsParameters(
                    1,
                    1,
                    NetworkType,
                    NetworkVersion,
                    "",
                    0,
                    0,
                    0,
                    MXSettings.Comms_OverwriteScaleData,
                    true,
                    NetworkScale.ScaleUsageEnum.StandAlone,
                    null,
                    false,
                    null,
                    null);

                // Uses the Send table list with no scale, so DKYB and SS are added without
                // per-scale routing.
                List<MXTable> dataTables = GenerateTableList(scaleCommsParameters, ref imdb, selectedTableNames, CommunicationsTypeEnum.Send, null);

                writeDriverAdaptorTablesToStream(scaleCommsParameters, ref dataTables, imdbMXIStream);
            }
        }

        public static List<string> GetTableNamesFromTableList(IEnumerable<MXTable> list)
        {
            return list.Select(table => table.TableName).ToList();
        }

        public static List<MXTable> GetDefaultSendTableList(MXDatabase imdb)
        {
            // Tables that have rows, are editable, offer a Write action according to
            // ActionComparer, and are not totals, sorted by translated name.
            var dataTables = from tbls in imdb.Tables.Cast<MXTable>()
                             orderby tbls.TableNameTranslated
                             where tbls.Rows.Count > 0
                             && tbls.Editable
                             && tbls.TableActions.Contains(new MXAction(0, "Write"), new ActionComparer())
                             && tbls.Type.ToLowerInvariant() != "totals"
                             select tbls;

            return dataTables.ToList();
        }

        public static List<MXTable> GetDefaultReceiveTableList(MXDatabase imdb)
        {
            // Tables offering Read or ReadOne, excluding totals. There is no check on rows or
            // Editable.
            var dataTables = from tbls in imdb.Tables.Cast<MXTable>()
                             orderby tbls.TableNameTranslated
                             where (tbls.TableActions.Contains(new MXAction(0, "Read"), new ActionComparer()) ||
                                    tbls.TableActions.Contains(new MXAction(0, "ReadOne"), new ActionComparer()))
                             && tbls.Type.ToLowerInvariant() != "totals"
                             select tbls;

            return dataTables.ToList();
        }


        public static List<MXTable> GetReadableConfigTableList(MXDatabase imdb)
        {
            // Same Read or ReadOne test as the receive list, but limited to configuration tables.
            var dataTables = from tbls in imdb.Tables.Cast<MXTable>()
                             orderby tbls.TableNameTranslated
                             where (tbls.TableActions.Contains(new MXAction(0, "Read"), new ActionComparer()) ||
                                    tbls.TableActions.Contains(new MXAction(0, "ReadOne"), new ActionComparer()))
                             && tbls.Type.ToLowerInvariant() == "configuration"
                             select tbls;

            return dataTables.ToList();
        }

        private static void writeDriverAdaptorTablesToStream(ScaleCommsParameters scaleCommsParameters, ref List<MXTable> tables, Stream outputStream)
        {
            // A buffer local to this call, separate from the shared static buffers used by
            // AddInstructionToBatch.
            MemoryStream tempStream = new MemoryStream(TEMP_BUFFER_SIZE);

            long instructionCount = 0;
            long writeLengthIndicatorPosition = 0;
            long fileStreamPosition = 0;
            ulong instructionLength = 0;

            // Errors are collected per instruction so one failure does not stop the rest of the
            // file from being written. They are all passed to rollupAndThrowExceptions at the end.
            List<Exception> exceptions = new List<Exception>();
            foreach (var table in tables)
            {
                if (table != null)
                {
                    m_Logger.TraceFormat("Writing instructions for table ({0})", table.TableName);

                    // Empty tables are skipped; no default data is loaded on this path.
                    if (table.Rows.Count == 0)
                    {
                        m_Logger.Trace("Table is empty");
                        continue;
                    }

                    // A minimal scale carrying only the enabled flag, network ID, type and version
                    // from the parameters, built for the Table constructor.
                    var networkScale = new NetworkScale() { Enabled = true, NetworkID = scaleCommsParameters.NetworkID, NetworkType = scaleCommsParameters.ScaleType, NetworkVersion = scaleCommsParameters.ScalePhase };

                    IQueryable<DataRow> changedRows = table.Rows.Cast<DataRow>().AsQueryable();
                    Table commsTable = new Table(networkScale, scaleCommsParameters, table, changedRows, Table.TableActionEnum.Send, null, true);

                    foreach (var instruction in commsTable.Instructions)
                    {
                        // Only an exact FileStream gets a length prefix: a zero placeholder is
                        // written first and patched once the instruction's length is known. Other
                        // stream types, including subclasses of FileStream, get no prefix.
                        if (outputStream.GetType() == typeof(FileStream))
                        {
                            writeLengthIndicatorPosition = outputStream.Position;
                            Field.writeLengthIndicatorToMxApiStream(outputStream, 0);
                        }

                        try
                        {
                            tempStream.SetLength(0);
                            instructionLength = commsTable.writeToMxApiStream(scaleCommsParameters, instruction, outputStream, tempStream);
                            if (outputStream.GetType() == typeof(FileStream))
                            {
                                fileStreamPosition = outputStream.Position;
                                outputStream.Position = writeLengthIndicatorPosition;
                                // Example: if an instruction is written at position 100 with its
                                // placeholder there and comes to 250 bytes, the writer seeks back
                                // to 100, writes 250, and returns to the end.
                                Field.writeLengthIndicatorToMxApiStream(outputStream, instructionLength);
                                outputStream.Position = fileStreamPosition;
                            }
                            // Counts only successful instructions, so the index in the error
                            // message is the number of successes so far plus one.
                            instructionCount++;
                        }
                        catch (Exception exception)
                        {
                            m_Logger.Error(string.Format("exception while writing instruction{0} to table {1}", instructionCount + 1, table.ShortName), exception);
                            exceptions.Add(exception);
                        }
                    } // foreach instruction
                } // if table != null
            } // foreach table

            m_Logger.TraceFormat("Wrote {0} instructions to stream.", instructionCount);

            // Throw any accumulated errors
            Database.Common.rollupAndThrowExceptions("These errors occurred while writing the .bin file", exceptions);
        }

        /// <summary>
        /// Convenience overload: builds an instruction with the given action from key/value pairs,
        /// which may be null for none, and delegates.
        /// </summary>
        internal static DB.INSTRUCTION AddInstructionToBatch(NetworkScale scale, ref DB.BATCH batch, string tableName, Table.TableActionEnum Action, IEnumerable<KeyValuePair<string, string>> fields = null, bool overWriteScaleData = false)
        {
            Instruction instruction1 = new Instruction(Action);
            if (fields != null)
            {
                foreach (var pair in fields)
                {
                    instruction1.Fields.Add(new Field(pair.Key, pair.Value));
                }
            }

            return AddInstructionToBatch(scale, ref batch, tableName, instruction1, overWriteScaleData);
        }

        /// <summary>
        /// Builds parameters from the scale alone, with no band table and no send-changes flag. It
        /// makes a table whose long and short names are both tableName, with the instruction's
        /// action.
        /// </summary>
        internal static DB.INSTRUCTION AddInstructionToBatch(NetworkScale scale, ref DB.BATCH batch, string tableName, Instruction instruction, bool overWriteScaleData = false)
        {
            var store = SQLCEDatabaseFunctions.GetStores(scale.StoreID).FirstOrDefault();

            var scaleCommsParameters = new ScaleCommsParameters(
                scale.NetworkID,
                scale.InternalMachineID,
                scale.NetworkType,
                scale.NetworkVersion,
                scale.ScaleAddress,
                scale.ScalePort,
                scale.ServicePort,
                scale.TransactionPort,
                overWriteScaleData,
                false,
                scale.ScaleUsage,
                null,
                false,
                store,
                null);
            var table = new Table(tableName, tableName, instruction.Action);
            return AddInstructionToBatch(scaleCommsParameters, ref batch, table, instruction);
        }

        /// <summary>
        /// Serializes one instruction and attaches a new INSTRUCTION entity to the batch. Nothing
        /// is saved here; the entity is stored by the caller's next SaveChanges.
        /// </summary>
        private static DB.INSTRUCTION AddInstructionToBatch(ScaleCommsParameters scaleCommsParameters, ref DB.BATCH batch, Table table, Instruction instruction)
        {
            string actionName = Enum.GetName(typeof(Table.TableActionEnum), instruction.Action);

            // The shared buffers are emptied first so the bytes copied out belong only to this
            // instruction.
            m_OutputStream.SetLength(0);
            m_TempBuffer.SetLength(0);

            //Temporary memory stream for writing the length
            table.writeToMxApiStream(scaleCommsParameters, instruction, m_OutputStream, m_TempBuffer);

            //Convert to array
            byte[] outputArray = m_OutputStream.ToArray();

            var tableKey = instruction.Key;

            // Without an explicit key, the key is built from whichever of _NETID, MID and SN are
            // present, in that order. Example: _NETID 2 and SN 7 with no MID give "2,7"; none of
            // them gives an empty key.
            if (string.IsNullOrEmpty(tableKey))
            {
                var columns = new List<Field>();
                columns.Add(instruction.Fields.Where((i) => i.Name == "_NETID").FirstOrDefault());
                columns.Add(instruction.Fields.Where((i) => i.Name == "MID").FirstOrDefault());
                columns.Add(instruction.Fields.Where((i) => i.Name == "SN").FirstOrDefault());
                tableKey = string.Join(",",
                    columns.Where((i) => i != null)
                    .Select((i) => i.Value).ToArray());
            }

            //Initialise the batch and record, add this to the batch
            DB.INSTRUCTION instructionEntity = DB.INSTRUCTION.CreateINSTRUCTION(0, table.TableName, table.ShortName, tableKey, actionName);
            instructionEntity.BATCH = batch;

            // Three items are stored for each instruction: the driver bytes, the serialized
            // fields, and the serialized table metadata for the instruction's action.
            Common.writeBlob(instructionEntity, outputArray);
            Common.writeFields(instructionEntity, GalleNix.Common.SerializeObject(instruction.Fields));
            Common.writeMeta(instructionEntity, GalleNix.Common.SerializeObject(table.GetMetaData(scaleCommsParameters, instruction.Action)));
            batch.INSTRUCTIONs.Add(instructionEntity);

            // Logged before the entity is saved, so the ID shown is the value it holds when
            // created.
            m_Logger.TraceFormat("Added instruction {0} to batch", instructionEntity.ID);
            foreach (Field field in instruction.Fields)
            {
                m_Logger.TraceFormat("    Field - {0} = {1}", field.Name, field.Value);
            }

            return instructionEntity;
        }

        private static void GetRoutedTable(ScaleCommsParameters scaleCommsParameters, ref MXDatabase imdb, List<string> selectedTableNames, CommunicationsTypeEnum communicationsType, ref List<MXTable> dataTables, NetworkScale networkScale, string tableShortName)
        {
            // Takes the first table with the given short name that is selected and editable. When
            // none matches, dataTables is left unchanged.
            var routedTable = imdb.Tables.Cast<MXTable>().Where(
                table => table.ShortName == tableShortName
                    && IsDataTableSupported(tableShortName)
                    && selectedTableNames.Contains(table.TableName)
                    && table.Editable).FirstOrDefault();

            if (routedTable != null)
            {
                if (communicationsType != CommunicationsTypeEnum.Receive)
                {
                    // Send-type jobs route per scale when a scale is given. The export path has no
                    // scale and adds the table as is.
                    if (networkScale != null)
                    {
                        dataTables.Add(DoRoutingForTable(ref routedTable, networkScale, communicationsType));
                    }
                    else
                    {
                        dataTables.Add(routedTable);
                    }
                }
                else
                {
                    // For Receive, XM SERIES scales (by the parameters' scale type) get the table
                    // itself, and every other type gets a routed clone.
                    if (scaleCommsParameters.ScaleType == "XM SERIES")
                    {
                        dataTables.Add(routedTable);
                    }
                    else
                    {
                        dataTables.Add((MXTable)routedTable.RoutedClone());
                    }
                }
            }
        }

        /// <summary>
        /// Only DKYB and SS on IM, M, XS and XSM SERIES scales (type matched case-insensitively)
        /// are routed into a new table. Every other case returns the original table unchanged.
        /// </summary>
        private static MXTable DoRoutingForTable(
            ref MXTable mxTable,
            NetworkScale networkScale,
            CommunicationsTypeEnum communicationsType)
        {
            var processedTable = mxTable;

            switch (mxTable.ShortName)
            {
                case "DKYB":
                case "SS":
                    switch (networkScale.NetworkType.ToUpperInvariant())
                    {
                        case "IM SERIES":
                        case "M SERIES":
                        case "XS SERIES":
                        case "XSM SERIES":
                            var sourceRecordKeyLongName = "";
                            var routedFieldShortName = new string[] { };
                            var scaleConfigRow = (IMDbDataRow)null;

                            // DKYB matches KID against the machine record's KDIDD and KDIDTK. SS
                            // matches SN against the scale-settings record's SN.
                            if (mxTable.ShortName == "DKYB")
                            {
                                sourceRecordKeyLongName = mxTable.GetColumnLongName("KID");
                                routedFieldShortName = new string[] { "KDIDD", "KDIDTK" };
                                scaleConfigRow = networkScale.MachineRecord;
                            }
                            else if (mxTable.ShortName == "SS")
                            {
                                sourceRecordKeyLongName = mxTable.GetColumnLongName("SN");
                                routedFieldShortName = new string[] { "SN" };

                                scaleConfigRow = networkScale.ScaleSettingsRecord;
                            }
                            else
                            {
                                throw new Exception("You forgot to handle the table in GetRoutedMXTable()");
                            }

                            // Clone the entire set of data rows to get the right schema.
                            processedTable = (MXTable)mxTable.RoutedClone();

                            AddRoutedRecordsForNetworkScale(
                                mxTable,
                                networkScale,
                                processedTable,
                                sourceRecordKeyLongName,
                                routedFieldShortName,
                                communicationsType,
                                scaleConfigRow);

                            // Client scales are routed into the same table after the main scale,
                            // each with its own config record, so one source row can appear once
                            // per scale that uses it.
                            foreach (var clientScale in networkScale.ClientScales)
                            {
                                scaleConfigRow = null;
                                if (mxTable.ShortName == "DKYB")
                                {
                                    scaleConfigRow = clientScale.MachineRecord;
                                }
                                else if (mxTable.ShortName == "SS")
                                {
                                    scaleConfigRow = clientScale.ScaleSettingsRecord;
                                }

                                AddRoutedRecordsForNetworkScale(
                                    mxTable,
                                    clientScale,
                                    processedTable,
                                    sourceRecordKeyLongName,
                                    routedFieldShortName,
                                    communicationsType,
                                    scaleConfigRow);
                            }
                            break;
                        default:
                            break;
                    }

                    break;
            }

            return processedTable;
        }

        private static void AddRoutedRecordsForNetworkScale(
            MXTable sourceTable,
            NetworkScale networkScale,
            MXTable routedTable,
            string sourceRecordKeyLongName,
            string[] routedFieldShortNames,
            CommunicationsTypeEnum communicationsType,
            IMDbDataRow scaleConfigRow)
        {
            // A scale without a config record contributes no rows; this is only logged.
            if (scaleConfigRow != null)
            {
                m_Logger.DebugFormat("Routing data in table {0} for Machine ID {1} in network {2}",
                    sourceTable.ShortName, networkScale.InternalMachineID, networkScale.NetworkID);

                foreach (var routedFieldShortName in routedFieldShortNames)
                {
                    var attr = scaleConfigRow.Columns.Where(n => n.ShortName == routedFieldShortName).FirstOrDefault();
                    foreach (DataRow row in sourceTable.Rows)
                    {
                        var type = row[sourceRecordKeyLongName].GetType();
                        // The config value is converted to the runtime type of the key column
                        // before comparing. Example: a string KDIDD of "2" becomes the key's type,
                        // so the row with KID 2 matches.
                        if (object.Equals(row[sourceRecordKeyLongName], Convert.ChangeType(attr.Value, type)))
                        {
                            // For SendChanges, rows whose _CF equals ChangeFlags.Unchanged are not
                            // copied, even when they match.
                            if (!(communicationsType == CommunicationsTypeEnum.SendChanges && (long)row["_CF"] == (int)ChangeFlags.Unchanged))
                            {
                                m_Logger.DebugFormat("{1} {0} is assigned to the scale and will be sent", sourceTable.TableName, row[sourceRecordKeyLongName]);

                                var newRow = routedTable.NewRow();
                                var destMidColumn = routedTable.GetColumn("MID");
                                // Every column except MID is copied; MID is then set to this
                                // scale's physical machine ID, so each copy is tagged with the
                                // scale it is routed to.
                                foreach (MXColumn col in sourceTable.Columns)
                                {
                                    if (col.ShortName != "MID")
                                    {
                                        newRow[col.ColumnName] = row[col.ColumnName];
                                    }
                                }
                                if (destMidColumn != null)
                                {
                                    newRow[destMidColumn] = networkScale.PhysicalMachineID;
                                }

                                routedTable.Rows.Add(newRow);
                            }
                        }
                        else
                        {
                            m_Logger.DebugFormat("{0} {1} is not assigned to scale and will not be sent", sourceTable.TableName, row[sourceRecordKeyLongName]);
                        }
                    }
                }
            }
            else
            {
                m_Logger.DebugFormat("Cannot route any data for table {0} for Machine ID {1} in network {2} as it has no machine record!",
                    sourceTable.ShortName, networkScale.InternalMachineID, networkScale.NetworkID);
            }
        }

        /// <summary>
        /// Returns the log IDs to read for a scale type, or null for any type not listed. XM and XT
        /// SERIES get log 14 in addition to 0 only from phase 3600 upward.
        /// </summary>
        private static int[] GetSupportedDiagnosticLogIDs(string scaleType, int scalePhase)
        {
            int[] array = null;
            switch (scaleType.ToUpperInvariant())
            {
                case "IM SERIES":
                    array = new int[] { 1, 2, 3, 4, 5, 6 };
                    break;
                case "M SERIES":
                    array = new int[] { 1, 2, 3, 4, 5, 6 };
                    break;
                case "XS SERIES":
                    array = new int[] { 1, 2, 4, 5, 6 };
                    break;
                case "XM SERIES":
                case "XT SERIES":
                    if (scalePhase >= 3600)
                    {
                        array = new int[] { 0, 14 };
                    }
                    else
                    {
                        array = new int[] { 0 };
                    }
                    break;
            }
            return array;
        }

        /// <summary>
        /// Returns null for a null job ID or a job without batches. The query has no ordering, so
        /// "first" is whichever batch it returns first.
        /// </summary>
        public static long? GetFirstBatchId(long? jobId)
        {
            if (jobId.HasValue == false)
            {
                return null;
            }

            using (MXBCommsEntities context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
            {
                DB.BATCH batch = context.BATCHes.Where((b) => b.JOB.ID == jobId).FirstOrDefault();

                if (batch != null)
                {
                    return batch.ID;
                }
            }

            return null;
        }

        /// <summary>
        /// Returns null when no batch has this ID.
        /// </summary>
        public static long? GetBatchNetworkID(long batchId)
        {
            using ( MXBCommsEntities context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity) )
            {
                DB.BATCH batch = context.BATCHes.Where( ( b ) => b.ID == batchId ).FirstOrDefault( );
                
                if ( batch != null )
                {
                    return batch.NETWORK_ID;
                }
            }

            return null;
        }

        /// <summary>
        /// Returns 0 when no batch has this ID. Otherwise the band comes from the store matching
        /// the batch's STORE_ID.
        /// </summary>
        public static int GetBatchBandID( long batchId )
        {
            int band = 0;

            using ( MXBCommsEntities context = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity) )
            {
                DB.BATCH batch = context.BATCHes.Where( ( b ) => b.ID == batchId ).FirstOrDefault( );

                if ( batch != null )
                {
                    Database.StoreObject store = Database.SQLCEDatabaseFunctions.GetStores( batch.STORE_ID ).FirstOrDefault( );
                    band = store.Band;
                }
            }

            return band;
        }
    }
}
