using System;
using System.IO;
using System.Threading;
using Caffeine.Jni;
using com.dormeto.mxi.ws.router;
using com.dormeto.scaledriver;
using com.dormeto.scaleupgrader;
using Xunit;

namespace Jni.Tests
{
    public class JniTests
    {
        public JniTests()
        {
            // Every jar beside the tests (ScaleUpgrader.jar) through a class path wildcard.
            JavaVM.setJNIConfigOptions(new JNIConfiguration(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "*"), null, null, null));
        }

        [Fact]
        public void JdkObjectsRoundTripThroughTheProxies()
        {
            var list = new java.util.ArrayList();
            list.add((java.lang.String)"alpha");
            list.add((java.lang.String)"beta");
            Assert.Equal(2, list.size());
            Assert.Equal("beta", (string)new java.lang.String(list.get(1)));

            // A typed Java array comes back as an array of the matching proxy type.
            var strings = list.toArray(new java.lang.String[0]);
            Assert.IsType<java.lang.String>(strings[0]);
            Assert.Equal("alpha", (string)(java.lang.String)strings[0]);

            var ex = Assert.Throws<JNIException>(() => list.get(5));
            Assert.Contains("IndexOutOfBoundsException", ex.Message);
            Assert.NotNull(ex.JThrowable);
        }

        [Fact]
        public void ScaleDriverReadsTheDisplayRecord()
        {
            IScaleDriver driver = DriverFactory.createDriver("127.0.0.1", "0", com.dormeto.scaledriver.MachineType.XS, DriverType.ServicePort);
            driver.open();
            var instruction = new Instruction();
            instruction.getMetadata().setVoid("TABLE_ID", "DISPLAY_BITMAP");
            instruction.getMetadata().setVoid("ACTION_ID", "READ");
            ResponseBatch response = driver.sendAndReceive(instruction);
            Assert.True(driver.checkResponseOk(response));

            com.dormeto.mxi.ws.router.Record[] records = response.getRecords();
            Assert.Single(records);
            string width = null, value = null;
            java.util.Iterator iterator = records[0].getPayload().entrySet().iterator();
            while (iterator.hasNext())
            {
                var entry = new java.util.Map_EntryJNIImpl((JObject)iterator.next());
                string key = new java.lang.String((JObject)entry.getKey());
                string text = new ValueAnySimpleType((JObject)entry.getValue()).getValueString();
                if (key == "width") width = text;
                if (key == "value") value = text;
            }
            Assert.Equal("128", width);
            Assert.Equal(128 / 8 * 32 * 2, value.Length);
            driver.close();
        }

        [Fact]
        public void UpgradeTaskRunsToCompletionAndNotifies()
        {
            var dir = Path.Combine(Path.GetTempPath(), "jni-tests-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            var package = Path.Combine(dir, "firmware.pkg");
            File.WriteAllText(package, "package");
            ConfigBase.setProperty("tftp.write.path", dir);
            ConfigBase.setProperty("xt.command.exit.code.sleep.time.ms", "300");
            TaskManager.Init();
            TaskManager.Start();

            var done = new ManualResetEventSlim();
            var notifier = new NativeTaskCompleteNotification((TaskHandle)null);
            notifier.TaskCompleteEvent += h => done.Set();
            TaskHandle handle = TaskManager.StartUpgradeWithCompleteNotification(new[] { new[] { "XS", "127.0.0.1" } }, new[] { package, "upgrade" }, notifier);
            Assert.True(done.Wait(10000));

            var state = TaskManager.getTaskStateAndPercentComplete(handle);
            Assert.Equal("CompleteOk", (string)state.getState().toString());
            Assert.Equal(1000, state.getPercentComplete());
            Assert.True(File.Exists(Path.Combine(dir, "127.0.0.1", "firmware.pkg")));

            // A package that is not there ends the task in error, with a summary.
            TaskHandle failed = TaskManager.StartUpgrade(new[] { new[] { "XS", "127.0.0.1" } }, new[] { Path.Combine(dir, "missing.pkg"), "upgrade" });
            while (!TaskManager.isTaskComplete(failed)) Thread.Sleep(50);
            Assert.Equal("CompleteError", (string)TaskManager.getTaskState(failed).toString());
            Assert.Contains("missing.pkg", (string)TaskManager.getTaskErrorSummary(failed));
        }
    }
}
