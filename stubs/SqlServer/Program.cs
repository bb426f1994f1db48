// Stand-in: a small replacement for SQL Server, not SQL Server. It speaks enough TDS 7.4 on
// 127.0.0.1 for System.Data.SqlClient (pre-login, login, SQL batches, RPC sp_executesql,
// transaction manager requests) and keeps each catalog in its own SQLite file through
// Mono.Data.Sqlite. Usage: mono SqlServer.exe <port> [dataFolder]
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace SqlServerStandIn
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            if (args.Length < 1 || !int.TryParse(args[0], out int port))
            {
                Console.Error.WriteLine("usage: SqlServer.exe <port> [dataFolder]");
                return 2;
            }

            string dataFolder = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServerData");
            Directory.CreateDirectory(dataFolder);
            Catalogs.DataFolder = dataFolder;

            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," + port + ", data in " + dataFolder);

            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                client.NoDelay = true;
                var thread = new Thread(() => new TdsSession(client).Run()) { IsBackground = true };
                thread.Start();
            }
        }
    }
}
