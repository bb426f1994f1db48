/*
 * Records a firmware upgrade of one scale in the communications database, so that it looks like
 * the other scale jobs. DoJob creates a JOB, a BATCH for the scale and a "Firmware" Send
 * instruction that carries the package and task names, marks the job Processing and then runs the
 * base upgrade. It turns the RuaTaskResults left in e.Result into a Response on the instruction,
 * maps the task state to a communications status and writes the instruction, batch and job states.
 * It then replaces e.Result with the job state and throws unless that state is ProcessedOk or
 * Cancelled.
 */
using Database;
using Driver_Adapter;
using JobManager.DB;
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace JobManager
{
    class JobRuaTaskAsCommsJob : JobRuaTask
    {
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(JobRuaTaskAsCommsJob));

        private readonly NetworkScale m_scale = null;

        /// <summary>
        /// Set once the JOB row is saved; it is null before DoJob runs, so GetJobIds returns an
        /// empty collection until then.
        /// </summary>
        private long? m_JobId = null;

        /// <summary>
        /// The base target list has exactly one entry: the scale's normalised network type and its
        /// address.
        /// </summary>
        public JobRuaTaskAsCommsJob(NetworkScale scale, string packageName, string taskName)
            : base(new string[][] { new string[] { fixNetworkType(scale.NetworkType), scale.ScaleAddress } }, packageName, taskName)
        {
            m_scale = scale;
        }

        /// <summary>
        /// Removes "Series" and "SERIES", then trims and upper-cases the rest; for example "X
        /// Series" becomes "X".
        /// </summary>
        private static string fixNetworkType(string mxBusinessNetworkType)
        {
            string ret = mxBusinessNetworkType.Replace("Series", "");
            ret = ret.Replace("SERIES", "");
            ret = ret.Trim().ToUpperInvariant();

            return ret;
        }

        public override long? GetJobId()
        {
            return m_JobId;
        }
        public override ICollection<long> GetJobIds()
        {
            long? ret = GetJobId();
            return ret == null ? new long[0] : new long[] { GetJobId().Value };
        }

        public override void DoJob(BackgroundWorker bw, DoWorkEventArgs e)
        {
            string connectionString = SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity;

            m_Logger.Debug("Connection String = " + connectionString);
            using (MXBCommsEntities _CommsDB = new MXBCommsEntities(connectionString))
            {
                JOB tempDBJob = JobBuilder.createAndSaveJob(_CommsDB, JobBuilder.CommunicationsTypeEnum.UpdateFirmware);
                // The id is taken as soon as the job row exists, so GetJobId can report it while
                // the upgrade is still running.
                m_JobId = tempDBJob.ID;

                BATCH tempDBBatch = JobBuilder.createAndSaveBatch(_CommsDB, tempDBJob, m_scale);

                Dictionary<string, string> ruaParamDictionary = new Dictionary<string, string>();
                ruaParamDictionary.Add("Package", m_packageName);
                ruaParamDictionary.Add("TaskName", m_taskName);
                // The batch's blob stream is open only while its instruction and response are written.
                Common.openStream(tempDBBatch.ID);
                INSTRUCTION tempDBInstr = JobBuilder.AddInstructionToBatch(m_scale, ref tempDBBatch, "Firmware", Driver_Adapter.Table.TableActionEnum.Send, ruaParamDictionary);
                Common.closeStream(tempDBBatch.ID);

                // Saved before the upgrade starts, so the row reads Processing for the whole
                // upgrade.
                tempDBJob.JOB_STATE = (int)JobProcessor.JobStateEnum.Processing;
                _CommsDB.SaveChanges();

                //Do the Job !
                base.DoJob(bw, e); // upgrade the firmware

                JobRuaTask.RuaTaskResults ruaResult;

                // The base completion handler left a RuaTaskResults here; if gathering it failed,
                // base.DoJob has already thrown and this point is not reached.
                ruaResult = (RuaTaskResults)e.Result;

                // When the interface gave no error code, one is derived from the state:
                // CompleteError gives "1" and CompleteOk gives "0"; any other state leaves it
                // null.
                if (ruaResult.errorCode == null)
                {
                    if (RUA_Interface.RUAInterface.TASK_STATE_Wrapper.CompleteError == ruaResult.state)
                    {
                        ruaResult.errorCode = "1";
                    }
                    else if (RUA_Interface.RUAInterface.TASK_STATE_Wrapper.CompleteOk == ruaResult.state)
                    {
                        ruaResult.errorCode = "0";
                    }
                }

                Dictionary<string, string> loadReplacementParameters = new Dictionary<string, string>();
                // The short text is the state's name, and the log data and description come from
                // the info XML and the error summary.
                loadReplacementParameters.Add("record_error_short_text", ruaResult.state.ToString());

                Dictionary<string, string> loadReplacementFields = new Dictionary<string, string>();
                loadReplacementFields.Add("record_log_data", ruaResult.detailInfoXML);
                loadReplacementFields.Add("record_error_description", ruaResult.errorSummary);

                Response tempResponse = JobBuilder.BuildResponse(ruaResult.errorCode, "RUA", loadReplacementParameters, loadReplacementFields);

                Common.openStream(tempDBBatch.ID);
                JobProcessor.addResponseToInstruction(tempDBInstr, tempResponse); // log to the DB
                Common.closeStream(tempDBBatch.ID);

                Driver.CommunicationsStatusEnum commsState = convertResultToCommsState(ruaResult, "Firmware Update");

                // The job counts as cancelled if the base set e.Cancel (state Cancelled) or if the
                // state maps to Cancelled; e.Result now becomes the job state instead of the
                // RuaTaskResults.
                e.Result = JobScaleComms.setDbJobStatus(tempDBJob, tempDBBatch, tempDBInstr, e.Cancel || (Driver.CommunicationsStatusEnum.Cancelled == commsState), commsState);

                _CommsDB.SaveChanges();


                // Cancelled is accepted here; any state other than ProcessedOk or Cancelled throws
                // after the database has been saved.
                JobScaleComms.checkCommsTaskCompleteOk((JobProcessor.JobStateEnum)(e.Result), "Firmware Update");
            }
        }

        /// <summary>
        /// Throws for a null result or one of the wrong type. It maps CompleteOk to Ok,
        /// CompleteError to Errors, Cancelled to Cancelled and Initial, Queued, Waiting and
        /// Processing to Pending; any other state returns the starting value, Errors.
        /// </summary>
        public static Driver.CommunicationsStatusEnum convertResultToCommsState(object result, string name)
        {
            if (null == result)
            {
                throw new NullReferenceException("Job " + name + " result was empty");
            }

            if (!(result is JobRuaTask.RuaTaskResults))
            {
                throw new InvalidCastException("Job " + name + " result was not of expected type (RuaTaskResults) type=" + result.GetType().FullName);
            }
            RuaTaskResults ruaResult = (RuaTaskResults)result;

            Driver.CommunicationsStatusEnum commsState = Driver.CommunicationsStatusEnum.Errors;
            switch (ruaResult.state)
            {
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.CompleteOk:
                    commsState = Driver.CommunicationsStatusEnum.Ok;
                    break;
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.CompleteError:
                    commsState = Driver.CommunicationsStatusEnum.Errors;
                    break;
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.Cancelled:
                    commsState = Driver.CommunicationsStatusEnum.Cancelled;
                    break;

                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.Initial:
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.Queued:
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.Waiting:
                case RUA_Interface.RUAInterface.TASK_STATE_Wrapper.Processing:
                    commsState = Driver.CommunicationsStatusEnum.Pending;
                    break;

                default: // dont report any state change
                    break;
            }

            return commsState;
        }
    }
}
