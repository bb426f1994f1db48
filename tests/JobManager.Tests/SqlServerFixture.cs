/*
 * Gives the job manager tests their own database server: the constructor picks a free loopback
 * port and starts the server executable on it with a fresh temporary data folder. It then waits
 * until the port accepts connections and creates the catalogs from the schema and default-data
 * scripts. Only after that does it point the Database settings at the port and call Init. Dispose
 * undoes this in reverse: it tears down the Database layer, kills the process and removes the data
 * folder.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using Database;

namespace JobManager.Tests
{
    /// <summary>
    /// Starts the SQL Server stand-in on a free loopback port with an empty data folder, points Database's
    /// connection settings at it and lets Database create its catalogs (ZALVIRIO and MXBCOMMS).
    /// </summary>
    public sealed class SqlServerFixture : IDisposable
    {
        private readonly Process m_Process;
        /// <summary>
        /// A new GUID per fixture gives each instance its own folder, which Dispose deletes
        /// recursively.
        /// </summary>
        private readonly string m_Data = Path.Combine(Path.GetTempPath(), "sqlstandin-" + Guid.NewGuid().ToString("N"));

        public SqlServerFixture()
        {
            // Binding to port 0 lets the operating system choose a free port, read back from
            // LocalEndpoint; the listener is stopped so the server process can bind that port.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe");
            m_Process = Process.Start(new ProcessStartInfo("mono", $"\"{exe}\" {port} \"{m_Data}\"") { UseShellExecute = false });
            // Tries to connect up to 100 times, 100 ms apart (about 10 seconds); if no connect
            // succeeds, the loop simply ends and the first conn.Open in RunScript throws instead.
            for (int i = 0; i < 100; i++)
            {
                try { using (new TcpClient("127.0.0.1", port)) { } break; }
                catch (SocketException) { System.Threading.Thread.Sleep(100); }
            }
            // Database builds its script paths with backslashes and skips scripts it cannot find, so the
            // catalogs are created here from the same scripts.
            string scripts = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources", "Database Scripts");
            // The ZALVIRIO schema must exist before its default data runs against that catalog;
            // schema scripts pass no catalog and use the login's default database.
            RunScript(port, null, Path.Combine(scripts, "Schema", "ZALVIRIOSchema.sql"));
            RunScript(port, "ZALVIRIO", Path.Combine(scripts, "ZALVIRIODefaultData.sql"));
            RunScript(port, null, Path.Combine(scripts, "Schema", "MXBCommsSchema.sql"));
            EntityFrameworkResources.ResourceResolver.Register();
            // The settings are assigned before Init; the server name uses SqlClient's "host,port"
            // form.
            SQLCEDatabaseFunctions.ServerName = "127.0.0.1," + port;
            SQLCEDatabaseFunctions.SQLServerAuthentication = true;
            SQLCEDatabaseFunctions.SQLUsername = "MXBusiness";
            SQLCEDatabaseFunctions.SQLPassword = "StandIn1";
            SQLCEDatabaseFunctions.Init(false);
        }

        private static void RunScript(int port, string catalog, string file)
        {
            // A null catalog leaves Initial Catalog out of the connection string.
            using (var conn = new System.Data.SqlClient.SqlConnection($"Data Source=127.0.0.1,{port};User ID=MXBusiness;Password=StandIn1" + (catalog == null ? "" : ";Initial Catalog=" + catalog)))
            {
                conn.Open();
                // Splits the script on the batch separator GO and skips blank batches; each batch
                // runs as its own command on the one open connection.
                foreach (string command in File.ReadAllText(file).Split(new[] { "GO" }, StringSplitOptions.RemoveEmptyEntries))
                    if (command.Trim().Length > 0) using (var c = new System.Data.SqlClient.SqlCommand(command, conn)) c.ExecuteNonQuery();
            }
        }

        public void Dispose()
        {
            // The Database layer is torn down while the server is still running.
            SQLCEDatabaseFunctions.Destroy();
            if (!m_Process.HasExited) m_Process.Kill();
            // Waiting for exit after Kill lets the process let go of the data folder before it is
            // deleted.
            m_Process.WaitForExit();
            if (Directory.Exists(m_Data)) Directory.Delete(m_Data, true);
        }
    }
}
