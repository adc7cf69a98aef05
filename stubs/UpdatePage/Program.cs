// Stand-in for the update page the program's start reads (frmMain.GetServerVersion, at My.Settings.UpdateAddress):
// on 127.0.0.1 only, every path answers a page whose <table> holds the newest version it is given.
// Usage: UpdatePage port version   (the README's start: 14331 and the program's own version)
using System.Net;
using System.Net.Sockets;
using System.Text;

int port = int.Parse(args[0]);
byte[] page = Encoding.UTF8.GetBytes($"<html><body><table>{args[1]}</table></body></html>");
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"UpdatePage stand-in listening on 127.0.0.1:{port} (version {args[1]})");
while (true)
{
    using var client = listener.AcceptTcpClient();
    using var stream = client.GetStream();
    var reader = new StreamReader(stream, Encoding.ASCII);
    string request = reader.ReadLine() ?? "";
    while (!string.IsNullOrEmpty(reader.ReadLine())) { } // the headers
    Console.WriteLine(request);
    byte[] head = Encoding.ASCII.GetBytes($"HTTP/1.1 200 OK\r\nContent-Type: text/html; charset=utf-8\r\nContent-Length: {page.Length}\r\nConnection: close\r\n\r\n");
    stream.Write(head);
    stream.Write(page);
}
