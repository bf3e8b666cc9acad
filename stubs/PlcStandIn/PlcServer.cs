// Stand-in for the lane machine's Omron PLC, which can't be had here. It keeps DM, HR and CIO memory
// and a clock, and answers FINS commands (0101/0102 memory area read/write, 0701/0702 clock,
// 0202 acknowledged) sent either as Host Link ASCII frames (@00FA... FCS * CR) or as FINS/TCP
// frames, on one port of 127.0.0.1. The first byte of each message tells the two apart.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace PlcStandIn
{
    public class PlcServer
    {
        readonly ushort[] dm = new ushort[32768], cio = new ushort[6144], hr = new ushort[512];
        readonly object gate = new object();
        readonly List<TcpClient> clients = new List<TcpClient>();
        TimeSpan clockOffset;
        int dowOffset;
        int port;
        TcpListener listener;

        /// <summary>seedFile: the initial memory; null takes plcseed.txt beside this assembly
        /// when there is one, "" loads nothing.</summary>
        public PlcServer(int port, string seedFile = null)
        {
            this.port = port;
            if (seedFile == null)
            {
                seedFile = Path.Combine(Path.GetDirectoryName(new Uri(typeof(PlcServer).Assembly.CodeBase).LocalPath), "plcseed.txt");
                if (!File.Exists(seedFile)) seedFile = "";
            }
            if (seedFile != "") LoadSeed(seedFile);
        }

        public int Port { get { return port; } }

        public void Start()
        {
            listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            port = ((IPEndPoint)listener.LocalEndpoint).Port;
            new Thread(Accept) { IsBackground = true }.Start();
        }

        public void Stop()
        {
            listener.Stop();
            lock (clients) { foreach (var c in clients) c.Close(); clients.Clear(); }
        }

        void LoadSeed(string file)
        {
            // Lines "D<word>=hhhh hhhh ...": words from that DM address on, as 4 hex digits.
            foreach (var raw in File.ReadAllLines(file))
            {
                var line = raw.Trim();
                if (line == "" || line[0] == '#') continue;
                var kv = line.Split('=');
                if (kv.Length != 2 || char.ToUpperInvariant(kv[0][0]) != 'D') throw new FormatException(file + ": " + line);
                int a = int.Parse(kv[0].Substring(1));
                foreach (var w in kv[1].Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries))
                    dm[a++] = Convert.ToUInt16(w, 16);
            }
        }

        void Accept()
        {
            try
            {
                while (true)
                {
                    var c = listener.AcceptTcpClient();
                    lock (clients) clients.Add(c);
                    new Thread(() => Serve(c)) { IsBackground = true }.Start();
                }
            }
            catch (SocketException) { }
            catch (ObjectDisposedException) { }
        }

        void Serve(TcpClient c)
        {
            try
            {
                var s = c.GetStream();
                var frame = new StringBuilder();
                int b;
                while ((b = s.ReadByte()) >= 0)
                {
                    if (frame.Length == 0 && b == 'F')
                    {
                        if (!FinsTcp(s)) break;
                    }
                    else if (b == '\r')
                    {
                        var reply = HostLink(frame.ToString());
                        frame.Clear();
                        if (reply != null) { var r = Encoding.ASCII.GetBytes(reply); s.Write(r, 0, r.Length); }
                    }
                    else if (b == '@' || frame.Length > 0)
                    {
                        if (b == '@') frame.Clear();
                        frame.Append((char)b);
                    }
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
            finally
            {
                lock (clients) clients.Remove(c);
                c.Close();
            }
        }

        // ---- Host Link ASCII ----

        static string Fcs(string body)
        {
            int x = 0;
            foreach (char ch in body) x ^= ch;
            return x.ToString("X2");
        }

        static string Frame(string body) { return body + Fcs(body) + "*\r"; }

        string HostLink(string f)
        {
            // f is "@" + unit(2) + header code(2) + text + FCS(2) + "*", without the CR.
            if (f.Length < 8 || !f.EndsWith("*")) return null;
            string unit = f.Substring(1, 2), code = f.Substring(3, 2), body = f.Substring(0, f.Length - 3);
            if (Fcs(body) != f.Substring(f.Length - 3, 2).ToUpperInvariant()) return Frame("@" + unit + code + "13");
            if (code != "FA") return Frame("@" + unit + "IC");
            // After the wait digit: the 10-byte header (ICF RSV GCT DNA DA1 DA2 SNA SA1 SA2 SID) or the
            // short one (ICF DA2 SA2 SID). In the long one the 5th byte is DA1, 00 for this PLC; in the
            // short one it is the MRC, never 00.
            string p = body.Substring(6);
            int hl = p.Length >= 24 && p.Substring(8, 2) == "00" ? 10 : 4;
            byte[] bytes = FromHex(p);
            if (bytes == null || bytes.Length < hl + 2) return Frame("@" + unit + "FA14");
            var param = new byte[bytes.Length - hl - 2];
            Array.Copy(bytes, hl + 2, param, 0, param.Length);
            int end;
            byte[] data = Fins(bytes[hl] << 8 | bytes[hl + 1], param, out end);
            var r = new StringBuilder("@" + unit + "FA00");
            r.Append(ToHex(ReplyHeader(bytes, hl)));
            r.Append(p.Substring(hl * 2, 4).ToUpperInvariant()).Append(end.ToString("X4")).Append(ToHex(data));
            return Frame(r.ToString());
        }

        static byte[] FromHex(string h)
        {
            if (h.Length % 2 != 0) return null;
            var b = new byte[h.Length / 2];
            for (int i = 0; i < b.Length; i++)
                if (!byte.TryParse(h.Substring(2 * i, 2), System.Globalization.NumberStyles.AllowHexSpecifier, null, out b[i])) return null;
            return b;
        }

        static string ToHex(byte[] b) { return BitConverter.ToString(b).Replace("-", ""); }

        // The reply header: ICF with the response bit, destination and source swapped, same SID.
        static byte[] ReplyHeader(byte[] h, int hl)
        {
            if (hl == 4) return new[] { (byte)(h[0] | 0x40), h[2], h[1], h[3] };
            return new[] { (byte)(h[0] | 0x40), (byte)0, h[2], h[6], h[7], h[8], h[3], h[4], h[5], h[9] };
        }

        // ---- FINS/TCP ----

        static bool ReadAll(Stream s, byte[] b, int off, int n)
        {
            while (n > 0)
            {
                int k = s.Read(b, off, n);
                if (k <= 0) return false;
                off += k; n -= k;
            }
            return true;
        }

        static void SendTcp(Stream s, int command, int error, byte[] data)
        {
            var b = new byte[16 + data.Length];
            Encoding.ASCII.GetBytes("FINS").CopyTo(b, 0);
            Put32(b, 4, 8 + data.Length);
            Put32(b, 8, command);
            Put32(b, 12, error);
            data.CopyTo(b, 16);
            s.Write(b, 0, b.Length);
        }

        static void Put32(byte[] b, int i, int v) { b[i] = (byte)(v >> 24); b[i + 1] = (byte)(v >> 16); b[i + 2] = (byte)(v >> 8); b[i + 3] = (byte)v; }

        static int Get32(byte[] b, int i) { return b[i] << 24 | b[i + 1] << 16 | b[i + 2] << 8 | b[i + 3]; }

        // Called after the leading 'F'. Returns false when the connection is to be closed.
        bool FinsTcp(Stream s)
        {
            var h = new byte[8];
            h[0] = (byte)'F';
            if (!ReadAll(s, h, 1, 7)) return false;
            int len = Get32(h, 4);
            // Error notification (command 3): 1 = header is not "FINS", 2 = length out of range.
            if (Encoding.ASCII.GetString(h, 0, 4) != "FINS") { SendTcp(s, 3, 1, new byte[0]); return false; }
            if (len < 8 || len > 4096) { SendTcp(s, 3, 2, new byte[0]); return false; }
            var b = new byte[len];
            if (!ReadAll(s, b, 0, len)) return false;
            switch (Get32(b, 0))
            {
                case 0: // node address request: the client's node (0 = assign one) -> client node, server node
                    var d = new byte[8];
                    Put32(d, 0, len >= 12 && Get32(b, 8) != 0 ? Get32(b, 8) : 2);
                    Put32(d, 4, 1);
                    SendTcp(s, 1, 0, d);
                    return true;
                case 2: // FINS frame: 10-byte header, MRC SRC, parameters
                    if (len < 8 + 12) { SendTcp(s, 3, 2, new byte[0]); return false; }
                    var param = new byte[len - 20];
                    Array.Copy(b, 20, param, 0, param.Length);
                    int end;
                    byte[] data = Fins(b[18] << 8 | b[19], param, out end);
                    var hdr = new byte[10];
                    Array.Copy(b, 8, hdr, 0, 10);
                    var r = new byte[14 + data.Length];
                    ReplyHeader(hdr, 10).CopyTo(r, 0);
                    r[10] = b[18]; r[11] = b[19]; r[12] = (byte)(end >> 8); r[13] = (byte)end;
                    data.CopyTo(r, 14);
                    SendTcp(s, 2, 0, r);
                    return true;
                default: // command not supported
                    SendTcp(s, 3, 3, new byte[0]);
                    return true;
            }
        }

        // ---- FINS commands on the memory ----

        static int Bcd(byte b) { return (b >> 4) > 9 || (b & 15) > 9 ? -1 : (b >> 4) * 10 + (b & 15); }

        static byte ToBcd(int v) { return (byte)(v / 10 << 4 | v % 10); }

        /// <summary>Runs one FINS command and gives its response data; end is the FINS end code.</summary>
        byte[] Fins(int command, byte[] p, out int end)
        {
            end = 0;
            var none = new byte[0];
            lock (gate)
            {
                switch (command)
                {
                    case 0x0101:
                    case 0x0102:
                        if (p.Length < 6) { end = 0x1002; return none; }
                        ushort[] mem;
                        bool bits = p[0] == 0x30 || p[0] == 0x32;
                        switch (p[0])
                        {
                            case 0x82: mem = dm; break;
                            case 0xB0: case 0x30: mem = cio; break;
                            case 0xB2: case 0x32: mem = hr; break;
                            default: end = 0x1101; return none;
                        }
                        int first = (p[1] << 8 | p[2]) * (bits ? 16 : 1) + (bits ? p[3] : 0), n = p[4] << 8 | p[5];
                        int size = bits ? 1 : 2;
                        if ((bits && p[3] > 15) || first + n > mem.Length * (bits ? 16 : 1)) { end = 0x1103; return none; }
                        if (command == 0x0101)
                        {
                            if (p.Length > 6) { end = 0x1001; return none; }
                            var r = new byte[n * size];
                            for (int i = 0; i < n; i++)
                            {
                                int a = first + i;
                                if (bits) r[i] = (byte)(mem[a >> 4] >> (a & 15) & 1);
                                else { r[2 * i] = (byte)(mem[a] >> 8); r[2 * i + 1] = (byte)mem[a]; }
                            }
                            return r;
                        }
                        if (p.Length - 6 < n * size) { end = 0x1002; return none; }
                        if (p.Length - 6 > n * size) { end = 0x1001; return none; }
                        for (int i = 0; bits && i < n; i++)
                            if (p[6 + i] > 1) { end = 0x110C; return none; }
                        for (int i = 0; i < n; i++)
                        {
                            int a = first + i;
                            if (!bits) { mem[a] = (ushort)(p[6 + 2 * i] << 8 | p[7 + 2 * i]); continue; }
                            mem[a >> 4] = (ushort)(p[6 + i] == 1 ? mem[a >> 4] | 1 << (a & 15) : mem[a >> 4] & ~(1 << (a & 15)));
                        }
                        return none;
                    case 0x0701: // clock read: year month day hour minute second (BCD), day of week
                        {
                            if (p.Length > 0) { end = 0x1001; return none; }
                            var t = DateTime.Now + clockOffset;
                            return new[] { ToBcd(t.Year % 100), ToBcd(t.Month), ToBcd(t.Day), ToBcd(t.Hour), ToBcd(t.Minute), ToBcd(t.Second),
                                (byte)(((int)t.DayOfWeek + dowOffset) % 7) };
                        }
                    case 0x0702: // clock write: year month day hour minute [second [day of week]]
                        {
                            if (p.Length < 5) { end = 0x1002; return none; }
                            if (p.Length > 7) { end = 0x1001; return none; }
                            var v = new int[7];
                            for (int i = 0; i < 7; i++) v[i] = i < p.Length ? Bcd(p[i]) : 0;
                            DateTime t;
                            try
                            {
                                if (Array.IndexOf(v, -1) >= 0 || v[6] > 6) throw new ArgumentOutOfRangeException();
                                t = new DateTime(2000 + v[0], v[1], v[2], v[3], v[4], v[5]);
                            }
                            catch (ArgumentOutOfRangeException) { end = 0x110C; return none; }
                            clockOffset = t - DateTime.Now;
                            dowOffset = p.Length == 7 ? (v[6] - (int)t.DayOfWeek + 7) % 7 : 0;
                            return none;
                        }
                    case 0x0202: // parameter area write (port settings): acknowledged
                        return none;
                    default:
                        end = 0x0401; // undefined command
                        return none;
                }
            }
        }
    }
}
