// Stands in for the mail server (SMTP) that the program's e-mail (System.Net.Mail.SmtpClient, AccTools.Email.SendMail)
// sends through: listens on 127.0.0.1, takes each message and keeps it as a file <time>-<n>.eml (the message as sent,
// headers and MIME parts with their attachments) in the mail folder. It delivers nothing further.
//   dotnet Smtp.dll [port] [folder]      defaults: ACC_SMTP_PORT or 2525; ACC_MAIL_DIR or ~/Mail
using System.Net;
using System.Net.Sockets;
using System.Text;

int port = args.Length > 0 ? int.Parse(args[0]) : int.TryParse(Environment.GetEnvironmentVariable("ACC_SMTP_PORT"), out var p) ? p : 2525;
string folder = args.Length > 1 ? args[1] : Environment.GetEnvironmentVariable("ACC_MAIL_DIR")
    ?? Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Mail");
Directory.CreateDirectory(folder);
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"SMTP stand-in on 127.0.0.1:{port}, messages kept in {folder}");
int count = 0;
while (true)
{
    var client = await listener.AcceptTcpClientAsync();
    _ = Task.Run(() => Serve(client));
}

async Task Serve(TcpClient client)
{
    using var _ = client;
    using var stream = client.GetStream();
    // Latin1 keeps every byte of 8-bit bodies as it came; the file is written back byte for byte.
    var latin1 = Encoding.Latin1;
    using var reader = new StreamReader(stream, latin1);
    using var writer = new StreamWriter(stream, latin1) { NewLine = "\r\n", AutoFlush = true };
    string from = null;
    var to = new List<string>();
    await writer.WriteLineAsync("220 localhost SMTP stand-in ready");
    try
    {
        string line;
        while ((line = await reader.ReadLineAsync()) != null)
        {
            var verb = (line.Length >= 4 ? line[..4] : line).ToUpperInvariant();
            switch (verb)
            {
                case "EHLO":
                    // Only 8BITMIME and SMTPUTF8 are offered. STARTTLS and AUTH, which a real mail
                    // server may offer, get the 502 reply below, so a client that requires either
                    // one fails here.
                    await writer.WriteLineAsync("250-localhost");
                    await writer.WriteLineAsync("250-8BITMIME");
                    await writer.WriteLineAsync("250 SMTPUTF8");
                    break;
                case "HELO":
                    await writer.WriteLineAsync("250 localhost");
                    break;
                case "MAIL":
                    from = Address(line);
                    to.Clear();
                    await writer.WriteLineAsync("250 OK");
                    break;
                case "RCPT":
                    if (from == null) { await writer.WriteLineAsync("503 MAIL first"); break; }
                    to.Add(Address(line));
                    await writer.WriteLineAsync("250 OK");
                    break;
                case "DATA":
                    if (to.Count == 0) { await writer.WriteLineAsync("503 RCPT first"); break; }
                    await writer.WriteLineAsync("354 End data with <CR><LF>.<CR><LF>");
                    var body = new StringBuilder();
                    while ((line = await reader.ReadLineAsync()) != null && line != ".")
                        body.Append(line.StartsWith("..") ? line[1..] : line).Append("\r\n");
                    var name = Path.Combine(folder, $"{DateTime.Now:yyyyMMdd-HHmmss-fff}-{Interlocked.Increment(ref count)}.eml");
                    var head = $"X-Envelope-From: <{from}>\r\nX-Envelope-To: {string.Join(", ", to.Select(t => "<" + t + ">"))}\r\n";
                    // The envelope is kept as two X-Envelope headers ahead of the message. A real
                    // server would instead add its own trace headers and pass the message on.
                    await File.WriteAllBytesAsync(name, latin1.GetBytes(head + body));
                    Console.WriteLine($"kept {name} ({from} -> {string.Join(", ", to)})");
                    from = null; to.Clear();
                    await writer.WriteLineAsync("250 OK kept");
                    break;
                case "RSET":
                    from = null; to.Clear();
                    await writer.WriteLineAsync("250 OK");
                    break;
                case "NOOP":
                    await writer.WriteLineAsync("250 OK");
                    break;
                case "QUIT":
                    await writer.WriteLineAsync("221 Bye");
                    return;
                default:
                    await writer.WriteLineAsync("502 Command not implemented");
                    break;
            }
        }
    }
    catch (IOException) { }
}

// The address of "MAIL FROM:<a@b> SIZE=.." / "RCPT TO:<a@b>".
static string Address(string line)
{
    int colon = line.IndexOf(':');
    var rest = colon < 0 ? "" : line[(colon + 1)..].Trim();
    int lt = rest.IndexOf('<'), gt = rest.IndexOf('>');
    return lt >= 0 && gt > lt ? rest[(lt + 1)..gt] : rest.Split(' ')[0];
}
