using System.IO;
using Driver_Adapter;
using Driver_Adapter.Exceptions;
using Xunit;

namespace DriverAdapter.Tests
{
    public class DriverTests
    {
        [Fact]
        public void LicensingInstructionIsRefusedByTheDriverAndEndsInFailedToLicenseDriverException()
        {
            // What the installation and the settings provide: the driver's run folder and the comms settings.
            string driverDirectory = Path.Combine(Path.GetDirectoryName(typeof(Driver).Assembly.Location), "Drivers", "MXAPI");
            Directory.CreateDirectory(Driver.RunDirFileDirectory);
            foreach (string file in Directory.GetFiles(Path.Combine(driverDirectory, "RunDir")))
                File.Copy(file, Path.Combine(Driver.RunDirFileDirectory, Path.GetFileName(file)), true);
            Database.MXSettings.Comms_DriverLoggingLevel = "ERROR_ONLY";
            Database.MXSettings.Comms_MXAPIReadTimeOutMultiplier = 4;
            Driver.DriverAddress = "127.0.0.1";
            Driver.Init();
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
    }
}
