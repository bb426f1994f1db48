using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.ServiceModel;
using Database;
using GalleNix;
using Xunit;

public class SchedulerTests : IDisposable
{
  private readonly Process sqlServer;
  private readonly string sqlData = Path.Combine(Path.GetTempPath(), "sqlstandin-" + Guid.NewGuid().ToString("N"));
  private readonly string projectFolder = Path.Combine(IniFile.GetAppDataFolder(), "Project", "MXBusiness - Scheduler");
  // The machine's connection settings, which the test points at its own server, are put back afterwards.
  private readonly string settings = Path.Combine(IniFile.GetAppDataFolder(), "ConnectionSettings.xml");
  private readonly byte[] savedSettings;
  private Process scheduler;

  public SchedulerTests()
  {
    // Stays null when no settings file existed, and Dispose then leaves the file written by this
    // test in place.
    savedSettings = File.Exists(settings) ? File.ReadAllBytes(settings) : null;
    var probe = new TcpListener(IPAddress.Loopback, 0);
    probe.Start();
    int port = ((IPEndPoint) probe.LocalEndpoint).Port;
    probe.Stop();
    sqlServer = Process.Start(new ProcessStartInfo("mono", string.Format("\"{0}\" {1} \"{2}\"", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe"), port, sqlData)) { UseShellExecute = false });
    // Up to 100 connection attempts 100 ms apart, about ten seconds; the loop ends on the first
    // successful connect.
    for (int i = 0; i < 100; i++)
    {
      try { using (new TcpClient("127.0.0.1", port)) break; }
      catch (SocketException) { System.Threading.Thread.Sleep(100); }
    }

    EntityFrameworkResources.ResourceResolver.Register();
    SQLCEDatabaseFunctions.ServerName = "127.0.0.1," + port;
    SQLCEDatabaseFunctions.SQLServerAuthentication = true;
    SQLCEDatabaseFunctions.SQLUsername = "MXBusiness";
    SQLCEDatabaseFunctions.SQLPassword = "";
    // This overwrites the settings file whose earlier bytes were captured above, which Dispose
    // restores.
    SQLCEDatabaseFunctions.SaveConnectionConfiguration();
    SQLCEDatabaseFunctions.Init(false);

    Directory.CreateDirectory(Path.Combine(projectFolder, "Data"));
    File.WriteAllText(Path.Combine(projectFolder, "Project.xml"), "<project xmlns=\"urn:dormeto:project\"><name>Scheduler</name><scale>XM SERIES</scale><version>3.0</version></project>");
  }

  public void Dispose()
  {
    // scheduler is assigned only inside the test, so it is null when the test failed before
    // starting the service.
    if (scheduler != null)
    {
      scheduler.Kill();
      scheduler.WaitForExit();
    }
    // The database functions are torn down while the server still runs, before it is killed and
    // its data folder removed.
    SQLCEDatabaseFunctions.Destroy();
    sqlServer.Kill();
    sqlServer.WaitForExit();
    Directory.Delete(sqlData, true);
    Directory.Delete(projectFolder, true);
    if (savedSettings != null) File.WriteAllBytes(settings, savedSettings);
  }

  [Fact]
  public void DueTaskStartedTaskAndIpcSendChangesEndAtTheRefusedLicence()
  {
    // Hourly task whose next execution is one minute before now today, so it is already due when
    // the service's timer first looks.
    var task = SCHEDULED_TASKS.CreateSCHEDULED_TASKS(0, (int) ScheduledTask.Type.BackupDatabase, (int) ScheduledTask.Interval.Hourly, 0, TimeSpan.Zero, DateTime.Today, DateTime.Now.AddMinutes(-1).TimeOfDay);
    task.ENABLED = 1;
    SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.AddObject(task);
    SQLCEDatabaseFunctions.DB1Context.SaveChanges();
    // Kept to show later that a run refused by the licence leaves the next execution time
    // unchanged.
    var due = task.NEXT_EXECUTION_TIME;
    System.Data.SqlClient.SqlConnection.ClearAllPools();

    // The service under mono-service from the programs' folder: its IPC server answers at once, its timer looks
    // for due tasks after a minute.
    scheduler = Process.Start(new ProcessStartInfo("mono-service", string.Format("--no-daemon -l:\"{0}\" MXScheduler.exe", Path.Combine(sqlData, "MXScheduler.lock"))) { UseShellExecute = false, WorkingDirectory = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "bin") });
    // The endpoint path ends with the instance name, so the client reaches the service of this
    // same instance.
    var client = new ChannelFactory<IMXSchedulerIPC>(new BasicHttpBinding(), "http://localhost:8731/MXScheduler/" + IniFile.GetLongInstanceName()).CreateChannel();
    IsBusy busy = null;
    // Retries every 200 ms while the service starts; once i reaches 50 the filter no longer
    // catches, so the exception fails the test.
    for (int i = 0; busy == null; i++)
    {
      try { busy = client.IsBusy(); }
      catch (CommunicationException) when (i < 50) { System.Threading.Thread.Sleep(200); }
    }
    // IsBusy's j is expected false, since nothing has run yet.
    Assert.False(busy.j);
    Assert.False(client.SendChanges());

    SCHEDULED_TASKS ran = task;
    // Polls once a second for up to two minutes; StoreWins makes the context reread the rows the
    // service process wrote.
    for (int i = 0; i < 120 && ran.LAST_OCCURRED == null; i++)
    {
      System.Threading.Thread.Sleep(1000);
      SQLCEDatabaseFunctions.DB1Context.Refresh(System.Data.Objects.RefreshMode.StoreWins, SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS);
      ran = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.ToList().Single();
    }
    // Errors, together with the single LicenseError alert below, shows that the backup was
    // attempted and refused at the licence check.
    Assert.Equal((int) ScheduledTask.Result.Errors, ran.LAST_RESULT);
    Assert.NotNull(ran.LAST_OCCURRED);
    Assert.Equal(due, ran.NEXT_EXECUTION_TIME);
    var alert = SQLCEDatabaseFunctions.GetAlerts(false).Single();
    Assert.Equal(new object[] { MXAlert.AlertTypeEnum.LicenseError, ScheduledTask.Type.BackupDatabase }, new object[] { alert.AlertType, alert.ActionType });

    // A task that is not due, started through IPC (Utilities > Execute Scheduled Tasks): it runs now as the timer
    // runs a due task. A start while the timer's own run still holds its lock does nothing, so it is asked again.
    var later = SCHEDULED_TASKS.CreateSCHEDULED_TASKS(0, (int) ScheduledTask.Type.CollectTotals, (int) ScheduledTask.Interval.Daily, 0, TimeSpan.Zero, DateTime.Today.AddDays(1), TimeSpan.Zero);
    later.ENABLED = 1;
    SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.AddObject(later);
    SQLCEDatabaseFunctions.DB1Context.SaveChanges();
    // Up to ten starts one second apart, because a start made while the timer's run holds the lock
    // is ignored.
    for (int i = 0; i < 10 && later.LAST_OCCURRED == null; i++)
    {
      client.StartTask((int) later.ID);
      SQLCEDatabaseFunctions.DB1Context.Refresh(System.Data.Objects.RefreshMode.StoreWins, SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS);
      // Selected by ID because the table now holds two tasks.
      later = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.ToList().Single(t => t.ID == later.ID);
      if (later.LAST_OCCURRED == null) System.Threading.Thread.Sleep(1000);
    }
    Assert.Equal((int) ScheduledTask.Result.Errors, later.LAST_RESULT);
    Assert.NotNull(later.LAST_OCCURRED);
  }
}
