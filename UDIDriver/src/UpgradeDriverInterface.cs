using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.IO;

using System.Xml;
using System.Windows.Forms;
using System.Globalization;

namespace UDIDriver
{
    /// <summary>
    /// Searches the "Upgrade Drivers" folder of the application directory for drivers in the form of "xxx_UDriver.dll."  Any .dll files
    /// found will be inspected to verify that a class named "xxx_UDriver.DriverActions" is found.  If such a class is found, then 'DriverActions'
    /// will be instantiated and queried for the supported scale types.  Each supported scale is registered with the driver type,
    /// which is then used for performing upgrade tasks.
    /// </summary>
    public class UpgradeDriverInterface : IDisposable
    {
        /// <summary>
        /// Indicates progress since the last update of the upgrade task's status.
        /// </summary>
        public event EventHandler<TaskStatusEventArgs> TaskStatus;
        /// <summary>
        /// Public constructor for the upgrade driver interface.
        /// </summary>
        public UpgradeDriverInterface()
        {
            EventHandler<TaskStatusEventArgs> handlers = this.TaskStatus;
            this.TaskStatus = null;
            this.driver_Status(this, EventArgs.Empty);
            this.TaskStatus = handlers;

            // Builds the driver table and writes upgrade_drivers.xml before any task can start.
            FindDriverXml();
        }
        /// <summary>
        /// Dictionary of all known drivers by key of the upper-case scale type.
        /// </summary>
        private Dictionary<string, Type> m_drivers = new Dictionary<string, Type>();
        /// <summary>
        /// Keyed by scale address. An entry means a task is in progress on that address, and Busy
        /// and the WaitForPreviousActionToComplete checks rely on it.
        /// </summary>
        private Dictionary<string, IDisposable> m_runningDrivers = new Dictionary<string, IDisposable>();
        /// <summary>
        /// These signatures must match those FindDriverXml requires. A type is only registered when
        /// it exposes both Send and Recall.
        /// </summary>
        private Type[] sendMethodTypes = new Type[] { typeof(string), typeof(string), typeof(string) };
        private Type[] recallMethodTypes = new Type[] { typeof(string), typeof(string), typeof(string), typeof(int) };
        /// <summary>
        /// Send a firmware file to the specified scale with the given type of firmware.
        /// </summary>
        /// <param name="scaleType">Scale type identifying the scale model being upgraded.</param>
        /// <param name="scaleAddress">The IP address of the scale or a serial port identifier.</param>
        /// <param name="firmwareFileName">The name (and path) of the firmware file to send to the scale.</param>
        /// <returns>Status of the operation.</returns>
        public SendFirmwareResponse SendFirmware(string scaleType, string scaleAddress, string firmwareFileName)
        {
            // The busy check comes before validation. The null test is needed because
            // Dictionary.ContainsKey throws on a null key.
            lock (m_runningDrivers)
            {
                if (scaleAddress != null && m_runningDrivers.ContainsKey(scaleAddress)) return SendFirmwareResponse.WaitForPreviousActionToComplete;
            }

            // check that the parameters were correct
            if (string.IsNullOrEmpty(scaleType)) return SendFirmwareResponse.ScaleTypeRequired;
            if (string.IsNullOrEmpty(scaleAddress)) return SendFirmwareResponse.ScaleAddressRequired;
            if (string.IsNullOrEmpty(firmwareFileName)) return SendFirmwareResponse.FirmwareFileNameRequired;

            // convert the scale type to an upper-case invariant format
            string scaleKey = scaleType.ToUpperInvariant();

            // An unknown type triggers a full rescan, so drivers added to the folder after
            // construction are found. Each rescan also rewrites the XML list.
            if(!m_drivers.ContainsKey(scaleKey)) FindDriverXml();

            // verify that such a scale has a driver
            if (m_drivers.ContainsKey(scaleKey))
            {
                IDisposable driver = null;
                Action<object> action = (dummy) =>
                {
                    driver = (IDisposable)Activator.CreateInstance(m_drivers[scaleKey]);

                    EventInfo eInfo = m_drivers[scaleKey].GetEvent("Status");
                    // Binds the driver's Status event to the private driver_Status by name. The
                    // event's handler type must accept (object, EventArgs-derived) arguments, or
                    // CreateDelegate throws.
                    eInfo.AddEventHandler(driver, Delegate.CreateDelegate(eInfo.EventHandlerType, this, "driver_Status"));
                };
                try
                {
                    // DynamicInvoke wraps any exception from the lambda in
                    // TargetInvocationException. This covers a throwing constructor, a missing
                    // "Status" event and an incompatible handler type, and each one yields
                    // InvalidDriver.
                    action.DynamicInvoke(new object[] { null });
                }
                catch (TargetInvocationException) { return SendFirmwareResponse.InvalidDriver; }

                MethodInfo mthdStart = m_drivers[scaleKey].GetMethod("Send", sendMethodTypes);
                if (mthdStart != null)
                {
                    // The address is held from here until the driver call on the
                    // background thread ends.
                    lock (m_runningDrivers)
                    {
                        if (m_runningDrivers.ContainsKey(scaleAddress))
                        {
                            driver.Dispose();
                            return SendFirmwareResponse.WaitForPreviousActionToComplete;
                        }
                        m_runningDrivers.Add(scaleAddress, driver);
                    }
                    Action<object> action2 = (dummy) =>
                    {
                        try
                        {
                            mthdStart.Invoke(driver, new object[] { scaleType, scaleAddress, firmwareFileName });
                        }
                        catch (Exception ex)
                        {
                            if (ReleaseDriver(scaleAddress, driver, true)) RaiseTaskStatus(scaleAddress, (ex.InnerException ?? ex).Message, BusyStatus.CompletedWithFailure);
                            return;
                        }
                        ReleaseDriver(scaleAddress, driver, false);
                    };
                    try
                    {
                        // The driver call runs on a thread pool thread, and this method returns at
                        // once. Success means the task was started. Outcomes arrive only through
                        // TaskStatus, because the delegate's result is never collected.
                        action2.BeginInvoke(null, null, null);
                    }
                    catch (TargetInvocationException) { return SendFirmwareResponse.InvalidDriver; }
                    return SendFirmwareResponse.Success;
                }
            }

            return SendFirmwareResponse.InvalidDriver;
        }

