using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Xml.Serialization;

namespace RCDIDriver {
    /// <summary>
    /// Maps an upper-cased scale name to the driver type that handles it, and keeps every driver it
    /// started until Dispose stops them.
    /// </summary>
    public sealed class RCDriverInterface : IDisposable {
        readonly Dictionary<string, Type> m_drivers = new Dictionary<string, Type>();
        readonly List<IDisposable> m_runningDrivers = new List<IDisposable>();
        /// <summary>
        /// Parameter list a driver's Start must match exactly: ipAddress, port, windowCaption,
        /// scriptLocation, auditLocation, language, scaleVersion. Start passes its arguments in
        /// this same order.
        /// </summary>
        readonly Type[] startMethodTypes = { typeof(string), typeof(int), typeof(string), typeof(string), typeof(string), typeof(string), typeof(int) };

        public RCDriverInterface() {
            FindAndUpdateDriverXml();
        }

        /// <summary>
        /// drivers.xml has info on what scales are supported by each driver, as well as drivers' locations
        /// </summary>
        private void FindAndUpdateDriverXml() {
            var xdoc = new System.Xml.XmlDocument();
            xdoc.AppendChild(xdoc.CreateXmlDeclaration("1.0", "UTF-8", "yes"));

            var drivers = xdoc.CreateElement("drivers");
            xdoc.AppendChild(drivers);

            var driverFolder = Directory.GetParent(System.Reflection.Assembly.GetExecutingAssembly().Location).FullName + "\\Remote Control Drivers";
            if(Directory.Exists(driverFolder)) {
                var driverFiles = Directory.GetFiles(driverFolder, "*_RCDriver.dll");
                foreach(var driverFile in driverFiles) {
                    Assembly asm;

                    try {
                        asm = Assembly.LoadFile(driverFile);
                    } catch(Exception) {
                        continue;
                    }

                    // The type must be named after the file, so "Foo_RCDriver.dll" has to hold
                    // "Foo_RCDriver.DriverActions".
                    var driverType = asm.GetType(Path.GetFileNameWithoutExtension(driverFile) + ".DriverActions");
                    if(driverType != null && driverType.IsPublic && !driverType.IsAbstract && driverType.IsClass && driverType.GetInterface(typeof(IDisposable).ToString()) != null) {
                        var mthdSupportedScales = driverType.GetMethod("GetSupportedScales", new Type[] { });
                        var mthdStart = driverType.GetMethod("Start", startMethodTypes);

                        if(mthdStart != null && mthdSupportedScales != null && mthdSupportedScales.ReturnType == typeof(string[])) {
                            object driver;

                            try {
                                // A throwaway instance made only to ask for its supported scales.
                                // It is not disposed or kept, and Start makes a fresh one.
                                driver = Activator.CreateInstance(driverType);
                            } catch(Exception) {
                                continue;
                            }

                            // The driver node is written before the scale list is read, so a
                            // driver whose GetSupportedScales throws still shows up with an empty
                            // list.
                            var drivernode = xdoc.CreateElement("driver");
                            drivers.AppendChild(drivernode);

                            drivernode.Attributes.Append(xdoc.CreateAttribute("filename")).Value = driverFile;

                            var supportedScales = xdoc.CreateElement("supported_scales");
                            drivernode.AppendChild(supportedScales);

                            try {
                                var names = (string[])mthdSupportedScales.Invoke(driver, new object[] { });
                                foreach(var name in names) {
                                    var scalenode = xdoc.CreateElement("scale");
                                    scalenode.Attributes.Append(xdoc.CreateAttribute("name")).Value = name;
                                    supportedScales.AppendChild(scalenode);
                                    // The first driver found for a name wins. Names are
                                    // upper-cased so lookups ignore case, and later drivers
                                    // claiming the same name are still listed in the XML but never
                                    // used.
                                    if(!m_drivers.ContainsKey(name.ToUpperInvariant()))
                                        m_drivers.Add(name.ToUpperInvariant(), driverType);
                                }
                            } catch(Exception) { }
                        }
                    }
                }
            }

            try {
                // The file is rebuilt from scratch on every scan, and a failed save does not stop
                // drivers found in this scan from being used.
                xdoc.Save(Directory.GetParent(System.Reflection.Assembly.GetExecutingAssembly().Location).FullName + "\\drivers.xml");
            } catch(Exception e) {
                Console.WriteLine(e);
            }
        }

        /// <summary>
        /// Start a remote control driver.
        /// </summary>
        /// <param name="scaleType">The scale type to control.</param>
        /// <param name="ipAddress">The IP address of the scale to control.</param>
        /// <param name="port">The TCP port on which to control the scale.</param>
        /// <param name="windowCaption">Optional text appended to the title of the driver window.</param>
        /// <param name="scriptLocation">Optional initial script directory.</param>
        /// <param name="auditLocation">Optional audit output directory.</param>
        /// <param name="language">If supported, the language to use. This is specified as the full culture name ex. "en-US".</param>
        /// <param name="scaleVersion">The version of the scale protocol on the scale.</param>
        /// <returns>True if the driver was started, false if an error occurred.</returns>
        public bool Start(string scaleType, string ipAddress, int port, string windowCaption, string scriptLocation, string auditLocation, string language, int scaleVersion) {
            // Null is treated as the empty name so ToUpperInvariant cannot throw; it only matches
            // a driver that reports an empty scale name.
            if(scaleType == null)
                scaleType = string.Empty;
            var key = scaleType.ToUpperInvariant();

            // If the scale type isn't in the list of known supported scales,
            // update the driver listing and see if a driver handles it.
            if(!m_drivers.ContainsKey(key))
                FindAndUpdateDriverXml();

            if(m_drivers.ContainsKey(key)) {
                IDisposable driver;

                try {
                    driver = (IDisposable)Activator.CreateInstance(m_drivers[key]);
                } catch(Exception) {
                    return false;
                }

                var mthdStart = m_drivers[key].GetMethod("Start", startMethodTypes);
                if(mthdStart != null) {
                    try {
                        mthdStart.Invoke(driver, new object[] { ipAddress, port, windowCaption, scriptLocation, auditLocation, language, scaleVersion });
                        // The driver is tracked only after its Start returns normally, so Dispose
                        // stops only drivers that really started.
                        m_runningDrivers.Add(driver);
                        return true;
                    } catch(Exception e) {
                        Console.WriteLine(e);
                    }
                }

                // Reached when Start is missing or throws; the instance is released here because
                // it will not be tracked.
                driver.Dispose();
            }

            return false;
        }

        /// <summary>
        /// Implementation of the IDisposable interface. Stops all running drivers that were started with .Start() and clears the list of running drivers.
        /// </summary>
        public void Dispose()
        {
            // Each driver is disposed on its own, so one failure does not leave the others
            // running.
            m_runningDrivers.ForEach(driver => {
                try {
                    driver.Dispose();
                } catch(Exception e) {
                    Console.WriteLine(e);
                }
            });
            m_runningDrivers.Clear();
            GC.SuppressFinalize(this);
        }
    }
}
