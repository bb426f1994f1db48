/*
 * Maps an import file's numeric extension to the table and action it carries, using a fixed table
 * built in the static constructor.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace Import
{
    class Commands
    {

		// Table
		public const string PLU = "PLU";
		public const string PLUBAND = "PLUBAND";
		
		// Method
		public const string UPDATE = "UPDATE";
		public const string DELETE = "DELETE";
		

        /// <summary>
        /// Keyed by extension number: 1 is a PLU update and 4 is a PLU delete.
        /// </summary>
        private static Dictionary<short, Command> commands;

        static Commands()
        {
            commands = new Dictionary<short, Command>();
            commands.Add(1, new Command(PLU, UPDATE));
            commands.Add(4, new Command(PLU, DELETE));
        }

        public static Command GetCommand(string filename)
        {
            try
            {
                // E.g. prices.004 gives "004", which parses to 4 and maps to PLU DELETE. No
                // extension makes Substring throw ArgumentOutOfRangeException, a non-number gives
                // FormatException, a value beyond short gives OverflowException, and an unmapped
                // number gives KeyNotFoundException; all of these end in null.
                var ext = Path.GetExtension(filename).Substring(1);
                return commands[Convert.ToInt16(ext)];
            }
            catch (FormatException)
            {
            }
            catch (OverflowException)
            {
            }
            catch (KeyNotFoundException)
            {
            }
            catch (ArgumentOutOfRangeException)
            {
            }
            return null;
        }
    }
}