        /// <summary>
        /// Recall the indicated firmware from the scale.
        /// </summary>
        /// <param name="scaleType">Scale type identifying the scale model being upgraded.</param>
        /// <param name="scaleAddress">The IP address of the scale or a serial port identifier.</param>
        /// <param name="firmwareFileName">The name (and path) of the file to save the recalled firmware to; it must not exist yet.</param>
        /// <param name="firmwareType">The type of firmware to recall</param>
        /// <returns>Status of the operation.</returns>
        public SendFirmwareResponse RecallFirmware(string scaleType, string scaleAddress, string firmwareFileName, int firmwareType)
        {
            lock (m_runningDrivers)
            {
                if (scaleAddress != null && m_runningDrivers.ContainsKey(scaleAddress)) return SendFirmwareResponse.WaitForPreviousActionToComplete;
            }

            // check that the parameters were correct
            if (string.IsNullOrEmpty(scaleAddress)) return SendFirmwareResponse.ScaleAddressRequired;
            if (string.IsNullOrEmpty(scaleType)) return SendFirmwareResponse.ScaleTypeRequired;
            if (string.IsNullOrEmpty(firmwareFileName)) return SendFirmwareResponse.FirmwareFileNameRequired;

            // Recall never overwrites an existing file.
            if (File.Exists(firmwareFileName)) return SendFirmwareResponse.FileAlreadyExists;

            // convert the scale type to an upper-case invariant format
            string scaleKey = scaleType.ToUpperInvariant();

            if (!m_drivers.ContainsKey(scaleKey)) FindDriverXml();
            
            // verify that such a scale has a driver
            if (m_drivers.ContainsKey(scaleKey))
            {
                IDisposable driver = null;
                Action<object> action = (dummy) =>
                {
                    driver = (IDisposable)Activator.CreateInstance(m_drivers[scaleKey]);

                    EventInfo eInfo = m_drivers[scaleKey].GetEvent("Status");
                    eInfo.AddEventHandler(driver, Delegate.CreateDelegate(eInfo.EventHandlerType, this, "driver_Status"));
                };
                try
                {
                    action.DynamicInvoke(new object[] { null });
                }
                catch (TargetInvocationException) { return SendFirmwareResponse.InvalidDriver; }

                MethodInfo mthdStart = m_drivers[scaleKey].GetMethod("Recall", recallMethodTypes);
                if (mthdStart != null)
                {
                    lock (m_runningDrivers)
                    {
                        if (m_runningDrivers.ContainsKey(scaleAddress))
                        {
                            driver.Dispose();
                            return SendFirmwareResponse.WaitForPreviousActionToComplete;
                        }
                        m_runningDrivers.Add(scaleAddress, driver);
                    }
                    Action<object> action2 = (dummy) =>
                    {
                        try
                        {
                            mthdStart.Invoke(driver, new object[] { scaleType, scaleAddress, firmwareFileName, firmwareType });
                        }
                        catch (Exception ex)
                        {
                            if (ReleaseDriver(scaleAddress, driver, true)) RaiseTaskStatus(scaleAddress, (ex.InnerException ?? ex).Message, BusyStatus.CompletedWithFailure);
                            return;
                        }
                        ReleaseDriver(scaleAddress, driver, false);
                    };
                    try
                    {
                        action2.BeginInvoke(null, null, null);
                    }
                    catch (TargetInvocationException) { return SendFirmwareResponse.InvalidDriver; }
                    return SendFirmwareResponse.Success;
                }
            }

            return SendFirmwareResponse.InvalidDriver;
        }

