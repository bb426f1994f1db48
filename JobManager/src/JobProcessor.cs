using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Linq.Expressions;
using System.Threading;
using System.Xml.Linq;
using Driver_Adapter;
using JobManager.Objects;
using Localisation;
using GalleNix;
using Database;
using log4net;
using Translate = Localisation.Translate;
using System.Runtime.CompilerServices;
using JobManager.DB;

namespace JobManager
{
    /// <summary>
    /// Every method of this class itself is static, so the static fields below hold the state of
    /// one ProcessJob run at a time and are shared by all of its batch threads.
    /// </summary>
    public class JobProcessor
    {
        #region Fields
        /// <summary>
        /// Logger variable
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(JobProcessor));

        /// <summary>
        /// The connection string.
        /// </summary>
        private static readonly string m_connectionString = Database.SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;

        #endregion Fields

        /// <summary>
        /// Max number of threads to create.
        /// </summary>
        private static int m_maxThreadCount = 10;

        /// <summary>
        /// Compared with ResponseError.ID after each instruction; a match stops the batch but,
        /// unlike a recoverable status, leaves inSynch true, so the scale is still recorded as
        /// online.
        /// </summary>
        private const int STR_MXAPI_ERROR_145_OUT_OF_SYNCH = 145; // Instruction can't be sent while other instruction still in transit
        /// <summary>
        /// Applied as the command timeout of the comms context in ProcessBatchInternal only; the
        /// other contexts in this class keep their default timeout.
        /// </summary>
        private const int CONTEXT_COMMAND_TIMEOUT_SECONDS = 60;

        #region Public Methods

        /// <summary>
        /// The and job status.
        /// </summary>
        public static JobStateEnum andJobStateEnum(JobProcessor.JobStateEnum s1, JobProcessor.JobStateEnum s2)
        {
            // Merges two states by precedence: InvalidLicense over ProcessedError over Cancelled
            // over the rest, with Unprocessed acting as no state yet. Examples: (Processing,
            // Cancelled) gives Cancelled, (Cancelled, ProcessedError) gives ProcessedError, and
            // (ProcessedError, Cancelled) also gives ProcessedError.
            JobProcessor.JobStateEnum result = JobStateEnum.Unprocessed;
            switch (s1)
            {
                // Unprocessed adds nothing, so the second state is taken as it is, Unprocessed
                // included.
                case JobStateEnum.Unprocessed:
                    result = s2;
                    break;
                // Processing keeps itself unless the other side reports a cancellation, error or
                // licence problem; so (Processing, ProcessedOk) gives Processing, while
                // (ProcessedOk, Processing) gives ProcessedOk, and the order of arguments matters
                // between these two.
                case JobStateEnum.Processing:
                    result = s1;
                    switch (s2)
                    {
                        case JobStateEnum.Cancelled:
                        case JobStateEnum.ProcessedError:
                        case JobStateEnum.InvalidLicense:
                            result = s2;
                            break;
                        default:
                            break;
                    }
                    break;
                // Same rule as Processing: only Cancelled, ProcessedError or InvalidLicense
                // replace it.
                case JobStateEnum.ProcessedOk:
                    result = s1;
                    switch (s2)
                    {
                        case JobStateEnum.Cancelled:
                        case JobStateEnum.ProcessedError:
                        case JobStateEnum.InvalidLicense:
                            result= s2;
                            break;
                        default:
                            break;
                    }
                    break;
                // An error is outranked only by an invalid licence; a later Cancelled or
                // ProcessedOk leaves ProcessedError.
                case JobStateEnum.ProcessedError:
                    result = s1;
                    switch (s2)
                    {
                        case JobStateEnum.InvalidLicense:
                            result = s2;
                            break;
                        default:
                            break;
                    }
                    break;
                // A cancellation gives way to an error or an invalid licence, which makes the
                // result for these pairs the same in either order.
                case JobStateEnum.Cancelled:
                    result = s1;
                    switch (s2)
                    {
                        case JobStateEnum.ProcessedError:
                        case JobStateEnum.InvalidLicense:
                            result= s2;
                            break;
                        default:
                            break;
                    }
                    break;
                // InvalidLicense is the top state and absorbs whatever it is paired with.
                case JobStateEnum.InvalidLicense:
                    result = s1;
                    break;
                // An s1 outside the enum members leaves the initial Unprocessed.
                default:
                    break;
            }

            return result;
        }

        /// <summary>
        /// Process a Job by starting a Driver for each Batch that belongs to the
        /// Job.
        /// </summary>
        /// <param name="jobId">
        /// The job Id.
        /// </param>
        /// <exception cref="ApplicationException">
        /// Thrown when the application fails.
        /// </exception>
        public static void ProcessJob(long jobId, BackgroundWorker worker, DoWorkEventArgs workerEventArgs, Object callbackUserStateData = null, Driver.ResponseRecordReadComplete recordReadCompleteCallback = null, JobProcessor.InstructionComplete instructionCompleteCallback = null, JobProcessor.BatchComplete batchCompleteCallback = null)
        {
            // The lock on the static logger is held for the whole run, including the join of every
            // batch thread, so a second ProcessJob call waits until the first has finished; this
            // keeps m_worker, m_workerEventArgs and m_commsThreadPool bound to one run while its
            // threads read them.
            lock (m_Logger)
            {
                // Store the background worker and event args in static variables so that they
                // can be accessed easier in a static context by methods below.
                m_worker = worker;
                // Batch threads read these statics instead of receiving the worker, so both must
                // be assigned before the first thread starts below.
                m_workerEventArgs = workerEventArgs;

                // Settings are read on every call, so changed values apply to the next job;
                // m_maxThreadCount is reset from the setting here before the port-range cap below
                // may lower it.
                int portRangeStart = Database.MXSettings.Comms_PortNumberStart;
                int portRangeEnd = Database.MXSettings.Comms_PortNumberEnd;
                m_maxThreadCount = Database.MXSettings.Comms_MaxParalellInstances;

                Driver.DriverStartupDelay = Database.MXSettings.Comms_DriverStartupDelay;

                m_Logger.Debug("Connecting to the comms database");
                // The context stays open until the finally block below has saved the final job
                // state.
                using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
                {
                    m_Logger.Debug("Opening connection");
                    context.Connection.Open();
                    m_Logger.Debug("Getting unprocessed job with ID " + jobId);

                    // An unknown ID leaves job null; the method then only logs and returns, and
                    // workerEventArgs.Result is not set.
                    JOB job = (from j in context.JOBs
                               where j.ID == jobId
                               select j).FirstOrDefault<JOB>();

                    if (job != null)
                    {
                        try
                        {
                            m_Logger.Debug("Processing job " + job.ID);

                            // Update state of Job to Processing
                            job.JOB_STATE = Convert.ToInt32(JobStateEnum.Processing);
                            // The job row is saved as Processing before any driver is started or
                            // any batch thread runs.
                            context.SaveChanges();

                            // intialise the port usage manager
                            DriverFactory.Initialise(portRangeStart, portRangeEnd);

                            // A narrow port range caps the parallel batches: ports 5000 to 5006
                            // give a cap of 6 whatever the setting says, while a range of 10 or
                            // more leaves the setting alone, so ports 5000 to 5050 with a setting
                            // of 20 allow 20 batches at once.
                            if ((portRangeEnd - portRangeStart) < 10)
                            {
                                m_maxThreadCount = (portRangeEnd - portRangeStart);
                            }

                            m_Logger.Debug("Max parallel thread count = " + m_maxThreadCount);

                            // Every started thread is kept here so all of them can be joined
                            // before the job state is computed.
                            LinkedList<Thread> threadList = new LinkedList<Thread>();

                            // Start a Driver for each Batch of Instructions
                            int maxInstructionBatchSize = GetMaxInstructionBatchSize(job.TOTAL_INSTRUCTION_COUNT);

                            // The batch IDs are fetched in ID order and materialised with ToArray,
                            // so threads are started in ascending batch order; which batch gets a
                            // semaphore slot first still depends on thread scheduling.
                            var batchIds = (from b in context.BATCHes
                                            where b.JOB.ID.Equals(job.ID)
                                            orderby b.ID
                                            select b.ID).ToArray();

                            // The semaphore that prevents too many threads running in parallel
                            m_commsThreadPool = new Semaphore(m_maxThreadCount, m_maxThreadCount);

                            // Report an initial progress state of 0
                            worker.ReportProgress(0, new ProgressEventArgs(0, job.TOTAL_INSTRUCTION_COUNT));

                            // Each batch gets its own thread at once; the thread then blocks on
                            // m_commsThreadPool in ProcessBatch, so at most m_maxThreadCount
                            // batches hold a driver at the same time while the rest wait.
                            foreach (long i in batchIds)
                            {
                                // Convert.ToInt32 throws OverflowException for an ID above
                                // Int32.MaxValue, which goes to the catch below.
                                int id = Convert.ToInt32(i);
                                ProcessBatchParameters parameters = new ProcessBatchParameters(id, maxInstructionBatchSize, callbackUserStateData, recordReadCompleteCallback, instructionCompleteCallback, batchCompleteCallback);
                                Thread thread = new Thread(ProcessBatch);
                                // The thread is started before the cancellation check, so when
                                // cancellation is pending the batch just started still runs, while
                                // later batches are never started.
                                thread.Start(parameters);
                                threadList.AddLast(thread);

                                // Check for cancellation
                                if (worker.CancellationPending)
                                {
                                    // This Cancel, or one set by a batch thread on the same shared
                                    // event args, makes the job end as Cancelled in the finally
                                    // block unless some batch ended with errors.
                                    workerEventArgs.Cancel = true;
                                    break;
                                }
                            }

                            foreach (Thread th in threadList)
                            {
                                // Join also waits for threads still blocked on the semaphore, so
                                // the job state is derived only after every started batch has
                                // finished or given up.
                                th.Join();
                            }
                        }
                        catch (Exception ex)
                        {
                            m_Logger.Error(ex);
                            // The exception is rethrown only after the finally block has stored a
                            // final job state and closed the semaphore.
                            throw;
                        }
                        finally
                        {
                            // Refresh any batches which are in progress
                            context.Refresh(System.Data.Objects.RefreshMode.StoreWins, 
                                            context.BATCHes.Where(w => w.JOB.ID == jobId));

                            // Batch threads write results through their own contexts, so the
                            // StoreWins refresh above replaces this context's copies of those rows
                            // with the stored values before Load fills the job's batch collection.
                            job.BATCHes.Load();
                            // Only batches whose RESULT equals BatchResult.ExecutedErrors count,
                            // and a single one is enough to make the whole job ProcessedError.
                            int errorCount = job.BATCHes.Where(e => (e.RESULT == (int)BatchResult.ExecutedErrors)).Count();

                            // Errors take precedence over cancellation in determineJobStatus, so a
                            // cancelled job with one errored batch ends as ProcessedError.
                            SetJobStatus(job, errorCount != 0, workerEventArgs.Cancel);
                            context.SaveChanges();

                            // Set the Job Status as the return value for this static method
                            workerEventArgs.Result = (JobStateEnum)job.JOB_STATE;

                            // Clean up
                            m_commsThreadPool.Close();
                            m_commsThreadPool = null;
                        }
                    }
                    else
                    {
                        // workerEventArgs.Result stays unset on this path.
                        m_Logger.Debug("There are no jobs to process");
                    }
                }
            }
        }

