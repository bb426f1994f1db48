/*
 * Builds a small firmware driver plug-in at run time and checks how UpgradeDriverInterface runs it
 * and reports on it. The source is compiled with CSharpCodeProvider into the "Upgrade Drivers"
 * folder next to the UDIDriver assembly. Status reports come through the TaskStatus event and are
 * awaited with a wait handle.
 */
using System.CodeDom.Compiler;
using System.IO;
using System.Threading;
using Microsoft.CSharp;
using UDIDriver;
using Xunit;

public class UpgradeDriverInterfaceTests
{
    // A plug-in as the loader expects one: Test_UDriver.dll holding Test_UDriver.DriverActions.
    private const string Driver = @"using System;
namespace Test_UDriver {
  public class StatusArgs : EventArgs { public string HostAddress { get; set; } public string Message { get; set; } public int ScaleStatus { get; set; } }
  public class DriverActions : IDisposable {
    public event EventHandler Status;
    public string[] GetSupportedScales() { return new[] { ""IM"" }; }
    public void Send(string scaleType, string address, string file) {
      if (!file.EndsWith("".bin"")) throw new ArgumentException(""not a firmware file: "" + file);
      Status(this, new StatusArgs { HostAddress = address, Message = file, ScaleStatus = 2 });
    }
    public void Recall(string scaleType, string address, string file, int firmwareType) { }
    public void Dispose() { }
  }
}";

    [Fact]
    public void SendFirmware_RunsTheScalesDriverAndReportsItsStatus()
    {
        string folder = Path.Combine(Path.GetDirectoryName(typeof(UpgradeDriverInterface).Assembly.Location), "Upgrade Drivers");
        Directory.CreateDirectory(folder);
        var compiled = new CSharpCodeProvider().CompileAssemblyFromSource(new CompilerParameters { OutputAssembly = Path.Combine(folder, "Test_UDriver.dll") }, Driver);
        // Compile errors would otherwise surface only later as a missing driver.
        Assert.False(compiled.Errors.HasErrors);
        using (var upgrade = new UpgradeDriverInterface())
        {
            var reported = new ManualResetEvent(false);
            TaskStatusEventArgs status = null;
            upgrade.TaskStatus += (sender, e) => { status = e; reported.Set(); };
            // The driver lists "IM" but is asked for "im", so scale types are matched regardless
            // of case.
            Assert.Equal(SendFirmwareResponse.Success, upgrade.SendFirmware("im", "127.0.0.1", "firmware.bin"));
            Assert.True(reported.WaitOne(10000));
            // The driver's ScaleStatus of 2 arrives here as CompletedWithSuccess.
            Assert.Equal(BusyStatus.CompletedWithSuccess, status.Status);
            Assert.Equal("127.0.0.1", status.ScaleAddress);

            // a scale type with no driver starts nothing
            Assert.Equal(SendFirmwareResponse.InvalidDriver, upgrade.SendFirmware("XX", "127.0.0.2", "firmware.bin"));

            // a driver that fails without a status: the failure is reported and the scale is free again
            reported.Reset();
            Assert.Equal(SendFirmwareResponse.Success, upgrade.SendFirmware("im", "127.0.0.3", "firmware.txt"));
            Assert.True(reported.WaitOne(10000));
            Assert.Equal(BusyStatus.CompletedWithFailure, status.Status);
            // The exception's message becomes the status message.
            Assert.Equal("not a firmware file: firmware.txt", status.Message);
            Assert.False(upgrade.Busy);
        }
    }
}
