/*
 * Implements COPY source => target1, target2: the line is parsed once in the constructor, and Run
 * copies the source field's value into every listed target of a record, doing nothing when that
 * value is null.
 */
using System.Collections.Generic;

namespace Import.Augmentation
{
    class CopyAction : ActionBase, Action
    {
        /// <summary>
        /// Matches the keyword case-insensitively; null means the line is not a COPY.
        /// </summary>
        public static Action Parse(string line)
        {
            if (line.ToUpper().StartsWith(PREFIX))
                return new CopyAction(line, PREFIX.Length);

            return null;
        }

        private string source;
        private List<string> targets = new List<string>();

        public CopyAction(string line, int index) : base(line, index)
        {
            source = NextFieldName();
            Skip("=>");

            targets.Add(NextFieldName());
            // At least one target is required; further targets are comma-separated.
            while (IsNext(","))
            {
                Skip(",");
                targets.Add(NextFieldName());
            }

            FailIfLeftovers();
        }

        public void Run(Record record)
        {
            var value = record.GetField(source);
            if (value != null)
                foreach (var key in targets)
                    record.AddOrUpdateField(key, value);
        }

        private static string PREFIX = "COPY ";
    }
}
