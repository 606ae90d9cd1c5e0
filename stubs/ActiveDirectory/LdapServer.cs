// Stand-in for an Active Directory domain controller (sign-in service), for NorsaNia's
// ActiveDirectoryAuthenticator: an LDAPv3 server on this machine that answers simple binds and
// searches. Users come from a text file, one "user:password:office" per line; a bind with any
// other user or password is refused (invalidCredentials), and only a bound user may search.
// A search returns the user entries that match an equality filter (e.g. SAMAccountName=ana),
// with their sAMAccountName and physicalDeliveryOfficeName.
// Start: ActiveDirectoryStandIn.exe <users file> [port] (port 3890 by default).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace ActiveDirectoryStandIn
{
    public class LdapServer
    {
        readonly TcpListener listener;
        readonly Dictionary<string, string[]> users = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase);
        public int Port => ((IPEndPoint)listener.LocalEndpoint).Port;

        public LdapServer(string usersFile, int port)
        {
            foreach (var line in File.ReadAllLines(usersFile))
            {
                var p = line.Split(':');
                if (p.Length >= 2 && p[0].Trim() != "") users[p[0].Trim()] = p;
            }
            // The listener binds only the loopback address, so clients on other machines cannot
            // connect, unlike a domain controller, which serves the network.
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
            if (args.Length < 1) { Console.Error.WriteLine("ActiveDirectoryStandIn <users file> [port]"); return; }
            var s = new LdapServer(args[0], args.Length > 1 ? int.Parse(args[1]) : 3890);
            s.Start();
            Console.WriteLine("LDAP stand-in on 127.0.0.1:" + s.Port);
            Thread.Sleep(Timeout.Infinite);
        }

        // The user part of a bind name: "DOMAIN\ana", "ana@domain" and "CN=ana,..." all give "ana".
        static string UserOf(string name)
        {
            if (name.Contains("\\")) name = name.Substring(name.LastIndexOf('\\') + 1);
            if (name.Contains("@")) name = name.Substring(0, name.IndexOf('@'));
            if (name.StartsWith("CN=", StringComparison.OrdinalIgnoreCase)) name = name.Substring(3).Split(',')[0];
            return name;
        }

        void Serve(TcpClient client)
        {
            string bound = null;
            using (client)
            using (var s = client.GetStream())
            {
                try
                {
                    while (true)
                    {
                        var msg = Ber.Read(s);
                        if (msg == null) return;
                        var parts = Ber.Children(msg.Value);
                        int id = (int)Ber.Int(parts[0].Value);
                        var op = parts[1];
                        switch (op.Tag)
                        {
                            case 0x60: // BindRequest
                                {
                                    // Only a simple bind is read: a SASL bind's credentials are
                                    // decoded as text and in effect refused with code 49, whereas
                                    // a domain controller accepts SASL mechanisms such as GSSAPI.
                                    var b = Ber.Children(op.Value);
                                    string name = Encoding.UTF8.GetString(b[1].Value);
                                    string pass = Encoding.UTF8.GetString(b[2].Value);
                                    string user = UserOf(name);
                                    int code;
                                    if (name == "" && pass == "") { bound = null; code = 0; }
                                    else if (users.TryGetValue(user, out var u) && u[1] == pass) { bound = user; code = 0; }
                                    else { bound = null; code = 49; }
                                    Send(s, id, Ber.Result(0x61, code, code == 0 ? "" : "80090308: invalid credentials"));
                                    break;
                                }
                            case 0x63: // SearchRequest
                                {
                                    var r = Ber.Children(op.Value);
                                    string baseDn = Encoding.UTF8.GetString(r[0].Value);
                                    int scope = (int)Ber.Int(r[1].Value);
                                    if (scope == 0 && baseDn == "")
                                    {
                                        // The root DSE here has just these two attributes; a
                                        // domain controller publishes many more, such as
                                        // namingContexts and supportedSASLMechanisms.
                                        Send(s, id, Entry("", new Dictionary<string, string> { { "defaultNamingContext", "DC=standin,DC=local" }, { "supportedLDAPVersion", "3" } }));
                                        Send(s, id, Ber.Result(0x65, 0, ""));
                                        break;
                                    }
                                    if (bound == null) { Send(s, id, Ber.Result(0x65, 1, "operations error: bind first")); break; }
                                    // Base DN, scope, size limit and the requested attribute list
                                    // are ignored: every matching user comes back with these same
                                    // two attributes, while a domain controller limits results to
                                    // the base and scope and returns the attributes asked for.
                                    foreach (var u in users.Values.Where(u => Matches(r[6], u)))
                                        Send(s, id, Entry("CN=" + u[0] + ",DC=standin,DC=local", new Dictionary<string, string>
                                            { { "sAMAccountName", u[0] }, { "physicalDeliveryOfficeName", u.Length > 2 ? u[2] : "" } }));
                                    Send(s, id, Ber.Result(0x65, 0, ""));
                                    break;
                                }
                            case 0x42: return; // UnbindRequest
                            case 0x50: break;  // AbandonRequest
                            default:
                                // Add, modify, delete, compare and extended requests, which a
                                // domain controller carries out, are all answered here with
                                // protocolError (code 2).
                                Send(s, id, Ber.Result(0x78, 2, "unsupported operation"));
                                break;
                        }
                    }
                }
                catch (IOException) { }
                catch (ObjectDisposedException) { }
            }
        }

        // Evaluates an LDAP filter on a user: and, or, not, equality, presence and substrings
        // ("*" in the value) on sAMAccountName, objectClass and physicalDeliveryOfficeName.
        static bool Matches(Ber.Node f, string[] u)
        {
            Func<string, string> attr = a =>
            {
                switch (a.ToLowerInvariant())
                {
                    case "samaccountname": case "cn": case "uid": return u[0];
                    case "physicaldeliveryofficename": return u.Length > 2 ? u[2] : "";
                    case "objectclass": case "objectcategory": return "user";
                    // Any other attribute counts as absent, so an equality, presence or substring
                    // test on one a domain controller holds, such as mail or memberOf, is false
                    // here.
                    default: return null;
                }
            };
            switch (f.Tag)
            {
                case 0xA0: return Ber.Children(f.Value).All(x => Matches(x, u));
                case 0xA1: return Ber.Children(f.Value).Any(x => Matches(x, u));
                case 0xA2: return !Matches(Ber.Children(f.Value)[0], u);
                case 0x87: return attr(Encoding.UTF8.GetString(f.Value)) != null;
                case 0xA3:
                    {
                        var c = Ber.Children(f.Value);
                        var v = attr(Encoding.UTF8.GetString(c[0].Value));
                        return v != null && string.Equals(v, Encoding.UTF8.GetString(c[1].Value), StringComparison.OrdinalIgnoreCase);
                    }
                case 0xA4:
                    {
                        var c = Ber.Children(f.Value);
                        var v = attr(Encoding.UTF8.GetString(c[0].Value));
                        if (v == null) return false;
                        var pattern = string.Join("", Ber.Children(c[1].Value).Select(p => (p.Tag == 0x80 ? "" : "*") + Encoding.UTF8.GetString(p.Value) + (p.Tag == 0x82 ? "" : "*")));
                        var pieces = pattern.Split(new[] { '*' }, StringSplitOptions.RemoveEmptyEntries);
                        int pos = 0;
                        foreach (var p in pieces)
                        {
                            int i = v.IndexOf(p, pos, StringComparison.OrdinalIgnoreCase);
                            if (i < 0) return false;
                            pos = i + p.Length;
                        }
                        return true;
                    }
                default: return false;
            }
        }

        static byte[] Entry(string dn, Dictionary<string, string> attrs)
        {
            var list = attrs.Select(a => Ber.Seq(0x30, Ber.Str(0x04, a.Key), Ber.Seq(0x31, Ber.Str(0x04, a.Value)))).ToArray();
            return Ber.Seq(0x64, Ber.Str(0x04, dn), Ber.Seq(0x30, list));
        }

        static void Send(Stream s, int id, byte[] op)
        {
            var m = Ber.Seq(0x30, Ber.IntBytes(id), op);
            s.Write(m, 0, m.Length);
            s.Flush();
        }
    }

    // Just enough BER for LDAP: tag, definite length, value.
    public static class Ber
    {
        public class Node { public int Tag; public byte[] Value; }

        public static Node Read(Stream s)
        {
            int tag = s.ReadByte();
            if (tag < 0) return null;
            int len = ReadLength(s);
            var v = new byte[len];
            int off = 0;
            while (off < len) { int n = s.Read(v, off, len - off); if (n <= 0) return null; off += n; }
            return new Node { Tag = tag, Value = v };
        }

        static int ReadLength(Stream s)
        {
            int b = s.ReadByte();
            if (b < 0) throw new IOException("closed");
            if (b < 0x80) return b;
            int n = b & 0x7F, len = 0;
            for (int i = 0; i < n; i++) len = (len << 8) | s.ReadByte();
            return len;
        }

        public static List<Node> Children(byte[] v)
        {
            var l = new List<Node>();
            using (var m = new MemoryStream(v))
                while (m.Position < m.Length) l.Add(Read(m));
            return l;
        }

        public static long Int(byte[] v)
        {
            long x = (v.Length > 0 && (v[0] & 0x80) != 0) ? -1 : 0;
            foreach (var b in v) x = (x << 8) | b;
            return x;
        }

        static byte[] Len(int n)
        {
            if (n < 0x80) return new[] { (byte)n };
            var b = BitConverter.GetBytes(n).Reverse().SkipWhile(x => x == 0).ToArray();
            return new[] { (byte)(0x80 | b.Length) }.Concat(b).ToArray();
        }

        public static byte[] Tlv(int tag, byte[] v) => new[] { (byte)tag }.Concat(Len(v.Length)).Concat(v).ToArray();
        public static byte[] Str(int tag, string s) => Tlv(tag, Encoding.UTF8.GetBytes(s ?? ""));
        public static byte[] Seq(int tag, params byte[][] items) => Tlv(tag, items.SelectMany(x => x).ToArray());

        public static byte[] IntBytes(long x, int tag = 0x02)
        {
            var b = BitConverter.GetBytes(x).Reverse().ToList();
            while (b.Count > 1 && ((b[0] == 0 && (b[1] & 0x80) == 0) || (b[0] == 0xFF && (b[1] & 0x80) != 0))) b.RemoveAt(0);
            return Tlv(tag, b.ToArray());
        }

        public static byte[] Result(int tag, int code, string message) =>
            Seq(tag, IntBytes(code, 0x0A), Str(0x04, ""), Str(0x04, message));
    }
}
