/*
 * Loads the remote control driver from the built Drivers folder by reflection and calls Start for
 * several scale types. The viewers it launches write their arguments to log files, which
 * AssertRecorded polls. Going by the assertions, "XT" leads to the VNC viewer log and "im" and "M"
 * lead to the DalsaRia log, while an unknown type "XX" makes Start return false.
 */
using System;
using System.IO;
using System.Reflection;
using System.Threading;
using Xunit;

public class RCDriverInterfaceTests
{
    private static readonly string Folder = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../bin/Drivers/Remote Control"));

    /// <summary>
    /// Polls up to 100 times at 100 ms until the log exists and holds the text, then asserts, so a
    /// launch that never logs fails after about ten seconds.
    /// </summary>
    private static void AssertRecorded(string log, string text)
    {
        for (int i = 0; i < 100 && !(File.Exists(log) && File.ReadAllText(log).Contains(text)); i++)
        {
            Thread.Sleep(100);
        }
        Assert.Contains(text, File.ReadAllText(log));
    }

    [Fact]
    public void Start_LaunchesTheViewerOfTheScaleTypeWithTheSessionsSettings()
    {
        // Loaded and called the way MXTool's EditorManager does it.
        Type type = Assembly.LoadFrom(Path.Combine(Folder, "RCDIDriver.dll")).GetType("RCDIDriver.RCDriverInterface");
        // Any port from 10000 to 59999; it is only passed through and looked for in the logs.
        int port = new Random().Next(10000, 60000);
        using (var remoteControl = (IDisposable)Activator.CreateInstance(type))
        {
            // Argument order: scale type, address, port, window caption, script folder, audit
            // folder, language, then 3.
            Func<string, bool> start = scale => (bool)type.InvokeMember("Start", BindingFlags.InvokeMethod, null, remoteControl,
                new object[] { scale, "127.0.0.1", port, scale + "_127.0.0.1", "/tmp/script", "/tmp/audit", "English", 3 });
            Assert.True(start("XT"));
            Assert.True(start("im"));
            Assert.False(start("XX"));
            // The joined lines must appear consecutively, one argument per line, as the viewer
            // recorded them.
            AssertRecorded(Path.Combine(Folder, "Remote Control Drivers/vnc/tvnviewer.log"), string.Join(Environment.NewLine, "host=127.0.0.1", "port=" + port));
            AssertRecorded(Path.Combine(Folder, "Remote Control Drivers/DalsaRia.log"), string.Join(Environment.NewLine,
                "-ip=127.0.0.1", "-port=" + port, "-language=English", "-script_location=/tmp/script", "-audit_location=/tmp/audit", "-window_caption=im_127.0.0.1"));
            // a caption with a space, as EditorManager makes it, and a folder with one each stay one argument
            Assert.True((bool)type.InvokeMember("Start", BindingFlags.InvokeMethod, null, remoteControl,
                new object[] { "M", "127.0.0.1", port, "M 127.0.0.1", "/tmp/my scripts", "/tmp/audit", "English", 3 }));
            // Matching starts at the port line, so only the arguments after the address are
            // checked for this second launch.
            AssertRecorded(Path.Combine(Folder, "Remote Control Drivers/DalsaRia.log"), string.Join(Environment.NewLine,
                "-port=" + port, "-language=English", "-script_location=/tmp/my scripts", "-audit_location=/tmp/audit", "-window_caption=M 127.0.0.1"));
        }
    }
}
