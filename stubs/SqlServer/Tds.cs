// Stand-in for Microsoft SQL Server, which cannot be had here: the server end of the TDS 7.4 protocol, written from the
// public MS-TDS documentation: PRELOGIN (with the TLS handshake carried in PRELOGIN packets), LOGIN7, SQL batches,
// RPC requests, transaction-manager requests and attention, answered with the token stream SqlClient reads.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Numerics;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;
using System.Text;

namespace SqlServerStandIn
{
    // While the TLS handshake runs, its records travel inside PRELOGIN packets; afterwards they go on the socket as they are.
    sealed class PreloginStream : Stream
    {
        readonly Stream inner;
        int left;
        public bool Passthrough;

        public PreloginStream(Stream s) { inner = s; }

        public override int Read(byte[] buffer, int offset, int count)
        {
            if (Passthrough) return inner.Read(buffer, offset, count);
            if (left == 0)
            {
                var h = Tds.ReadExact(inner, 8);
                if (h == null) return 0;
                left = ((h[2] << 8) | h[3]) - 8;
            }
            int n = inner.Read(buffer, offset, Math.Min(count, left));
            left -= n;
            return n;
        }

        public override void Write(byte[] buffer, int offset, int count)
        {
            if (Passthrough) { inner.Write(buffer, offset, count); return; }
            var p = new byte[count + 8];
            p[0] = 0x12; p[1] = 0x01; p[2] = (byte)((count + 8) >> 8); p[3] = (byte)(count + 8);
            Buffer.BlockCopy(buffer, offset, p, 8, count);
            inner.Write(p, 0, p.Length);
        }

        public override void Flush() { inner.Flush(); }
        public override bool CanRead { get { return true; } }
        public override bool CanWrite { get { return true; } }
        public override bool CanSeek { get { return false; } }
        public override long Length { get { throw new NotSupportedException(); } }
        public override long Position { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public override long Seek(long o, SeekOrigin s) { throw new NotSupportedException(); }
        public override void SetLength(long v) { throw new NotSupportedException(); }
    }

    sealed class Tds : ISink
    {
        readonly TcpClient tcp;
        readonly Server srv;
        readonly X509Certificate2 cert;
        readonly Stream raw;
        Stream io;
        Session s;
        int packetSize = 4096;
        byte packetId;
        readonly MemoryStream buf = new MemoryStream();
        readonly BinaryWriter w;
        bool errorSent;
        static readonly Encoding Ansi = GetAnsi();

        static Encoding GetAnsi() { try { return Encoding.GetEncoding(1252); } catch (Exception) { return Encoding.GetEncoding(28591); } }

        public Tds(TcpClient c, Server server, X509Certificate2 certificate)
        {
            tcp = c; srv = server; cert = certificate;
            raw = c.GetStream(); io = raw;
            w = new BinaryWriter(buf, Encoding.Unicode);
        }

        public static byte[] ReadExact(Stream st, int n)
        {
            var b = new byte[n]; int got = 0;
            while (got < n)
            {
                int k = st.Read(b, got, n - got);
                if (k <= 0) { if (got == 0) return null; throw new EndOfStreamException(); }
                got += k;
            }
            return b;
        }

        public void Run()
        {
            try
            {
                if (!Handshake()) return;
                while (Request()) { }
            }
            catch (Exception e) when (e is IOException || e is ObjectDisposedException || e is EndOfStreamException || e is AuthenticationException || e is SocketException) { }
            catch (Exception e) { Console.Error.WriteLine("session " + (s != null ? s.Spid : 0) + ": " + e); }
            finally
            {
                if (s != null) { s.Close(); srv.EndSession(s); }
                tcp.Close();
            }
        }

        byte[] ReadMessage(out byte type, out byte status)
        {
            var ms = new MemoryStream();
            type = 0; status = 0;
            bool first = true;
            while (true)
            {
                var h = ReadExact(io, 8);
                if (h == null) return null;
                if (first) { type = h[0]; status = h[1]; first = false; }
                int len = (h[2] << 8) | h[3];
                if (len > 8) { var body = ReadExact(io, len - 8); ms.Write(body, 0, body.Length); }
                if ((h[1] & 0x01) != 0) return ms.ToArray();
            }
        }

