// Stand-in: a small replacement for SQL Server's bcp.exe, not bcp. It runs the two commands that
// Database's backup sends, over System.Data.SqlClient:
//   bcp "<query>" queryout "<data file>" -w [-C cp] -S server (-U user -P password | -T) [-e errfile]
//   bcp <db>.dbo.[<table>] format nul -f "<format file>" -w [-C cp] -x -S server (...) [-e errfile]
// -w writes Unicode (UTF-16LE) character data, fields ended by tab and rows by newline; -x writes
// the XML format file (BCPFORMAT) that describes those fields and the table's columns.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Linq;

namespace BcpStandIn
{
    internal static class Program
    {
        private const string FieldTerminator = "\t";
        private const string RowTerminator = "\n";

        private static int Main(string[] args)
        {
            var options = new Dictionary<string, string>();
            var flags = new HashSet<string>();
            for (int i = 2; i < args.Length; i++)
            {
                string a = args[i];
                if (a == "-w" || a == "-x" || a == "-T") flags.Add(a);
                else if (a.StartsWith("-") && i + 1 < args.Length) options[a] = args[++i];
                else if (args[1] == "format" && i == 2) options["nul"] = a;
            }
            string error = options.TryGetValue("-e", out string e) ? e : null;
            try
            {
                string login = flags.Contains("-T") ? "Integrated Security=True" : "user id=" + Get(options, "-U") + ";password=" + Get(options, "-P");
                using (var conn = new SqlConnection("Data Source=" + Get(options, "-S") + ";" + login))
                {
                    conn.Open();
                    if (args[1] == "queryout") QueryOut(conn, args[0], args[2]);
                    else if (args[1] == "format") Format(conn, args[0], Get(options, "-f"));
                    else throw new ArgumentException("unknown mode " + args[1]);
                }
                return 0;
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex.Message);
                // Any failure, connection errors included, is written to the -e file, where bcp
                // keeps that file for rows it cannot copy and reports other errors only on the
                // console.
                if (error != null) File.WriteAllText(error, ex.Message + Environment.NewLine);
                return 1;
            }
        }

        private static string Get(Dictionary<string, string> options, string name)
        {
            return options.TryGetValue(name, out string v) ? v : "";
        }

        private static void QueryOut(SqlConnection conn, string query, string file)
        {
            // Rows are always written as Unicode character data, even without -w, where bcp given
            // none of -w, -c, -n or -f asks for each field's format.
            using (var cmd = new SqlCommand(query, conn))
            using (SqlDataReader reader = cmd.ExecuteReader())
            using (var writer = new StreamWriter(file, false, new UnicodeEncoding(false, false)))
            {
                while (reader.Read())
                {
                    for (int i = 0; i < reader.FieldCount; i++)
                    {
                        writer.Write(Text(reader.GetValue(i)));
                        writer.Write(i < reader.FieldCount - 1 ? FieldTerminator : RowTerminator);
                    }
                }
            }
        }

        /// <summary>A value as bcp writes it in character mode: NULL empty, binary as hex.</summary>
        private static string Text(object value)
        {
            if (value == null || value is DBNull) return "";
            if (value is byte[] bytes) return string.Concat(bytes.Select(b => b.ToString("X2")));
            if (value is DateTime d) return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
            if (value is bool b2) return b2 ? "1" : "0";
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        private static void Format(SqlConnection conn, string table, string file)
        {
            XNamespace ns = "http://schemas.microsoft.com/sqlserver/2004/bulkload/format";
            XNamespace xsi = "http://www.w3.org/2001/XMLSchema-instance";
            DataTable schema;
            using (var cmd = new SqlCommand("SELECT * FROM " + table + " WHERE 1 = 0", conn))
            using (SqlDataReader reader = cmd.ExecuteReader(CommandBehavior.SchemaOnly))
                schema = reader.GetSchemaTable();

            // An XML format file is written even without -x, where bcp without -x writes its
            // non-XML format file.
            var record = new XElement(ns + "RECORD");
            var row = new XElement(ns + "ROW");
            int count = schema.Rows.Count;
            for (int i = 0; i < count; i++)
            {
                DataRow c = schema.Rows[i];
                string id = (i + 1).ToString(CultureInfo.InvariantCulture);
                string terminator = i < count - 1 ? "\\t\\0" : "\\n\\0";
                record.Add(new XElement(ns + "FIELD", new XAttribute("ID", id), new XAttribute(xsi + "type", "NCharTerm"), new XAttribute("TERMINATOR", terminator)));
                row.Add(new XElement(ns + "COLUMN", new XAttribute("SOURCE", id), new XAttribute("NAME", (string)c["ColumnName"]),
                    new XAttribute(xsi + "type", SqlType((Type)c["DataType"])), new XAttribute("NULLABLE", (bool)c["AllowDBNull"] ? "YES" : "NO")));
            }
            new XDocument(new XElement(ns + "BCPFORMAT", new XAttribute(XNamespace.Xmlns + "xsi", xsi), record, row)).Save(file);
        }

        /// <summary>The format file's column type for a CLR type of the reader.</summary>
        private static string SqlType(Type type)
        {
            if (type == typeof(int)) return "SQLINT";
            if (type == typeof(long)) return "SQLBIGINT";
            if (type == typeof(short)) return "SQLSMALLINT";
            if (type == typeof(byte)) return "SQLTINYINT";
            if (type == typeof(bool)) return "SQLBIT";
            if (type == typeof(decimal)) return "SQLDECIMAL";
            if (type == typeof(double)) return "SQLFLT8";
            // Date, datetime2 and datetime columns all read as DateTime and so all get
            // SQLDATETIME, where bcp uses SQLDATE and SQLDATETIM2 for the first two.
            if (type == typeof(DateTime)) return "SQLDATETIME";
            if (type == typeof(TimeSpan)) return "SQLTIME";
            if (type == typeof(byte[])) return "SQLVARYBIN";
            if (type == typeof(Guid)) return "SQLUNIQUEID";
            return "SQLNVARCHAR";
        }
    }
}
