// Stand-in for Microsoft SQL Server: a small TDS server that Mono's System.Data.SqlClient talks to,
// running the program's T-SQL (parsed with ScriptDom) on SQLite, one file per database.
// Start: dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port 1433 --data /tmp/sqldata [--trace]
using System.Net;
using System.Net.Sockets;

static class Program
{
    public static bool Trace;
    public static string DataDir = Path.Combine(Path.GetTempPath(), "sqlstandin");

    static void Main(string[] args)
    {
        int port = 1433;
        for (int i = 0; i < args.Length; i++)
        {
            if (args[i] == "--port") port = int.Parse(args[++i]);
            else if (args[i] == "--data") DataDir = args[++i];
            else if (args[i] == "--trace") Trace = true;
        }
        Directory.CreateDirectory(DataDir);
        Browser(port);
        var l = new TcpListener(IPAddress.Loopback, port);
        l.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data in {DataDir}");
        while (true)
        {
            var c = l.AcceptTcpClient();
            c.NoDelay = true;
            new Thread(() => new TdsSession(c).Run()) { IsBackground = true }.Start();
        }
    }

    // SQL Server Browser (UDP 1434): a "host\instance" server name is told this port.
    static void Browser(int port)
    {
        UdpClient u;
        try { u = new UdpClient(new IPEndPoint(IPAddress.Loopback, 1434)); } catch { return; }
        new Thread(() =>
        {
            while (true)
            {
                var from = new IPEndPoint(IPAddress.Any, 0);
                var req = u.Receive(ref from);
                var inst = req.Length > 1 ? System.Text.Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "MSSQLSERVER";
                var txt = $"ServerName;{Environment.MachineName};InstanceName;{inst};IsClustered;No;Version;15.0.2000.5;tcp;{port};;";
                var b = System.Text.Encoding.ASCII.GetBytes(txt);
                var resp = new byte[3 + b.Length]; resp[0] = 5; resp[1] = (byte)b.Length; resp[2] = (byte)(b.Length >> 8); b.CopyTo(resp, 3);
                u.Send(resp, resp.Length, from);
            }
        }) { IsBackground = true }.Start();
    }
}
