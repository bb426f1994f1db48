/*
 * Immutable pairing of a target table name and an action name, read back through the two
 * properties.
 */
namespace Import
{
    class Command
    {
        private string table;
        private string action;

        public Command(string table, string action)
        {
            this.table = table;
            this.action = action;
        }

        public string Table { get { return table; } }
        public string Action { get { return action; } }
    }
}
