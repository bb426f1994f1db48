namespace DormeTo.Utilities
{
    /// <summary>
    /// The sub parameters of a CommandLineParameter.
    /// </summary>
    public class CommandLineParameterCollection : AbstractCollection<CommandLineParameter>
    {
        /// <summary>
        /// Creates a parameter with the given name and adds it.
        /// </summary>
        public CommandLineParameter AddParameter(string name)
        {
            var parameter = new CommandLineParameter(name);
            Add(parameter);
            return parameter;
        }
    }
}
