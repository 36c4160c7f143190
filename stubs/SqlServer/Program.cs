// Stand-in for SQL Server: listens on 127.0.0.1 (TDS_PORT, default 1433) and hands every statement to MariaDB
// (127.0.0.1:MARIADB_PORT, default 3306). Each SQL login is a MariaDB account. Started by start.sh.
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        static int Main(string[] args)
        {
            int port = int.Parse(args.Length > 0 ? args[0] : Environment.GetEnvironmentVariable("TDS_PORT") ?? "1433");
            Session.MariaPort = int.Parse(Environment.GetEnvironmentVariable("MARIADB_PORT") ?? "3306");
            var l = new TcpListener(IPAddress.Loopback, port);
            l.Start();
            Console.WriteLine($"SQL Server stand-in on 127.0.0.1,{port} -> MariaDB 127.0.0.1:{Session.MariaPort}");
            while (true)
            {
                var c = l.AcceptTcpClient();
                c.NoDelay = true;
                new Thread(() => new Session(c).Run()) { IsBackground = true }.Start();
            }
        }
    }
}
