using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

namespace XT_RCDriver
{
    public sealed class DriverActions:IDisposable
    {
        private readonly string[] m_supportedScales = {"XT"};
        readonly ArrayList driverProcesses = new ArrayList();
        /// <summary>
        /// One temp file is created when the instance is constructed and reused by every Start
        /// call, so each call overwrites the options of earlier viewers; it is deleted only in
        /// Dispose.
        /// </summary>
        readonly string filename = Path.GetTempFileName();


        #region Public methods

/// <summary>
/// Gets the supported scales.
/// </summary>
/// <returns></returns>
        public string[] GetSupportedScales()
        {
            // The caller receives the internal array itself, so changes to it affect later calls.
            return m_supportedScales;
        }
/// <summary>
/// Starts the remote control viewer for the specified ip address.
/// </summary>
/// <param name="ipAddress">The ip address.</param>
/// <param name="port">The port.</param>
/// <param name="windowCaption">The window caption.</param>
/// <param name="scriptLocation">The script location.</param>
/// <param name="auditLocation">The audit location.</param>
/// <param name="language">The language.</param>
/// <param name="scaleVersion">The scale version.</param>
        public void Start(string ipAddress, int port, string windowCaption, string scriptLocation, string auditLocation,
            string language, int scaleVersion)
        {
            MethodInvoker runDriver = () =>
            {
                // FileMode.Create truncates the existing temp file, so stale content from a longer
                // earlier write cannot remain.
                using (var fs = new FileStream(filename, FileMode.Create))
                {
                    var sb = new StringBuilder();
                    sb.AppendLine("[connection]");
                    sb.AppendLine("host="+ipAddress);
                    sb.AppendLine("port="+port);
                    sb.AppendLine("password=VNC_PASSWORD_PLACEHOLDER");
                    sb.AppendLine("[options]");
                    sb.AppendLine("use_encoding_1=1");
                    sb.AppendLine("copyrect=1");
                    sb.AppendLine("viewonly=0");
                    sb.AppendLine("fullscreen=0");
                    sb.AppendLine("8bit=0");
                    sb.AppendLine("shared=1");
                    sb.AppendLine("belldeiconify=0");
                    sb.AppendLine("disableclipboard=0");
                    sb.AppendLine("swapmouse=0");
                    sb.AppendLine("fitwindow=0");
                    sb.AppendLine("cursorshape=1");
                    sb.AppendLine("noremotecursor=0");
                    sb.AppendLine("preferred_encoding=7");
                    sb.AppendLine("compresslevel=-1");
                    sb.AppendLine("quality=6");
                    sb.AppendLine("localcursor=1");
                    sb.AppendLine("scale_den=1");
                    sb.AppendLine("scale_num=1");
                    sb.AppendLine("local_cursor_shape=1");
                    var data = Encoding.Default.GetBytes(sb.ToString());
                    fs.Write(data, 0, data.Length);
                    fs.Close();
                }
                // The viewer is expected in a "vnc" folder next to this assembly, not beside the
                // host executable.
                var driverexe = Directory.GetParent(Assembly.GetExecutingAssembly().Location) + @"\vnc\tvnviewer.exe";
                // The path is quoted because temp paths can contain spaces.
                var args = String.Format("-optionsfile=\"{0}\"", filename);
                var driver = new Process {StartInfo = {FileName = driverexe, Arguments = args}};
                driver.Start();
                // Every launched viewer is kept here so Dispose can close it; Start can be called
                // repeatedly and the list grows by one per call.
                driverProcesses.Add(driver);
            };
            try
            {
                // DynamicInvoke wraps any exception thrown by the delegate in a
                // TargetInvocationException, so a failed file write or process start is
                // logged and passed on to the caller in that wrapper.
                runDriver.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException wrapperException)
            {
                Console.WriteLine(wrapperException);
                throw;
            }
        }
/// <summary>
/// Performs application-defined tasks associated with freeing, releasing, or resetting unmanaged resources.
/// </summary>
        public void Dispose()
        {
            if (driverProcesses.Count > 0)
            {
                // CloseMainWindow only asks the viewer to close, so a viewer that ignores the
                // request keeps running after its Process handle is disposed.
                foreach (Process driver in driverProcesses)
                {
                    if (!driver.HasExited)
                    {
                        driver.CloseMainWindow();
                    }
                    driver.Dispose();
                }
            }
            if (File.Exists(filename)){
                try{
                    File.Delete(filename);
                }
                catch (Exception e){
                    Console.WriteLine(e);
                }
            }
            GC.SuppressFinalize(this);
        }
#endregion
    }
}
