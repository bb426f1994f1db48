/*
 * Runs the base scale detection inside a comms-database job. A job row, a batch for the scale and
 * one Detect instruction are saved in the Processing state before detection starts. Afterwards the
 * instruction gets a response and the job, batch and instruction get a final status. Any exception
 * after the Processing save marks the rows as errored and saves them before the exception is
 * rethrown.
 */
using Database;
using Driver_Adapter;
using JobManager.DB;
using System;
using System.ComponentModel;

namespace JobManager
{
    class JobScaleDetectAsCommsJob : JobScaleDetect
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobScaleDetectAsCommsJob));

        /// <summary>
        /// Set from the saved job row's ID in DoJob, so GetJobId returns null before DoJob and the
        /// id while detection runs.
        /// </summary>
        private long? m_JobId = null;

        internal JobScaleDetectAsCommsJob(NetworkScale scale) : base(scale)
        { }

        /// <summary>
        /// Returns the base's m_detectedScale, which DoJob reads four times after base.DoJob to
        /// build the response.
        /// </summary>
        public Asset_Scanner.Asset getDetectedScale()
        {
            return m_detectedScale;
        }

        public override long? GetJobId()
        {
            return m_JobId;
        }
        public override System.Collections.Generic.ICollection<long> GetJobIds()
        {
            long? ret = GetJobId();
            // Example: a null id gives an empty array, and an id of 7 gives a one-element array
            // holding 7.
            return ret == null ? new long[0] : new long[] { GetJobId().Value };
        }

        /// <summary>
        /// Records the re-detection as a comms job. On success the detected type, version, MAC
        /// address and role are stored as the instruction response.
        /// </summary>
        public override void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            string connectionString = SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;

            m_Logger.Debug("Connection String = " + connectionString);
            using (MXBCommsEntities _CommsDB = new MXBCommsEntities(connectionString))
            {
                JOB tempDBJob = JobBuilder.createAndSaveJob(_CommsDB, JobBuilder.CommunicationsTypeEnum.DetectScale);
                m_JobId = tempDBJob.ID;

                BATCH tempDBBatch = JobBuilder.createAndSaveBatch(_CommsDB, tempDBJob, m_scale);
                // The batch's blob stream is open only while its instruction and response are written.
                Common.openStream(tempDBBatch.ID);
                INSTRUCTION tempDBInstr = JobBuilder.AddInstructionToBatch(m_scale, ref tempDBBatch, "Detect", Driver_Adapter.Table.TableActionEnum.Send,null);
                Common.closeStream(tempDBBatch.ID);

                tempDBJob.JOB_STATE = (int)JobProcessor.JobStateEnum.Processing;
                // Everything above the try sits outside the catch below, so an exception while
                // creating these rows propagates without any error status being written.
                _CommsDB.SaveChanges();
                try
                {

                    // Both branches below overwrite Pending, so this value never reaches
                    // setDbJobStatus.
                    Driver.CommunicationsStatusEnum commsState = Driver.CommunicationsStatusEnum.Pending;

                    base.DoJob(bw, e);

                    // The base DoJob never sets Cancel, so this branch depends on whatever set it
                    // before.
                    if (e.Cancel)
                    {
                        commsState = Driver.CommunicationsStatusEnum.Cancelled;
                    }
                    else
                    {
                        var responseParameters = new System.Collections.Generic.Dictionary<string, string>();
                        responseParameters.Add("scale_type", getDetectedScale().Type.ToString());
                        responseParameters.Add("scale_phase", getDetectedScale().Version);
                        responseParameters.Add("MAC Address", getDetectedScale().MACAddress);
                        responseParameters.Add("usage", getDetectedScale().Role.ToString());

                        Response tempResponse = JobBuilder.BuildResponse(null, default(string), null, responseParameters);
                        Common.openStream(tempDBBatch.ID);
                        JobProcessor.addResponseToInstruction(tempDBInstr, tempResponse);
                        Common.closeStream(tempDBBatch.ID);

                        commsState = Driver.CommunicationsStatusEnum.Ok;
                    }
                    // The returned job state becomes the worker result. checkCommsTaskCompleteOk
                    // then throws unless it is ProcessedOk or Cancelled, and that throw sends
                    // control to the catch.
                    e.Result = JobScaleComms.setDbJobStatus(tempDBJob, tempDBBatch, tempDBInstr, e.Cancel, commsState);

                    _CommsDB.SaveChanges();


                    JobScaleComms.checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)(e.Result), "Detect");
                }
                catch (System.Exception)
                {
                    // Reached from any exception in the try, including the one from
                    // checkCommsTaskCompleteOk. It rewrites the status as Errors, not cancelled,
                    // and saves before the same exception is rethrown.
                    e.Result = JobScaleComms.setDbJobStatus(tempDBJob, tempDBBatch, tempDBInstr, false, Driver.CommunicationsStatusEnum.Errors);
                    _CommsDB.SaveChanges();

                    throw;
                }
                
            }
        }
    }
}