        void Send(byte type)
        {
            var data = buf.ToArray();
            buf.SetLength(0);
            int max = packetSize - 8, pos = 0;
            int spid = s != null ? s.Spid : 0;
            do
            {
                int n = Math.Min(max, data.Length - pos);
                var p = new byte[n + 8];
                p[0] = type; p[1] = (byte)(pos + n >= data.Length ? 1 : 0);
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                p[4] = (byte)(spid >> 8); p[5] = (byte)spid; p[6] = ++packetId;
                Buffer.BlockCopy(data, pos, p, 8, n);
                io.Write(p, 0, p.Length);
                pos += n;
            } while (pos < data.Length);
            io.Flush();
        }

        // ---- PRELOGIN and LOGIN7
        bool Handshake()
        {
            byte type, status;
            var pre = ReadMessage(out type, out status);
            if (pre == null || type != 0x12) return false;
            byte clientEnc = 2;
            for (int p = 0; p < pre.Length && pre[p] != 0xFF; p += 5)
                if (pre[p] == 0x01) { int off = (pre[p + 1] << 8) | pre[p + 2]; if (off < pre.Length) clientEnc = pre[off]; }
            bool tls = clientEnc == 1 || clientEnc == 3;
            // Answer: VERSION, ENCRYPTION, INSTOPT, THREADID, MARS.
            var opts = new List<KeyValuePair<byte, byte[]>> {
                new KeyValuePair<byte, byte[]>(0, new byte[] { 11, 0, 0x1B, 0x59, 0, 0 }),
                new KeyValuePair<byte, byte[]>(1, new byte[] { (byte)(tls ? 1 : 2) }),
                new KeyValuePair<byte, byte[]>(2, new byte[] { 0 }),
                new KeyValuePair<byte, byte[]>(3, new byte[0]),
                new KeyValuePair<byte, byte[]>(4, new byte[] { 0 }) };
            int offset = opts.Count * 5 + 1;
            foreach (var o in opts) { w.Write(o.Key); w.Write((byte)(offset >> 8)); w.Write((byte)offset); w.Write((byte)(o.Value.Length >> 8)); w.Write((byte)o.Value.Length); offset += o.Value.Length; }
            w.Write((byte)0xFF);
            foreach (var o in opts) w.Write(o.Value);
            Send(0x04);
            if (tls)
            {
                var wrap = new PreloginStream(raw);
                var ssl = new SslStream(wrap, true);
                ssl.AuthenticateAsServer(cert, false, SslProtocols.Tls12 | SslProtocols.Tls11 | SslProtocols.Tls, false);
                wrap.Passthrough = true;
                io = ssl;
            }
            var login = ReadMessage(out type, out status);
            if (login == null || type != 0x10) return false;
            return Login(login, tls);
        }

        static string Ucs(byte[] b, int pos, int off, int chars) { return chars == 0 ? "" : Encoding.Unicode.GetString(b, pos + off, chars * 2); }

        bool Login(byte[] b, bool tls)
        {
            Func<int, string> field = at => Ucs(b, 0, BitConverter.ToUInt16(b, at), BitConverter.ToUInt16(b, at + 2));
            int requested = BitConverter.ToInt32(b, 8);
            // The password in the LOGIN7 record is never read here, so no password is checked at
            // this point, whereas SQL Server checks it for SQL logins.
            string host = field(36), user = field(40), app = field(48), db = field(68);
            s = srv.NewSession();
            s.Sink = this;
            s.Login = user; s.Host = host; s.App = app; s.Encrypted = tls;
            var rep = tcp.Client.RemoteEndPoint as IPEndPoint; var loc = tcp.Client.LocalEndPoint as IPEndPoint;
            if (rep != null) { s.ClientAddr = rep.Address.ToString(); s.ClientPort = rep.Port; }
            if (loc != null) { s.LocalAddr = loc.Address.ToString(); s.LocalPort = loc.Port; }
            if (requested >= 512 && requested <= 32767) packetSize = requested;
            s.PacketSize = packetSize;
            try { s.Open(db.Length > 0 ? db : "master"); }
            catch (TsqlError e)
            {
                Token(0xAA, e.Number, 1, (byte)e.Severity, e.Message, "", 0);
                Token(0xAA, 18456, 1, 14, "Login failed for user '" + user + "'.", "", 0);
                DoneToken(0xFD, 0x02, 0);
                Send(0x04);
                return false;
            }
            s.LoginDb = s.Db.Name;
            Database(s.Db.Name, "master");
            Env(7, new byte[] { 0x09, 0x04, 0xD0, 0x00, 0x34 }, new byte[0]);
            EnvStr(2, "us_english", "");
            var prog = Encoding.Unicode.GetBytes("Microsoft SQL Server");
            w.Write((byte)0xAD);
            w.Write((ushort)(1 + 4 + 1 + prog.Length + 4));
            w.Write((byte)1);
            w.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            w.Write((byte)(prog.Length / 2)); w.Write(prog);
            w.Write(new byte[] { 11, 0, 0x1B, 0x59 });
            EnvStr(4, packetSize.ToString(), "4096");
            DoneToken(0xFD, 0, 0);
            Send(0x04);
            return true;
        }

