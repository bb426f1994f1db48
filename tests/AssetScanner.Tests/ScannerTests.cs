using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Asset_Scanner;
using Xunit;

namespace AssetScanner.Tests
{
    public class ScannerTests
    {
        // The M family's reply and the XM Series' (the stand-in's argument XM), each parsed by its own code.
        [Theory]
        [InlineData("SCALE7 5.2.3 A123", Scanner.ScaleTypeEnum.M, "A123", "5.2.3.0", "5.2.0.0")]
        [InlineData("DELI 9.1.0.0 A1 XM", Scanner.ScaleTypeEnum.XM, "A1", "9.1.0.0", "9.1.0.0")]
        public void EnquiryToOneAddressDetectsTheScaleThere(string arguments, Scanner.ScaleTypeEnum type, string id, string version, string protocolVersion)
        {
            using (var standIn = Process.Start(new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), arguments) { UseShellExecute = false }))
            using (var scanner = new Scanner())
            {
                try
                {
                    Thread.Sleep(1000);
                    scanner.EnableRaisingEvents = false;
                    scanner.StartScanBroadcast("127.0.0.1");

                    Asset scale = scanner.LastDetectedScale;
                    Assert.NotNull(scale);
                    Assert.Equal(new object[] { type, "127.0.0.1", id, version, protocolVersion, Database.NetworkScale.ScaleUsageEnum.Server },
                        new object[] { scale.Type, scale.ActiveIPAddress, scale.ID, scale.Version, scale.ProtocolVersion, scale.Role });
                }
                finally
                {
                    standIn.Kill();
                }
            }
        }
    }
}
