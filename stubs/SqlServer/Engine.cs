// Stand-in: runs the T-SQL that the program sends on SQLite files, one file per catalog, by
// translating only the constructs the program's own SQL, its schema scripts and EF4's SqlClient
// provider use.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    internal static class Catalogs
    {
        public static string DataFolder;
        public static readonly object Lock = new object();

        public static string PathOf(string name)
        {
            return Path.Combine(DataFolder, name.ToUpperInvariant() + ".sqlite");
        }

        public static bool Exists(string name)
        {
            return name.Equals("master", StringComparison.OrdinalIgnoreCase) || File.Exists(PathOf(name));
        }
    }

    internal sealed class SqlError : Exception
    {
        public readonly int Number;
        public SqlError(int number, string message) : base(message) { Number = number; }
    }

    internal sealed class Engine : IDisposable
    {
        private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";

        private static readonly Dictionary<int, Engine> Sessions = new Dictionary<int, Engine>();
        private static int m_LastSpid = 50;

        /// <summary>The session id (@@SPID); Kill ends the session's connection (set by the TDS session).</summary>
        public readonly int Spid;
        public Action Kill;

        private readonly Dictionary<string, SqliteConnection> m_Connections = new Dictionary<string, SqliteConnection>(StringComparer.OrdinalIgnoreCase);
        private readonly HashSet<SqliteConnection> m_InTransaction = new HashSet<SqliteConnection>();
        private bool m_Transaction;
        private long m_RowCount;
        private object m_Identity = DBNull.Value;
        private bool m_BrowseInfo;

        public string CurrentCatalog { get; private set; } = "master";

        static Engine()
        {
            SqliteFunction.RegisterFunction(typeof(CharIndexFunction));
        }

        public Engine()
        {
            lock (Sessions)
            {
                Spid = ++m_LastSpid;
                Sessions[Spid] = this;
            }
        }

        public void Dispose()
        {
            lock (Sessions) Sessions.Remove(Spid);
            foreach (SqliteConnection c in m_Connections.Values) c.Dispose();
            m_Connections.Clear();
        }

        /// <summary>Switches the session's catalog; returns an error text when it does not exist.</summary>
        public string Use(string catalog)
        {
            if (!Catalogs.Exists(catalog)) return "Database '" + catalog + "' does not exist.";
            // The catalog name is kept in upper case whatever case it was created or used with, so
            // the ENVCHANGE sent for USE gives it that way, unlike SQL Server, which keeps the
            // case of the name given to CREATE DATABASE.
            CurrentCatalog = catalog.Equals("master", StringComparison.OrdinalIgnoreCase) ? "master" : catalog.ToUpperInvariant();
            return null;
        }

        private SqliteConnection Connection()
        {
            SqliteConnection c;
            if (!m_Connections.TryGetValue(CurrentCatalog, out c))
            {
                bool master = CurrentCatalog == "master";
                // A catalog dropped while this session was in it stays absent until it is created again (SQLite would
                // otherwise make an empty file, which Database then takes for an existing catalog).
                if (!Catalogs.Exists(CurrentCatalog)) throw new SqlError(911, "Database '" + CurrentCatalog + "' does not exist.");
                // master is a fresh in-memory SQLite database for each session, so tables made in
                // master last only as long as that session and no other session sees them, unlike
                // SQL Server's master, which is one persistent database shared by all sessions.
                c = new SqliteConnection("Data Source=" + (master ? ":memory:" : Catalogs.PathOf(CurrentCatalog) + ";FailIfMissing=True") + ";Version=3;");
                c.Open();
                // A PRAGMA returns a row; Scalar reads and releases it so that no statement keeps a lock.
                Scalar(c, "PRAGMA busy_timeout=30000");
                // This sysobjects lists user tables only, all with xtype 'U' and the table name as
                // id, whereas SQL Server's sysobjects holds every object type with integer ids.
                foreach (string statement in new[]
                {
                    "CREATE TABLE IF NOT EXISTS __columns (tbl TEXT, col TEXT, typ TEXT, ident INTEGER, ord INTEGER)",
                    "CREATE TABLE IF NOT EXISTS __identity (tbl TEXT PRIMARY KEY, last INTEGER)",
                    "CREATE TEMP VIEW sysobjects AS SELECT name AS name, 'U' AS xtype, name AS id FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE '\\_\\_%' ESCAPE '\\' AND name NOT LIKE 'sqlite%'",
                    "CREATE TEMP VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT '" + CurrentCatalog + "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, tbl AS TABLE_NAME, col AS COLUMN_NAME, ord AS ORDINAL_POSITION, typ AS DATA_TYPE FROM main.__columns",
                    "CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT '" + CurrentCatalog + "' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, 'BASE TABLE' AS TABLE_TYPE FROM sysobjects",
                })
                {
                    Run(c, statement);
                }
                m_Connections[CurrentCatalog] = c;
            }
            // Each catalog the transaction touches gets its own SQLite transaction, begun on first
            // use and ended file by file in EndTransaction, so a commit across catalogs is not one
            // unit as it is within one SQL Server instance.
            if (m_Transaction && m_InTransaction.Add(c)) Run(c, "BEGIN IMMEDIATE");
            return c;
        }

        /// <summary>catalog.dbo.name from another catalog: attaches that catalog's file; returns its schema name (null for the current catalog).</summary>
        public string Attach(string catalog)
        {
            if (catalog.Equals(CurrentCatalog, StringComparison.OrdinalIgnoreCase) || catalog.Equals("master", StringComparison.OrdinalIgnoreCase) || !Catalogs.Exists(catalog)) return null;
            string alias = catalog.ToUpperInvariant();
            SqliteConnection c = Connection();
            if (Scalar(c, "SELECT 1 FROM pragma_database_list WHERE name = @a0", alias) == null) Run(c, "ATTACH DATABASE @a0 AS \"" + alias + "\"", Catalogs.PathOf(alias));
            return "\"" + alias + "\"";
        }

        private static void Run(SqliteConnection c, string sql, params object[] args)
        {
            using (var cmd = new SqliteCommand(sql, c))
            {
                for (int i = 0; i < args.Length; i++) cmd.Parameters.Add(new SqliteParameter("@a" + i, args[i]));
                cmd.ExecuteNonQuery();
            }
        }

        private static object Scalar(SqliteConnection c, string sql, params object[] args)
        {
            using (var cmd = new SqliteCommand(sql, c))
            {
                for (int i = 0; i < args.Length; i++) cmd.Parameters.Add(new SqliteParameter("@a" + i, args[i]));
                return cmd.ExecuteScalar();
            }
        }

        public void BeginTransaction()
        {
            // A second BEGIN adds no nesting level, so the first COMMIT or ROLLBACK ends the whole
            // transaction, whereas SQL Server's COMMIT of a nested transaction only lowers
            // @@TRANCOUNT.
            m_Transaction = true;
        }

        public void Commit() { EndTransaction("COMMIT"); }
        public void Rollback() { EndTransaction("ROLLBACK"); }

        private void EndTransaction(string command)
        {
            foreach (SqliteConnection c in m_InTransaction) Run(c, command);
            m_InTransaction.Clear();
            m_Transaction = false;
        }

        /// <summary>Runs a batch; writes one result or count per statement, then the final DONE.</summary>
        public void ExecuteBatch(string sql, Dictionary<string, object> parameters, TdsWriter w, bool rpc)
        {
            byte inner = rpc ? TdsWriter.TokenDoneInProc : TdsWriter.TokenDone;
            List<List<Token>> statements;
            try
            {
                statements = Sql.Split(Sql.Tokenize(sql));
            }
            catch (Exception ex)
            {
                Fail(w, rpc, ex);
                return;
            }

            for (int i = 0; i < statements.Count; i++)
            {
                try
                {
                    Execute(statements[i], parameters, w, inner, rpc || i < statements.Count - 1);
                }
                catch (Exception ex)
                {
                    // The first failing statement ends the batch and the rest are not run, while
                    // SQL Server goes on with the next statement after many severity-16 errors,
                    // such as a constraint violation, unless XACT_ABORT is on.
                    Fail(w, rpc, ex);
                    return;
                }
            }

            if (rpc)
            {
                w.Byte(0x79); w.Int(0);
                w.Done(TdsWriter.TokenDoneProc, 0, 0, 0);
            }
            else if (statements.Count == 0)
            {
                w.Done(TdsWriter.TokenDone, 0, 0, 0);
            }
        }

        private static void Fail(TdsWriter w, bool rpc, Exception ex)
        {
            Console.Error.WriteLine("error: " + ex.Message);
            var known = ex as SqlError;
            bool range = ex.Message.Contains("datetime_range");
            // SQLite failures other than UNIQUE and the datetime range check all come out as error
            // 50000 with SQLite's own message text, where SQL Server would give the number and
            // wording of that error.
            int number = known != null ? known.Number : ex.Message.Contains("UNIQUE constraint") ? 2627 : range ? 242 : 50000;
            w.Error(number, 16, range ? "The conversion of a datetime2 data type to a datetime data type resulted in an out-of-range value." : ex.Message);
            w.Done(rpc ? TdsWriter.TokenDoneProc : TdsWriter.TokenDone, 0x02, 0, 0);
        }

        private void Execute(List<Token> s, Dictionary<string, object> parameters, TdsWriter w, byte done, bool more)
        {
            ushort moreFlag = (ushort)(more ? 0x01 : 0);
            string first = s[0].Upper, second = s.Count > 1 ? s[1].Upper : "";

            switch (first)
            {
                case "USE":
                    {
                        string error = Use(s[1].Text);
                        if (error != null) throw new SqlError(911, error);
                        w.EnvChange(1, CurrentCatalog, "master");
                        w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                case "KILL":
                    {
                        Engine victim;
                        lock (Sessions) Sessions.TryGetValue(int.Parse(s[1].Text, Inv), out victim);
                        if (victim == null) throw new SqlError(6106, "Process ID " + s[1].Text + " is not an active process ID.");
                        // Any session of this process, the caller's own included, is ended here;
                        // SQL Server refuses KILL of one's own session with error 6104.
                        if (victim.Kill != null) victim.Kill();
                        w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                // SET options other than NO_BROWSETABLE, PRINT and DECLARE are accepted and do
                // nothing: PRINT sends no message and DECLARE makes no variable, so a later @name
                // must come from the RPC's parameters or it fails with error 137.
                case "SET": case "PRINT": case "DECLARE":
                    // SqlClient asks for the base tables and keys of a KeyInfo read with SET NO_BROWSETABLE ON.
                    if (second == "NO_BROWSETABLE") m_BrowseInfo = s[2].Upper == "ON";
                    w.Done(done, moreFlag, 0, 0);
                    return;
                case "BEGIN": case "COMMIT": case "ROLLBACK":
                    if (first == "BEGIN") BeginTransaction(); else if (first == "COMMIT") Commit(); else Rollback();
                    w.Done(done, moreFlag, 0, 0);
                    return;
                case "DBCC":
                    if (second == "CHECKIDENT")
                    {
                        string table = s[3].Text;
                        long seed = s.Count > 7 && s[7].Kind == TokenKind.Number ? long.Parse(s[7].Text, Inv) : 0;
                        // The next identity value is one above the larger of this stored value and
                        // the table's highest identity, so reseeding below values already in the
                        // table has no effect, unlike SQL Server, which goes on from the new seed.
                        Run(Connection(), "INSERT OR REPLACE INTO __identity (tbl, last) VALUES (@a0, @a1)", table, seed);
                        Run(Connection(), "UPDATE __identity SET last = NULL WHERE tbl = @a0 AND last = 0", table);
                    }
                    if (second == "SHRINKDATABASE")
                    {
                        if (s[3].Text == "0") s[3] = new Token(TokenKind.Word, CurrentCatalog);
                        // Compacts the catalog's file and empties its write-ahead log.
                        if (!Catalogs.Exists(s[3].Text)) throw new SqlError(911, "Database '" + s[3].Text + "' does not exist.");
                        using (var file = new SqliteConnection("Data Source=" + Catalogs.PathOf(s[3].Text) + ";Version=3;"))
                        {
                            file.Open();
                            Scalar(file, "PRAGMA busy_timeout=30000");
                            Run(file, "VACUUM");
                            Scalar(file, "PRAGMA wal_checkpoint(TRUNCATE)");
                        }
                    }
                    w.Done(done, moreFlag, 0, 0);
                    return;
                case "IF":
                    {
                        bool negate = second == "NOT";
                        int open = s.FindIndex(t => t.Text == "(");
                        int close = Sql.Match(s, open);
                        if (s[open - 1].Upper != "EXISTS" || close + 1 >= s.Count) throw new SqlError(102, "Only IF [NOT] EXISTS (...) statement is supported by the SQL Server stand-in.");
                        var conditionUsed = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
                        string query = "SELECT EXISTS (" + Sql.Translate(s.Skip(open + 1).Take(close - open - 1).ToList(), this, conditionUsed) + ")";
                        bool exists;
                        using (var cmd = new SqliteCommand(query, Connection()))
                        {
                            foreach (KeyValuePair<string, object> p in parameters)
                                if (conditionUsed.Contains(p.Key.TrimStart('@'))) cmd.Parameters.Add(new SqliteParameter("@" + p.Key.TrimStart('@').ToLowerInvariant(), ToStored(p.Value)));
                            exists = System.Convert.ToInt64(cmd.ExecuteScalar()) != 0;
                        }
                        if (exists != negate) Execute(s.Skip(close + 1).ToList(), parameters, w, done, more);
                        else w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                case "BULK":
                    {
                        int from = s.FindIndex(t => t.Upper == "FROM");
                        int format = s.FindIndex(t => t.Upper == "FORMATFILE");
                        if (format < 0) throw new SqlError(4860, "The SQL Server stand-in takes BULK INSERT with a FORMATFILE only.");
                        long rows = BulkInsert(Sql.Name(s, 2, from).TrimStart('#'), s[from + 1].Text, s[format + 2].Text, s.Any(t => t.Upper == "KEEPIDENTITY"));
                        m_RowCount = rows;
                        w.Done(done, (ushort)(moreFlag | 0x10), 0, rows);
                        return;
                    }
                case "ALTER":
                    // ALTER TABLE ... CHECK or NOCHECK CONSTRAINT is accepted and does nothing, so
                    // constraints stay enforced, while SQL Server turns checking of the named
                    // constraints on or off.
                    if (s.Any(t => t.Upper == "CONSTRAINT") && s.Any(t => t.Upper == "CHECK" || t.Upper == "NOCHECK"))
                    {
                        w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                    break;
                case "CREATE": case "DROP":
                    if (second == "DATABASE")
                    {
                        CreateOrDropDatabase(first == "CREATE", s[2].Text);
                        w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                    if (first == "CREATE" && second == "TABLE")
                    {
                        CreateTable(s);
                        w.Done(done, moreFlag, 0, 0);
                        return;
                    }
                    break;
            }

            SqliteConnection c = Connection();
            object identity = null;
            if (first == "INSERT") identity = PrepareInsert(c, ref s);
            if (first == "DELETE") s = Sql.RewriteDelete(s);
            if (first == "SELECT") s = Sql.RewriteSelectInto(s);

            var used = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            string text = Sql.Translate(s, this, used);
            if (Environment.GetEnvironmentVariable("SQLSTANDIN_TRACE") != null) Console.Error.WriteLine(CurrentCatalog + "> " + text);
            using (var cmd = new SqliteCommand(text, c))
            {
                foreach (KeyValuePair<string, object> p in parameters)
                {
                    if (used.Contains(p.Key.TrimStart('@'))) cmd.Parameters.Add(new SqliteParameter("@" + p.Key.TrimStart('@').ToLowerInvariant(), ToStored(p.Value)));
                }
                foreach (string name in used)
                {
                    if (!parameters.Keys.Any(k => k.TrimStart('@').Equals(name, StringComparison.OrdinalIgnoreCase)))
                        throw new SqlError(137, "Must declare the scalar variable \"@" + name + "\".");
                }

                using (SqliteDataReader reader = cmd.ExecuteReader())
                {
                    if (reader.FieldCount > 0)
                    {
                        long rows = WriteRows(reader, w, name => ExpressionType(c, Sql.Tokenize(text), name, 0), m_BrowseInfo);
                        m_RowCount = rows;
                        w.Done(done, (ushort)(moreFlag | 0x10), 0xC1, rows);
                    }
                    else
                    {
                        int affected = reader.RecordsAffected;
                        bool counted = first == "INSERT" || first == "UPDATE" || first == "DELETE";
                        m_RowCount = counted ? Math.Max(0, affected) : 0;
                        if (identity != null && affected > 0) m_Identity = identity;
                        w.Done(done, (ushort)(moreFlag | (counted ? 0x10 : 0)), 0, m_RowCount);
                    }
                }
            }
        }

        /// <summary>
        /// BULK INSERT of a character data file described by an XML format file (BCPFORMAT: RECORD/FIELD
        /// terminators, ROW/COLUMN names and types); empty fields are NULL, binary fields hex.
        /// Without KEEPIDENTITY the identity column gets new values.
        /// </summary>
        private long BulkInsert(string table, string dataFile, string formatFile, bool keepIdentity)
        {
            if (!File.Exists(dataFile)) throw new SqlError(4860, "Cannot bulk load. The file \"" + dataFile + "\" does not exist.");
            System.Xml.Linq.XElement root = System.Xml.Linq.XElement.Load(formatFile);
            System.Xml.Linq.XNamespace xsi = "http://www.w3.org/2001/XMLSchema-instance";
            List<string> terminators = root.Descendants().Where(e => e.Name.LocalName == "FIELD").Select(e => ((string)e.Attribute("TERMINATOR")).Replace("\\0", "").Replace("\\t", "\t").Replace("\\n", "\n").Replace("\\r", "\r")).ToList();
            List<System.Xml.Linq.XElement> columns = root.Descendants().Where(e => e.Name.LocalName == "COLUMN").ToList();
            SqliteConnection c = Connection();
            string identity = Scalar(c, "SELECT col FROM __columns WHERE tbl = @a0 AND ident = 1", table) as string;
            List<int> kept = Enumerable.Range(0, columns.Count).Where(n => keepIdentity || !((string)columns[n].Attribute("NAME")).Equals(identity, StringComparison.OrdinalIgnoreCase)).ToList();
            string insert = "INSERT INTO \"" + table + "\" (" + string.Join(", ", kept.Select(n => "\"" + (string)columns[n].Attribute("NAME") + "\"").Concat(kept.Count < columns.Count ? new[] { "\"" + identity + "\"" } : new string[0]))
                + ") VALUES (" + string.Join(", ", Enumerable.Range(0, kept.Count + (kept.Count < columns.Count ? 1 : 0)).Select(n => "@a" + n)) + ")";
            string text = File.ReadAllText(dataFile, System.Text.Encoding.Unicode);
            long rows = 0;
            int at = 0;
            while (at < text.Length)
            {
                var values = new List<object>();
                for (int f = 0; f < terminators.Count; f++)
                {
                    int end = text.IndexOf(terminators[f], at, StringComparison.Ordinal);
                    if (end < 0) end = text.Length;
                    string field = text.Substring(at, end - at);
                    at = end + terminators[f].Length;
                    string type = (string)columns[f].Attribute(xsi + "type");
                    values.Add(field.Length == 0 ? (object)DBNull.Value : type == "SQLVARYBIN" || type == "SQLBINARY" || type == "SQLIMAGE" ? Enumerable.Range(0, field.Length / 2).Select(n => System.Convert.ToByte(field.Substring(2 * n, 2), 16)).ToArray() : (object)field);
                }
                var args = kept.Select(n => values[n]).ToList();
                if (kept.Count < columns.Count)
                {
                    long next = System.Convert.ToInt64(Scalar(c, "SELECT MAX(IFNULL((SELECT last FROM __identity WHERE tbl = @a0), 0), IFNULL((SELECT MAX(\"" + identity + "\") FROM \"" + table + "\"), 0)) + 1", table));
                    Run(c, "INSERT OR REPLACE INTO __identity (tbl, last) VALUES (@a0, @a1)", table, next);
                    args.Add(next);
                }
                Run(c, insert, args.ToArray());
                rows++;
            }
            return rows;
        }

        /// <summary>sys.databases, sys.dm_exec_sessions and [db].sys.database_files as derived tables.</summary>
        public string SystemView(string view, string catalog)
        {
            var rows = new List<string>();
            switch (view.ToLowerInvariant())
            {
                case "databases":
                    foreach (KeyValuePair<string, int> d in DatabaseIds()) rows.Add("SELECT '" + d.Key + "' AS name, " + d.Value + " AS database_id");
                    break;
                case "dm_exec_sessions":
                    Dictionary<string, int> ids = DatabaseIds();
                    lock (Sessions)
                        foreach (Engine e in Sessions.Values)
                            rows.Add("SELECT " + e.Spid + " AS session_id, " + (ids.ContainsKey(e.CurrentCatalog) ? ids[e.CurrentCatalog] : 1) + " AS database_id");
                    break;
                case "database_files":
                    string path = Catalogs.PathOf(catalog ?? CurrentCatalog);
                    foreach (string file in new[] { path, path + "-wal" })
                        rows.Add("SELECT '" + Path.GetFileName(file) + "' AS name, " + (file == path ? 0 : 1) + " AS type, " + (File.Exists(file) ? new FileInfo(file).Length / 8192 : 0) + " AS size");
                    break;
                default:
                    throw new SqlError(208, "Invalid object name 'sys." + view + "'.");
            }
            return "(" + string.Join(" UNION ALL ", rows) + ")";
        }

        private static Dictionary<string, int> DatabaseIds()
        {
            var ids = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase) { { "master", 1 } };
            // Ids are 1 for master and 5 upward for the catalog files in name order, so an id
            // shifts when a file sorting before it is created or dropped; SQL Server keeps each
            // database's id and lists tempdb, model and msdb as 2 to 4.
            int next = 5;
            foreach (string file in Directory.GetFiles(Catalogs.DataFolder, "*.sqlite").OrderBy(f => f, StringComparer.Ordinal))
                ids[Path.GetFileNameWithoutExtension(file)] = next++;
            return ids;
        }

        public string RowCountLiteral { get { return m_RowCount.ToString(Inv); } }
        public string IdentityLiteral { get { return m_Identity is DBNull ? "NULL" : System.Convert.ToString(m_Identity, Inv); } }

        private void CreateOrDropDatabase(bool create, string name)
        {
            lock (Catalogs.Lock)
            {
                string path = Catalogs.PathOf(name);
                if (create)
                {
                    if (File.Exists(path)) throw new SqlError(1801, "Database '" + name + "' already exists. Choose a different database name.");
                    using (var c = new SqliteConnection("Data Source=" + path + ";Version=3;"))
                    {
                        c.Open();
                        Scalar(c, "PRAGMA journal_mode=WAL");
                    }
                }
                else
                {
                    if (!File.Exists(path)) throw new SqlError(3701, "Cannot drop the database '" + name + "', because it does not exist.");
                    SqliteConnection c;
                    // No check is made for other sessions in the catalog; only this session's
                    // connection is closed before the files go, whereas SQL Server refuses with
                    // error 3702 while the database is in use.
                    if (m_Connections.TryGetValue(name, out c)) { c.Dispose(); m_Connections.Remove(name); }
                    SqliteConnection.ClearAllPools();
                    foreach (string f in new[] { path, path + "-wal", path + "-shm" }) if (File.Exists(f)) File.Delete(f);
                }
            }
        }

        /// <summary>CREATE TABLE: keeps the T-SQL type names (SQLite returns them as declared types) and records them with the identity column.</summary>
        private void CreateTable(List<Token> s)
        {
            int open = s.FindIndex(t => t.Text == "(");
            string table = Sql.Name(s, 2, open);
            // A # or ## name becomes a SQLite TEMP table of this session's connection under the
            // name without its #s, so a ## table is not shared between sessions as a SQL Server
            // global temporary table is.
            bool temp = table.StartsWith("#");
            table = table.TrimStart('#');
            int close = Sql.Match(s, open);
            var defs = new List<string>();
            var columns = new List<Tuple<string, string, bool>>();
            foreach (List<Token> def in Sql.SplitArgs(s, open, close))
            {
                string head = def[0].Upper;
                if (def[0].Kind == TokenKind.Word && (head == "CONSTRAINT" || head == "PRIMARY" || head == "FOREIGN" || head == "UNIQUE" || head == "CHECK"))
                {
                    defs.Add(Sql.Translate(def.Where(t => t.Upper != "CLUSTERED" && t.Upper != "NONCLUSTERED").ToList(), this, null));
                    continue;
                }
                string column = def[0].Text;
                string type = def[1].Text.ToLowerInvariant();
                int i = 2;
                string args = "";
                if (i < def.Count && def[i].Text == "(")
                {
                    int end = Sql.Match(def, i);
                    args = "(" + string.Join("", def.Skip(i + 1).Take(end - i - 1).Select(t => t.Text.ToLowerInvariant())) + ")";
                    i = end + 1;
                }
                bool identity = false;
                var rest = new List<Token>();
                for (; i < def.Count; i++)
                {
                    if (def[i].Upper == "IDENTITY")
                    {
                        identity = true;
                        // The seed and increment given to IDENTITY are skipped: new values always
                        // continue one above the highest so far, where SQL Server starts at the
                        // seed and steps by the increment.
                        if (i + 1 < def.Count && def[i + 1].Text == "(") i = Sql.Match(def, i + 1);
                    }
                    else if (def[i].Upper != "CLUSTERED" && def[i].Upper != "NONCLUSTERED") rest.Add(def[i]);
                }
                columns.Add(Tuple.Create(column, type, identity));
                // SQL Server's default collation ignores case; so do text columns here (ASCII letters).
                bool text = type.EndsWith("char") || type.EndsWith("text") || type == "sysname";
                // SQLite keeps the declared length but does not enforce it, so a value longer than
                // varchar(n) or nvarchar(n) is stored whole instead of being refused with a
                // truncation error as on SQL Server.
                defs.Add("\"" + column + "\" " + type + (args == "(max)" ? "" : args) + (text ? " COLLATE NOCASE " : " ") + Sql.Translate(rest, this, null));
                // datetime and smalldatetime hold a narrower range than datetime2; SQL Server refuses values outside it (error 242).
                if (type == "datetime" || type == "smalldatetime")
                    defs[defs.Count - 1] += " CONSTRAINT \"datetime_range\" CHECK (\"" + column + "\" BETWEEN '" + (type == "datetime" ? "1753-01-01' AND '9999-12-31 23:59:59.997'" : "1900-01-01' AND '2079-06-06 23:59:00.000'") + ")";
            }

            SqliteConnection c = Connection();
            Run(c, "CREATE " + (temp ? "TEMP " : "") + "TABLE \"" + table + "\" (" + string.Join(", ", defs) + ")");
            // Temp tables get no __columns rows, so PrepareInsert fills in no IDENTITY column of
            // theirs, while SQL Server numbers identity columns of temporary tables too.
            if (temp) return;
            for (int n = 0; n < columns.Count; n++)
                Run(c, "INSERT INTO __columns (tbl, col, typ, ident, ord) VALUES (@a0, @a1, @a2, @a3, @a4)", table, columns[n].Item1, columns[n].Item2, columns[n].Item3 ? 1 : 0, n + 1);
        }

        /// <summary>INSERT into a table with an identity column that the statement leaves out: fills in the next value.</summary>
        private object PrepareInsert(SqliteConnection c, ref List<Token> s)
        {
            if (s[1].Upper != "INTO")
            {
                s = new List<Token>(s);
                s.Insert(1, new Token(TokenKind.Word, "INTO"));
            }
            int i = 2;
            while (i + 1 < s.Count && s[i + 1].Text == ".") i += 2;
            string table = s[i].Text.TrimStart('#');

            string identityColumn = Scalar(c, "SELECT col FROM __columns WHERE tbl = @a0 AND ident = 1", table) as string;
            if (identityColumn == null) return null;

            int listOpen = i + 1 < s.Count && s[i + 1].Text == "(" ? i + 1 : -1;
            int listClose = listOpen < 0 ? -1 : Sql.Match(s, listOpen);
            int values = s.FindIndex(listClose < 0 ? i + 1 : listClose + 1, t => t.Upper == "VALUES");
            // An INSERT without VALUES, such as INSERT ... SELECT, gets no identity value filled
            // in here, whereas SQL Server numbers each inserted row.
            if (values < 0) return null;
            var named = listOpen < 0 ? new List<string>() : Sql.SplitArgs(s, listOpen, listClose).Select(a => a[0].Text).ToList();
            // An identity column named in the column list takes the given value as is, with no
            // IDENTITY_INSERT check; SQL Server refuses such an insert with error 544 unless SET
            // IDENTITY_INSERT is ON, a SET that Execute ignores.
            if (named.Any(n => n.Equals(identityColumn, StringComparison.OrdinalIgnoreCase))) return null;

            long next = System.Convert.ToInt64(Scalar(c, "SELECT MAX(IFNULL((SELECT last FROM __identity WHERE tbl = @a0), 0), IFNULL((SELECT MAX(\"" + identityColumn + "\") FROM \"" + table + "\"), 0)) + 1", table));
            Run(c, "INSERT OR REPLACE INTO __identity (tbl, last) VALUES (@a0, @a1)", table, next);

            var rebuilt = new List<Token>(s.Take(i + 1));
            rebuilt.Add(new Token(TokenKind.Symbol, "("));
            rebuilt.Add(new Token(TokenKind.Quoted, identityColumn));
            if (listOpen < 0)
            {
                using (var cmd = new SqliteCommand("SELECT col FROM __columns WHERE tbl = @a0 AND ident = 0 ORDER BY ord", c))
                {
                    cmd.Parameters.Add(new SqliteParameter("@a0", table));
                    using (SqliteDataReader r = cmd.ExecuteReader())
                        while (r.Read()) { rebuilt.Add(new Token(TokenKind.Symbol, ",")); rebuilt.Add(new Token(TokenKind.Quoted, r.GetString(0))); }
                }
                rebuilt.Add(new Token(TokenKind.Symbol, ")"));
            }
            else
            {
                rebuilt.Add(new Token(TokenKind.Symbol, ","));
                rebuilt.AddRange(s.Skip(listOpen + 1).Take(listClose - listOpen));
            }
            int valuesOpen = values + 1;
            rebuilt.AddRange(s.Skip(listClose < 0 ? i + 1 : listClose + 1).Take(valuesOpen - (listClose < 0 ? i + 1 : listClose + 1) + 1));
            rebuilt.Add(new Token(TokenKind.Number, next.ToString(Inv)));
            rebuilt.Add(new Token(TokenKind.Symbol, ","));
            rebuilt.AddRange(s.Skip(valuesOpen + 1));
            s = rebuilt;
            return next;
        }

        private static object ToStored(object v)
        {
            // DateTime parameters are stored to the millisecond, so a datetime2 value loses the
            // digits below that which SQL Server keeps down to 100 ns.
            if (v is DateTime) return ((DateTime)v).ToString(DateFormat, Inv);
            if (v is TimeSpan) return ((TimeSpan)v).ToString("hh\\:mm\\:ss\\.fffffff", Inv);
            if (v is bool) return (bool)v ? 1L : 0L;
            // decimal is stored as double, so values with more than about 15 significant digits
            // come back rounded, unlike SQL Server's exact decimal.
            if (v is decimal) return (double)(decimal)v;
            if (v is Guid) return v.ToString();
            return v;
        }

        private static string ColumnType(SqliteConnection c, string table, string column)
        {
            return Scalar(c, "SELECT typ FROM __columns WHERE tbl = @a0 COLLATE NOCASE AND col = @a1 COLLATE NOCASE", table, column) as string;
        }

        /// <summary>
        /// The SQL Server type of a result column that SQLite gives no declared type (aggregates, columns
        /// of derived tables): follows "expression AS name" back to a table column.
        /// </summary>
        private static string ExpressionType(SqliteConnection c, List<Token> t, string name, int depth)
        {
            if (depth > 8) return null;
            for (int i = 1; i + 1 < t.Count; i++)
            {
                if (t[i].Upper != "AS" || !t[i + 1].Text.Equals(name, StringComparison.OrdinalIgnoreCase)) continue;
                int start = i - 1, level = 0;
                while (start > 0)
                {
                    if (t[start].Text == ")") level++;
                    if (t[start].Text == "(") { if (level == 0) break; level--; }
                    if (level == 0 && (t[start - 1].Text == "," || t[start - 1].Upper == "SELECT" || t[start - 1].Upper == "DISTINCT" || t[start - 1].Text == "(")) break;
                    start--;
                }
                string found = ItemType(c, t, t.Skip(start).Take(i - start).ToList(), depth);
                if (found != null) return found;
            }
            return null;
        }

        private static string ItemType(SqliteConnection c, List<Token> all, List<Token> e, int depth)
        {
            if (e.Count == 0) return null;
            string head = e[0].Upper;
            if (head == "COUNT") return "int";
            if (head == "CAST" || head == "CASE")
            {
                int level = 0;
                for (int i = 1; i < e.Count; i++)
                {
                    if (e[i].Text == "(") level++;
                    if (e[i].Text == ")") level--;
                    if (head == "CAST" && level == 1 && e[i].Upper == "AS") return string.Concat(e.Skip(i + 1).Take(e.Count - i - 2).Select(x => x.Text));
                    if (head == "CASE" && level == 0 && e[i].Upper == "THEN")
                    {
                        int end = i + 1;
                        while (end < e.Count && !(e[end].Upper == "WHEN" || e[end].Upper == "ELSE" || e[end].Upper == "END")) end++;
                        return ItemType(c, all, e.Skip(i + 1).Take(end - i - 1).ToList(), depth);
                    }
                }
                return null;
            }
            if ((head == "MAX" || head == "MIN" || head == "SUM" || head == "ABS") && e.Count > 3) return ItemType(c, all, e.Skip(2).Take(e.Count - 3).ToList(), depth);
            string alias = e.Count == 3 && e[1].Text == "." ? e[0].Text : null;
            string column = e.Count == 3 && e[1].Text == "." ? e[2].Text : e.Count == 1 && e[0].Kind != TokenKind.Number && e[0].Kind != TokenKind.String ? e[0].Text : null;
            if (column == null) return null;
            for (int i = 1; i + 1 < all.Count; i++)
            {
                bool named = alias == null ? all[i - 1].Upper == "FROM" || all[i - 1].Upper == "JOIN" : all[i].Upper == "AS" && all[i + 1].Text.Equals(alias, StringComparison.OrdinalIgnoreCase);
                if (!named) continue;
                int tableIndex = alias == null ? i : i - 1;
                if (all[tableIndex].Text == ")") return ExpressionType(c, all, column, depth + 1);
                string type = ColumnType(c, all[tableIndex].Text, column);
                if (type != null) return type;
            }
            return null;
        }

        private static long WriteRows(SqliteDataReader reader, TdsWriter w, Func<string, string> expressionType, bool browseInfo)
        {
            System.Data.DataTable schema = browseInfo ? reader.GetSchemaTable() : null;
            int n = reader.FieldCount;
            var columns = new List<ResultColumn>();
            var declared = new bool[n];
            for (int i = 0; i < n; i++)
            {
                // An unnamed expression has no column name in SQL Server.
                string name = reader.GetName(i);
                var c = new ResultColumn { Name = name.IndexOfAny(new[] { '(', ' ' }) >= 0 ? "" : name };
                declared[i] = Declared(reader.GetDataTypeName(i), c) || (name != "" && Declared(expressionType(name), c));
                columns.Add(c);
            }

            var rows = new List<object[]>();
            while (reader.Read())
            {
                var row = new object[n];
                for (int i = 0; i < n; i++) row[i] = Raw(reader, i);
                rows.Add(row);
            }

            for (int i = 0; i < n; i++)
            {
                if (!declared[i]) Infer(columns[i], rows.Select(r => r[i]));
                foreach (object[] row in rows) row[i] = ToColumnValue(columns[i], row[i]);
                if (columns[i].Kind == ColumnKind.NVarChar) columns[i].Long = rows.Any(r => r[i] is string && ((string)r[i]).Length > 4000);
                if (columns[i].Kind == ColumnKind.VarBinary) columns[i].Long = rows.Any(r => r[i] is byte[] && ((byte[])r[i]).Length > 8000);
            }

            w.ColumnMetadata(columns);
            if (schema != null)
            {
                // TABNAME and COLINFO: each column's base table (none for an expression) and whether it is a key.
                List<string> tables = schema.Rows.Cast<System.Data.DataRow>().Select(r => r["BaseTableName"] as string).Where(t => !string.IsNullOrEmpty(t)).Distinct().ToList();
                w.TableNames(tables);
                w.ColumnInfo(schema.Rows.Cast<System.Data.DataRow>().Select(r => Tuple.Create(tables.IndexOf(r["BaseTableName"] as string) + 1, r["IsKey"] as bool? == true)).ToList());
            }
            foreach (object[] row in rows) w.Row(columns, row);
            return rows.Count;
        }

        private static object Raw(SqliteDataReader reader, int i)
        {
            if (reader.IsDBNull(i)) return null;
            try { return reader.GetValue(i); }
            catch (Exception)
            {
                try { return reader.GetString(i); }
                catch (Exception) { return null; }
            }
        }

        private static bool Declared(string declared, ResultColumn c)
        {
            if (string.IsNullOrEmpty(declared)) return false;
            string d = declared.ToLowerInvariant();
            int paren = d.IndexOf('(');
            string type = (paren < 0 ? d : d.Substring(0, paren)).Trim();
            if (paren > 0)
            {
                string[] parts = d.Substring(paren + 1).TrimEnd(')').Split(',');
                byte p;
                if (byte.TryParse(parts[0].Trim(), out p)) c.Precision = p;
                if (parts.Length > 1 && byte.TryParse(parts[1].Trim(), out p)) c.Scale = p;
            }
            switch (type)
            {
                case "tinyint": c.Kind = ColumnKind.TinyInt; return true;
                case "smallint": c.Kind = ColumnKind.SmallInt; return true;
                case "int": c.Kind = ColumnKind.Int; return true;
                case "bigint": c.Kind = ColumnKind.BigInt; return true;
                case "bit": c.Kind = ColumnKind.Bit; return true;
                case "float": case "real": c.Kind = ColumnKind.Float; return true;
                case "decimal": case "numeric": c.Kind = ColumnKind.Decimal; return true;
                case "money": case "smallmoney": c.Kind = ColumnKind.Decimal; c.Precision = 19; c.Scale = 4; return true;
                case "datetime": case "smalldatetime": c.Kind = ColumnKind.DateTime; return true;
                case "datetime2": c.Kind = ColumnKind.DateTime2; return true;
                case "date": c.Kind = ColumnKind.Date; return true;
                case "time": c.Kind = ColumnKind.Time; return true;
                case "nvarchar": case "varchar": case "nchar": case "char": case "ntext": case "text": case "xml": case "sysname": c.Kind = ColumnKind.NVarChar; return true;
                case "varbinary": case "binary": case "image": c.Kind = ColumnKind.VarBinary; return true;
                case "uniqueidentifier": c.Kind = ColumnKind.Guid; return true;
                default: return false;
            }
        }

        private static void Infer(ResultColumn c, IEnumerable<object> values)
        {
            // Without a declared or traced type the kind comes from the values read: no non-null
            // value gives int, all integers give int or bigint by range; SQL Server instead
            // reports the expression's own type whatever the rows hold.
            List<object> present = values.Where(v => v != null).ToList();
            if (present.Count == 0) c.Kind = ColumnKind.Int;
            else if (present.All(v => v is long || v is int || v is short || v is byte || v is bool))
                c.Kind = present.All(v => System.Convert.ToInt64(v) >= int.MinValue && System.Convert.ToInt64(v) <= int.MaxValue) ? ColumnKind.Int : ColumnKind.BigInt;
            else if (present.All(v => v is double || v is float || v is long || v is int)) c.Kind = ColumnKind.Float;
            else if (present.All(v => v is decimal)) c.Kind = ColumnKind.Decimal;
            else if (present.All(v => v is DateTime || (v is string && IsDate((string)v)))) c.Kind = ColumnKind.DateTime2;
            else if (present.All(v => v is byte[])) c.Kind = ColumnKind.VarBinary;
            else c.Kind = ColumnKind.NVarChar;
        }

        private static bool IsDate(string v)
        {
            DateTime parsed;
            return v.Length >= 19 && v[4] == '-' && v[10] == ' ' && DateTime.TryParseExact(v, new[] { "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff" }, Inv, DateTimeStyles.None, out parsed);
        }

        private static object ToColumnValue(ResultColumn c, object v)
        {
            if (v == null) return null;
            switch (c.Kind)
            {
                case ColumnKind.TinyInt: case ColumnKind.SmallInt: case ColumnKind.Int: case ColumnKind.BigInt:
                    return v is string ? (object)long.Parse((string)v, Inv) : System.Convert.ToInt64(v, Inv);
                case ColumnKind.Bit: return v is string ? ((string)v == "1" || ((string)v).Equals("true", StringComparison.OrdinalIgnoreCase)) : System.Convert.ToBoolean(v, Inv);
                case ColumnKind.Float: return System.Convert.ToDouble(v, Inv);
                case ColumnKind.Decimal: return System.Convert.ToDecimal(v, Inv);
                case ColumnKind.DateTime: case ColumnKind.DateTime2: case ColumnKind.Date:
                    return v is DateTime ? v : DateTime.Parse(System.Convert.ToString(v, Inv), Inv);
                case ColumnKind.Time:
                    if (v is TimeSpan) return v;
                    if (v is DateTime) return ((DateTime)v).TimeOfDay;
                    return TimeSpan.Parse(System.Convert.ToString(v, Inv), Inv);
                case ColumnKind.Guid: return v is Guid ? v : new Guid(System.Convert.ToString(v, Inv));
                case ColumnKind.VarBinary: return v is byte[] ? v : System.Text.Encoding.UTF8.GetBytes(System.Convert.ToString(v, Inv));
                default:
                    if (v is DateTime) return ((DateTime)v).ToString(DateFormat, Inv);
                    if (v is byte[]) return System.Text.Encoding.UTF8.GetString((byte[])v);
                    return System.Convert.ToString(v, Inv);
            }
        }
    }

    /// <summary>T-SQL CHARINDEX(search, text[, start]) over SQLite's instr.</summary>
    [SqliteFunction(Name = "CHARINDEX", Arguments = -1, FuncType = FunctionType.Scalar)]
    internal sealed class CharIndexFunction : SqliteFunction
    {
        public override object Invoke(object[] args)
        {
            if (args[0] is DBNull || args[1] is DBNull) return DBNull.Value;
            string search = System.Convert.ToString(args[0]), text = System.Convert.ToString(args[1]);
            int start = args.Length > 2 ? Math.Max(0, System.Convert.ToInt32(args[2]) - 1) : 0;
            return start > text.Length ? 0L : (long)(text.IndexOf(search, start, StringComparison.OrdinalIgnoreCase) + 1);
        }
    }
}
