#region Imports

using System;
using System.Collections.Generic;

#endregion

namespace DormeTo.Utilities
{
    /// <summary>
    /// This class store information about the command line parameter.
    /// </summary>
    public class CommandLineParameter : AbstractObject
    {
        /// <summary>
        /// Gets parameter data as strings.
        /// </summary>
        public IEnumerable<string> ParameterData
        {
            get { return _paramData; }
        }

        /// <summary>
        /// Child parameters are looked up by name, ignoring case.
        /// </summary>
        private CommandLineParameterCollection _subParameters = new CommandLineParameterCollection();
        private readonly List<string> _paramData = new List<string>();

        /// <summary>
        /// Constructor of CommandLineParameter with a param name.
        /// </summary>
        /// <param name="name"></param>
        public CommandLineParameter(string name)
        {
            Name = name;
        }

        /// <summary>
        /// Add additional parameters for this parameter.
        /// </summary>
        /// <param name="name"></param>
        /// <returns></returns>
        public CommandLineParameter AddSubParameter(string name)
        {
            // This makes the call idempotent. Adding an existing name, in any letter case, returns
            // the existing child instead of creating a duplicate.
            if (_subParameters.ContainsMember(name, StringComparison.OrdinalIgnoreCase))
            {
                return _subParameters[name];
            }
            return _subParameters.AddParameter(name);
        }

        /// <summary>
        /// Add data to this parameter.
        /// </summary>
        /// <param name="data"></param>
        public void AddData(string data)
        {
            // The field is readonly and initialised, so this check always passes. Null and
            // duplicate data values are stored as given.
            if (_paramData != null)
            {
                _paramData.Add(data);
            }
        }

        /// <summary>
        /// Gets value at a specified index of this parameter.
        /// </summary>
        /// <param name="index"></param>
        /// <param name="defaultValue"></param>
        /// <returns></returns>
        public string GetParameterValueAt(int index, string defaultValue)
        {
            // Any index outside 0 to Count-1, including negative values, returns defaultValue
            // instead of throwing.
            if (index > -1 && index < _paramData.Count)
            {
                return _paramData[index];
            }
            return defaultValue;
        }

        /// <summary>
        /// Checks if a particular index contains some data.
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>
        public bool ContainsValueAt(int index)
        {
            if (index > -1 && index < _paramData.Count)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Gets value at a specified index from a sub parameter.
        /// </summary>
        /// <param name="name"></param>
        /// <param name="index"></param>
        /// <param name="defaultValue"></param>
        /// <returns></returns>
        public string GetSubParameterValueAt(string name, int index, string defaultValue)
        {
            // An unknown sub-parameter name returns defaultValue, just as an out-of-range index
            // does.
            if (_subParameters.ContainsMember(name, StringComparison.OrdinalIgnoreCase))
            {
                return _subParameters[name].GetParameterValueAt(index, defaultValue);
            }
            return defaultValue;
        }
    }
}
