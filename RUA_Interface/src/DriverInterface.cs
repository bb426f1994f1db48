/*
 * Bridges .NET callers to a Java scale driver reached over JNI. CreateDriver resolves the machine
 * and driver type names to Java enums, gets a driver from the Java factory and wraps it in
 * IDriver, whose methods forward to that driver. sendAndReceive copies adapter fields into a
 * router instruction, then copies the returned batch back into adapter Response objects, releasing
 * the JNI objects it creates as it goes. Every public call passes a JNIException to
 * RUAInterface.repackageJNIException and then rethrows it. A caller creates a driver, opens it,
 * exchanges instructions, then closes or disposes it; Shutdown acts on the Java factory as a
 * whole.
 */
using System;
using System.Collections.Generic;
using Driver_Adapter;
using com.dormeto.scaledriver;


namespace RUA_Interface
{
    public class DriverInterface
    {
        /// <summary>
        /// Class wrapper for an IScaleDriver instance
        /// </summary>
        public class IDriver : IDisposable
        {
            /// <summary>
            /// Java-side driver reference; Dispose(true) sets it to null, so the wrapper must not
            /// be used after it is disposed.
            /// </summary>
            private com.dormeto.scaledriver.IScaleDriver m_driver;

            /// <summary>
            /// Internal, so only code in this assembly, such as CreateDriver, can wrap a driver.
            /// </summary>
            internal IDriver(IScaleDriver driver)
            {
                m_driver = driver;
            }
            public void close()
            {
                try
                {
                    m_driver.close();
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                    // The exception goes to repackageJNIException first, and the bare throw then
                    // rethrows the original JNIException with its stack trace, unless that call
                    // throws one of its own; every method here uses this pattern.
                    RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }



            public string getScaleType()
            {
                try
                {
                    // The explicit cast turns the returned Java string into a .NET string.
                    return (string)m_driver.getScaleType();
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                     RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }



            public string getScaleVersion()
            {
                try
                {
                    return (string)m_driver.getScaleVersion();
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                    RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }



            public bool isOpen()
            {
                try
                {
                    return m_driver.isOpen();
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                    RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }



            public void open()
            {
                try
                {
                    m_driver.open();
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                    RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }



            /// <summary>
            /// Metadata fields become the router instruction's metadata and instruction.Fields its
            /// payload, each copied by name and value; the result is null when the driver returns
            /// no batch.
            /// </summary>
            public Response sendAndReceive(ICollection<Field> metaData, Driver_Adapter.IInstruction instruction)
            {

                try
                {
                    com.dormeto.mxi.ws.router.Instruction routerInst = new com.dormeto.mxi.ws.router.Instruction();
                    com.dormeto.mxi.ws.router.Metadata metadata = routerInst.getMetadata();
                    foreach (Driver_Adapter.Field field in metaData)
                    {
                        metadata.setVoid(field.Name, field.Value);
                    }
                    com.dormeto.mxi.ws.router.Payload payload = routerInst.getPayload();
                    foreach (Driver_Adapter.Field field in instruction.Fields)
                    {
                        payload.setVoid(field.Name, field.Value);
                    }
                    com.dormeto.mxi.ws.router.ResponseBatch response = m_driver.sendAndReceive(routerInst);
                    // The request's JNI object is released as soon as the driver has answered,
                    // before the reply is read.
                    routerInst.Dispose(); routerInst = null;
                    // A null batch is passed straight through; the form in this document answers a
                    // null result by closing itself.
                    if (response == null)
                        return null;


                    //seemingly stupid, but JVM is more strict with typing than .NET
                    Driver_Adapter.Response returnValue = new Driver_Adapter.Response();
                    // Batch-level metadata goes into InstructionStatus.Fields, while each record's
                    // metadata and payload are copied separately below.
                    addFieldsToCollection(response.getMetadata(), returnValue.InstructionStatus.Fields);
                    com.dormeto.mxi.ws.router.Record[] records = response.getRecords();
                    foreach (com.dormeto.mxi.ws.router.Record record in records)
                    {
                        Driver_Adapter.ResponseRecord rspRecord = new Driver_Adapter.ResponseRecord();
                        populateResponseRecord(record, rspRecord);
                        returnValue.Records.Add(rspRecord);
                    }
                    // The check runs only after everything is copied; if it raises a JNIException,
                    // the copied result is dropped and the catch below handles it.
                    m_driver.checkResponseOk(response);
                    response.Dispose(); response = null;
                    return returnValue;
                }
                catch (Caffeine.Jni.JNIException ex)
                {
                    RUAInterface.repackageJNIException(ex);
                    throw;
                }
            }

            public void Dispose()
            {
                // Dispose(true) releases the driver, and suppressing finalization skips ~IDriver,
                // whose Dispose(false) releases nothing.
                Dispose(true);
                GC.SuppressFinalize(this);
            }
            ~IDriver()
            {
                Dispose(false);
            }
            protected virtual void Dispose(bool disposing)
            {
                // Only the explicit dispose path acts: it closes the connection, frees the JNI
                // object and clears m_driver, so a second Dispose finds null and does nothing.
                if (disposing && m_driver != null)
                {
                    close();
                    ((Caffeine.Jni.JObject)m_driver).Dispose();
                    m_driver = null;
                }
            }

            /// <summary>
            /// The record's metadata goes into Fields and its payload into PayloadFields.
            /// </summary>
            private void populateResponseRecord(com.dormeto.mxi.ws.router.Record source, Driver_Adapter.ResponseRecord destination)
            {
                addFieldsToCollection(source.getMetadata(), destination.Fields);
                addFieldsToCollection(source.getPayload(), destination.PayloadFields);
            }

            //Transfers the contents of a java name - anything pair into a .NET string - string pair
            private void addFieldsToCollection(com.dormeto.mxi.ws.router.ValueMap source, System.ComponentModel.BindingList<Driver_Adapter.ResponseField> destination)
            {
                //since java Iterator is not a one to one JNI model,,
                //again, seemingly stupid, but JVM is more strict with typing than .NET
                //the Caffeine JNI model requires transparent object building
                java.util.Iterator iterator = source.entrySet().iterator();
                // Entries are added in the Java map's iteration order; each entry's JNI wrappers
                // are disposed once its field has been added.
                while (iterator.hasNext())
                {
                    java.util.Map_EntryJNIImpl kvp = new java.util.Map_EntryJNIImpl(iterator.next());
                    java.lang.String key = new java.lang.String(kvp.getKey());
                    string value = null;
                    // The simple name of the value's Java class picks the conversion: ValueBinary
                    // bytes become Base64, e.g. bytes 0x01 0x02 0x03 give "AQID", and any other
                    // class is read as text through ValueAnySimpleType.
                    string valueClassSimpleName = (string) kvp.getValue().getClass().getSimpleName();
                    switch (valueClassSimpleName)
                    {
                        case "ValueBinary":
                            com.dormeto.mxi.ws.router.ValueBinary vb = new com.dormeto.mxi.ws.router.ValueBinary(kvp.getValue());
                            byte[] bytes = vb.getValue();
                            value = System.Convert.ToBase64String(bytes);
                            vb.Dispose();
                            break;
                        default:
                            com.dormeto.mxi.ws.router.ValueAnySimpleType va = new com.dormeto.mxi.ws.router.ValueAnySimpleType(kvp.getValue());
                            value = va.getValueString();
                            va.Dispose();
                            break;
                    }

                    Driver_Adapter.ResponseField field = new Driver_Adapter.ResponseField(key, value);
                    destination.Add(field);
                    kvp.Dispose();
                    key.Dispose();
                }
                // The iterator's JNI reference is released after the loop.
                iterator.Dispose();
            }
        }

        //Copies of driver factory enums
        public enum DriverType_Wrapper { unknown, Data, ServicePort };

        /// <summary>
        /// Shared logger, used only by WriteReponseToLog.
        /// </summary>
        private static readonly log4net.ILog m_Logger = log4net.LogManager.GetLogger(typeof(DriverInterface));

        /// <summary>
        /// valueOf looks the Java enums up by name, so sMachineType and the DriverType_Wrapper
        /// member names must match the Java constants exactly; port is passed on as decimal text,
        /// e.g. 4001 becomes "4001".
        /// </summary>
        public static IDriver CreateDriver(string hostname, int port, string sMachineType, DriverType_Wrapper driverType)
        {
            try
            {
                com.dormeto.scaledriver.MachineType machineType = com.dormeto.scaledriver.MachineType.valueOf(sMachineType);
                com.dormeto.scaledriver.DriverType dType = com.dormeto.scaledriver.DriverType.valueOf(driverType.ToString());
                com.dormeto.scaledriver.IScaleDriver driver = com.dormeto.scaledriver.DriverFactory.createDriver(hostname, port.ToString(), machineType, dType);
                return new IDriver(driver);
            }
            catch (Caffeine.Jni.JNIException ex)
            {
                RUAInterface.repackageJNIException(ex);
                throw;
            }
        }

        /// <summary>
        /// Acts on the Java factory itself, apart from closing or disposing any single IDriver.
        /// </summary>
        public static void Shutdown()
        {
            try
            {
                com.dormeto.scaledriver.DriverFactory.Shutdown();
            }
            catch (Caffeine.Jni.JNIException ex)
            {
                RUAInterface.repackageJNIException(ex);
                throw;
            }
        }

        /// <summary>
        /// Logs a header with the record count, then the batch metadata, then each record's
        /// metadata and payload as name=value lines; a null response logs one line and returns.
        /// </summary>
        private static void WriteReponseToLog(Response response)
        {
            m_Logger.Debug("=================================");
            if (response == null)
            {
                m_Logger.Debug("Null response returned by driver.");
                return;
            }
            m_Logger.Debug("======= Response Metadata ===record count=" + response.Records.Count + " =====");
            foreach (ResponseField rf in response.InstructionStatus.Fields)
            {
                m_Logger.Debug("name=" + rf.Name + "  value=" + rf.Value);
            }
            foreach (ResponseRecord rec in response.Records)
            {
                m_Logger.Debug("========== Metadata =============");
                foreach (ResponseField rf in rec.Fields)
                {
                    m_Logger.Debug("name=" + rf.Name + "  value=" + rf.Value);
                }
                m_Logger.Debug("========== Payload ==============");
                foreach (ResponseField rf in rec.PayloadFields)
                {
                    m_Logger.Debug("name=" + rf.Name + "  value=" + rf.Value);
                }
                m_Logger.Debug("=================================");
            }
            m_Logger.Debug("=================================");
            m_Logger.Debug("");
        }
    }
}
