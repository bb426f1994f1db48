using System;
using System.Collections.Generic;
using System.Data;
using System.Data.EntityClient;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>Runs the SQL Server stand-in on a free loopback port with an empty data folder.</summary>
    public sealed class ServerFixture : IDisposable
    {
        /// <summary>
        /// In "host,port" form, which SqlClient reads as a TCP address and port.
        /// </summary>
        public readonly string Server;
        private readonly Process m_Process;
        private readonly string m_Data = Path.Combine(Path.GetTempPath(), "sqlstandin-" + Guid.NewGuid().ToString("N"));

        public ServerFixture()
        {
            // Port 0 makes the system pick a free port; the probe is stopped so the server process
            // can bind it.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Server = "127.0.0.1," + port;
            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe");
            m_Process = Process.Start(new ProcessStartInfo("mono", "\"" + exe + "\" " + port + " \"" + m_Data + "\"") { UseShellExecute = false });
            // Waits up to about ten seconds, 100 ms per attempt, until the server accepts a TCP
            // connection.
            for (int i = 0; i < 100; i++)
            {
                try { using (new TcpClient("127.0.0.1", port)) break; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            // No catalog is given, because the MXBCOMMS database is created by this very script.
            RunScript(Path.Combine("Schema", "MXBCommsSchema.sql"), null, "MXBCOMMS");
        }

        public string ConnectionString(string catalog)
        {
            return "Data Source=" + Server + (catalog == null ? "" : ";Initial Catalog=" + catalog) + ";persist security info=True;user id=MXBusiness;password=";
        }

        /// <summary>Runs a script the way Database's ProcessCommandsFromFile does: split on GO, CREATE DATABASE batch replaced.</summary>
        public void RunScript(string file, string catalog, string database)
        {
            using (var conn = new SqlConnection(ConnectionString(catalog)))
            {
                conn.Open();
                // Splits at every case-sensitive occurrence of "GO" and drops empty pieces.
                foreach (string piece in File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Scripts", file)).Split(new[] { "GO" }, StringSplitOptions.RemoveEmptyEntries))
                {
                    // Any piece containing CREATE DATABASE is replaced whole by a fixed statement
                    // naming the given database; its logical file names stay ZALVIRIO whatever the
                    // database.
                    string batch = piece.Contains("CREATE DATABASE")
                        ? "CREATE DATABASE [" + database + "] ON  PRIMARY ( NAME = N'ZALVIRIO', FILENAME = N'C:\\Data\\Database\\" + database + ".mdf' , SIZE = 10MB ) LOG ON ( NAME = N'ZALVIRIO_log', FILENAME = N'C:\\Data\\Database\\" + database + "_log.ldf' , SIZE = 1024KB , FILEGROWTH = 10%)"
                        : piece.Trim();
                    // A piece holding only whitespace trims to "" and is skipped rather than sent.
                    if (batch != "") new SqlCommand(batch, conn).ExecuteNonQuery();
                }
            }
        }

        public void Dispose()
        {
            // Kill on a process that has already exited throws, hence the check; WaitForExit makes
            // sure it is gone before the folder is deleted.
            if (!m_Process.HasExited) m_Process.Kill();
            m_Process.WaitForExit();
            if (Directory.Exists(m_Data)) Directory.Delete(m_Data, true);
        }
    }

    /// <summary>
    /// One ServerFixture is created for the class and shared by all its tests, so the server starts
    /// only once.
    /// </summary>
    public class SqlServerTests : IClassFixture<ServerFixture>
    {
        private readonly ServerFixture m_Server;

        public SqlServerTests(ServerFixture server)
        {
            m_Server = server;
        }

        private static long InsertJob(SqlConnection conn, SqlTransaction trans, string description, DateTime posted)
        {
            // The SELECT after the INSERT returns the new row's identity in the same round trip;
            // the cast to long needs ID to come back as bigint.
            var insert = new SqlCommand("INSERT INTO [JOB] ([DESCRIPTION], [JOB_TYPE], [POSTED_DATETIME], [RESULT], [JOB_STATE], [TOTAL_INSTRUCTION_COUNT], [ACKNOWLEDGED]) VALUES (@Description, 3, @Posted, 0, 1, 12, 0) SELECT [ID] FROM [dbo].[JOB] WHERE @@ROWCOUNT > 0 AND [ID] = scope_identity()", conn, trans);
            insert.Parameters.AddWithValue("@Description", description);
            insert.Parameters.AddWithValue("@Posted", posted);
            return (long)insert.ExecuteScalar();
        }

        /// <summary>Runs Entity SQL through an EntityConnection built on the model files (no entity classes here).</summary>
        private List<object[]> Query(string model, string catalog, string esql, params EntityParameter[] parameters)
        {
            // Registered before the connection is built, since the connection string names the
            // model files.
            EntityFrameworkResources.ResourceResolver.Register();
            string path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Model", model);
            // The metadata lists the conceptual, storage and mapping files that share one base
            // path, and the provider string adds MultipleActiveResultSets.
            using (var conn = new EntityConnection("metadata=" + path + ".csdl|" + path + ".ssdl|" + path + ".msl;provider=System.Data.SqlClient;provider connection string='" + m_Server.ConnectionString(catalog) + ";MultipleActiveResultSets=True'"))
            {
                conn.Open();
                EntityCommand command = conn.CreateCommand();
                command.CommandText = esql;
                command.Parameters.AddRange(parameters);
                var rows = new List<object[]>();
                // SequentialAccess reads columns in order, which GetValues does.
                using (EntityDataReader reader = command.ExecuteReader(CommandBehavior.SequentialAccess))
                {
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        reader.GetValues(row);
                        rows.Add(row);
                    }
                }
                return rows;
            }
        }

        [Fact]
        public void EntityModelsReadRowsWrittenBySql()
        {
            var posted = new DateTime(2025, 1, 2, 3, 4, 5);
            long id;
            using (var conn = new SqlConnection(m_Server.ConnectionString("MXBCOMMS")))
            {
                conn.Open();
                id = InsertJob(conn, null, "Collect totals", posted);
            }

            object[] job = Query("MXBCommsEntities", "MXBCOMMS", "SELECT j.DESCRIPTION, j.POSTED_DATETIME, j.EXECUTED_DATETIME FROM MXBCommsEntities.JOBs AS j WHERE j.ID = @jobId", new EntityParameter("jobId", DbType.Int64) { Value = id }).Single();
            // EXECUTED_DATETIME is not set by InsertJob, so it reads back as DBNull.
            Assert.Equal(new object[] { "Collect totals", posted, DBNull.Value }, job);

            // Created with no catalog because ZALVIRIO does not exist yet; the default data is
            // then loaded into it.
            m_Server.RunScript(Path.Combine("Schema", "ZALVIRIOSchema.sql"), null, "ZALVIRIO");
            m_Server.RunScript("ZALVIRIODefaultData.sql", "ZALVIRIO", "ZALVIRIO");
            // The first start's admin user reaches its rights through USER_IN_ROLE and SECURED_FUNCTIONS_IN_ROLE.
            var rights = Query("TotalsEntities", "ZALVIRIO", "SELECT f.ID FROM ZALVIRIOEntities.USERs AS u CROSS APPLY u.ROLEs AS r CROSS APPLY r.SECURED_FUNCTIONS_IN_ROLE AS f WHERE u.ID = 'admin'");
            Assert.Contains(609, rights.Select(r => (int)r[0]));
        }
    }
}
