/*
 * Implements IF field = value ? name=value, ... : name=value, ...: the constructor parses the test
 * and two assignment lists, and Run applies one list to a record depending on whether the field
 * equals the value. A quoted test value is compared as a string, an unquoted one as a 64-bit
 * integer. Either branch may be empty, as in IF a = 1 ? : b = 2 or IF a = 1 ? b = 2 :.
 */
using System;
using System.Collections.Generic;

namespace Import.Augmentation
{
    class IfAction : ActionBase, Action
    {
        public static Action Parse(string line)
        {
            if (line.ToUpper().StartsWith(PREFIX))
                return new IfAction(line, PREFIX.Length);

            return null;
        }

        private string source;
        private string sourceValue;
        private bool isNumeric;
        private Dictionary<string, string> trueAssignments = new Dictionary<string, string>();
        private Dictionary<string, string> falseAssignments = new Dictionary<string, string>();

        public IfAction(string line, int index) : base(line, index)
        {
            source = NextFieldName();
            Skip("=");

            // The comparison mode is fixed by whether the test value starts with a quote.
            if (IsNext("\""))
                isNumeric = false;
            else
                isNumeric = true;
            sourceValue = NextValue();


            // An unquoted test value needs whitespace before '?', since '?' is not a digit and
            // would make NextValue throw; a quoted value may touch it.
            Skip("?");

            if (IsNext(":"))
            {
                Skip(":");
                ParseAssignments(falseAssignments);
            }
            else
            {
                ParseAssignments(trueAssignments);

                if (IsNext(":"))
                {
                    Skip(":");
                    // A trailing ':' with nothing after it is accepted as an empty false branch.
                    if (IsAnythingLeft())
                        ParseAssignments(falseAssignments);
                }
            }

            FailIfLeftovers();
        }

        private void ParseAssignments(Dictionary<string, string> assignments)
        {
            ParseAssignment(assignments);
            while (IsNext(","))
            {
                Skip(",");
                ParseAssignment(assignments);
            }
        }

        private void ParseAssignment(Dictionary<string, string> assignments)
        {
            var name = NextFieldName();
            Skip("=");
            var value = NextValue();

            // Dictionary.Add throws ArgumentException, not ParseException, when a name repeats
            // within one branch.
            assignments.Add(name, value);
        }


        public void Run(Record record)
        {
            var value = record.GetField(source);

            // && binds tighter than ||, so this reads (numeric and equal as Int64) or (text and
            // equal); e.g. an unquoted 007 matches a field value that converts to 7.
            if (isNumeric && Convert.ToInt64(sourceValue) == Convert.ToInt64(value) || !isNumeric && sourceValue.Equals(value))
                foreach (var kvp in trueAssignments)
                    record.AddOrUpdateField(kvp.Key, kvp.Value);
            else
                foreach (var kvp in falseAssignments)
                    record.AddOrUpdateField(kvp.Key, kvp.Value);
        }

        private static string PREFIX = "IF ";
    }
}
