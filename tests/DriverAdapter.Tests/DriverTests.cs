using System.Diagnostics;
using System.IO;
using Driver_Adapter;
using Driver_Adapter.Exceptions;
using Xunit;

namespace DriverAdapter.Tests
{
    public class DriverTests
    {
        /// <summary>What the installation and the settings provide: the driver's run folder and the comms settings.</summary>
        private static string DriverSetup()
        {
            string driverDirectory = Path.Combine(Path.GetDirectoryName(typeof(Driver).Assembly.Location), "Drivers", "MXAPI");
            Directory.CreateDirectory(Driver.RunDirFileDirectory);
            foreach (string file in Directory.GetFiles(Path.Combine(driverDirectory, "RunDir")))
                File.Copy(file, Path.Combine(Driver.RunDirFileDirectory, Path.GetFileName(file)), true);
            Database.MXSettings.Comms_DriverLoggingLevel = "ERROR_ONLY";
            Database.MXSettings.Comms_MXAPIReadTimeOutMultiplier = 4;
            Driver.DriverAddress = "127.0.0.1";
            Driver.Init();
            return driverDirectory;
        }

        [Fact]
        public void LicensingInstructionIsRefusedByTheDriverAndEndsInFailedToLicenseDriverException()
        {
            DriverSetup();
            const int port = 40091;
            string driverLog = Path.Combine(Driver.RunDirFileDirectory, port.ToString(), "mx-api.log");
            File.Delete(driverLog);

            var refusal = Assert.Throws<FailedToLicenseDriverException>(() => new Driver(port, false));

            // The response read back: classification and code, the code looked up in the driver's catalogue.
            Assert.Contains("Error ID: 200", refusal.Message);
            Assert.Contains("Message: Driver not licensed", refusal.Message);
            // The instruction stream written: the licensing instruction, sent first and alone.
            Assert.Equal(new[]
            {
                "INSTRUCTION", "META TABLE_ID=LICENSE", "META ACTION_ID=WRITE", "META scale_Address=0.0.0.0:3002",
                "META service_port=3002", "META transaction_port=3002", "META scale_type=XM SERIES", "META scale_phase=03060000",
                "META logging=ERROR_ONLY", "META debug=OFF", "META appid=********", "REFUSED not licensed"
            }, File.ReadAllLines(driverLog));
        }

        [Fact]
        public void AnAdapterAttachingToARunningDriverConnectsToIt()
        {
            string driverDirectory = DriverSetup();
            const int port = 40092;
            string runDirectory = Path.Combine(Driver.RunDirFileDirectory, port.ToString());
            Directory.CreateDirectory(runDirectory);

            // The driver is already running on the port. Mono names a process after its runtime's file, so the
            // stand-in runs on a copy of the runtime named as the driver is.
            string host = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName, "mx-api");
            File.Copy(Process.GetCurrentProcess().MainModule.FileName, host);
            Process running = Process.Start(new ProcessStartInfo(host, "\"" + Path.Combine(driverDirectory, "mx-api.exe") + "\" -p " + port) { UseShellExecute = false, WorkingDirectory = runDirectory });
            try
            {
                // The adapter reaches it: the licensing instruction is sent and refused.
                Assert.Throws<FailedToLicenseDriverException>(() => new Driver(port, true));
            }
            finally
            {
                if (!running.HasExited)
                    running.Kill();
                running.WaitForExit();
                Directory.Delete(Path.GetDirectoryName(host), true);
            }
        }
    }
}
