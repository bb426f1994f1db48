// Stand-in: the TightVNC viewer (tvnviewer.exe) that XT_RCDriver starts. It does not connect to
// anything: it prints its arguments and the options file they name, and appends both to tvnviewer.log
// beside itself, then exits.
using System;
using System.IO;
using System.Text;

static class Program
{
    static int Main(string[] args)
    {
        var record = new StringBuilder("tvnviewer " + string.Join(" ", args) + Environment.NewLine);
        foreach (string arg in args)
        {
            if (arg.StartsWith("-optionsfile=", StringComparison.OrdinalIgnoreCase))
            {
                string file = arg.Substring("-optionsfile=".Length).Trim('"');
                record.Append(File.Exists(file) ? File.ReadAllText(file) : "options file not found: " + file + Environment.NewLine);
            }
        }
        Console.Write(record);
        File.AppendAllText(Path.Combine(OwnFolder(), "tvnviewer.log"), record.ToString());
        return 0;
    }

    // The plug-ins start this program by a path written with backslashes; the folder is taken from it.
    static string OwnFolder()
    {
        return Path.GetDirectoryName(typeof(Program).Assembly.Location.Replace('\\', '/'));
    }
}