        /// <summary>
        /// Shared by every batch thread of the current ProcessJob run: ProcessBatch passes both to
        /// the driver factory and ProcessBatchInternal, and SetBatchStateAfterDriverStartFailure
        /// reads the Cancel flag of m_workerEventArgs.
        /// </summary>
        private static BackgroundWorker m_worker;
        private static DoWorkEventArgs m_workerEventArgs;

        /// <summary>
        /// The thread pool used to only run a certain number of instructions in parallel
        /// </summary>
        private static Semaphore m_commsThreadPool;
        #endregion Public Methods

        #region Public Set Methods

        /// <summary>
        /// Sets the colours of the Job Result based on the job processing result and the
        /// sender Mode.
        /// </summary>
        /// <param name="job">
        /// The job.
        /// </param>
        /// <param name="errorsOccurred">
        /// The errors Occurred.
        /// </param>
        /// <param name="cancelled">
        /// The cancelled.
        /// </param>
        /// <exception cref="ApplicationException">
        /// Thrown when the application fails.
        /// </exception>
        internal static JobStateEnum SetJobStatus(JOB job, bool errorsOccurred, bool cancelled)
        {
            // The execution time is set whatever the outcome; the state comes from
            // determineJobStatus, so it is never Processing. Only the entity changes, and the
            // caller must save its own context.
            job.EXECUTED_DATETIME = DateTime.Now;
            JobStateEnum status = determineJobStatus(errorsOccurred, cancelled);
            job.JOB_STATE = (int) status;

            return status;
        }

        /// <summary>
        /// Loads the job in its own context and saves it, for callers that hold only an ID; a null
        /// ID returns Unprocessed without opening the database, and an unknown ID also returns
        /// Unprocessed after a save with nothing to write.
        /// </summary>
        internal static JobStateEnum SetJobStatus(long? jobId, bool errorsOccurred, bool cancelled)
        {
            JobStateEnum status = JobStateEnum.Unprocessed;

            if (!jobId.HasValue)
            {
                return status;
            }

            using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
            {
                context.Connection.Open();

                JOB job = (from j in context.JOBs
                           where j.ID == jobId
                           select j).FirstOrDefault<JOB>();

                if (job != null)
                {
                    status = SetJobStatus(job, errorsOccurred, cancelled);
                }

                context.SaveChanges();
            }

            return status;
        }

        /// <summary>
        /// Returns the job read by a context that is disposed before the caller receives it, or
        /// null for a null or unknown ID.
        /// </summary>
        internal static JOB GetJob(long? jobId)
        {
            if (!jobId.HasValue)
            {
                return null;
            }

            using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
            {
                JOB job = (from j in context.JOBs
                           where j.ID == jobId
                           select j).FirstOrDefault<JOB>();
                return job;
            }
        }