        // ---- requests
        bool Request()
        {
            byte type, status;
            var m = ReadMessage(out type, out status);
            if (m == null) return false;
            errorSent = false;
            buf.SetLength(0);
            if ((status & 0x18) != 0) s.Reset();
            switch (type)
            {
                case 0x01:
                    {
                        int p = Headers(m);
                        s.RunBatch(Encoding.Unicode.GetString(m, p, m.Length - p));
                        DoneToken(0xFD, (ushort)(errorSent ? 0x02 : 0), 0);
                        break;
                    }
                case 0x03: Rpc(m); break;
                case 0x0E: TransactionRequest(m); break;
                // An attention gets only a DONE with the attention bit set. Each request runs to
                // the end before the next message is read, so nothing is cancelled; SQL Server
                // stops the running request.
                case 0x06: DoneToken(0xFD, 0x20, 0); break;
                default:
                    Token(0xAA, 8180, 1, 16, "This server does not take TDS packets of type " + type + ".", "", 0);
                    DoneToken(0xFD, 0x02, 0);
                    break;
            }
            Send(0x04);
            return true;
        }

        static int Headers(byte[] m) { return m.Length >= 4 ? BitConverter.ToInt32(m, 0) : 0; }

        void TransactionRequest(byte[] m)
        {
            int p = Headers(m);
            int req = BitConverter.ToUInt16(m, p); p += 2;
            try
            {
                switch (req)
                {
                    case 5: s.BeginTran(null); break;
                    case 7: case 8:
                        {
                            // The name's length byte counts bytes from SqlClient, characters in MS-TDS: take the one that fits.
                            int n = m[p];
                            int flags = p + 1 + n < m.Length && (p + 2 + n == m.Length || p + 1 + n * 2 >= m.Length) ? p + 1 + n : p + 1 + n * 2;
                            bool begin = flags < m.Length && (m[flags] & 1) != 0;
                            if (req == 7) { if (s.TranCount > 1) s.TranCount = 1; s.Commit(); } else s.Rollback(null);
                            if (begin) s.BeginTran(null);
                            break;
                        }
                    case 9: { int n = m[p]; string name = Ucs(m, p + 1, 0, p + 1 + n * 2 <= m.Length ? n : n / 2); s.RunBatch("SAVE TRANSACTION [" + name.Replace("]", "]]") + "]"); break; }
                    default: throw new TsqlError(8180, "Transaction request " + req + " is not supported by this server.");
                }
            }
            catch (TsqlError e) { Message(e, false); }
            catch (Mono.Data.Sqlite.SqliteException e) { Message(new TsqlError(1222, e.Message.Replace("\r", "").Split('\n').Last()), false); }
            DoneToken(0xFD, (ushort)(errorSent ? 0x02 : 0), 0);
        }

