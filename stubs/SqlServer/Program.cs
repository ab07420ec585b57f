// Stands in for a Microsoft SQL Server instance: listens on 127.0.0.1 for TDS clients and hands their work to PostgreSQL.
//   dotnet SqlServer.dll [port]                         serve (default 14330); PostgreSQL from ACC_PG
//   dotnet SqlServer.dll --exists <port> <db> [hash]           exit 0 when the database exists (loaded from scripts with that hash)
//   dotnet SqlServer.dll --load <port> <db> <hash> files...    (re)create the database and run the T-SQL scripts into it
using System.Net;
using System.Net.Sockets;
using SqlServerStandIn;

var pg = Environment.GetEnvironmentVariable("ACC_PG") ?? "Host=127.0.0.1;Port=54330;Username=postgres;Database=postgres";
pg += ";Pooling=true;Maximum Pool Size=200;Include Error Detail=true;Timeout=30;Command Timeout=600";
Session.Init(pg);

if (args.Length > 0 && args[0] == "--exists")
    return Session.Exists(args[2], args.Length > 3 ? args[3] : null) ? 0 : 1;

if (args.Length > 0 && args[0] == "--load")
{
    var db = args[2];
    var hash = args[3];
    int errors = 0;
    Log.Quiet = true;
    using var s = new Session(new TdsWriter(Stream.Null), "master");
    s.OnError = m => { errors++; Console.Error.WriteLine(m); };
    if (Session.Exists(db)) s.RunBatch($"DROP DATABASE [{db.Replace("]", "]]")}]");
    s.RunBatch($"CREATE DATABASE [{db.Replace("]", "]]")}]");
    s.RunBatch($"USE [{db.Replace("]", "]]")}]");
    foreach (var file in args.Skip(4))
    {
        Console.Error.WriteLine("  " + Path.GetFileName(file));
        foreach (var batch in System.Text.RegularExpressions.Regex.Split(File.ReadAllText(file), @"^\s*GO\s*;?\s*$", System.Text.RegularExpressions.RegexOptions.Multiline | System.Text.RegularExpressions.RegexOptions.IgnoreCase))
        {
            if (string.IsNullOrWhiteSpace(batch)) continue;
            int before = errors;
            s.RunBatch(batch);
            if (errors > before) Console.Error.WriteLine("    in: " + batch.Trim().Split('\n')[0]);
        }
    }
    s.SyncAllIdentities();
    Session.Loaded(db, hash);
    return errors == 0 ? 0 : 1;
}

int port = args.Length > 0 ? int.Parse(args[0]) : 14330;
var listener = new TcpListener(IPAddress.Loopback, port);
try { listener.Start(); }
catch (SocketException e)
{
    Log.Write($"cannot listen on 127.0.0.1:{port}: {e.Message}");
    return 2;
}
Log.Write($"SQL Server stand-in listening on 127.0.0.1:{port}");
while (true)
{
    var client = listener.AcceptTcpClient();
    client.NoDelay = true;
    new Thread(() => new TdsConnection(client).Run()) { IsBackground = true }.Start();
}
return 0;
