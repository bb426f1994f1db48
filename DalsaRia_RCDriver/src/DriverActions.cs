/*
 * Starts a separate DalsaRia.exe from the running assembly's folder, passing address, port,
 * language, locations and caption as command-line switches, and ends it on disposal. Start keeps
 * the launched process in a field; Dispose kills it if still running and then releases it, so
 * Dispose on the same instance is what stops the launched program.
 */
using System;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace DalsaRia_RCDriver
{
    public sealed class DriverActions : IDisposable
    {
        private Process driverProcess;

        /// <summary>
        /// GetSupportedScales returns this same array instance, so a caller who changes an element
        /// changes it here too.
        /// </summary>
        private readonly string[] m_supportedScales = {"M", "M2","IM"};

        public string[] GetSupportedScales()
        {
            return m_supportedScales;
        }

        public void Start(string ipAddress, int port, string windowCaption, string scriptLocation, string auditLocation, string language, int scaleVersion)
        {
            try
            {
                MethodInvoker methodInvoker = (() =>
                {
                    driverProcess = new Process();
                    // Placeholder {5} takes port, so it still lands after -ip; port 5000 gives
                    // "-ip=<ip> -port=5000 -language=...". Quotes keep paths and captions with
                    // spaces as single arguments.
                    driverProcess.StartInfo = new ProcessStartInfo(Directory.GetParent(Assembly.GetExecutingAssembly().Location) + @"\DalsaRia.exe"
                    , string.Format(CultureInfo.InvariantCulture, "-ip={0} -port={5} -language={1} -script_location=\"{2}\"  -audit_location=\"{3}\" -window_caption=\"{4}\"", ipAddress, language, scriptLocation, auditLocation, windowCaption, port));
                    driverProcess.Start();
                });
                // DynamicInvoke wraps anything the delegate throws in TargetInvocationException,
                // which is why the catch names that type; a failed start is written to the
                // console and passed on to the caller.
                methodInvoker.DynamicInvoke();
            }
            catch (TargetInvocationException exception)
            {
                Console.WriteLine(exception);
                throw;
            }
        }

        public void Dispose()
        {
            if (driverProcess != null)
            {
                try
                {
                    // Killing must come before Dispose, because disposing the Process object only
                    // frees its handle and leaves the external program running.
                    if (!driverProcess.HasExited)
                        driverProcess.Kill();
                }
                catch (InvalidOperationException)
                {
                    // The process was never started or has already gone.
                }

                driverProcess.Dispose();
            }
            GC.SuppressFinalize(this);
        }
    }
}
