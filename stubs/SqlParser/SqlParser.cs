// Stand-in: a small T-SQL tokenizer in place of the SQL parser library Database calls, not that
// library. Parse splits a statement into its tokens; ParsedDocumentAsString gives them as an XML
// document of <Text Value="..."/> elements, in statement order, in the namespace the caller reads.
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace Parser
{
    public class SqlParser
    {
        private static readonly XNamespace Ns = "http://schemas.data.microsoft.com/2011/09/";

        // Comments and white space are skipped; strings, [quoted] and plain names, @parameters,
        // numbers and operators are tokens.
        private static readonly Regex Token = new Regex(
            @"--[^\n]*|/\*.*?\*/|\s+|(?<t>N?'(?:[^']|'')*'|\[(?:[^\]]|\]\])*\]|""[^""]*""|@@?\w+|#{0,2}\w+|<>|<=|>=|!=|\S)",
            RegexOptions.Singleline);

        private XDocument m_Document;

        public void Parse(string sql)
        {
            var root = new XElement(Ns + "SqlScript");
            foreach (Match m in Token.Matches(sql))
            {
                Group t = m.Groups["t"];
                if (!t.Success) continue;
                string value = t.Value;
                if (value.Length > 1 && (value[0] == '[' || value[0] == '"')) value = value.Substring(1, value.Length - 2);
                root.Add(new XElement(Ns + "Text", new XAttribute(Ns + "Value", value)));
            }
            m_Document = new XDocument(root);
        }

        public string ParsedDocumentAsString => m_Document?.ToString();
    }
}
