// Stand-in: the DalsaRia remote-control viewer (DalsaRia.exe) that DalsaRia_RCDriver starts. It does
// not connect to the scale: it prints its arguments (-ip= -port= -language= -script_location=
// -audit_location= -window_caption=) one a line and appends them to DalsaRia.log beside itself, then exits.
using System;
using System.IO;

static class Program
{
    static int Main(string[] args)
    {
        string record = "DalsaRia" + Environment.NewLine + string.Join(Environment.NewLine, args) + Environment.NewLine;
        Console.Write(record);
        File.AppendAllText(Path.Combine(OwnFolder(), "DalsaRia.log"), record);
        return 0;
    }

    // The plug-ins start this program by a path written with backslashes; the folder is taken from it.
    static string OwnFolder()
    {
        return Path.GetDirectoryName(typeof(Program).Assembly.Location.Replace('\\', '/'));
    }
}
