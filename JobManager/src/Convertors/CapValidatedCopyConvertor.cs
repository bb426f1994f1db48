/*
 * Copies a table for a destination scale type and phase, checking each field against rules read
 * from that scale's capability XML file. Rules are built lazily, per table, the first time one of
 * its fields is seen. They are cached per instance under a type:phase:table:field key, and fields
 * with no rule are cached as null entries. A key field that fails its rule drops the whole
 * instruction; other fields are rewritten to a passing value by truncation or by the column's
 * default. Every call adds exactly one filtered table to results, even when no instruction
 * survives.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using log4net;
using System.Xml.Linq;

namespace JobManager.Convertors
{
    class CapValidatedCopyConvertor : Convertor
    {
        /// <summary>
        /// Rule for one column: isValid only checks, while normalize returns the input when it is
        /// valid and a replacement otherwise.
        /// </summary>
        private abstract class Validator
        {
            public abstract String normalize(String input);
            public abstract bool isValid(String input);
        }

        class StringValidator : Validator
        {
            private readonly int maxLength;

            public StringValidator(XElement columnNode)
            {
                // The max_length attribute must be present and an integer, or construction throws.
                maxLength = Int32.Parse(columnNode.Attribute("max_length").Value);
            }

            public override String normalize(String input)
            {
                if (isValid(input))
                {
                    return input;
                }
                // Truncates to the limit; with max_length 5, "abcdefg" becomes "abcde".
                return input.Substring(0, maxLength);
            }

            public override bool isValid(String input)
            {
                if (input.Length > maxLength)
                {
                    return false;
                }
                return true;
            }
        }

        class RangeValidator : Validator
        {
            private readonly long minValue;
            private readonly long maxValue;
            private readonly String defaultValue;

            public RangeValidator(XElement columnNode)
            {
                // The range is written as min-max. Because '-' is the separator, negative bounds
                // are written in parentheses, so "(5)-10" gives a range of -5 to 10.
                String[] rangeString = columnNode.Attribute("range").Value.Split('-');
                minValue = ParseLong(rangeString[0]);
                maxValue = ParseLong(rangeString[1]);
                defaultValue = columnNode.Attribute("default").Value;
            }

            public override String normalize(String input)
            {
                if (isValid(input))
                {
                    return input;
                }
                // An out-of-range or non-numeric value is replaced by the default attribute text,
                // which is not itself checked against the range.
                return defaultValue;
            }

            private long ParseLong(String value)
            {
                // Needs more than two characters, so "(7)" gives -7, while "()" falls through to
                // Int64.Parse and throws FormatException.
                if (value.Length > 2 && value[0].Equals('(') && value[value.Length - 1].Equals(')'))
                {
                    return -1 * Int64.Parse(value.Substring(1, value.Length - 2));
                }
                return Int64.Parse(value);
            }

            /// <summary>
            /// An empty or non-numeric input is not valid.
            /// </summary>
            public override bool isValid(String input)
            {
                long value;
                try
                {
                    value = ParseLong(input);
                }
                catch (FormatException)
                {
                    return false;
                }
                // Bounds are inclusive: with range 0-99, both 0 and 99 pass and 100 fails.
                if (value < minValue || value > maxValue)
                {
                    return false;
                }
                return true;
            }
        }

        class EnumerationValidator : Validator
        {
            /// <summary>
            /// Allowed values come from the column's settings/setting elements. Lookups are exact
            /// and case-sensitive.
            /// </summary>
            private readonly HashSet<String> values = new HashSet<String>();
            private readonly String defaultValue;

            public EnumerationValidator(XElement columnNode)
            {
                foreach (XElement settingNode in columnNode.Element("settings").Elements("setting"))
                {
                    values.Add(settingNode.Attribute("value").Value);
                }
                defaultValue = columnNode.Attribute("default").Value;
            }

            public override String normalize(String input)
            {
                if (isValid(input))
                {
                    return input;
                }
                return defaultValue;
            }

            public override bool isValid(String input)
            {
                if (values.Contains(input))
                {
                    return true;
                }
                return false;
            }
        }

        #region Logging

        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(CapValidatedCopyConvertor));
        #endregion

        /// <summary>
        /// Capability files sit under Scales/Capabilities/Database next to the executable, one file
        /// for each scale type and phase.
        /// </summary>
        private static String defaultDatabaseCapabilityFolder = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Scales", "Capabilities", "Database");

        /// <summary>
        /// A missing key has not been looked up yet. A key mapped to null means the field has no
        /// rule and is copied unchanged.
        /// </summary>
        Dictionary<String, Validator> validators = new Dictionary<String, Validator>();

        /// <summary>
        /// Tables whose part of the capability file has already been read, so each file is loaded
        /// at most once per table.
        /// </summary>
        HashSet<String> alreadyCachedTables = new HashSet<String>();
    
        public override void Convert(Database.MXDatabase imdb, String srcScaleType, String srcScalePhase, String destScaleType, String destScalePhase, Driver_Adapter.Table table, List<Driver_Adapter.Table> results)
        {
            String tableName = table.ShortName;
            Driver_Adapter.Table filteredTable = new Driver_Adapter.Table(table.TableName, table.ShortName, table.TableAction);

            foreach (Driver_Adapter.Instruction instruction in table.Instructions)
            {
                Boolean instructionValid = true;
                // Fields are changed in place on the incoming instruction. Non-key fields that
                // come before a failing key field may already be normalized, even though the
                // instruction is left out.
                foreach (Driver_Adapter.Field field in instruction.Fields)
                {
                    if (tableName.Equals("PLUBAND"))
                    {
                        // Use the shortened table name for validation with the capability file
                        tableName = "PLU";
                    }

                    String fieldKey = CreateFieldKey(destScaleType, destScalePhase, tableName, field.Name);
                    Validator validator = null;
                    // On a miss the whole table's rules are loaded. If the field is still absent,
                    // a null entry is cached so the next lookup succeeds without reading the file
                    // again.
                    if (!validators.TryGetValue(fieldKey, out validator))
                    {
                        CreateValidators(destScaleType, destScalePhase, tableName);
                        if (!validators.TryGetValue(fieldKey, out validator))
                        {
                            validators.Add(fieldKey, null);
                        }
                    }
                    if (validator != null)
                    {
                        // Key fields are only checked, never rewritten. One failure ends the field
                        // loop and drops the instruction.
                        if (field.Key)
                        {
                            if (!validator.isValid(field.Value))
                            {
                                instructionValid = false;
                                break;
                            }
                        }
                        else
                        {
                            field.Value = validator.normalize(field.Value);
                        }
                    }
                }
                if (instructionValid)
                {
                    filteredTable.Instructions.Add(instruction);
                }
            }
            results.Add(filteredTable);
        }

        private void CreateValidators(String scaleType, String scalePhase, String tableName)
        {
            String tableKey = CreateTableKey(scaleType, scalePhase, tableName);
            if (!alreadyCachedTables.Contains(tableKey))
            {
                // Scale type "A" with phase "B" loads A_B.xml from the capability folder.
                String capabilityPath = Path.Combine(defaultDatabaseCapabilityFolder, String.Format("{0}_{1}.xml", scaleType, scalePhase));
                XDocument dom = XDocument.Load(capabilityPath);
                // A table missing from the capability file gives no node and so no validators: its
                // fields are copied unchanged.
                IEnumerable<XElement> tableNode = dom.Element("capability").Elements("table").Where(el => el.Attribute("short_name").Value.Equals(tableName)).Take(1);
                // Columns are nested under the category elements of the first table whose
                // short_name matches.
                var columnNodes = from el in tableNode.Elements("category").Elements("column") select el;
                foreach (XElement columnNode in columnNodes)
                {
                    String columnKey = CreateFieldKey(scaleType, scalePhase, tableName, columnNode.Attribute("short_name").Value);
                    Validator validator = null;
                    // validation_type selects the rule. Any other value logs an error and stores
                    // null, so that column is copied unchanged.
                    switch (columnNode.Attribute("validation_type").Value)
                    {
                        case "string":
                            validator = new StringValidator(columnNode);
                            break;
                        case "range":
                            validator = new RangeValidator(columnNode);
                            break;
                        case "enumeration":
                            validator = new EnumerationValidator(columnNode);
                            break;
                        default:
                            m_Logger.Error("Missing Validator");
                            break;
                    }
                    // Dictionary.Add throws if the same column short name appears twice within one
                    // table.
                    validators.Add(columnKey, validator);
                }
                alreadyCachedTables.Add(tableKey);
            }
        }

        private String CreateFieldKey(String scaleType, String scalePhase, String tableName, String fieldName)
        {
            return String.Format("{0}:{1}:{2}:{3}", scaleType, scalePhase, tableName, fieldName);
        }

        private String CreateTableKey(String scaleType, String scalePhase, String tableName)
        {
            return String.Format("{0}:{1}:{2}", scaleType, scalePhase, tableName);
        }
    }
}
