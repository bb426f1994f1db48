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
        [Fact]
        public void EnquiryToOneAddressDetectsTheScaleThere()
        {
            using (var standIn = Process.Start(new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), "SCALE7 5.2.3 A123") { UseShellExecute = false }))
            using (var scanner = new Scanner())
            {
                try
                {
                    Thread.Sleep(1000);
                    scanner.EnableRaisingEvents = false;
                    scanner.StartScanBroadcast("127.0.0.1");

                    Asset scale = scanner.LastDetectedScale;
                    Assert.NotNull(scale);
                    Assert.Equal(Scanner.ScaleTypeEnum.M, scale.Type);
                    Assert.Equal("127.0.0.1", scale.ActiveIPAddress);
                    Assert.Equal("A123", scale.ID);
                    Assert.Equal("5.2.3.0", scale.Version);
                    Assert.Equal("5.2.0.0", scale.ProtocolVersion);
                    Assert.Equal(Database.NetworkScale.ScaleUsageEnum.Server, scale.Role);
                }
                finally
                {
                    standIn.Kill();
                }
            }
        }

        [Fact]
        public void XmEnquiryParsesTheXmScaleThere()
        {
            using (var standIn = Process.Start(new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), "DELI 9.1.0.0 A1 XM") { UseShellExecute = false }))
            using (var scanner = new Scanner())
            {
                try
                {
                    Thread.Sleep(1000);
                    scanner.EnableRaisingEvents = false;
                    scanner.StartScanBroadcast("127.0.0.1");

                    Asset scale = scanner.LastDetectedScale;
                    Assert.NotNull(scale);
                    Assert.Equal(Scanner.ScaleTypeEnum.XM, scale.Type);
                    Assert.Equal("127.0.0.1", scale.ActiveIPAddress);
                    Assert.Equal("A1", scale.ID);
                    Assert.Equal("9.1.0.0", scale.Version);
                    Assert.Equal("9.1.0.0", scale.ProtocolVersion);
                    Assert.Equal(3002, scale.HostPort);
                    Assert.Equal(Database.NetworkScale.ScaleUsageEnum.Server, scale.Role);
                }
                finally
                {
                    standIn.Kill();
                }
            }
        }
    }
}
