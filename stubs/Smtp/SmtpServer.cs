// Stand-in for a mail server (SMTP), for the programs that send mail through the SMTP server of
// their settings (NorsaNia's mail settings, StrMail): it listens on this machine, takes
// HELO/EHLO, AUTH (any user), MAIL FROM, RCPT TO, DATA, RSET, NOOP and QUIT, and writes each
// message received, as sent, to <folder>/<n>.eml. Nothing is relayed.
// Start: SmtpStandIn.exe <folder> [port] (port 2525 by default).
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SmtpStandIn
{
    public class SmtpServer
    {
        readonly TcpListener listener;
        readonly string folder;
        int count;
        public int Port => ((IPEndPoint)listener.LocalEndpoint).Port;

        public SmtpServer(string folder, int port)
        {
            this.folder = folder;
            Directory.CreateDirectory(folder);
            listener = new TcpListener(IPAddress.Loopback, port);
        }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient c;
                    try { c = listener.AcceptTcpClient(); } catch { return; }
                    new Thread(() => Serve(c)) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
        }

        public void Stop() => listener.Stop();

        public static void Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("SmtpStandIn <folder> [port]"); return; }
            var s = new SmtpServer(args[0], args.Length > 1 ? int.Parse(args[1]) : 2525);
            s.Start();
            Console.WriteLine("SMTP stand-in on 127.0.0.1:" + s.Port + ", messages in " + args[0]);
            Thread.Sleep(Timeout.Infinite);
        }

        void Serve(TcpClient client)
        {
            using (client)
            using (var stream = client.GetStream())
            using (var r = new StreamReader(stream, Encoding.ASCII))
            using (var w = new StreamWriter(stream, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true })
            {
                try
                {
                    w.WriteLine("220 localhost SMTP stand-in");
                    string line;
                    while ((line = r.ReadLine()) != null)
                    {
                        var cmd = line.Length >= 4 ? line.Substring(0, 4).ToUpperInvariant() : line.ToUpperInvariant();
                        switch (cmd)
                        {
                            case "EHLO": w.WriteLine("250-localhost"); w.WriteLine("250-AUTH LOGIN PLAIN"); w.WriteLine("250 OK"); break;
                            case "HELO": w.WriteLine("250 localhost"); break;
                            case "AUTH":
                                // Every AUTH gets 235 whatever the user and password; a real SMTP
                                // server checks them and answers 535 when they are wrong.
                                if (line.ToUpperInvariant().StartsWith("AUTH LOGIN") && line.Trim().Length <= 10)
                                {
                                    w.WriteLine("334 VXNlcm5hbWU6"); r.ReadLine();
                                    w.WriteLine("334 UGFzc3dvcmQ6"); r.ReadLine();
                                }
                                w.WriteLine("235 Authentication successful"); break;
                            // MAIL and RCPT get 250 for any address or text, with no check of
                            // syntax or recipient as a real server makes.
                            case "MAIL": case "RCPT": case "RSET": case "NOOP": w.WriteLine("250 OK"); break;
                            // DATA is taken even with no MAIL FROM or RCPT TO before it; a real
                            // server answers 503 to commands out of sequence.
                            case "DATA":
                                w.WriteLine("354 End data with <CR><LF>.<CR><LF>");
                                var sb = new StringBuilder();
                                while ((line = r.ReadLine()) != null && line != ".")
                                    sb.Append(line.StartsWith("..") ? line.Substring(1) : line).Append("\r\n");
                                var n = Interlocked.Increment(ref count);
                                File.WriteAllText(Path.Combine(folder, DateTime.Now.ToString("yyyyMMddHHmmssfff") + "_" + n + ".eml"), sb.ToString());
                                w.WriteLine("250 OK queued");
                                break;
                            case "QUIT": w.WriteLine("221 Bye"); return;
                            default: w.WriteLine("502 Command not implemented"); break;
                        }
                    }
                }
                catch (IOException) { }
            }
        }
    }
}
