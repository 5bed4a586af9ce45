// Stand-in for SQL Server, which cannot be had here: a TDS listener on localhost that lets
// System.Data.SqlClient log in (no encryption: the connection string says Encrypt=false) and run
// 003's statements, which it hands to SQLite. Usage: SqlServerStub DATABASE-FILE [PORT] (1433).
using System.Net;
using System.Net.Sockets;
using SqlServerStub;

string database = args.Length > 0 ? args[0] : "fax.db";
int port = args.Length > 1 ? int.Parse(args[1]) : 1433;
TcpListener listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine("SQL Server stand-in on 127.0.0.1:" + port + ", database " + Path.GetFullPath(database));
while (true)
{
    TcpClient client = listener.AcceptTcpClient();
    new Thread(() => new TdsSession(client, database).Run()) { IsBackground = true }.Start();
}
