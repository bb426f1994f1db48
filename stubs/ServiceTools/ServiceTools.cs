// Stand-in: the Windows service manager's tools that GalleNix's MXSchedulerServiceFunctions uses, for a service
// run by mono-service (which has no service manager), not the tools themselves:
//   sc create NAME ... binPath= EXE ...  registers the service (a file NAME.service in the temp folder)
//   sc delete NAME                      removes the registration
//   net start NAME                      runs mono-service with the lock file /tmp/MXScheduler.lock and
//                                       waits for the service's pid in it
//   net stop NAME                       sends SIGTERM to the pid in the lock file (OnStop) and waits
//   ServiceController.Status            Running while the lock file's pid lives, else Stopped when
//                                       registered, else not found (InvalidOperationException)
//   ServiceController.ExecuteCommand    refused (InvalidOperationException): mono-service passes no
//                                       custom commands to a service
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;

namespace ServiceTools
{
    public enum ServiceControllerStatus { Stopped = 1, StartPending, StopPending, Running, ContinuePending, PausePending, Paused }

    public class ServiceController : IDisposable
    {
        // The lock file tools/run.sh starts the scheduler with too.
        internal const string LockFile = "/tmp/MXScheduler.lock";

        public ServiceController(string name)
        {
            ServiceName = name;
        }

        public string ServiceName { get; }

        public ServiceControllerStatus Status
        {
            get
            {
                if (RunningPid() != null) return ServiceControllerStatus.Running;
                if (File.Exists(Registration(ServiceName))) return ServiceControllerStatus.Stopped;
                throw new InvalidOperationException("Service " + ServiceName + " was not found on this computer.");
            }
        }

        public void ExecuteCommand(int command)
        {
            throw new InvalidOperationException("mono-service passes no custom command (" + command + ") to " + ServiceName + ".");
        }

        public void Dispose()
        {
        }

        internal static string Registration(string name)
        {
            return Path.Combine(Path.GetTempPath(), name + ".service");
        }

        internal static int? RunningPid()
        {
            int pid;
            if (!File.Exists(LockFile) || !int.TryParse(File.ReadAllText(LockFile).Trim(), out pid)) return null;
            try
            {
                return Process.GetProcessById(pid).HasExited ? (int?)null : pid;
            }
            catch (ArgumentException)
            {
                return null;
            }
        }
    }

    internal static class Program
    {
        private static int Main(string[] args)
        {
            string registration = ServiceController.Registration(args[1]);
            switch (args[0])
            {
                case "create":
                    File.WriteAllText(registration, args[Array.IndexOf(args, "binPath=") + 1].Replace('\\', '/'));
                    return 0;
                case "delete":
                    File.Delete(registration);
                    return 0;
                case "start":
                    if (!File.Exists(registration) || ServiceController.RunningPid() != null) return 2;
                    string exe = File.ReadAllText(registration);
                    // mono-service leaves its lock file behind when stopped, and refuses to start while it is there.
                    File.Delete(ServiceController.LockFile);
                    Process.Start(new ProcessStartInfo("mono-service", string.Format("-l:{0} -d:\"{1}\" \"{2}\"", ServiceController.LockFile, Path.GetDirectoryName(exe), exe)) { UseShellExecute = false }).WaitForExit();
                    for (int i = 0; i < 300 && ServiceController.RunningPid() == null; i++) Thread.Sleep(100);
                    return ServiceController.RunningPid() == null ? 2 : 0;
                case "stop":
                    int? pid = ServiceController.RunningPid();
                    if (pid == null) return 2;
                    Process.Start("kill", pid.ToString()).WaitForExit();
                    for (int i = 0; i < 300 && ServiceController.RunningPid() != null; i++) Thread.Sleep(100);
                    return 0;
                default:
                    return 1;
            }
        }
    }
}