        /// <summary>
        /// Process the instructions for a batch in serial in order of Instruction Id. Uses a new MXAPI
        /// process and named pipes to communicate with MXAPI.
        /// </summary>
        /// <param name="o">
        /// The object.
        /// </param>
        private static void ProcessBatch(object o)
        {
            // The thread waits here for a free slot before doing anything, and the finally block
            // below releases it on every later path, including a failed driver start.
            m_commsThreadPool.WaitOne();

            ProcessBatchParameters parameters = (ProcessBatchParameters)o;

            // driverPort stays 0 when no driver was obtained, and that 0 is still passed to
            // ReleasePortNumber in the finally block.
            int driverPort = 0;
            try
            {
                m_Logger.Debug("Processing batch " + parameters.BatchID);
                Exception lastException = null;
                bool driverStartFailed = false;
                try
                {
                    // GetDriver either returns null or throws when no driver could be started, and
                    // both lead to the failure handling below; an exception thrown by
                    // ProcessBatchInternal inside this using also ends up in lastException and
                    // takes the same path.
                    using (Driver driver = DriverFactory.GetDriver(m_worker, m_workerEventArgs))
                    {
                        if (driver != null)
                        {
                            driverPort = driver.DriverConnectionPort;
                            ProcessBatchInternal(driver, parameters, m_worker, m_workerEventArgs);
                        }
                        else
                        {
                            driverStartFailed = true;
                        }
                    }
                }
                catch (Exception ex)
                {
                    lastException = ex;
                }

                if (lastException != null || driverStartFailed)
                {
                    // This marks the batch errored and writes an error response to its first
                    // unprocessed instruction; if it throws, the outer catch only logs the
                    // exception.
                    SetBatchStateAfterDriverStartFailure(parameters, lastException);
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                // The port is handed back before the slot is released, so the next thread let
                // through can be given that port.
                DriverFactory.ReleasePortNumber(driverPort);

                m_commsThreadPool.Release();
            }
        }

        /// <summary>
        /// Records the outcome of the scale's last exchange: ONLINE becomes 1 or 0 and
        /// PING_TIMESTAMP the current time, saved at once through the data database context; a null
        /// scale, when no SCALE row matched the batch address, changes nothing.
        /// </summary>
        private static void UpdateOnlineState(Database.ZALVIRIOEntities contextZalvirio, SCALE scale, bool newOnlineState)
        {
            if (scale != null)
            {
                scale.ONLINE = newOnlineState ? 1 : 0;
                scale.PING_TIMESTAMP = DateTime.Now;
                contextZalvirio.SaveChanges();
            }
        }

        /// <summary>
        /// Process an individual Batch that belongs to a Job and set the state of the
        /// Batch in the database.
        /// </summary>
        /// <param name="driver">The driver.</param>
        /// <param name="parameters">The batch parameters.</param>
        /// <param name="bw">Background worker</param>
        /// <param name="bwArgs">Background worker results.</param>
        /// <exception cref="ArgumentOutOfRangeException">The specified MXAPI communications result is unknown.</exception>
        private static JobStateEnum ProcessBatchInternal(Driver driver, ProcessBatchParameters parameters, BackgroundWorker bw, DoWorkEventArgs bwArgs)
        {
            m_Logger.Trace("Got driver, connecting to database");
            // jobStatus stays Processing only when no batch with the given ID exists; otherwise it
            // becomes the state stored on the batch by SetBatchStatus.
            JobStateEnum jobStatus = JobStateEnum.Processing; // The initial job status
            object callbackStateData = parameters.CallbackUserStateData;
            // Two contexts are kept open: the comms database for the batch and instruction rows
            // and the data database for the scale row.
            using (MXBCommsEntities contextComms = new MXBCommsEntities(m_connectionString))
            {
                using (ZALVIRIOEntities contextZalvirio = new ZALVIRIOEntities(Database.SQLCEDatabaseFunctions.ConnectionStringDataDB_Entity))
                {

                    contextComms.CommandTimeout = CONTEXT_COMMAND_TIMEOUT_SECONDS; // seconds

                    // Find the appropriate batch of instructions
                    BATCH batch = (
                                      from i in contextComms.BATCHes.Include("JOB")
                                      where i.ID == parameters.BatchID
                                      select i).FirstOrDefault<BATCH>();

                    // A missing batch skips all work, but the driver is still closed and disposed
                    // at the end.
                    if (batch != null)
                    {
                        m_Logger.Trace("Got batch " + batch.ID);
                        // SCALE_ADDRESS must hold a host and a port separated by a colon, so a
                        // host followed by :3001 gives port 3001; without a colon, or with a
                        // non-numeric port, an exception leaves this method before the try below,
                        // before any batch state is written here.
                        var addressAndPort = batch.SCALE_ADDRESS.Split(':');
                        string address = addressAndPort[0];
                        int port = Convert.ToInt32(addressAndPort[1]);
                        // The scale is matched on IPAD and PORT; no match gives null, which
                        // UpdateOnlineState ignores.
                        SCALE scale = (from i in contextZalvirio.SCALEs
                                       where i.IPAD == address && i.PORT == port
                                       select i).FirstOrDefault<SCALE>();

                        // The batch stream is opened before the try and closed in its finally
                        // block, so instruction blobs are read and responses written only between
                        // the two.
                        Common.openStream(batch.ID);

                        try
                        {
                            bool errorsOccurred = false; // Flag to indicate if any errors occurred during the batch's processing
                            bool cancelled = false; // Flag to indicate if the batch was cancelled
                            int processedCount = 0; // Number of Instructions that have been processed but not updated in the database
                            int totalCount = 0; // Total number of instructions processed
                            List<INSTRUCTION> instructionsForUpdate = new List<INSTRUCTION>();

                            // Set the initial batch state to Processing and update the database
                            batch.RESULT = Convert.ToInt32(BatchResult.Processing);
                            // The driver's process ID is saved together with the Processing state
                            // before any instruction is sent, and is reset to 0 in the finally
                            // block.
                            batch.MXAPI_PID = driver.ProcessID;
                            m_Logger.Trace("Driver assigned to batch is " + batch.MXAPI_PID );
                            contextComms.SaveChanges();

                            m_Logger.Trace("Getting instruction batch");
                            // Only instructions with RESULT -1 are taken, in ID order, so
                            // instructions already holding a result are skipped;
                            // SetInstructionStatus replaces the -1 with the communications status.
                            var instructions = (from i in contextComms.INSTRUCTIONs
                                               where i.RESULT == -1 && i.BATCH.ID == parameters.BatchID
                                               orderby i.ID
                                               select i).ToArray();

                            // inSynch becomes false on a recoverable status or on a PING1 reply
                            // with CCS set to 1; either one stops the batch, and the flag is
                            // stored as the scale's online state after the loop.
                            bool inSynch = true;
                            foreach (INSTRUCTION instruction in instructions)
                            {
                                m_Logger.Trace("Processing instruction " + instruction.ID);
                                var instructionBuffer = Common.readBlob(instruction, false);
                                m_Logger.TraceFormat("Instruction length={0} BLOB: {1}", instructionBuffer.Length, instructionBuffer);
                                // Starts as Errors and is passed by ref, so the status the driver
                                // sets replaces it; callbackStateData is also passed by ref and
                                // carries state from one instruction to the next and on to the
                                // batch callback.
                                Driver.CommunicationsStatusEnum communicationStatus = Driver.CommunicationsStatusEnum.Errors;
                                Response response = driver.SendInstructionAndReadResponse(instructionBuffer,
                                                                                instructionBuffer.Length,
                                                                                ref communicationStatus,
                                                                                instruction.TABLE_SHORTNAME,
                                                                                batch.ID,
                                                                                parameters.RecordReadCompleteCallback,
                                                                                ref callbackStateData);

                                // The callback receives the status by ref and may change what is
                                // recorded for this instruction; if it throws, the status is
                                // forced to Errors and the exception is added to the response's
                                // instruction status.
                                if (parameters.InstructionCompleteCallback != null)
                                {
                                    try
                                    {
                                        parameters.InstructionCompleteCallback.Invoke(ref callbackStateData, ref communicationStatus, instruction, response);
                                    }
                                    catch (Exception ex)
                                    {
                                        communicationStatus = Driver.CommunicationsStatusEnum.Errors;
                                        m_Logger.Error("Exception during instruction complete callback.", ex);
                                        Driver.addExceptionInfoToResponse(response.InstructionStatus, Driver.ExceptionLocationEnum.InstructionCompleteCallback, ex);
                                    }
                                }

                                // An error in any single instruction makes the whole batch
                                // errored; the flag is never cleared inside the loop.
                                errorsOccurred |= SetInstructionStatus(instruction, communicationStatus);

                                // With a null response the instruction keeps only its status and
                                // time, and it is not queued for detaching.
                                if (response != null)
                                {
                                    addResponseToInstruction(instruction, response);
                                    instructionsForUpdate.Add(instruction);

                                    // A recoverable status is logged as the network being offline:
                                    // the instruction is still saved, inSynch is cleared and no
                                    // later instruction of the batch is sent.
                                    if (response.InstructionStatus.Recoverable == true)
                                    {
                                        m_Logger.DebugFormat("Network {0} for batch {1} is offline. No further instructions for this batch will be processed", batch.NETWORK_ID, batch.ID);
                                        inSynch = false;
                                        break;
                                    }
                                    else if(response.ResponseError != null && response.ResponseError.ID == STR_MXAPI_ERROR_145_OUT_OF_SYNCH)
                                    {
                                        m_Logger.DebugFormat("Network {0} for batch {1} is offline. Driver went out of synch!", batch.NETWORK_ID, batch.ID);
                                        break;
                                    }
                                    else if (instruction.TABLE_SHORTNAME == "PING1")
                                    {
                                        // Only the first record of a PING1 reply is checked; a CCS
                                        // field equal to "1" clears inSynch and the check below
                                        // stops the batch. A reply without records throws here,
                                        // and the catch below then marks the batch errored.
                                        foreach (ResponseField field in response.Records[0].PayloadFields)
                                        {
                                            if (field.Name == "CCS" && field.Value == "1")
                                            {
                                                inSynch = false;
                                                break;
                                            }
                                        }
                                    }
                                }

                                // Breaking here skips the counters and the periodic save, so the
                                // instruction just sent is saved by the SaveChanges after the
                                // loop.
                                if (!inSynch)
                                {
                                    break;
                                }
                                else if (communicationStatus == Driver.CommunicationsStatusEnum.DriverDied)
                                {
                                    // A DriverDied status also stops the batch, but inSynch stays
                                    // true.
                                    m_Logger.DebugFormat("Driver crashed for network {0} processing batch {1} is offline. No further instructions for this batch will be processed", batch.NETWORK_ID, batch.ID);
                                    break;
                                }

                                // Handle cancellation
                                if (bw.CancellationPending)
                                {
                                    // Cancel is set on the shared event args, so the job as a
                                    // whole is reported cancelled, and the local flag makes this
                                    // batch Cancelled unless errors occurred.
                                    bwArgs.Cancel = true;
                                    cancelled = true;
                                    break;
                                }

                                // The prefix increment of totalCount always runs, and totalCount
                                // is then nonzero for any count reached here, so the test rests on
                                // processedCount. With InstructionBatchSize 5 and 12 instructions,
                                // saves happen after the 5th and 10th, and the last 2 are saved
                                // after the loop.
                                if (++totalCount != 0 && ++processedCount == parameters.InstructionBatchSize)
                                {
                                    // Every time the batch size is reached update the batch that are done in the database, clear
                                    // the set of Instructions ready for processing and report on job progress
                                    contextComms.SaveChanges();

                                    foreach (INSTRUCTION i in instructionsForUpdate)
                                    {
                                        // Detaching the saved instructions stops the context from
                                        // tracking every instruction of a large batch until the
                                        // end.
                                        contextComms.Detach(i);
                                    }

                                    instructionsForUpdate.Clear();

                                    // The progress event carries only this chunk's count, not a
                                    // running total, against the job's total instruction count;
                                    // the percentage argument is always 0.
                                    bw.ReportProgress(0, new ProgressEventArgs(processedCount, batch.JOB.TOTAL_INSTRUCTION_COUNT));

                                    processedCount = 0;
                                }
                            }

                            // Update the state of the scale
                            UpdateOnlineState(contextZalvirio, scale, inSynch);
                            // The process ID is written again with the scale state and zeroed in
                            // the finally block.
                            batch.MXAPI_PID = driver.ProcessID;
                            contextComms.SaveChanges();

                            // Detach the remaining updated instructions
                            foreach (INSTRUCTION i in instructionsForUpdate)
                            {
                                contextComms.Detach(i);
                            }

                            // The remainder since the last chunk is reported here; it is 0 when
                            // the count was an exact multiple of the chunk size.
                            bw.ReportProgress(0, new ProgressEventArgs(processedCount, batch.JOB.TOTAL_INSTRUCTION_COUNT));

                            m_Logger.DebugFormat("Processed {0} instructions for batch {1}", totalCount, batch.ID);

                            // Execute callback for batch completion
                            if (parameters.BatchCompleteCallback != null)
                            {
                                try
                                {
                                    // The batch callback sees the batch while its RESULT still
                                    // says Processing and may set or clear errorsOccurred by ref;
                                    // if it throws, the batch is marked errored.
                                    parameters.BatchCompleteCallback.Invoke(ref callbackStateData, batch, ref errorsOccurred);
                                }
                                catch (Exception ex)
                                {
                                    errorsOccurred = true;
                                    m_Logger.Error("Exception during batch complete callback.", ex);
                                }
                            }

                            // Final update of batch state in the database
                            jobStatus = SetBatchStatus(batch, errorsOccurred, cancelled);
                        }
                        catch (Exception ex)
                        {
                            m_Logger.Error(ex);
                            // Errors are passed as true, so the batch becomes ProcessedError
                            // whatever the cancel flag says.
                            jobStatus = SetBatchStatus(batch, true, bwArgs.Cancel);
                        }
                        finally
                        {
                            // All cleanup steps share one try, so a failure in closeStream skips
                            // the timestamp and the process ID reset, and any failure is only
                            // logged.
                            try
                            {
                                Common.closeStream(batch.ID);
                                // SetNetworkTimeStamp reads the RESULT just set by SetBatchStatus
                                // and the JOB loaded through Include.
                                SetNetworkTimeStamp(batch);
                                batch.MXAPI_PID = 0;
                                contextComms.SaveChanges();
                            }
                            catch (Exception ex)
                            {
                                m_Logger.Error(ex);
                            }
                        }
                    }
                }
            }

            // The driver is closed and disposed here only when no exception leaves the using
            // blocks above; both callers dispose it again afterwards.
            driver.Close();
            driver.Dispose();

            return jobStatus;
        }

        /// <summary>
        /// Sets the status of the Instructions Comms Result based on the MXAPI communications result. Saves the
        /// result to the database.
        /// </summary>
        /// <param name="communicationStatus">
        /// The communications result.
        /// </param>
        internal static bool SetInstructionStatus(INSTRUCTION instruction, Driver.CommunicationsStatusEnum communicationStatus)
        {
            // RESULT becomes the numeric communications status, which takes the instruction out of
            // the RESULT -1 selection. Only Ok, Pending and Warnings count as success; every other
            // value, DriverDied included, reports an error. Saving is left to the caller.
            instruction.EXECUTED_DATETIME = DateTime.Now;
            instruction.RESULT = Convert.ToInt32(communicationStatus);
            m_Logger.Trace("Instruction result: " + communicationStatus);

            bool errorsOccurred = false;

            switch (communicationStatus)
            {
                case Driver.CommunicationsStatusEnum.Ok:
                case Driver.CommunicationsStatusEnum.Pending:
                case Driver.CommunicationsStatusEnum.Warnings:
                    errorsOccurred = false;
                    break;
                default:
                    errorsOccurred = true;
                    break;
            }

            return errorsOccurred;
        }

        /// <summary>
        /// Stores the response's error ID as text in ERROR_CODE, or "0" when there is none, then
        /// writes the serialized response; ProcessBatchInternal calls this while the batch stream
        /// is open.
        /// </summary>
        internal static void addResponseToInstruction(INSTRUCTION instruction, Response response)
        {
            m_Logger.Trace("Logging response for instruction " + instruction.ID);
            // LogResponse catches its own exceptions, so logging cannot stop the response from
            // being stored.
            LogResponse(response);

            if (response.ResponseError != null)
            {
                m_Logger.Trace("Instruction response error: " + response.ResponseError.ID);
                instruction.ERROR_CODE = response.ResponseError.ID.ToString();
            }
            else
            {
                m_Logger.Trace("Instruction response error: None");
                instruction.ERROR_CODE = "0";
            }

            m_Logger.Trace("Serializing instruction response");
            Common.writeResponse(instruction, GalleNix.Common.SerializeObject(response));
        }

        /// <summary>
        /// Gets the initial instruction batch size for the job based on the number and type of instructions.
        /// </summary>
        /// <param name="totalInstructionsInJob">The total instructions in job.</param>
        /// <returns>The maximum size of each instruction batch (group of log messages) updated to in the database.</returns>
        private static int GetMaxInstructionBatchSize(int totalInstructionsInJob)
        {
            // Chunk size by the job's total instruction count: up to 51 gives 1, 52 to 101 gives
            // 5, more gives 50, so a job of 80 instructions saves and reports every 5. Zero or
            // negative totals get 1. The size is per job, but counting restarts in each batch.
            int instructionBatchSize = 0;

            //The idea here is to do group updates of processed instructions to the database
            //in periodic chunks based on the number of instructions.
            //This gets round the problem of the UI slowing down due to what could be thousands of
            //log events if updated every time.
            if (totalInstructionsInJob <= 51)
            {
                instructionBatchSize = 1;
            }
            else if (totalInstructionsInJob <= 101)
            {
                instructionBatchSize = 5;
            }
            else
            {
                instructionBatchSize = 50;
            }

            m_Logger.DebugFormat("Instruction batch size for job is {0}", instructionBatchSize);

            return instructionBatchSize;
        }

        /// <summary>
        /// Sets the status of the Batch based on the state of the
        /// second parameter value
        /// </summary>
        /// <param name="batch">
        /// The batch.
        /// </param>
        /// <param name="errorsOccurred">
        /// The errors Occurred.
        /// </param>
        /// <param name="cancelled">
        /// The cancelled.
        /// </param>
        internal static JobStateEnum SetBatchStatus(BATCH batch, bool errorsOccurred, bool cancelled)
        {
            // Only the entity changes: ProcessBatchInternal saves in its finally block, while
            // SetBatchStateAfterDriverStartFailure and JobProcessBatch save right after calling
            // this.
            batch.EXECUTED_DATETIME = DateTime.Now;
            JobStateEnum status = determineJobStatus(errorsOccurred, cancelled);
            batch.RESULT = Convert.ToInt32(status);
            m_Logger.Debug("Batch status set to: " + status.ToString());
            return status;
        }

        /// <summary>
        /// Sets the batch state after driver start failure.
        /// </summary>
        /// <param name="parameters">The parameters.</param>
        /// <param name="lastException">The last exception.</param>
        private static void SetBatchStateAfterDriverStartFailure(ProcessBatchParameters parameters, Exception lastException)
        {
            m_Logger.Debug("Failed to start a driver!");

            // A fresh context is used here, since no batch context from ProcessBatchInternal
            // exists on this path.
            using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
            {
                var batch = (from i in context.BATCHes
                             where i.ID == parameters.BatchID
                             select i).FirstOrDefault<BATCH>();

                if (batch != null)
                {
                    // Only the first unprocessed instruction by ID receives the error; the others
                    // keep RESULT -1.
                    var instruction = (from i in context.INSTRUCTIONs
                                       where i.RESULT == -1 && 
                                       i.BATCH.ID == parameters.BatchID
                                       orderby i.ID
                                       select i).FirstOrDefault();

                    // Errors are passed as true, so the batch becomes ProcessedError whatever the
                    // Cancel flag of the static m_workerEventArgs holds.
                    SetBatchStatus(batch, true, m_workerEventArgs.Cancel);
                    if(instruction!= null)
                    {
                        int errorCode = 0;
                        string errorDetail = "";
                        string errorMessage = "";

                        if (lastException != null)
                        {
                            // The exact exception type is compared, so a subclass of either driver
                            // exception falls to the last branch, where its full text becomes the
                            // detail.
                            if (lastException.GetType() == typeof(Driver_Adapter.Exceptions.FailedToStartDriverException))
                            {
                                errorCode = (int)Response.ErrorDetailEnum.DriverError;
                                errorMessage = Translate.GetScreenText("The driver failed to start. This is possibly due to a port conflict.");
                                errorDetail = Translate.GetScreenText("Please check the application configuration and ensure the port range for communications is correct");
                            }
                            else if (lastException.GetType() == typeof(Driver_Adapter.Exceptions.FailedToFindDriverException))
                            {
                                errorCode = (int)Response.ErrorDetailEnum.CannotFindDriver;
                                errorMessage = Translate.GetScreenText("The driver failed to start as it could not be found!");
                                errorDetail = Translate.GetScreenText("Cannot find MXAPI communications driver. Reinistalling the application may resolve the problem");
                            }
                            else
                            {
                                errorCode = (int)Response.ErrorDetailEnum.UnspecifiedError;
                                errorMessage = Translate.GetScreenText("An unknown problem occurred");
                                errorDetail = lastException.ToString();
                            }
                        }
                        else
                        {
                            // A null driver without an exception gives a generic message that
                            // points to the logs.
                            errorCode = (int)Response.ErrorDetailEnum.UnspecifiedError;
                            errorMessage = Translate.GetScreenText("An unknown problem occurred starting the driver!");
                            errorDetail = Translate.GetScreenText("Please check the application logs to determine what went wrong");
                        }

                        // Only ResponseError is set on this response, so a reader of it finds no
                        // records or instruction status.
                        var response = new Response { ResponseError = new ProductError(errorCode, errorMessage, errorDetail) };

                        // SetInstructionStatus sets RESULT and the time; the error code is then
                        // set from errorCode.
                        SetInstructionStatus(instruction, Driver.CommunicationsStatusEnum.Errors);
                        instruction.ERROR_CODE = Convert.ToString(errorCode);
                        // The batch stream is opened only while a driver processes the batch.
                        Common.openStream(batch.ID);
                        // As in ProcessBatchInternal, the response is written only between
                        // openStream and closeStream for this batch.
                        Common.writeResponse(instruction, GalleNix.Common.SerializeObject(response));
                        Common.closeStream(batch.ID);
                    }

                    // The save covers the batch state and, when one was found, the instruction; it
                    // happens even when no unprocessed instruction is left.
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// The determine job status.
        /// </summary>
        private static JobStateEnum determineJobStatus(bool errorsOccurred, bool cancelled)
        {
            // Errors win over cancellation, so (true, true) gives ProcessedError, (false, true)
            // Cancelled and (false, false) ProcessedOk; the Processing start value is never
            // returned.
            JobStateEnum status = JobStateEnum.Processing; // The initial job status

            if (errorsOccurred)
            {
                status = JobStateEnum.ProcessedError;
            }
            else if (cancelled)
            {
                status = JobStateEnum.Cancelled;
            }
            else
            {
                status = JobStateEnum.ProcessedOk;
            }
            return status;
        }

        /// <summary>
        /// Updates the Network Time Stamp on the database
        /// </summary>
        /// <param name="batch"></param>
        private static void SetNetworkTimeStamp(BATCH batch)
        {
            // Only WeightData, WeightDataWithImages and GetScaleStatistics jobs whose batch RESULT
            // equals BatchResult.Complete touch the network row; any other job type or result
            // leaves it as it is.
            if (batch.JOB.JOB_TYPE == (int)JobType.WeightData || 
                (int)JobType.WeightDataWithImages == batch.JOB.JOB_TYPE ||
                (int)JobType.GetScaleStatistics == batch.JOB.JOB_TYPE)    // Not for a SetOnline job
            {
                if (batch.RESULT == (int)BatchResult.Complete) 
                {
                    // A separate data database context is opened here, and a NETWORK_ID with no
                    // matching row changes nothing.
                    using (ZALVIRIOEntities context = new ZALVIRIOEntities(SQLCEDatabaseFunctions.ConnectionStringDataDB_Entity))
                    {
                        context.Connection.Open();
                        m_Logger.Debug("Setting timestamp for Network " + batch.NETWORK_ID);
                        Database.NETWORK network = (from n in context.NETWORKs
                                            where n.NETID == batch.NETWORK_ID
                                            select n).FirstOrDefault<Database.NETWORK>();
                        if (network != null)
                        {
                            network.TIMESTAMP = DateTime.Now;
                            context.SaveChanges();
                            m_Logger.Debug("Timestamp set to " + network.TIMESTAMP);
                        }
                    }
                }
            }
        }

        #endregion Public Set Methods
        private static void LogResponse(Response Response)
        {
            try
            {
                // Records and ResponseError are nested inside this check, so they are logged only
                // when InstructionStatus is set.
                if (Response.InstructionStatus != null)
                {
                    m_Logger.Trace("  Response.Instruction Status");
                    m_Logger.Trace("  Response.InstructionStatus.ErrorDetail: " + Response.InstructionStatus.ErrorDetail);
                    if (Response.InstructionStatus.Fields != null)
                    {
                        m_Logger.Trace("  Response.InstructionStatus.Fields ");
                        LogResponseFieldsCollection(Response.InstructionStatus.Fields);
                    }
                    if (Response.InstructionStatus.PayloadFields != null)
                    {
                        m_Logger.Trace("  Response.InstructionStatus.PayloadFields: ");
                        LogResponseFieldsCollection(Response.InstructionStatus.PayloadFields);
                    }
                    if (Response.Records != null)
                    {
                        m_Logger.Trace("  Response.Records: ");
                        foreach (ResponseRecord responseRecord in Response.Records)
                        {
                            m_Logger.Trace("  responseRecord.ErrorDetail: " + responseRecord.ErrorDetail);
                            if (responseRecord.Fields != null)
                            {
                                m_Logger.Trace("  responseRecord.Fields:");
                                LogResponseFieldsCollection(responseRecord.Fields);
                            }
                            if (responseRecord.PayloadFields != null)
                            {
                                m_Logger.Trace("  responseRecord.PayloadFields:");
                                LogResponseFieldsCollection(responseRecord.PayloadFields);
                            }
                        }
                    }
                    if (Response.ResponseError != null)
                    {
                        m_Logger.Trace("  Response.ResponseError.ID: " + Response.ResponseError.ID);
                        m_Logger.Trace("  Response.ResponseError.Message: " + Response.ResponseError.Message);
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception while logging is logged and then swallowed.
                m_Logger.Error(ex);
            }
        }

        private static void LogResponseFieldsCollection(BindingList<ResponseField> fields)
        {
            // Every field is traced; CLOB and CLOBFILE fields whose value names an existing file
            // also get that file's text traced, and a read failure is logged without stopping the
            // loop. Only one level of sub fields is written.
            foreach (ResponseField field in fields)
            {
                m_Logger.TraceFormat("    {0} = {1}", field.Name, field.Value);

                try
                {
                    switch (field.Name)
                    {
                        case "CLOB":
                        case "CLOBFILE":
                            if (System.IO.File.Exists(field.Value))
                            {
                                m_Logger.Trace(System.IO.File.ReadAllText(field.Value));
                            }
                            break;
                        default:
                            break;
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                }

                if (field.SubFields != null && field.SubFields.Count > 0)
                {
                    m_Logger.Trace("    Sub fields");
                    foreach (ResponseField subfield in field.SubFields)
                    {
                        m_Logger.TraceFormat("        {0} = {1}", subfield.Name, subfield.Value);
                    }
                }
            }
        }

        #region CLOBs stuff
        /// <summary>
        /// Imports all totals (CLOB data) received from scales.
        /// </summary>
        /// <param name="projectTotalsDirectory"></param>
        public static void ImportTotalsToDisk(long jobId, string projectTotalsDirectory)
        {
            // One exception anywhere, including one rethrown by WriteTotalsFileForNetwork, ends
            // the whole import and is only logged, so the remaining batches and instructions are
            // not handled.
            try
            {
                m_Logger.Trace("Importing data from scale");

                using (MXBCommsEntities contextComms = new MXBCommsEntities(m_connectionString))
                {
                    List<BATCH> batches = (from w in contextComms.BATCHes
                                           where w.JOB.ID == jobId
                                           select w).ToList<BATCH>();

                    foreach (BATCH batch in batches)
                    {
                        m_Logger.Trace("Processing batch " + batch.ID);

                        long batchID = batch.ID;
                        List<INSTRUCTION> instructions = (from w in contextComms.INSTRUCTIONs
                                                         where w.BATCH.ID == batchID
                                                         select w).ToList<INSTRUCTION>();

                        foreach (INSTRUCTION instruction in instructions)
                        {
                            m_Logger.Trace("Processing instruction " + instruction.ID);
                            var table = instruction.TABLE_SHORTNAME;

                            // A null buffer is skipped; every other response is deserialized, but
                            // only ALLTOT responses have their files moved.
                            var buffer = Common.readResponse(instruction, true);

                            if (buffer != null)
                            {
                                var response = (Response)GalleNix.Common.DeserializeObject(buffer);

                                if (table == "ALLTOT")
                                {
                                    // The batch's NETWORK_ID is cast to int and becomes part of
                                    // the totals file name.
                                    WriteTotalsFileForNetwork(ref response, (int)batch.NETWORK_ID, projectTotalsDirectory);
                                }
                            }
                        }

                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
        }

        /// <summary>
        /// Passes each record of the response to the record overload; a null response does nothing.
        /// </summary>
        private static void WriteTotalsFileForNetwork(ref Response response, int networkId, string projectTotalsDirectory)
        {
            if (response != null)
            {
                foreach (ResponseRecord responseRecord in response.Records)
                {
                    WriteTotalsFileForNetwork(responseRecord, networkId, projectTotalsDirectory);
                }
            }
        }

        /// <summary>
        /// Moves the totals file created by the driver into the totals directory with
        /// a filename made of the current timestamp and the Network Id.
        /// </summary>
        /// <param name="record">
        /// The response record.
        /// </param>
        /// <param name="networkId">
        /// The network Id.
        /// </param>
        /// <exception cref="ApplicationException">
        /// Thrown when the file the driver reported cannot be found.
        /// </exception>
        internal static void WriteTotalsFileForNetwork(ResponseRecord record, int networkId, string projectTotalsDirectory)
        {
            // Every payload field named CLOB, in any letter case, is taken as the path of a totals
            // file the driver created, and each such file is moved; other fields are ignored.
            m_Logger.Trace("Importing totals for network " + networkId);

            string targetFilename;
            foreach (Driver_Adapter.ResponseField responseField in record.PayloadFields)
            {
                if (responseField.Name.ToUpperInvariant() == "CLOB")
                {
                    // Get the full path to the file containing the received totals
                    string sourceFile = responseField.Value;
                    try
                    {
                        // First check that the file the driver said that it created actually exists!
                        if (!File.Exists(sourceFile))
                        {
                            // A missing source file raises an error that the catch below logs and
                            // rethrows to the caller.
                            throw new ApplicationException(String.Format(Translate.GetScreenText("Driver created temporary file '{0}' but the application could not locate it."), sourceFile));
                        }

                        // Now create the target filename
                        targetFilename = Path.Combine(projectTotalsDirectory, String.Format("{0:yyyy-MM-dd HH-mm-ss}.{1}.totals", DateTime.Now, networkId));
                        // The name is the current time to the second followed by the network ID,
                        // such as a timestamp then .7.totals for network 7; while that name
                        // exists, copy numbers from 2 upward are tried, giving a timestamp then
                        // (2).7.totals. DateTime.Now is read again on each try.
                        for (int copy = 2; File.Exists(targetFilename); copy++)
                        {
                            targetFilename = Path.Combine(projectTotalsDirectory, String.Format("{0:yyyy-MM-dd HH-mm-ss} ({2}).{1}.totals", DateTime.Now, networkId, copy));
                        }

                        // The directory is created only after the name is chosen; File.Exists
                        // reports false inside a missing directory, so the loop above ends at once
                        // in that case.
                        if (!Directory.Exists(projectTotalsDirectory))
                        {
                            Directory.CreateDirectory(projectTotalsDirectory);
                        }

                        m_Logger.TraceFormat("Moving temporary totals file from {0} to {1}", sourceFile, targetFilename);
                        // A target name already taken, for example by another totals file of the
                        // same network in the same second, gets a copy number above. Any exception
                        // is rethrown, which stops ImportTotalsToDisk.
                        File.Move(sourceFile, targetFilename);

                        GalleNix.Common.SetFileAccessPermisions(targetFilename);
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                        throw;
                    }
                }
            }
        }
        #endregion CLOBs stuff

        /// <summary>
        /// Passes each listed totals file to TotalsDataProcessor.ProcessTotals and returns one
        /// FailedTotalsProcessingInfo for each file that threw; isReprocessingFailure is only
        /// copied into those records.
        /// </summary>
        public static List<FailedTotalsProcessingInfo> ImportTotals(List<string> failedTotalsFiles, MXDatabase imdb, bool isReprocessingFailure)
        {
            List<FailedTotalsProcessingInfo> failures = new List<FailedTotalsProcessingInfo>();
            m_Logger.DebugFormat("There are {0} totals files to be reprocessed", failedTotalsFiles.Count);

            foreach (string file in failedTotalsFiles)
            {
                string temporaryCopyPath = null;

                try
                {
                    // A file that no longer exists is skipped and produces no failure entry.
                    if (File.Exists(file))
                    {
                        m_Logger.Debug("    Processing " + file);

                        string filename = Path.GetFileName(file); // Remove path
                        // The network ID comes only from names with exactly three dot-separated
                        // parts: a timestamp then .7.totals gives 7, also with a copy number such
                        // as (2) before the first dot. Any other number of parts gives 0, and a
                        // non-numeric middle part throws FormatException, recorded as a failure.
                        string[] filenameParts = filename.Split(".".ToArray());
                        int networkId = 0; // networkId may be 0 if the totals file has no network in its name
                        if (filenameParts.Length == 3)
                        {
                            networkId = Convert.ToInt32(filenameParts[1]); // 2nd to last
                        }
                        else
                        {
                            networkId = 0;
                        }

                        // temporaryCopyPath is passed by ref, so a value ProcessTotals set before
                        // throwing still reaches the failure record. A false result keeps the file
                        // and adds no failure entry; only true deletes it.
                        if (TotalsDataProcessor.ProcessTotals(file, imdb, networkId, ref temporaryCopyPath))
                        {
                            m_Logger.Debug("    Processing succeeded");
                            File.Delete(file);
                        }
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                    failures.Add(new FailedTotalsProcessingInfo(file, ex, temporaryCopyPath, isReprocessingFailure));
                }

            }

            return failures;
        }

        /// <summary>
        /// Checks the capacity is valid.
        /// </summary>
        /// <param name="jobId"></param>
        public static void CheckCapacityIsValid(long jobId)
        {
            bool allowComms;

            m_Logger.Trace("Getting scale detection details");

            // allowComms ends true unless ValidateCapacity throws InvalidLicenseException; the
            // true set in the first catch is overwritten by the outcome of validation.
            allowComms = false;

            int scaleCount = 0;
            int newDetectedScaleCount = 0;

            // Failures while counting are logged and do not stop validation: the finally block
            // validates with whatever counts were reached, and a failing GetScaleCount leaves
            // scaleCount at 0.
            try
            {
                scaleCount = Database.SQLCEDatabaseFunctions.GetScaleCount();

                using (MXBCommsEntities contextComms = new MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity))
                {
                    List<BATCH> batches = (from w in contextComms.BATCHes
                                           where w.JOB.ID == jobId
                                           select w).ToList<BATCH>();

                    foreach (BATCH batch in batches)
                    {
                        // Only batches whose RESULT equals BatchResult.Complete are read, and for
                        // each one only its first PING1 instruction is scanned.
                        if (batch.RESULT == (int)BatchResult.Complete)
                        {
                            m_Logger.Trace("Processing batch " + batch.ID);

                            long batchID = batch.ID;
                            // A batch without a PING1 instruction gives null here, and any failure
                            // that causes inside GetNewDetectedScaleCount is caught and logged
                            // there.
                            var instruction = (from w in contextComms.INSTRUCTIONs
                                               where w.BATCH.ID.Equals(batchID) &&
                                               w.TABLE_SHORTNAME.Equals("PING1")
                                               select w).FirstOrDefault();

                            newDetectedScaleCount += GetNewDetectedScaleCount(instruction);
                        }
                        else
                        {
                            m_Logger.DebugFormat("Batch {0} was not processed as it errored.", batch.ID);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex.Message);
                allowComms = true;
            }
            finally
            {
                try
                {
                    m_Logger.DebugFormat("Validating capacity. newDetectedScaleCount = {0} currentScaleCount = {1}", newDetectedScaleCount, scaleCount);
                    // Any exception other than InvalidLicenseException passes on after the inner
                    // finally has saved the current allowComms.
                    GalleNix.License.ValidateCapacity(scaleCount, newDetectedScaleCount);
                    allowComms = true;
                }
                catch(InvalidLicenseException ex)
                {
                    m_Logger.Error(ex.Message);
                    allowComms = false;
                }
                finally
                {
                    try
                    {
                        m_Logger.Debug("Setting Comms_AllowComms to " + allowComms);
                        // The flag is saved to the settings whatever the outcome; a failure to
                        // save is only logged.
                        Database.MXSettings.Comms_AllowComms = allowComms;
                        Database.MXSettings.SaveSettings();
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                    }
                }
            }
        }

        /// <summary>
        /// Gets the new detected scale count from CLOB in response.
        /// </summary>
        /// <param name="instruction">Instruction</param>
        /// <returns>The new scale count.</returns>
        private static int GetNewDetectedScaleCount(INSTRUCTION instruction)
        {
            m_Logger.Trace("Getting PING details");
            // The count keeps the increments made before any exception, because the outer catch
            // only logs and the method then returns the variable as it stands.
            int newDetectedScaleCount = 0;

            try
            {
                var buffer = Common.readResponse(instruction, true);
                Response response = (Response) GalleNix.Common.DeserializeObject(buffer);

                // The configured scales are read once and matched in memory by serial number.
                List<NetworkScale> network = SQLCEDatabaseFunctions.GetNetworkScales(false, false, false, false);

                foreach (ResponseRecord responseRecord in response.Records)
                {
                    // Iterate through the total payload fields to find the CLOB
                    foreach (ResponseField responseField in responseRecord.PayloadFields)
                    {
                        // The CLOB value is the path of an XML file, deleted in the finally block
                        // below whether or not it existed or parsed; a second call for the same
                        // instruction therefore finds no file and returns 0.
                        if (responseField.Name == "CLOB")
                        {
                            try 
                            {
                            if (File.Exists(responseField.Value))
                            {
                                XDocument xmlTotals = XDocument.Load(responseField.Value);

                                if (xmlTotals != null)
                                {
                                    m_Logger.Trace("PING CLOB for " + instruction.ID);
                                    m_Logger.Trace(xmlTotals.ToString());

                                    // Without a NETMAP element under the root the reply is logged
                                    // as the scale being offline and nothing is counted.
                                    if (xmlTotals.Root.Element("NETMAP") != null)
                                    {
                                        m_Logger.Debug("Parsing CLOB");
                                        foreach (XElement scale in xmlTotals.Root.Element("NETMAP").Elements("SCALE"))
                                        {
                                            string ID;
                                            // Mid is optional and becomes an empty string, but
                                            // MIDS, IP, ISC, ScaleType and SerialNumber are read
                                            // without a check, so a SCALE element lacking one
                                            // throws; the file is still deleted and the outer
                                            // catch logs the exception.
                                            if(scale.Attribute("Mid") != null)
                                            {
                                                ID = scale.Attribute("Mid").Value;
                                            }
                                            else
                                            {
                                                ID = "";
                                            }

                                            string IDS = scale.Attribute("MIDS").Value;
                                            string IP = scale.Attribute("IP").Value;
                                            string ROLE = scale.Attribute("ISC").Value;
                                            string SCALE_TYPE = scale.Attribute("ScaleType").Value;
                                            string serialNumber = scale.Attribute("SerialNumber").Value;

                                            m_Logger.DebugFormat("SCALE Mid = ({0}) MIDS = ({1}) IP = ({2}) Role = ({3}) ScaleType = ({4}) Serial Number({5})", ID, IDS, IP, ROLE, SCALE_TYPE, serialNumber);

                                            // Each SCALE element whose serial number matches no
                                            // configured scale adds one, so an unknown serial
                                            // number listed twice counts twice; three elements,
                                            // one with a configured serial number, give 2.
                                            var matchingScale = (from n in network
                                                                 where (n.SerialNumber == serialNumber)
                                                                 select n).FirstOrDefault();


                                            if (matchingScale == null)
                                            {
                                                m_Logger.Debug("Scale is new, incrementing newDetectedScaleCount");
                                                newDetectedScaleCount++;
                                            }
                                            else
                                            {
                                                m_Logger.Debug("Scale is already configured");
                                            }
                                        }
                                    }
                                    else
                                    {
                                        m_Logger.Debug("Looks like the scale is offline");
                                    }
                                }
                            }
                            }
                            finally 
                            {
                                try 
                                {
                                    File.Delete(responseField.Value);
                                }
                                catch (Exception ex)
                                {
                                    m_Logger.Error(ex);
                                }
                            }
                        }
                    }
                }

            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }

            return newDetectedScaleCount;
        }

        #region Job processing refactoring
        /// <summary>
        /// Job group that turns one job into one JobProcessBatch item per batch and, once the group
        /// has run, derives the job state from the batch results, as ProcessJob does.
        /// </summary>
        internal class JobProcessJob : JobGroup
        {
            private static readonly ILog m_Logger = LogManager.GetLogger(typeof(JobProcessJob));
            private readonly long jobId;
            private readonly Object callbackUserStateData;
            private readonly Driver.ResponseRecordReadComplete recordReadCompleteCallback;
            private readonly JobProcessor.InstructionComplete instructionCompleteCallback;
            private readonly JobProcessor.BatchComplete batchCompleteCallback;

            /// <summary>
            /// Set by DoJob before base.DoJob runs; BuildJobList reports progress through it, so it
            /// needs DoJob to have set it first.
            /// </summary>
            private BackgroundWorker m_bw;

            /// <summary>
            /// Only stores the arguments; every batch item built later receives the same
            /// callbackUserStateData object.
            /// </summary>
            public JobProcessJob(long jobId, Object callbackUserStateData = null, Driver.ResponseRecordReadComplete recordReadCompleteCallback = null, JobProcessor.InstructionComplete instructionCompleteCallback = null, JobProcessor.BatchComplete batchCompleteCallback = null)
            {
                this.jobId = jobId;
                this.callbackUserStateData = callbackUserStateData;
                this.recordReadCompleteCallback = recordReadCompleteCallback;
                this.instructionCompleteCallback = instructionCompleteCallback;
                this.batchCompleteCallback = batchCompleteCallback;
            }

            /// <summary>
            /// Marks the job Processing and adds one item per batch, each with the chunk size from
            /// the job's total instruction count; unlike ProcessJob, the batch IDs are not ordered
            /// and no thread cap is set here. An unknown job ID throws NullReferenceException.
            /// </summary>
            protected override void BuildJobList(ICollection<JobGroupItem> jobList)
            {
                m_Logger.Debug("Connecting to the comms database");

                using (JobManager.DB.MXBCommsEntities context = new JobManager.DB.MXBCommsEntities(m_connectionString)) 
                {
                    m_Logger.Debug("Opening connection");
                    context.Connection.Open();
                    m_Logger.DebugFormat("Getting job with ID={0} to process.", jobId);

                    JOB job = (from j in context.JOBs
                               where j.ID == jobId
                               select j).FirstOrDefault<JOB>();

                    if (job != null)
                    {
                        m_Logger.Debug("Processing job " + job.ID);

                        // Update state of Job to Processing
                        job.JOB_STATE = Convert.ToInt32(JobStateEnum.Processing);
                        context.SaveChanges();

                        // Start a Driver for each Batch of Instructions
                        int maxInstructionBatchSize = GetMaxInstructionBatchSize(job.TOTAL_INSTRUCTION_COUNT);

                        var batchIds = (from b in context.BATCHes
                                        where b.JOB.ID.Equals(job.ID)
                                        select b.ID).ToArray();

                        // Report an initial progress state of 0
                        m_bw.ReportProgress(0, new ProgressEventArgs(0, job.TOTAL_INSTRUCTION_COUNT));

                        foreach (long i in batchIds)
                        {
                            long id = Convert.ToInt64(i);
                            // ProcessBatchParameters takes an int batch ID, as in ProcessJob, so
                            // the long ID is narrowed with a cast.
                            ProcessBatchParameters parameters = new ProcessBatchParameters((int)id, maxInstructionBatchSize, callbackUserStateData, recordReadCompleteCallback, instructionCompleteCallback, batchCompleteCallback);
                            jobList.Add(new JobGroupItem(new JobProcessBatch(parameters), null));
                        }
                    }
                    else
                    {
                        throw new NullReferenceException("There is no job to process with ID=" + jobId);
                    }

                }
            }

            //Set the Job Status in the DB as the overall job status is returned by the DoWork event
            public override void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
            {
                try
                {
                    // m_bw is assigned first, since BuildJobList reports its initial progress
                    // through it.
                    m_bw = bw;
                    base.DoJob(bw, e);
                }
                finally
                {
                    // The job state is computed in the finally block, so it is written even when a
                    // batch item throws; the StoreWins refresh below picks up batch results saved
                    // through the items' own contexts.
                    m_Logger.Debug("Connecting to the comms database");

                    using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
                    {
                        m_Logger.Debug("Opening connection");
                        context.Connection.Open();
                        m_Logger.Debug("Getting completed job with ID " + jobId);

                        JOB job = (from j in context.JOBs
                                   where j.ID == jobId
                                   select j).FirstOrDefault<JOB>();

                        if (job != null)
                        {
                            // Refresh any batches which are in progress
                            context.Refresh(System.Data.Objects.RefreshMode.StoreWins,
                                            context.BATCHes.Where(w => w.JOB.ID == jobId));
                            job.BATCHes.Load();
                            int errorCount = job.BATCHes.Where(batch => (batch.RESULT == (int)BatchResult.ExecutedErrors)).Count();
                            // The job ends ProcessedError when any batch has RESULT equal to
                            // BatchResult.ExecutedErrors, else Cancelled when e.Cancel is set,
                            // else ProcessedOk.
                            e.Result = SetJobStatus(job, errorCount != 0, e.Cancel);
                            context.SaveChanges();
                        }
                        else
                        {
                            throw new NullReferenceException("There is no job to process with ID=" + jobId);
                        }
                    }
                }
            }
        }

        //Essentially the same as the ProcessBatch method but handles a single batch
        internal class JobProcessBatch : IJob
        {
            private static readonly ILog m_Logger = LogManager.GetLogger(typeof(JobProcessBatch));
            private readonly ProcessBatchParameters m_parameters;

            /// <summary>
            /// A static constructor runs once per process, before the first JobProcessBatch is
            /// created, so the port range and startup delay come from the settings at that moment,
            /// and later setting changes are not picked up by this class.
            /// </summary>
            static JobProcessBatch()
            {
                int portRangeStart = Database.MXSettings.Comms_PortNumberStart;
                int portRangeEnd = Database.MXSettings.Comms_PortNumberEnd;
                DriverFactory.Initialise(portRangeStart, portRangeEnd);
                Driver.DriverStartupDelay = Database.MXSettings.Comms_DriverStartupDelay;
            }

            internal JobProcessBatch(ProcessBatchParameters parameters)
            {
                m_parameters = parameters;
            }

            /// <summary>
            /// Batch items carry no job ID; GetJobIds likewise returns an empty array.
            /// </summary>
            public long? GetJobId()
            {
                return null;
            }

            public ICollection<long> GetJobIds()
            {
                return new long[] { };
            }

            public virtual void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
            {
                // WaitGetDriver is used here instead of GetDriver, so the wait for a free port
                // happens inside the factory and not through a semaphore.
                // A driver that fails to start (for example refused its licence) still marks the
                // batch as errored below, and the failure is then passed on as before.
                Driver driver = null;
                // ExceptionDispatchInfo keeps the original stack trace, so the rethrow at the end
                // still shows where WaitGetDriver failed.
                System.Runtime.ExceptionServices.ExceptionDispatchInfo startFailure = null;
                try
                {
                    driver = DriverFactory.WaitGetDriver(bw, e);
                }
                catch (Exception ex)
                {
                    startFailure = System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex);
                }
                if (driver != null)
                {
                    int driverPort = driver.DriverConnectionPort;
                    try
                    {
                        // Exceptions escaping ProcessBatchInternal, such as one from a malformed
                        // SCALE_ADDRESS, are logged and reported as ProcessedError in e.Result
                        // instead of being thrown.
                        e.Result = ProcessBatchInternal(driver, m_parameters, bw, e);
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                        e.Result = JobStateEnum.ProcessedError;
                    }
                    finally
                    {
                        // The driver is disposed before its port is released with a delay;
                        // ProcessBatchInternal has already closed and disposed it when it returned
                        // normally.
                        driver.Dispose();
                        DriverFactory.ReleasePortNumberWithDelay(driverPort);
                    }
                }
                else
                {
                    m_Logger.Debug("Failed to start a driver!");

                    using (MXBCommsEntities context = new MXBCommsEntities(m_connectionString))
                    {
                        var batch = (from i in context.BATCHes
                                     where i.ID == m_parameters.BatchID
                                     select i).FirstOrDefault<BATCH>();
                        if (batch != null)
                        {
                            // Errors are passed as true, so the batch always becomes
                            // ProcessedError, and that state is also the item's result.
                            e.Result = SetBatchStatus(batch, true, e.Cancel);
                            context.SaveChanges();
                        }
                    }
                    // A null driver without an exception ends the item quietly with the batch
                    // marked errored; only a captured start failure is rethrown.
                    startFailure?.Throw();
                }

            }
        }

        /// <summary>
        /// The instruction complete callback.
        /// </summary>
        /// <param name="callbackStateData">
        /// The callback state data.
        /// </param>
        /// <param name="status">
        /// The communications status.
        /// </param>
        /// <param name="instruction">
        /// The instruction.
        /// </param>
        /// <param name="response">
        /// The response.
        /// </param>
        public delegate void InstructionComplete(ref object callbackStateData, ref Driver.CommunicationsStatusEnum status, INSTRUCTION instruction, Response response);

        /// <summary>
        /// The batch complete callback.
        /// </summary>
        /// <param name="callbackStateData">
        /// The callback state data.
        /// </param>
        /// <param name="batch">
        /// The batch.
        /// </param>
        /// <param name="errorsOccurred">
        /// The errors occurred.
        /// </param>
        public delegate void BatchComplete(ref object callbackStateData, BATCH batch, ref bool errorsOccurred);

        #endregion

        #region Helper enums

        /// <summary>
        /// The numeric values 0 to 5 are what JOB_STATE and batch RESULT hold through casts, and
        /// andJobStateEnum ranks these members, so reordering or inserting members changes the
        /// meaning of stored rows.
        /// </summary>
        public enum JobStateEnum
        {
            /// <summary>
            /// Unprocessed jobs.
            /// </summary>
            Unprocessed = 0,

            /// <summary>
            /// Processing jobs.
            /// </summary>
            Processing,

            /// <summary>
            /// Processed jobs with no errors and not cancelled.
            /// </summary>
            ProcessedOk,

            /// <summary>
            /// Processed jobs with one or more errors and not canceled.
            /// </summary>
            ProcessedError,

            /// <summary>
            /// Cancelled jobs.
            /// </summary>
            Cancelled,

            /// <summary>
            /// The invalid license state stops the entire application and requires a restart - even if a license is activated.
            /// </summary>
            InvalidLicense,
        }

        #endregion
    }
}