        void Rpc(byte[] m)
        {
            int p = Headers(m);
            while (p < m.Length)
            {
                int nameLen = BitConverter.ToUInt16(m, p); p += 2;
                string name;
                if (nameLen == 0xFFFF)
                {
                    int id = BitConverter.ToUInt16(m, p); p += 2;
                    // Only procedure id 10 gets its name. SQL Server also knows the other
                    // well-known ids, such as 11 sp_prepare, 12 sp_execute and 13 sp_prepexec,
                    // which here become "sp_procid_" names.
                    name = id == 10 ? "sp_executesql" : "sp_procid_" + id;
                }
                else { name = Ucs(m, p, 0, nameLen); p += nameLen * 2; }
                p += 2;   // option flags
                var args = new List<Arg>();
                while (p < m.Length && m[p] != 0x80 && m[p] != 0xFF && m[p] != 0xFE)
                {
                    int nl = m[p++];
                    string pn = Ucs(m, p, 0, nl); p += nl * 2;
                    byte st = m[p++];
                    SqlType t;
                    object v = ReadValue(m, ref p, out t);
                    args.Add(new Arg { Name = pn.Length > 0 ? pn : null, Value = v, Type = t, Output = (st & 1) != 0, Default = (st & 2) != 0 });
                }
                bool more = p < m.Length;
                if (more) p++;
                bool err = errorSent;
                errorSent = false;
                s.RunRpc(name, args);
                DoneToken(0xFE, (ushort)((more ? 0x01 : 0) | (errorSent ? 0x02 : 0)), 0);
                errorSent |= err;
            }
        }

        // ---- RPC parameter values (TYPE_INFO then value)
        static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

        object ReadValue(byte[] m, ref int p, out SqlType t)
        {
            byte type = m[p++];
            int len;
            switch (type)
            {
                case 0x1F: t = SqlType.Int; return null;
                case 0x30: t = new SqlType(TK.TinyInt); return (long)m[p++];
                case 0x32: t = SqlType.Bit; return (long)m[p++];
                case 0x34: t = new SqlType(TK.SmallInt); p += 2; return (long)BitConverter.ToInt16(m, p - 2);
                case 0x38: t = SqlType.Int; p += 4; return (long)BitConverter.ToInt32(m, p - 4);
                case 0x7F: t = SqlType.BigInt; p += 8; return BitConverter.ToInt64(m, p - 8);
                case 0x3B: t = new SqlType(TK.Real); p += 4; return (double)BitConverter.ToSingle(m, p - 4);
                case 0x3E: t = SqlType.Float; p += 8; return BitConverter.ToDouble(m, p - 8);
                case 0x3C: t = new SqlType(TK.Money, 0, 19, 4); return Fixed(m, ref p, 0x6E, 8);
                case 0x7A: t = new SqlType(TK.Money, 0, 19, 4); return Fixed(m, ref p, 0x6E, 4);
                case 0x3D: t = SqlType.DateTime; return Fixed(m, ref p, 0x6F, 8);
                case 0x3A: t = SqlType.DateTime; return Fixed(m, ref p, 0x6F, 4);
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    {
                        p++;                     // maximum length
                        len = m[p++];
                        t = type == 0x26 ? (len == 8 ? SqlType.BigInt : SqlType.Int) : type == 0x68 ? SqlType.Bit : type == 0x6D ? SqlType.Float
                          : type == 0x6E ? new SqlType(TK.Money, 0, 19, 4) : type == 0x6F ? SqlType.DateTime : SqlType.Guid;
                        if (len == 0) return null;
                        return Fixed(m, ref p, type, len);
                    }
                case 0x6A: case 0x6C:
                    {
                        p++; byte prec = m[p++], scale = m[p++];
                        t = new SqlType(TK.Decimal, 0, prec, scale);
                        len = m[p++];
                        if (len == 0) return null;
                        bool pos = m[p] == 1;
                        var mag = new byte[len];
                        Buffer.BlockCopy(m, p + 1, mag, 0, len - 1);
                        p += len;
                        var bi = new BigInteger(mag);
                        if (!pos) bi = -bi;
                        decimal d = (decimal)bi / (decimal)BigInteger.Pow(10, scale);
                        return Val.Store(d, t);
                    }
                case 0x28:
                    {
                        t = new SqlType(TK.Date);
                        len = m[p++];
                        if (len == 0) return null;
                        int days = m[p] | (m[p + 1] << 8) | (m[p + 2] << 16); p += 3;
                        return Val.Dt(new DateTime(1, 1, 1).AddDays(days));
                    }
                case 0x29: case 0x2A: case 0x2B:
                    {
                        int scale = m[p++];
                        t = type == 0x29 ? new SqlType(TK.Time) : SqlType.DateTime;
                        len = m[p++];
                        if (len == 0) return null;
                        int tl = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                        long units = 0;
                        for (int k = tl - 1; k >= 0; k--) units = (units << 8) | m[p + k];
                        long ticks = units * (long)Math.Pow(10, 7 - scale);
                        DateTime d = Base1900.AddTicks(ticks);
                        if (type != 0x29)
                        {
                            int q = p + tl;
                            int days = m[q] | (m[q + 1] << 8) | (m[q + 2] << 16);
                            d = new DateTime(1, 1, 1).AddDays(days).AddTicks(ticks);
                            if (type == 0x2B) d = d.AddMinutes(BitConverter.ToInt16(m, q + 3));
                        }
                        p += len;
                        // A time parameter comes back as text cut to milliseconds. SQL Server
                        // keeps time to 100 nanoseconds.
                        return type == 0x29 ? (object)d.ToString("HH:mm:ss.fff") : Val.Dt(d);
                    }
                case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD:
                    {
                        int max = BitConverter.ToUInt16(m, p); p += 2;
                        bool text = type != 0xA5 && type != 0xAD, uni = type == 0xE7 || type == 0xEF;
                        if (text) p += 5;   // collation
                        t = text ? new SqlType(uni ? TK.NVarChar : TK.VarChar, max == 0xFFFF ? -1 : uni ? max / 2 : max) : new SqlType(TK.VarBinary, max == 0xFFFF ? -1 : max);
                        byte[] data;
                        if (max == 0xFFFF) data = Plp(m, ref p);
                        else
                        {
                            len = BitConverter.ToUInt16(m, p); p += 2;
                            if (len == 0xFFFF) return null;
                            data = new byte[len]; Buffer.BlockCopy(m, p, data, 0, len); p += len;
                        }
                        if (data == null) return null;
                        return !text ? (object)data : uni ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
                    }
                case 0x23: case 0x63: case 0x22:
                    {
                        p += 4;
                        if (type != 0x22) p += 5;
                        t = type == 0x22 ? SqlType.VarBinMax : SqlType.NVarMax;
                        len = BitConverter.ToInt32(m, p); p += 4;
                        if (len < 0) return null;
                        var data = new byte[len]; Buffer.BlockCopy(m, p, data, 0, len); p += len;
                        return type == 0x22 ? (object)data : type == 0x63 ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
                    }
            }
            throw new TsqlError(8180, "Parameter type 0x" + type.ToString("X2") + " is not supported by this server.");
        }

