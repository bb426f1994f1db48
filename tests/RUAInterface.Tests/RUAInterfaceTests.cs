/*
 * Exercises the RUA interface wrapper in three ways. It runs a firmware upgrade task to completion
 * and checks its state, info and error summary, then makes sure the thread that delivered the
 * completion callback ends. It opens a service-port driver and reads the display bitmap record. It
 * shows the XS remote control window until its display gets an image, then simulates keypad
 * presses released outside the keypads. Every test depends on Init having run in the constructor
 * first.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using RUA_Interface;
using Xunit;

namespace RUAInterface.Tests
{
    public class RUAInterfaceTests
    {
        public RUAInterfaceTests()
        {
            // xUnit makes a new instance of the class for each test, so Init runs before every
            // test.
            RUA_Interface.RUAInterface.Init(100, 100, null);
        }

        [Fact]
        public void UpgradeTaskRunsToCompletion()
        {
            var dir = Path.Combine(Path.GetTempPath(), "rua-tests-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            var package = Path.Combine(dir, "firmware.pkg");
            File.WriteAllText(package, "package");

            // The callback records the thread that delivered it and signals the event, so the test
            // can wait for completion and later watch that thread end.
            var done = new ManualResetEventSlim();
            Thread notifier = null;
            var notification = new RUA_Interface.RUAInterface.TaskCompleteNotificationWrapper();
            notification.Completed += () => { notifier = Thread.CurrentThread; done.Set(); };
            // Targets are pairs of scale type and address; the package argument is the file path
            // followed by the task kind "upgrade".
            var handle = RUA_Interface.RUAInterface.StartUpgrade(new[] { new[] { "XS", "127.0.0.1" } }, new[] { package, "upgrade" }, notification);
            // Waits at most ten seconds for the completion callback.
            Assert.True(done.Wait(10000));

            var state = RUA_Interface.RUAInterface.getTaskStateAndPercentComplete(handle);
            Assert.Equal(RUA_Interface.RUAInterface.TASK_STATE_Wrapper.CompleteOk, state.getState());
            Assert.Equal(100, state.getPercentComplete());
            Assert.Contains("state=\"CompleteOk\"", RUA_Interface.RUAInterface.getTaskInfo(handle));
            Assert.Null(RUA_Interface.RUAInterface.getTaskErrorSummary(handle));
            // Mono's exit waits for every thread that ran managed code: the Java thread that delivered the
            // completion must end (MXBusiness hung on exit after an upgrade while it stayed).
            for (var until = DateTime.Now.AddSeconds(10); notifier.IsAlive && DateTime.Now < until; ) Thread.Sleep(50);
            Assert.False(notifier.IsAlive);
        }

        [Fact]
        public void DriverReadsTheDisplayRecord()
        {
            var driver = DriverInterface.CreateDriver("127.0.0.1", 0, "XS", DriverInterface.DriverType_Wrapper.ServicePort);
            driver.open();
            // The meta fields pick the DISPLAY_BITMAP table and the READ action, matching the Read
            // instruction sent with them.
            var meta = new List<Driver_Adapter.Field> { new Driver_Adapter.Field("TABLE_ID", "DISPLAY_BITMAP"), new Driver_Adapter.Field("ACTION_ID", "READ") };
            var response = driver.sendAndReceive(meta, new Driver_Adapter.Instruction(Driver_Adapter.Table.TableActionEnum.Read));
            // Exactly one record is expected, and its payload gives a display of 128 by 32.
            var record = Assert.Single(response.Records);
            Assert.Equal("128", record.PayloadFields.Single(f => f.Name == "width").Value);
            Assert.Equal("32", record.PayloadFields.Single(f => f.Name == "height").Value);
            driver.close();
        }

        [Fact]
        public void RemoteControlWindowShowsTheScaleDisplay()
        {
            using (var form = new RemoteControlXs("127.0.0.1", 0, true))
            {
                form.Show();
                var display = (PictureBox)form.Controls.Find("pictureBox1", true).Single();
                var until = DateTime.Now.AddSeconds(10);
                // Pumps the message loop for up to ten seconds, so the form's own handlers get the
                // chance to set the display image.
                while (display.Image == null && DateTime.Now < until)
                {
                    Application.DoEvents();
                    Thread.Sleep(20);
                }
                Assert.NotNull(display.Image);
                Assert.True(form.Visible);

                // a key pressed on each keypad and released outside it (left, right, below) is released, and the window stays
                var onMouse = new[] { "OnMouseDown", "OnMouseUp" }.Select(m => typeof(Control).GetMethod(m, BindingFlags.NonPublic | BindingFlags.Instance)).ToArray();
                foreach (var keypad in new[] { "pictureBox_Membrane", "pictureBox_Tactile" }.Select(n => form.Controls.Find(n, true).Single()))
                    foreach (var release in new[] { new Point(-5, 5), new Point(keypad.Width + 5, 5), new Point(5, keypad.Height + 5) })
                    {
                        // Press inside at (5,5); the release points lie 5 pixels beyond the left
                        // edge, the right edge and the bottom edge.
                        onMouse[0].Invoke(keypad, new object[] { new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0) });
                        onMouse[1].Invoke(keypad, new object[] { new MouseEventArgs(MouseButtons.Left, 1, release.X, release.Y, 0) });
                    }
                Assert.True(form.Visible);
            }
        }
    }
}
