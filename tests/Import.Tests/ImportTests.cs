/*
 * Runs the import program's Main in process against a project database kept on a separately
 * started SQL server process, with in-process WCF services that record the notifications the
 * importer sends. The constructor picks a free port, starts the server, points the connection
 * settings at it and creates a project with one department; Dispose stops the server, removes the
 * folders and restores the saved settings. The test then imports update, delete, missing and
 * unknown-department files and reads products back through a freshly opened database.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.ServiceModel;
using Database;
using GalleNix;
using Xunit;

public class ImportTests : IDisposable
{
  private readonly Process sqlServer;
  private readonly string sqlData = Path.Combine(Path.GetTempPath(), "sqlstandin-" + Guid.NewGuid().ToString("N"));
  /// <summary>
  /// The project folder lives under the app data folder, in the instance's long name, and is
  /// deleted in Dispose.
  /// </summary>
  private readonly string projectFolder = Path.Combine(IniFile.GetAppDataFolderWithoutInstanceName(), IniFile.GetLongInstanceName(), "Project", "MXBusiness - Import");
  private readonly string files = Path.Combine(Path.GetTempPath(), "import-" + Guid.NewGuid().ToString("N"));
  // The machine's connection settings, which the test points at its own server, are put back afterwards.
  private readonly string settings = Path.Combine(IniFile.GetAppDataFolder(), "ConnectionSettings.xml");
  /// <summary>
  /// Null when no settings file existed before; Dispose then leaves the rewritten file in place.
  /// </summary>
  private readonly byte[] savedSettings;

  public ImportTests()
  {
    savedSettings = System.IO.File.Exists(settings) ? System.IO.File.ReadAllBytes(settings) : null;
    // Binding to port 0 lets the system choose a free loopback port; the listener is stopped again
    // so the server process can bind that port.
    var probe = new TcpListener(IPAddress.Loopback, 0);
    probe.Start();
    int port = ((IPEndPoint) probe.LocalEndpoint).Port;
    probe.Stop();
    // The server runs under mono and gets the port and its own data folder as arguments.
    sqlServer = Process.Start(new ProcessStartInfo("mono", string.Format("\"{0}\" {1} \"{2}\"", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe"), port, sqlData)) { UseShellExecute = false });
    // Tries to connect up to 100 times, 100 ms apart (about ten seconds); if the server never
    // answers, the loop simply ends and setup carries on.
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
    // Saving rewrites the machine's connection settings file, which is why the constructor first
    // kept a copy of it.
    SQLCEDatabaseFunctions.SaveConnectionConfiguration();
    SQLCEDatabaseFunctions.Init(false);

    Directory.CreateDirectory(Path.Combine(projectFolder, "Data", "Database"));
    Directory.CreateDirectory(files);
    // The project database is built from the XM SERIES capability file, and department 1 is its
    // only department; the final check relies on this.
    var db = new MXDatabase(Path.Combine(projectFolder, "Data", "Database", "Database.xml"), false, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scales", "Capabilities", "Database", "XM SERIES.xml"), false);
    db.GetDepartmentTable().AddRecord(new Dictionary<string, object> { { "DID", 1 }, { "DESC", "Fruit" } });
    db.Save(false);
  }

  public void Dispose()
  {
    // The database functions are shut down before the server process they connect to is killed.
    SQLCEDatabaseFunctions.Destroy();
    sqlServer.Kill();
    sqlServer.WaitForExit();
    Directory.Delete(sqlData, true);
    Directory.Delete(projectFolder, true);
    Directory.Delete(files, true);
    if (savedSettings != null) System.IO.File.WriteAllBytes(settings, savedSettings);
  }

  /// <summary>
  /// A host built on a single service object needs single instance mode, so both endpoints reach
  /// this one object and the test can read its Calls list.
  /// </summary>
  [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single)]
  private class Servers : IMXSchedulerIPC, IMXBusinessIPC
  {
    public readonly List<string> Calls = new List<string>();
    public IsBusy IsBusy() { return new IsBusy(); }
    public void StartTask(int taskId) { }
    public bool? SendChanges() { Calls.Add("SendChanges"); return true; }
    public void AcceptChangesAndSave() { Calls.Add("AcceptChangesAndSave"); }
    public void ImportChangeDataAndSave() { Calls.Add("ImportChangeDataAndSave"); }
  }

  private static int Import(params string[] args)
  {
    // Main is a non-public static method, so it is called through reflection; its return value is
    // the exit code.
    return (int) typeof(Import.Program).GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, new object[] { args });
  }

  private string File(string name, string text)
  {
    var path = Path.Combine(files, name);
    System.IO.File.WriteAllText(path, text);
    return path;
  }

  /// <summary>
  /// Opens the project database afresh so that it reads what the import saved. With importChanges
  /// it first merges pending change data into that copy. The product is looked up by department ID
  /// and PLU number, and the lookup gives null when there is none.
  /// </summary>
  private System.Data.DataRow Product(string plu, bool importChanges = false, string department = "1")
  {
    var db = new MXDatabase(Path.Combine(projectFolder, "Data", "Database", "Database.xml"), false, projectFolder);
    if (importChanges) ChangeDataManagement.ImportChanges(ref db, true);
    return db.GetProductTable().FindRow(new Dictionary<string, string> { { "Department ID", department }, { "PLU Number", plu } });
  }

  [Fact]
  public void ImportsUpdateAndDeleteFilesDirectOrAsChangeDataNotifyingTheServersAndReportsAMissingFile()
  {
    var servers = new Servers();
    using (var host = new ServiceHost(servers))
    {
      // The addresses and binding the scheduler service (DormeTo.MXScheduler) and MXBusiness (MXTool's FormMain) open.
      host.AddServiceEndpoint(typeof(IMXSchedulerIPC), new BasicHttpBinding(), "http://localhost:8731/MXScheduler/" + IniFile.GetLongInstanceName());
      host.AddServiceEndpoint(typeof(IMXBusinessIPC), new BasicHttpBinding(), "http://localhost:8732/MXBusiness/" + IniFile.GetLongInstanceName());
      host.Open();

      // The project is not locked, so the import saves directly and the servers see SendChanges
      // and then AcceptChangesAndSave.
      Assert.Equal(0, Import("-f", File("plu.1", "DID,PLU,DESC,P1\n1,10,Apples,125\n")));
      Assert.Equal(new[] { "SendChanges", "AcceptChangesAndSave" }, servers.Calls);

      // The project locked (MXBusiness has it open): the records go to the change data and MXBusiness is told.
      using (System.IO.File.Create(Path.Combine(projectFolder, "Project.xml.lock")))
      {
        Assert.Equal(0, Import("-d", "-f", File("pears.1", "DID,PLU,DESC,P1\n1,11,Pears,200\n")));
      }
      System.IO.File.Delete(Path.Combine(projectFolder, "Project.xml.lock"));
      // The locked import adds a third call, ImportChangeDataAndSave.
      Assert.Equal("ImportChangeDataAndSave", servers.Calls[2]);
    }
    Assert.Equal("Apples", Product("10")["Description"]);
    // Pears exist only in the change data, so the saved database lacks them until the changes are
    // imported.
    Assert.Null(Product("11"));
    Assert.Equal("Pears", Product("11", true)["Description"]);

    Assert.Equal(0, Import("-d", "-f", File("plu.4", "DID,PLU\n1,10\n")));
    // After the file that holds only department and PLU, product 10 is still present, and its _CF
    // is expected to equal 2.
    Assert.Equal(2L, Convert.ToInt64(Product("10")["_CF"]));

    // A file path that does not exist makes the import return exit code 5.
    Assert.Equal(5, Import("-d", "-f", Path.Combine(files, "missing.1")));

    // A product of a department the project does not have is skipped.
    Import("-d", "-f", File("plums.1", "DID,PLU,DESC,P1\n9,12,Plums,90\n"));
    // Department 9 does not exist in the project, so no product 12 is found under it.
    Assert.Null(Product("12", department: "9"));
  }
}