        static byte[] Plp(byte[] m, ref int p)
        {
            ulong total = BitConverter.ToUInt64(m, p); p += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int n = BitConverter.ToInt32(m, p); p += 4;
                if (n == 0) break;
                ms.Write(m, p, n); p += n;
            }
            return ms.ToArray();
        }

        static object Fixed(byte[] m, ref int p, byte type, int len)
        {
            int at = p; p += len;
            switch (type)
            {
                case 0x26: return len == 1 ? m[at] : len == 2 ? BitConverter.ToInt16(m, at) : len == 4 ? BitConverter.ToInt32(m, at) : BitConverter.ToInt64(m, at);
                case 0x68: return m[at] != 0 ? 1L : 0L;
                case 0x6D: return len == 4 ? (double)BitConverter.ToSingle(m, at) : BitConverter.ToDouble(m, at);
                case 0x6E:
                    {
                        long v = len == 4 ? BitConverter.ToInt32(m, at) : ((long)BitConverter.ToInt32(m, at) << 32) | BitConverter.ToUInt32(m, at + 4);
                        return Val.Plain(v / 10000m);
                    }
                case 0x6F:
                    {
                        DateTime d = len == 4
                            ? Base1900.AddDays(BitConverter.ToUInt16(m, at)).AddMinutes(BitConverter.ToUInt16(m, at + 2))
                            : Base1900.AddDays(BitConverter.ToInt32(m, at)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, at + 4) * 10 / 3.0));
                        return Val.Dt(d);
                    }
                default:
                    var g = new byte[16]; Buffer.BlockCopy(m, at, g, 0, 16);
                    return new Guid(g).ToString().ToUpperInvariant();
            }
        }

        // ---- tokens
        void BVar(string v) { v = v ?? ""; if (v.Length > 255) v = v.Substring(0, 255); w.Write((byte)v.Length); w.Write(Encoding.Unicode.GetBytes(v)); }
        void USVar(string v) { v = v ?? ""; if (v.Length > 32000) v = v.Substring(0, 32000); w.Write((ushort)v.Length); w.Write(Encoding.Unicode.GetBytes(v)); }

        void Env(byte type, byte[] nv, byte[] ov)
        {
            w.Write((byte)0xE3); w.Write((ushort)(1 + 1 + nv.Length + 1 + ov.Length));
            w.Write(type); w.Write((byte)nv.Length); w.Write(nv); w.Write((byte)ov.Length); w.Write(ov);
        }

        void EnvStr(byte type, string nv, string ov)
        {
            w.Write((byte)0xE3); w.Write((ushort)(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2));
            w.Write(type); BVar(nv); BVar(ov);
        }

        void DoneToken(byte token, ushort status, long count)
        {
            // Every DONE token carries the same current-command code, whatever the statement was.
            // SQL Server sets that code to the kind of statement it ran.
            w.Write(token); w.Write(status); w.Write((ushort)0xC1); w.Write(count);
        }

        void Token(byte token, int number, byte state, byte cls, string msg, string proc, int line)
        {
            string server = srv.MachineName;
            msg = msg ?? ""; if (msg.Length > 32000) msg = msg.Substring(0, 32000);
            if (server.Length > 128) server = server.Substring(0, 128);
            if (proc.Length > 128) proc = proc.Substring(0, 128);
            w.Write(token);
            w.Write((ushort)(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + proc.Length * 2 + 4));
            w.Write(number); w.Write(state); w.Write(cls);
            USVar(msg); BVar(server); BVar(proc);
            w.Write(line);
        }

        public void Message(TsqlError e, bool info)
        {
            if (!info) errorSent = true;
            Token(info ? (byte)0xAB : (byte)0xAA, e.Number, (byte)e.State, (byte)(info ? Math.Min(e.Severity, 10) : Math.Max(11, Math.Min(e.Severity, 25))), e.Message, e.Proc ?? "", e.Line);
        }

        public void Done(bool inProc, bool count, long rows)
        {
            DoneToken(inProc ? (byte)0xFF : (byte)0xFD, (ushort)(0x01 | (count ? 0x10 : 0)), count ? rows : 0);
        }

        public void Tran(byte type, long desc)
        {
            var d = BitConverter.GetBytes(desc);
            if (type == 8) Env(8, d, new byte[0]); else Env(type, new byte[0], d);
        }

        public void Database(string newDb, string oldDb) { EnvStr(1, newDb, oldDb); }

        public void ReturnStatus(int value) { w.Write((byte)0x79); w.Write(value); }

        public void Rows(Col[] cols, List<object[]> rows, bool metaOnly, bool browse)
        {
            var clr = new object[rows.Count][];
            for (int r = 0; r < rows.Count; r++)
            {
                clr[r] = new object[cols.Length];
                for (int k = 0; k < cols.Length; k++) clr[r][k] = Val.Clr(rows[r][k], cols[k].Type);
            }
            // Long values go as (n)varchar(max)/varbinary(max); lengths follow the longest value sent.
            var plp = new bool[cols.Length]; var maxLen = new int[cols.Length];
            for (int k = 0; k < cols.Length; k++)
            {
                var t = cols[k].Type;
                if (!(t.IsString || t.IsBinary)) continue;
                int longest = 0;
                foreach (var row in clr) { var v = row[k]; if (v is string) longest = Math.Max(longest, ((string)v).Length * 2); else if (v is byte[]) longest = Math.Max(longest, ((byte[])v).Length); }
                int declared = t.Len < 0 ? -1 : t.IsString ? t.Len * 2 : t.Len;
                plp[k] = declared < 0 || declared > 8000 || longest > 8000;
                maxLen[k] = Math.Max(2, Math.Max(declared, longest));
            }
            w.Write((byte)0x81); w.Write((ushort)cols.Length);
            foreach (var c in cols)
            {
                int k = Array.IndexOf(cols, c);
                w.Write(0u);
                w.Write((byte)(0x01 | (c.Expr ? 0 : 0x08) | (c.Type.Identity ? 0x10 : 0))); w.Write((byte)0);
                TypeInfo(c.Type, plp[k], maxLen[k]);
                BVar(c.Name);
            }
            if (browse && cols.Any(c => c.BaseTable != null))
            {
                string table = cols.First(c => c.BaseTable != null).BaseTable;
                w.Write((byte)0xA4); w.Write((ushort)(1 + 2 + table.Length * 2)); w.Write((byte)1); USVar(table);
                var ci = new MemoryStream(); var cw = new BinaryWriter(ci, Encoding.Unicode);
                for (int k = 0; k < cols.Length; k++)
                {
                    var c = cols[k];
                    cw.Write((byte)(k + 1));
                    if (c.Expr || c.BaseTable == null) { cw.Write((byte)0); cw.Write((byte)0x04); continue; }
                    bool diff = !string.Equals(c.BaseColumn, c.Name, StringComparison.Ordinal);
                    cw.Write((byte)1); cw.Write((byte)((c.Key ? 0x08 : 0) | (diff ? 0x20 : 0)));
                    if (diff) { cw.Write((byte)c.BaseColumn.Length); cw.Write(Encoding.Unicode.GetBytes(c.BaseColumn)); }
                }
                w.Write((byte)0xA5); w.Write((ushort)ci.Length); w.Write(ci.ToArray());
            }
            if (metaOnly) return;
            foreach (var row in clr)
            {
                w.Write((byte)0xD1);
                for (int k = 0; k < cols.Length; k++) Value(cols[k].Type, row[k], plp[k]);
            }
        }

        void TypeInfo(SqlType t, bool plp, int maxLen)
        {
            switch (t.K)
            {
                case TK.Int: w.Write((byte)0x26); w.Write((byte)4); break;
                case TK.BigInt: w.Write((byte)0x26); w.Write((byte)8); break;
                case TK.SmallInt: w.Write((byte)0x26); w.Write((byte)2); break;
                case TK.TinyInt: w.Write((byte)0x26); w.Write((byte)1); break;
                case TK.Bit: w.Write((byte)0x68); w.Write((byte)1); break;
                case TK.Decimal: w.Write((byte)0x6A); w.Write((byte)17); w.Write((byte)Math.Max(1, Math.Min(38, t.Prec))); w.Write((byte)Math.Min(t.Scale, Math.Min(38, t.Prec))); break;
                // Smallmoney goes out as 8-byte money. SQL Server sends smallmoney as 4-byte
                // MONEYN.
                case TK.Money: case TK.SmallMoney: w.Write((byte)0x6E); w.Write((byte)8); break;
                case TK.Float: w.Write((byte)0x6D); w.Write((byte)8); break;
                case TK.Real: w.Write((byte)0x6D); w.Write((byte)4); break;
                // Smalldatetime and datetime2 columns go out as 8-byte datetime, rounded to 1/300
                // second. SQL Server sends smalldatetime as 4-byte DATETIMN, and sends datetime2
                // as its own type to TDS 7.3 and later clients.
                case TK.DateTime: case TK.SmallDateTime: case TK.DateTime2: w.Write((byte)0x6F); w.Write((byte)8); break;
                case TK.Date: w.Write((byte)0x28); break;
                case TK.Time: w.Write((byte)0x29); w.Write((byte)7); break;
                case TK.Guid: w.Write((byte)0x24); w.Write((byte)16); break;
                // Binary and image columns all go out as varbinary. SQL Server sends binary with
                // type 0xAD and image with 0x22.
                case TK.VarBinary: case TK.Binary: case TK.Image: w.Write((byte)0xA5); w.Write((ushort)(plp ? 0xFFFF : maxLen)); break;
                // Every other kind, varchar included, goes out as nvarchar with a fixed collation.
                // SQL Server sends varchar as type 0xA7 with single-byte data.
                default: w.Write((byte)0xE7); w.Write((ushort)(plp ? 0xFFFF : maxLen)); w.Write(new byte[] { 0x09, 0x04, 0xD0, 0x00, 0x34 }); break;
            }
        }

        void Value(SqlType t, object v, bool plp)
        {
            switch (t.K)
            {
                case TK.Int: if (v == null) w.Write((byte)0); else { w.Write((byte)4); w.Write((int)v); } return;
                case TK.BigInt: if (v == null) w.Write((byte)0); else { w.Write((byte)8); w.Write((long)v); } return;
                case TK.SmallInt: if (v == null) w.Write((byte)0); else { w.Write((byte)2); w.Write((short)v); } return;
                case TK.TinyInt: if (v == null) w.Write((byte)0); else { w.Write((byte)1); w.Write((byte)v); } return;
                case TK.Bit: if (v == null) w.Write((byte)0); else { w.Write((byte)1); w.Write((bool)v ? (byte)1 : (byte)0); } return;
                case TK.Float: if (v == null) w.Write((byte)0); else { w.Write((byte)8); w.Write((double)v); } return;
                case TK.Real: if (v == null) w.Write((byte)0); else { w.Write((byte)4); w.Write((float)(double)v); } return;
                case TK.Money: case TK.SmallMoney:
                    if (v == null) { w.Write((byte)0); return; }
                    { long x = (long)Math.Round((decimal)v * 10000m); w.Write((byte)8); w.Write((int)(x >> 32)); w.Write((uint)x); }
                    return;
                case TK.Decimal:
                    {
                        if (v == null) { w.Write((byte)0); return; }
                        decimal d = (decimal)v;
                        int scale = Math.Min(t.Scale, Math.Min(38, t.Prec));
                        int[] bits = decimal.GetBits(d);
                        int e = (bits[3] >> 16) & 0xFF;
                        var mag = new BigInteger((uint)bits[2]) << 64 | new BigInteger((uint)bits[1]) << 32 | new BigInteger((uint)bits[0]);
                        if (e > scale) { mag = BigInteger.Divide(mag + BigInteger.Pow(10, e - scale) / 2, BigInteger.Pow(10, e - scale)); }
                        else if (e < scale) mag *= BigInteger.Pow(10, scale - e);
                        var b = mag.ToByteArray();
                        var o = new byte[16]; Buffer.BlockCopy(b, 0, o, 0, Math.Min(16, b.Length));
                        w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1)); w.Write(o);
                        return;
                    }
                case TK.DateTime: case TK.SmallDateTime: case TK.DateTime2:
                    {
                        if (v == null) { w.Write((byte)0); return; }
                        var d = (DateTime)v;
                        int days = (int)(d.Date - Base1900).TotalDays;
                        long ticks = (long)Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3);
                        if (ticks >= 25920000) { days++; ticks = 0; }
                        w.Write((byte)8); w.Write(days); w.Write((uint)ticks);
                        return;
                    }
                case TK.Date:
                    {
                        if (v == null) { w.Write((byte)0); return; }
                        int days = (int)((DateTime)v - new DateTime(1, 1, 1)).TotalDays;
                        w.Write((byte)3); w.Write((byte)days); w.Write((byte)(days >> 8)); w.Write((byte)(days >> 16));
                        return;
                    }
                case TK.Time:
                    {
                        if (v == null) { w.Write((byte)0); return; }
                        long ticks = ((TimeSpan)v).Ticks;
                        w.Write((byte)5); for (int k = 0; k < 5; k++) w.Write((byte)(ticks >> (8 * k)));
                        return;
                    }
                case TK.Guid:
                    if (v == null) w.Write((byte)0); else { w.Write((byte)16); w.Write(((Guid)v).ToByteArray()); }
                    return;
            }
            byte[] data = v == null ? null : v is byte[] ? (byte[])v : Encoding.Unicode.GetBytes((string)v);
            if (plp)
            {
                if (data == null) { w.Write(ulong.MaxValue); return; }
                w.Write((ulong)data.Length);
                if (data.Length > 0) { w.Write(data.Length); w.Write(data); }
                w.Write(0);
            }
            else if (data == null) w.Write((ushort)0xFFFF);
            else { w.Write((ushort)data.Length); w.Write(data); }
        }
    }
}
