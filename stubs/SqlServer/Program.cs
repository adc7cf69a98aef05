// Stand-in for SQL Server: listens on 127.0.0.1 and serves each client on its own thread.
// Usage: SqlServer [port] [datadir] [schemadir]   (defaults: 14330, ./data, ../../Platinum/db beside this project)
using System.Net;
using System.Net.Sockets;
using SqlServer;

int port = args.Length > 0 ? int.Parse(args[0]) : 14330;
Engine.DataDir = Path.GetFullPath(args.Length > 1 ? args[1] : "data");
Engine.SchemaDir = Path.GetFullPath(args.Length > 2 ? args[2] : Path.Combine(AppContext.BaseDirectory, "../../../../../Platinum/db"));
Directory.CreateDirectory(Engine.DataDir);
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"SqlServer stand-in listening on 127.0.0.1,{port} (data {Engine.DataDir}, schema {Engine.SchemaDir})");
while (true)
{
    var client = listener.AcceptTcpClient();
    client.NoDelay = true;
    new Thread(() =>
    {
        try { new TdsSession(client).Run(); }
        catch (Exception ex) { Console.Error.WriteLine(ex); }
        finally { client.Close(); }
    }) { IsBackground = true }.Start();
}
