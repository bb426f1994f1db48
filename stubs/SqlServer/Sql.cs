// Stand-in: splits T-SQL batches into statements and turns the T-SQL constructs the program
// uses into SQLite SQL.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>
    /// Tokenizes each T-SQL batch, splits it into statements at ';' and at statement keywords
    /// outside parentheses, and rewrites the tokens into SQLite text, with Engine supplying system
    /// views, attached catalogs and identity and row-count values. Only the constructs it matches
    /// are rewritten. SQL Server parses and runs T-SQL itself, but here anything else passes to
    /// SQLite as written.
    /// </summary>
    internal enum TokenKind { Word, Quoted, String, Number, Binary, Parameter, Symbol }

    internal sealed class Token
    {
        public readonly TokenKind Kind;
        public readonly string Text;
        public Token(TokenKind kind, string text) { Kind = kind; Text = text; }
        public string Upper { get { return Kind == TokenKind.Word ? Text.ToUpperInvariant() : ""; } }
        public override string ToString() { return Text; }
    }

    internal static class Sql
    {
        private static readonly HashSet<string> StatementWords = new HashSet<string>
        {
            "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "USE", "SET", "DECLARE",
            "BEGIN", "COMMIT", "ROLLBACK", "DBCC", "BULK", "EXEC", "EXECUTE", "PRINT", "TRUNCATE", "IF", "KILL",
        };

        public static List<Token> Tokenize(string sql)
        {
            var tokens = new List<Token>();
            int i = 0;
            while (i < sql.Length)
            {
                char ch = sql[i];
                if (char.IsWhiteSpace(ch)) { i++; continue; }
                if (ch == '-' && i + 1 < sql.Length && sql[i + 1] == '-') { while (i < sql.Length && sql[i] != '\n') i++; continue; }
                if (ch == '/' && i + 1 < sql.Length && sql[i + 1] == '*') { int end = sql.IndexOf("*/", i + 2, StringComparison.Ordinal); i = end < 0 ? sql.Length : end + 2; continue; }
                if (ch == '\'' || ((ch == 'N' || ch == 'n') && i + 1 < sql.Length && sql[i + 1] == '\''))
                {
                    if (ch != '\'') i++;
                    var sb = new StringBuilder();
                    i++;
                    while (i < sql.Length)
                    {
                        if (sql[i] == '\'')
                        {
                            if (i + 1 < sql.Length && sql[i + 1] == '\'') { sb.Append('\''); i += 2; continue; }
                            break;
                        }
                        sb.Append(sql[i++]);
                    }
                    i++;
                    tokens.Add(new Token(TokenKind.String, sb.ToString()));
                    continue;
                }
                if (ch == '[' || ch == '"')
                {
                    char close = ch == '[' ? ']' : '"';
                    int end = sql.IndexOf(close, i + 1);
                    // A ']]' inside brackets ends the name at the first ']', whereas SQL Server
                    // reads ']]' as one ']' inside the name.
                    tokens.Add(new Token(TokenKind.Quoted, sql.Substring(i + 1, end - i - 1)));
                    i = end + 1;
                    continue;
                }
                if (ch == '0' && i + 1 < sql.Length && (sql[i + 1] == 'x' || sql[i + 1] == 'X'))
                {
                    int start = i + 2;
                    i = start;
                    while (i < sql.Length && Uri.IsHexDigit(sql[i])) i++;
                    tokens.Add(new Token(TokenKind.Binary, sql.Substring(start, i - start)));
                    continue;
                }
                if (char.IsDigit(ch) || (ch == '.' && i + 1 < sql.Length && char.IsDigit(sql[i + 1])))
                {
                    int start = i;
                    while (i < sql.Length && (char.IsDigit(sql[i]) || sql[i] == '.')) i++;
                    if (i < sql.Length && (sql[i] == 'e' || sql[i] == 'E') && i + 1 < sql.Length && (char.IsDigit(sql[i + 1]) || sql[i + 1] == '-' || sql[i + 1] == '+'))
                    {
                        i += 2;
                        while (i < sql.Length && char.IsDigit(sql[i])) i++;
                    }
                    tokens.Add(new Token(TokenKind.Number, sql.Substring(start, i - start)));
                    continue;
                }
                if (ch == '@' || char.IsLetter(ch) || ch == '_' || ch == '#')
                {
                    int start = i;
                    i++;
                    while (i < sql.Length && (char.IsLetterOrDigit(sql[i]) || sql[i] == '_' || sql[i] == '@' || sql[i] == '#' || sql[i] == '$')) i++;
                    string word = sql.Substring(start, i - start);
                    tokens.Add(new Token(ch == '@' ? TokenKind.Parameter : TokenKind.Word, word));
                    continue;
                }
                string two = i + 1 < sql.Length ? sql.Substring(i, 2) : "";
                if (two == "<>" || two == "!=" || two == ">=" || two == "<=" || two == "||")
                {
                    tokens.Add(new Token(TokenKind.Symbol, two));
                    i += 2;
                    continue;
                }
                tokens.Add(new Token(TokenKind.Symbol, ch.ToString()));
                i++;
            }
            return tokens;
        }

        /// <summary>Splits on ';' and where a statement keyword starts a new statement at depth 0.</summary>
        public static List<List<Token>> Split(List<Token> tokens)
        {
            var result = new List<List<Token>>();
            var current = new List<Token>();
            int depth = 0;
            for (int i = 0; i < tokens.Count; i++)
            {
                Token t = tokens[i];
                if (t.Text == "(") depth++;
                if (t.Text == ")") depth--;
                if (t.Text == ";" && t.Kind == TokenKind.Symbol)
                {
                    if (current.Count > 0) result.Add(current);
                    current = new List<Token>();
                    depth = 0;
                    continue;
                }
                if (depth == 0 && current.Count > 0 && StatementWords.Contains(t.Upper) && StartsStatement(current, t.Upper))
                {
                    result.Add(current);
                    current = new List<Token>();
                }
                current.Add(t);
            }
            if (current.Count > 0) result.Add(current);
            return result;
        }

        private static bool StartsStatement(List<Token> current, string word)
        {
            Token previous = current[current.Count - 1];
            string first = current[0].Upper;
            if (previous.Text == "." || previous.Text == "(") return false;
            // UNION [ALL] SELECT goes on; ALL after anything else (ALTER TABLE ... CHECK CONSTRAINT ALL) ends the statement.
            if (previous.Upper == "UNION" || (previous.Upper == "ALL" && current.Count > 1 && current[current.Count - 2].Upper == "UNION") || previous.Upper == "EXCEPT" || previous.Upper == "INTERSECT") return false;
            if (first == "BEGIN" || first == "COMMIT" || first == "ROLLBACK") return current.Count > 1 || (word != "TRAN" && word != "TRANSACTION");
            // IF [NOT] EXISTS (...) takes the statement that follows it.
            if (first == "IF" && previous.Text == ")" && Match(current, current.FindIndex(x => x.Text == "(")) == current.Count - 1) return false;
            switch (word)
            {
                case "SELECT": return !(first == "INSERT" && !current.Any(x => x.Upper == "VALUES")) && first != "CREATE" && first != "DECLARE";
                case "SET": return first != "UPDATE";
                case "DROP": case "CREATE": return first != "ALTER";
                case "INSERT": return !(previous.Upper == "BULK");
                default: return true;
            }
        }

        public static int Match(List<Token> s, int open)
        {
            int depth = 0;
            for (int i = open; i < s.Count; i++)
            {
                if (s[i].Kind == TokenKind.Symbol && s[i].Text == "(") depth++;
                if (s[i].Kind == TokenKind.Symbol && s[i].Text == ")" && --depth == 0) return i;
            }
            throw new SqlError(102, "Incorrect syntax: unbalanced parentheses.");
        }

        public static List<List<Token>> SplitArgs(List<Token> s, int open, int close)
        {
            var args = new List<List<Token>>();
            var current = new List<Token>();
            int depth = 0;
            for (int i = open + 1; i < close; i++)
            {
                if (s[i].Kind == TokenKind.Symbol && s[i].Text == "(") depth++;
                if (s[i].Kind == TokenKind.Symbol && s[i].Text == ")") depth--;
                if (depth == 0 && s[i].Kind == TokenKind.Symbol && s[i].Text == ",") { args.Add(current); current = new List<Token>(); continue; }
                current.Add(s[i]);
            }
            if (current.Count > 0) args.Add(current);
            return args;
        }

        /// <summary>The last part of a dotted name between start and end.</summary>
        public static string Name(List<Token> s, int start, int end)
        {
            return s.Skip(start).Take(end - start).Last(t => t.Text != ".").Text;
        }

        /// <summary>"delete T where" becomes "DELETE FROM T WHERE"; "DELETE A FROM T A JOIN ..." deletes by rowid.</summary>
        public static List<Token> RewriteDelete(List<Token> s)
        {
            if (s.Count > 2 && s[1].Upper != "FROM" && s[2].Upper == "FROM")
            {
                var r = new List<Token> { s[0], W("FROM") };
                int tableEnd = 3;
                while (tableEnd + 1 < s.Count && s[tableEnd + 1].Text == ".") tableEnd += 2;
                r.AddRange(s.Skip(3).Take(tableEnd - 2));
                r.AddRange(new[] { W("WHERE"), W("rowid"), W("IN"), new Token(TokenKind.Symbol, "("), W("SELECT"), s[1], new Token(TokenKind.Symbol, "."), W("rowid"), W("FROM") });
                r.AddRange(s.Skip(3));
                r.Add(new Token(TokenKind.Symbol, ")"));
                return r;
            }
            if (s.Count > 1 && s[1].Upper != "FROM")
            {
                var r = new List<Token>(s);
                r.Insert(1, W("FROM"));
                return r;
            }
            return s;
        }

        /// <summary>SELECT ... INTO T FROM ... becomes CREATE [TEMP] TABLE T AS SELECT ... FROM ...</summary>
        public static List<Token> RewriteSelectInto(List<Token> s)
        {
            int depth = 0;
            for (int i = 0; i < s.Count; i++)
            {
                if (s[i].Text == "(") depth++;
                if (s[i].Text == ")") depth--;
                if (depth == 0 && s[i].Upper == "INTO")
                {
                    string table = s[i + 1].Text;
                    var r = new List<Token> { W("CREATE") };
                    if (table.StartsWith("#")) r.Add(W("TEMP"));
                    r.AddRange(new[] { W("TABLE"), new Token(TokenKind.Quoted, table.TrimStart('#')), W("AS") });
                    r.AddRange(s.Take(i));
                    r.AddRange(s.Skip(i + 2));
                    return r;
                }
            }
            return s;
        }

        private static Token W(string word) { return new Token(TokenKind.Word, word); }

        private static string Quote(string name)
        {
            return "\"" + name.TrimStart('#').Replace("\"", "\"\"") + "\"";
        }

        /// <summary>Turns a T-SQL statement into SQLite SQL; collects the parameter names it uses.</summary>
        public static string Translate(List<Token> s, Engine engine, HashSet<string> used)
        {
            var o = new StringBuilder();
            var limits = new Stack<KeyValuePair<int, string>>();
            string sysCatalog = null;
            int depth = 0;
            for (int i = 0; i < s.Count; i++)
            {
                Token t = s[i];
                Token next = i + 1 < s.Count ? s[i + 1] : null;
                string up = t.Upper;
                bool call = next != null && next.Text == "(";

                // catalog.dbo.name, dbo.name, catalog..name
                if ((t.Kind == TokenKind.Word || t.Kind == TokenKind.Quoted) && next != null && next.Text == "." && i + 2 < s.Count)
                {
                    string after = s[i + 2].Kind == TokenKind.Word || s[i + 2].Kind == TokenKind.Quoted ? s[i + 2].Text.ToUpperInvariant() : s[i + 2].Text;
                    if (t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase)) { i++; continue; }
                    if (after == "SYS" && up != "SYS") { sysCatalog = t.Text; i++; continue; }
                    if (t.Text.Equals("sys", StringComparison.OrdinalIgnoreCase)) { o.Append(' ').Append(engine.SystemView(s[i + 2].Text, sysCatalog)); i += 2; continue; }
                    if (after == "DBO" || after == ".")
                    {
                        string attached = engine.Attach(t.Text);
                        if (attached != null) o.Append(' ').Append(attached).Append(" .");
                        i++;
                        continue;
                    }
                    if (after == "INFORMATION_SCHEMA") { i++; continue; }
                    if (up == "INFORMATION_SCHEMA") { o.Append(" INFORMATION_SCHEMA_" + s[i + 2].Text.ToUpperInvariant()); i += 2; continue; }
                }

                switch (t.Kind)
                {
                    case TokenKind.Quoted: o.Append(' ').Append(Quote(t.Text)); continue;
                    case TokenKind.String: o.Append(" '").Append(DateLiteral(t.Text).Replace("'", "''")).Append('\''); continue;
                    case TokenKind.Binary: o.Append(" X'").Append(t.Text.Length % 2 == 0 ? t.Text : "0" + t.Text).Append('\''); continue;
                    case TokenKind.Number: o.Append(' ').Append(t.Text); continue;
                    case TokenKind.Parameter:
                        if (t.Text.StartsWith("@@"))
                        {
                            string v = t.Text.ToUpperInvariant();
                            // @@TRANCOUNT is always 0 here, even inside a transaction, and any
                            // other @@ variable but these four is NULL, while SQL Server returns
                            // the open transaction count and each variable's own value.
                            o.Append(' ').Append(v == "@@ROWCOUNT" ? engine.RowCountLiteral : v == "@@IDENTITY" ? engine.IdentityLiteral : v == "@@SPID" ? engine.Spid.ToString(CultureInfo.InvariantCulture) : v == "@@TRANCOUNT" ? "0" : "NULL");
                            continue;
                        }
                        if (used != null) used.Add(t.Text.Substring(1));
                        o.Append(' ').Append(t.Text.ToLowerInvariant());
                        continue;
                    case TokenKind.Symbol:
                        if (t.Text == "(") depth++;
                        if (t.Text == ")")
                        {
                            if (limits.Count > 0 && limits.Peek().Key == depth) o.Append(" LIMIT ").Append(limits.Pop().Value);
                            depth--;
                        }
                        // Only a '+' beside a string literal becomes concatenation; two text
                        // columns joined by '+' stay SQLite addition, whereas SQL Server
                        // concatenates any two string operands.
                        if (t.Text == "+" && (IsText(s, i - 1) || IsText(s, i + 1))) { o.Append(" ||"); continue; }
                        o.Append(' ').Append(t.Text);
                        continue;
                }

                if (t.Text.StartsWith("#")) { o.Append(' ').Append(Quote(t.Text)); continue; }
                if (up == "SCOPE_IDENTITY" && call) { o.Append(' ').Append(engine.IdentityLiteral); i += 2; continue; }
                if ((up == "GETDATE" || up == "SYSDATETIME" || up == "GETUTCDATE") && call)
                {
                    DateTime now = up == "GETUTCDATE" ? DateTime.UtcNow : DateTime.Now;
                    o.Append(" '").Append(now.ToString(Engine.DateFormat, CultureInfo.InvariantCulture)).Append('\'');
                    i += 2;
                    continue;
                }
                if (up == "CURRENT_TIMESTAMP") { o.Append(" '").Append(DateTime.Now.ToString(Engine.DateFormat, CultureInfo.InvariantCulture)).Append('\''); continue; }
                if (up == "ISNULL" && call) { o.Append(" IFNULL"); continue; }
                if (up == "DB_ID" && call)
                {
                    int close = Match(s, i + 1);
                    o.Append(" (SELECT database_id FROM " + engine.SystemView("databases", null) + " WHERE name = " + Translate(s.Skip(i + 2).Take(close - i - 2).ToList(), engine, used) + " COLLATE NOCASE)");
                    i = close;
                    continue;
                }
                // SQLite LENGTH counts trailing spaces, which SQL Server's LEN leaves out.
                if (up == "LEN" && call) { o.Append(" LENGTH"); continue; }
                if (up == "COUNT_BIG" && call) { o.Append(" COUNT"); continue; }
                if ((up == "CONVERT" || up == "OBJECTPROPERTY") && call)
                {
                    int close = Match(s, i + 1);
                    List<List<Token>> args = SplitArgs(s, i + 1, close);
                    if (up == "CONVERT")
                    {
                        string type = args[0][0].Text.ToLowerInvariant();
                        string inner = Translate(args[1], engine, used);
                        // A third style argument is never read, and date or time targets keep the
                        // value unconverted; SQL Server applies both the target type and the
                        // style.
                        o.Append(type.StartsWith("date") || type.StartsWith("time") || type == "smalldatetime" ? " (" + inner + ")" : " CAST(" + inner + " AS " + CastType(args[0]) + ")");
                    }
                    else
                    {
                        // OBJECTPROPERTY(object_id(name), 'TableHasIdentity')
                        List<Token> inner = args[0];
                        string name = inner.Count > 2 && inner[0].Upper == "OBJECT_ID" ? Translate(inner.Skip(2).Take(inner.Count - 3).ToList(), engine, used) : "NULL";
                        o.Append(" (SELECT CASE WHEN NOT EXISTS (SELECT 1 FROM sysobjects WHERE name = " + name + ") THEN NULL WHEN EXISTS (SELECT 1 FROM __columns WHERE tbl = " + name + " AND ident = 1) THEN 1 ELSE 0 END)");
                    }
                    i = close;
                    continue;
                }
                if (up == "CAST" && call)
                {
                    int close = Match(s, i + 1);
                    int asIndex = -1, d = 0;
                    for (int k = i + 2; k < close; k++)
                    {
                        if (s[k].Text == "(") d++;
                        if (s[k].Text == ")") d--;
                        if (d == 0 && s[k].Upper == "AS") asIndex = k;
                    }
                    if (asIndex > 0)
                    {
                        o.Append(" CAST(" + Translate(s.Skip(i + 2).Take(asIndex - i - 2).ToList(), engine, used) + " AS " + CastType(s.Skip(asIndex + 1).Take(close - asIndex - 1).ToList()) + ")");
                        i = close;
                        continue;
                    }
                }
                if (up == "TOP" && i > 0 && (s[i - 1].Upper == "SELECT" || s[i - 1].Upper == "DISTINCT"))
                {
                    string count;
                    if (next.Text == "(") { int close = Match(s, i + 1); count = Translate(s.Skip(i + 2).Take(close - i - 2).ToList(), engine, used); i = close; }
                    else { count = next.Text; i++; }
                    limits.Push(new KeyValuePair<int, string>(depth, count));
                    continue;
                }
                if (up == "WITH" && next != null && next.Text == "(" && i + 2 < s.Count && (s[i + 2].Upper == "NOLOCK" || s[i + 2].Upper == "ROWLOCK" || s[i + 2].Upper == "UPDLOCK"))
                {
                    // Table hints are dropped and have no effect here, while SQL Server applies
                    // these locking hints.
                    i = Match(s, i + 1);
                    continue;
                }
                if (t.Kind == TokenKind.Word && (up == "CLUSTERED" || up == "NONCLUSTERED")) continue;
                o.Append(' ').Append(t.Text);
            }
            while (limits.Count > 0) o.Append(" LIMIT ").Append(limits.Pop().Value);
            return o.ToString().Trim();
        }

        private static readonly System.Text.RegularExpressions.Regex DatePattern =
            new System.Text.RegularExpressions.Regex(@"^\d{4}[-/]\d{1,2}[-/]\d{1,2}( \d{1,2}:\d{2}(:\d{2}(\.\d{1,7})?)?)?$");

        /// <summary>A date literal ('2024/01/31', '2024-01-31 10:00') in the form dates are stored in, as SQL Server would convert it.</summary>
        private static string DateLiteral(string text)
        {
            DateTime date;
            if (!DatePattern.IsMatch(text) || !DateTime.TryParse(text.Replace('/', '-'), CultureInfo.InvariantCulture, DateTimeStyles.None, out date)) return text;
            return date.ToString(Engine.DateFormat, CultureInfo.InvariantCulture);
        }

        private static bool IsText(List<Token> s, int i)
        {
            return i >= 0 && i < s.Count && s[i].Kind == TokenKind.String;
        }

        /// <summary>Numeric T-SQL types keep their name (SQLite gives them numeric affinity and the result its type); others become TEXT or BLOB.</summary>
        private static string CastType(List<Token> type)
        {
            string name = type[0].Text.ToLowerInvariant();
            switch (name)
            {
                case "int": case "bigint": case "smallint": case "tinyint": case "bit": case "float": case "real": case "money":
                    return name;
                case "decimal": case "numeric":
                    return string.Concat(type.Select(t => t.Text)).ToLowerInvariant();
                case "varbinary": case "binary": case "image": return "BLOB";
                default: return "TEXT";
            }
        }
    }
}
