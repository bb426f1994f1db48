using System.IO;
using System.Reflection;
using log4net;

namespace Asset_Scanner
{
    /// <summary>
    /// core globals - path locations, database locations and such 
    /// </summary>
    sealed internal class Globals
    {
        #region Struct tools
        /// <summary>
        /// Directory of the running assembly rather than the working directory, so it does not
        /// depend on where the program was started from.
        /// </summary>
        public static string ApplicationLocation =
          Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
        #endregion
    }
}
