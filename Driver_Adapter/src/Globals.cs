/*
 * Reads the executing assembly's folder and product version once, when the type initializes, and
 * gives the version cut down to its first three dot-separated parts.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;

namespace Driver_Adapter
{
    /// <summary>
    /// General class that provides the location and version of the driver adapter.
    /// </summary>
    sealed class Globals
    {
        private static readonly string STR_ADAPTER_VERSION = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly().Location).ProductVersion;

        internal static readonly string ApplicationLocation = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);

        internal static string AdapterVersion()
        {
            string Version = "";

            string[] VersionElements = STR_ADAPTER_VERSION.Split(Convert.ToChar("."));
            Version = $"{VersionElements[0]}.{VersionElements[1]}.{VersionElements[2]}";

            return Version;
        }
    }
}