        /// <summary>
        /// Indicates whether any upgrade tasks are currently running.
        /// </summary>
        public bool Busy
        {
            get
            {
                // True while any address still has an entry, including drivers whose call has
                // returned but whose completion status has not yet arrived.
                lock (m_runningDrivers)
                {
                    return m_runningDrivers.Count > 0;
                }
            }
        }

        private bool ReleaseDriver(string address, IDisposable driver, bool dispose)
        {
            lock (m_runningDrivers)
            {
                IDisposable current;
                if (!m_runningDrivers.TryGetValue(address, out current) || current != driver) return false;
                m_runningDrivers.Remove(address);
            }
            if (dispose) driver.Dispose();
            return true;
        }

        private void RaiseTaskStatus(string address, string message, BusyStatus scaleStatus)
        {
            EventHandler<TaskStatusEventArgs> taskStatus = TaskStatus;
            if (taskStatus == null) return;
            foreach (Delegate del in taskStatus.GetInvocationList())
            {
                EventHandler<TaskStatusEventArgs> handler = (EventHandler<TaskStatusEventArgs>)del;
                Control ctrl = del.Target as Control;
                // Handlers owned by a Control that needs marshalling run through
                // Control.Invoke. This blocks the driver's thread until the UI handler
                // returns. Static handlers and non-control targets run directly on the raising
                // thread.
                if (ctrl != null && ctrl.InvokeRequired) ctrl.Invoke(handler, new object[] { this, new TaskStatusEventArgs(address, message, scaleStatus) });
                else handler(this, new TaskStatusEventArgs(address, message, scaleStatus));
            }
        }

        void driver_Status(object sender, EventArgs e)
        {
            // Driver assemblies are not referenced here, so the event data is read by reflection.
            // It expects a string HostAddress, a string Message and an int ScaleStatus. Event data
            // without HostAddress is ignored.
            PropertyInfo pInfo = e.GetType().GetProperty("HostAddress");
            if (pInfo == null) return;
            string address = (string)pInfo.GetValue(e, null);
            pInfo = e.GetType().GetProperty("Message");
            string message = (string)pInfo.GetValue(e, null);
            pInfo = e.GetType().GetProperty("ScaleStatus");
            int scaleStatusValue = (int)pInfo.GetValue(e, null);
            // The int is converted through its invariant string. For example, ScaleStatus 3
            // becomes "3", and Enum.Parse returns the BusyStatus with value 3. A number with no
            // named member still parses.
            BusyStatus scaleStatus = (BusyStatus)Enum.Parse(typeof(BusyStatus), scaleStatusValue.ToString(CultureInfo.InvariantCulture));
            RaiseTaskStatus(address, message, scaleStatus);

            // On a completion status the driver is disposed and its address released. This can
            // happen inside the driver's own event, before its Send or Recall call has returned.
            // The later Remove in the background action then finds nothing.
            if (scaleStatus == BusyStatus.CompletedWithSuccess || scaleStatus == BusyStatus.CompletedWithFailure)
            {
                lock (m_runningDrivers)
                {
                    if (m_runningDrivers.ContainsKey(address))
                    {
                        m_runningDrivers[address].Dispose();
                        m_runningDrivers.Remove(address);
                    }
                }
            }
        }

