// Stand-in for SQL Server (not the real product): the server process. Listens on 127.0.0.1 for TDS clients
// (System.Data.SqlClient) and serves each connection on its own thread with a session of the T-SQL engine.
// Usage: SqlServerStandIn [--port 1433] [--data ./data]
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        static int Main(string[] args)
        {
            int port = 1433;
            string dataDir = "data";
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i] == "--port" && i + 1 < args.Length) port = int.Parse(args[++i]);
                else if (args[i] == "--data" && i + 1 < args.Length) dataDir = args[++i];
                else
                {
                    Console.Error.WriteLine("Usage: SqlServerStandIn [--port N] [--data DIR]");
                    return 2;
                }
            }
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
            dataDir = Path.GetFullPath(dataDir);
            Directory.CreateDirectory(dataDir);
            IEngine engine = new Engine.SqlEngine(dataDir);
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + port + ", data in " + dataDir);
            while (true)
            {
                var client = listener.AcceptTcpClient();
                client.NoDelay = true;
                new Thread(() => new TdsConnection(client, engine).Run()) { IsBackground = true }.Start();
            }
        }
    }
}
