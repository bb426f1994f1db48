// Stand-in: a small replacement for SQL Server Management Objects (SMO), not SMO. It holds only the
// members Database calls (CompactDatabase, DeleteDatabase, the restore progress event) and does
// their work by sending T-SQL over the caller's System.Data.SqlClient connection.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;

namespace Microsoft.SqlServer.Management.Common
{
    /// <summary>A server connection over an existing SqlConnection.</summary>
    public class ServerConnection
    {
        public ServerConnection(SqlConnection sqlConnection)
        {
            SqlConnectionObject = sqlConnection;
        }

        public SqlConnection SqlConnectionObject { get; }

        internal DataTable Query(string sql, params object[] values)
        {
            if (SqlConnectionObject.State != ConnectionState.Open) SqlConnectionObject.Open();
            using (var cmd = new SqlCommand(sql, SqlConnectionObject))
            {
                for (int i = 0; i < values.Length; i++) cmd.Parameters.AddWithValue("@p" + i, values[i]);
                var table = new DataTable();
                using (var reader = cmd.ExecuteReader()) table.Load(reader);
                return table;
            }
        }

        internal void Execute(string sql)
        {
            if (SqlConnectionObject.State != ConnectionState.Open) SqlConnectionObject.Open();
            using (var cmd = new SqlCommand(sql, SqlConnectionObject)) cmd.ExecuteNonQuery();
        }
    }
}

namespace Microsoft.SqlServer.Management.Smo
{
    using Microsoft.SqlServer.Management.Common;

    public enum ShrinkMethod { Default = 0, NoTruncate = 1, TruncateOnly = 2, EmptyFile = 3 }

    public class PercentCompleteEventArgs : EventArgs
    {
        public PercentCompleteEventArgs(int percent, string message)
        {
            Percent = percent;
            Message = message;
        }

        public int Percent { get; }
        public string Message { get; }
    }

    public class Server
    {
        public Server(ServerConnection serverConnection)
        {
            ConnectionContext = serverConnection;
            Databases = new DatabaseCollection(this);
        }

        public ServerConnection ConnectionContext { get; }
        public DatabaseCollection Databases { get; }

        /// <summary>Ends every other session that uses the database.</summary>
        public void KillAllProcesses(string databaseName)
        {
            foreach (DataRow row in ConnectionContext.Query("SELECT session_id FROM sys.dm_exec_sessions WHERE database_id = DB_ID(@p0) AND session_id <> @@SPID", databaseName).Rows)
                ConnectionContext.Execute("KILL " + Convert.ToInt32(row[0]));
        }
    }

    public class DatabaseCollection
    {
        private readonly Server m_Server;

        internal DatabaseCollection(Server server)
        {
            m_Server = server;
        }

        /// <summary>The database of that name, or null when the server has none.</summary>
        public Database this[string name]
        {
            get
            {
                DataTable found = m_Server.ConnectionContext.Query("SELECT name FROM sys.databases WHERE name = @p0", name);
                return found.Rows.Count == 0 ? null : new Database(m_Server, (string)found.Rows[0][0]);
            }
        }
    }

    public class LogFile
    {
        internal LogFile(string fileName, double size)
        {
            FileName = fileName;
            Size = size;
        }

        public string FileName { get; }

        /// <summary>Size in KB.</summary>
        public double Size { get; }
    }

    public class Database
    {
        private readonly Server m_Server;
        private DataTable m_Files;

        /// <summary>
        /// Only DatabaseCollection's indexer creates a Database in this stub, since this
        /// constructor is internal, unlike SMO, whose Database(Server, string) constructor is
        /// public.
        /// </summary>
        internal Database(Server server, string name)
        {
            m_Server = server;
            Name = name;
        }

        public string Name { get; }

        private string Quoted => "[" + Name.Replace("]", "]]") + "]";

        private DataTable Files => m_Files ?? (m_Files = m_Server.ConnectionContext.Query(
            "SELECT name, type, size FROM " + Quoted + ".sys.database_files"));

        /// <summary>Size of data and log files in MB (file sizes are in 8 KB pages).</summary>
        public double Size
        {
            get
            {
                double pages = 0;
                foreach (DataRow row in Files.Rows) pages += Convert.ToDouble(row["size"]);
                return pages * 8 / 1024;
            }
        }

        /// <summary>
        /// Builds a new List on each read from the cached file rows of type 1 (log in
        /// sys.database_files), where SMO gives a LogFileCollection.
        /// </summary>
        public IList<LogFile> LogFiles
        {
            get
            {
                var logs = new List<LogFile>();
                foreach (DataRow row in Files.Rows)
                    if (Convert.ToInt32(row["type"]) == 1) logs.Add(new LogFile((string)row["name"], Convert.ToDouble(row["size"]) * 8));
                return logs;
            }
        }

        public int ActiveConnections => Convert.ToInt32(m_Server.ConnectionContext.Query(
            "SELECT COUNT(*) FROM sys.dm_exec_sessions WHERE database_id = DB_ID(@p0)", Name).Rows[0][0]);

        public void Shrink(int percentFreeSpace, ShrinkMethod shrinkMethod)
        {
            string option = shrinkMethod == ShrinkMethod.NoTruncate ? ", NOTRUNCATE" : shrinkMethod == ShrinkMethod.TruncateOnly ? ", TRUNCATEONLY" : "";
            m_Server.ConnectionContext.Execute("DBCC SHRINKDATABASE (" + Quoted + ", " + percentFreeSpace + option + ")");
        }

        /// <summary>Forgets the properties read so far, so they are read again.</summary>
        public void Refresh()
        {
            m_Files = null;
        }

        public void Drop()
        {
            m_Server.ConnectionContext.Execute("DROP DATABASE " + Quoted);
        }
    }
}
