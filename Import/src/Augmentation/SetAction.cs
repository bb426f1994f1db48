/*
 * Implements SET field = value, where value is quoted text or digits as read by NextValue; Run
 * writes the stored value to the record through AddOrUpdateField.
 */
namespace Import.Augmentation
{
    class SetAction : ActionBase, Action
    {
        public static Action Parse(string line)
        {
            if (line.ToUpper().StartsWith(PREFIX))
                return new SetAction(line, PREFIX.Length);

            return null;
        }

        private string source;
        private string value;

        public SetAction(string line, int index) : base(line, index)
        {
            source = NextFieldName();
            Skip("=");
            // Quotes are removed here, so SET a = "x" stores x.
            value = NextValue();

            FailIfLeftovers();
        }

        public void Run(Record record)
        {
            record.AddOrUpdateField(source, value);
        }

        private static string PREFIX = "SET ";
    }
}