        private void FindDriverXml()
        {
            XmlDocument xdoc = new XmlDocument();
            xdoc.AppendChild(xdoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"));
            XmlNode xDrivers = xdoc.CreateElement("drivers");
            xdoc.AppendChild(xDrivers);

            // The folder sits beside this assembly's own file, which is not necessarily the host
            // executable.
            string driverFolder = Directory.GetParent(Assembly.GetExecutingAssembly().Location).FullName + @"\Upgrade Drivers";

            if (Directory.Exists(driverFolder))
            {
                string[] filenames = Directory.GetFiles(driverFolder, "*_UDriver.dll");

                for (int i = 0; i < filenames.Length; i++)
                {
                    // try to load in the .dll file
                    string driverFile = filenames[i];
                    Assembly asm = null;
                    Action<object> action = (dummy) =>
                    {
                        asm = Assembly.LoadFile(driverFile);
                    };
                    try
                    {
                        // Any load failure is wrapped by DynamicInvoke and skips just that file.
                        action.DynamicInvoke(new object[] { null });
                    }
                    catch (TargetInvocationException) { continue; }

                    // The class must be named after the file. For example, "X_UDriver.dll" must
                    // contain "X_UDriver.DriverActions".
                    Type module = asm.GetType(Path.GetFileNameWithoutExtension(driverFile) + ".DriverActions");
                    // make sure that the 'driver' type inherits from IDisposable - required to load the driver
                    if (module != null)
                    {
                        // GetInterface matches by the full name "System.IDisposable". Running
                        // drivers are stored and disposed as IDisposable.
                        if (module.IsPublic && !module.IsAbstract && module.IsClass && module.GetInterface(typeof(IDisposable).ToString()) != null)
                        {
                            // verify that such a class contains key methods
                            MethodInfo mthdSupportedScales = module.GetMethod("GetSupportedScales", new Type[] { });
                            MethodInfo mthdRecall = module.GetMethod("Recall", recallMethodTypes);
                            MethodInfo mthdSend = module.GetMethod("Send", sendMethodTypes);
                            if (mthdRecall != null && mthdSend != null && mthdSupportedScales != null)
                            {
                                if (mthdSupportedScales.ReturnType == typeof(string[]))
                                {
                                    object driver = null;
                                    Action<object> action1 = (dummy) =>
                                    {
                                        // This instance is created only to ask which scales the
                                        // driver supports. A throwing constructor skips the file.
                                        driver = Activator.CreateInstance(module);
                                    };
                                    try
                                    {
                                        action1.DynamicInvoke(new object[] { null });
                                    }
                                    catch (TargetInvocationException) { continue; }

                                    XmlNode xDriverFile = xdoc.CreateElement("driver");
                                    // The driver element is added before its scales are queried.
                                    // If GetSupportedScales throws or returns a null entry, the
                                    // driver stays listed with an empty or partial scale list.
                                    xDrivers.AppendChild(xDriverFile);
                                    xDriverFile.Attributes.Append(xdoc.CreateAttribute("filename")).Value = driverFile;
                                    XmlNode xSupportedScales = xdoc.CreateElement("supported_scales");
                                    xDriverFile.AppendChild(xSupportedScales);

                                    // get the scale classes that this driver supports and add each
                                    Action<object> action2 = (dummy) =>
                                    {
                                        string[] scales = (string[])mthdSupportedScales.Invoke(driver, new object[] { });
                                        for (int j = 0; j < scales.Length; j++)
                                        {
                                            string scale = scales[j];
                                            XmlNode xScale = xdoc.CreateElement("scale");
                                            xScale.Attributes.Append(xdoc.CreateAttribute("name")).Value = scale;
                                            xSupportedScales.AppendChild(xScale);

                                            // register the scale and it's driver
                                            if (!m_drivers.ContainsKey(scale.ToUpperInvariant()))
                                            {
                                                m_drivers.Add(scale.ToUpperInvariant(), module);
                                            }
                                        }
                                    };
                                    try
                                    {
                                        action2.DynamicInvoke(new object[] { null });
                                    }
                                    catch (TargetInvocationException) { continue; }
                                }
                            }
                        }
                    }
                }
            }

            // save the xml
            Action<object> saveAction = (dummy) =>
            {
                xdoc.Save(Directory.GetParent(Assembly.GetExecutingAssembly().Location).FullName + @"\" + @"upgrade_drivers.xml ");
            };
            try
            {
                // Save failures are ignored. The XML is only written here, and registration comes
                // from m_drivers.
                saveAction.DynamicInvoke(new object[] { null });
            }
            catch (TargetInvocationException) { }
        }
        /// <summary>
        /// Iterates through all the running driver instances, disposing of each.
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                lock (m_runningDrivers)
                {
                foreach (IDisposable driver in m_runningDrivers.Values)
                {
                    // Each driver is disposed separately, so one throwing Dispose does not stop
                    // the rest.
                    IDisposable runningDriver = driver;
                    Action<object> action = (dummy) =>
                    {
                        runningDriver.Dispose();
                    };
                    try
                    {
                        action.DynamicInvoke(new object[] { null });
                    }
                    catch (TargetInvocationException) { }
                }
                m_runningDrivers.Clear();
                }
            }
        }
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
