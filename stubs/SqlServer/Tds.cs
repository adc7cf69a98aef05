// Stand-in for SQL Server: the TDS side (pre-login, login, SQL batches, RPC calls, transactions)
// as far as System.Data.SqlClient uses it. The statements themselves run in Engine.
using System.Net.Sockets;
using System.Text;

namespace SqlServer;

public sealed class Param
{
    public string Name;
    public bool Output;
    public byte Type;
    public object Value; // null for NULL
    public int MaxLen, Precision, Scale;
}

public sealed class Result
{
    public string[] Names;
    public string[] DeclTypes;
    public List<object[]> Rows = new();
}

public sealed class TdsSession
{
    static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    readonly NetworkStream _net;
    int _packetSize = 4096;
    readonly MemoryStream _out = new();
    public Engine Engine;

    public TdsSession(TcpClient client) { _net = client.GetStream(); }

    public void Run()
    {
        while (true)
        {
            var (type, data) = ReadMessage();
            if (data == null) return;
            try
            {
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: Login(data); break;
                    case 0x01: Batch(data); break;
                    case 0x03: Rpc(data); break;
                    case 0x0E: Transaction(data); break;
                    // An attention is answered with the attention flag but cancels nothing, since
                    // each request has finished before the next message is read; SQL Server stops
                    // the running request.
                    case 0x06: Done(0xFD, 0x20, 0); Flush(); break;
                    default: Error($"Unsupported TDS message {type}", 0); Done(0xFD, 2, 0); Flush(); break;
                }
            }
            catch (IOException) { return; }
        }
    }

    (byte, byte[]) ReadMessage()
    {
        var body = new MemoryStream();
        byte type = 0;
        var head = new byte[8];
        while (true)
        {
            if (!ReadFull(head, 8)) return (0, null);
            type = head[0];
            int len = (head[2] << 8) | head[3];
            var buf = new byte[len - 8];
            if (!ReadFull(buf, buf.Length)) return (0, null);
            body.Write(buf);
            if ((head[1] & 1) != 0) break;
        }
        return (type, body.ToArray());
    }

    bool ReadFull(byte[] b, int n)
    {
        int got = 0;
        while (got < n)
        {
            int r;
            try { r = _net.Read(b, got, n - got); } catch (IOException) { return false; }
            if (r <= 0) return false;
            got += r;
        }
        return true;
    }

    void Flush()
    {
        var all = _out.ToArray();
        _out.SetLength(0);
        int max = _packetSize - 8, pos = 0;
        byte id = 1;
        do
        {
            int n = Math.Min(max, all.Length - pos);
            bool last = pos + n >= all.Length;
            // Every packet carries the same SPID, whereas SQL Server gives each session its own.
            var h = new byte[] { 0x04, (byte)(last ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0x33, id++, 0 };
            _net.Write(h);
            _net.Write(all, pos, n);
            pos += n;
        } while (pos < all.Length);
        _net.Flush();
    }

    // ---- writers
    void B(byte v) => _out.WriteByte(v);
    void U16(int v) { B((byte)v); B((byte)(v >> 8)); }
    void I32(int v) => _out.Write(BitConverter.GetBytes(v));
    void I64(long v) => _out.Write(BitConverter.GetBytes(v));
    void BVarChar(string s) { B((byte)s.Length); _out.Write(Encoding.Unicode.GetBytes(s)); }
    void UsVarChar(string s) { U16(s.Length); _out.Write(Encoding.Unicode.GetBytes(s)); }

    void PreLogin()
    {
        // VERSION, ENCRYPTION (NOT_SUP), INSTOPT, THREADID, MARS
        byte[][] opts = { new byte[] { 11, 0, 0x0C, 0x38, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
        int off = opts.Length * 5 + 1;
        for (int i = 0; i < opts.Length; i++)
        {
            B((byte)i); B((byte)(off >> 8)); B((byte)off); B((byte)(opts[i].Length >> 8)); B((byte)opts[i].Length);
            off += opts[i].Length;
        }
        B(0xFF);
        foreach (var o in opts) _out.Write(o);
        Flush();
    }

    static string Str(byte[] d, int ibPos)
    {
        int ib = BitConverter.ToUInt16(d, ibPos), cch = BitConverter.ToUInt16(d, ibPos + 2);
        return Encoding.Unicode.GetString(d, ib, cch * 2);
    }

    /// <summary>
    /// Only the TDS version, packet size and database name are read: user name and password are
    /// never checked, so any login succeeds, and an empty database name means Platinum rather than
    /// the login's default database as on SQL Server.
    /// </summary>
    void Login(byte[] d)
    {
        var ver = new[] { d[7], d[6], d[5], d[4] };
        int ps = BitConverter.ToInt32(d, 8);
        string db = Str(d, 68);
        try { Engine = new Engine(string.IsNullOrEmpty(db) ? "Platinum" : db); }
        catch (Exception ex)
        {
            Error(ex.Message, 4060); Done(0xFD, 2, 0); Flush(); return;
        }
        EnvChange(1, Engine.Database, "master");
        EnvChange(2, "us_english", "");
        B(0xE3); U16(3 + Collation.Length); B(7); B((byte)Collation.Length); _out.Write(Collation); B(0);
        // The client's packet size is taken as it comes, while SQL Server keeps it within its own
        // limits.
        EnvChange(4, ps.ToString(), "4096");
        string prog = "Microsoft SQL Server";
        B(0xAD); U16(1 + 4 + 1 + prog.Length * 2 + 4); B(1); _out.Write(ver); BVarChar(prog); B(11); B(0); B(0x0C); B(0x38);
        Done(0xFD, 0, 0);
        Flush();
        _packetSize = ps;
    }

    void EnvChange(byte type, string nv, string ov)
    {
        B(0xE3); U16(3 + 2 * (nv.Length + ov.Length)); B(type); BVarChar(nv); BVarChar(ov);
    }

    public void Error(string msg, int number, byte cls = 16)
    {
        string server = "127.0.0.1", proc = "";
        B(0xAA);
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + proc.Length * 2 + 4);
        I32(number == 0 ? 50000 : number); B(1); B(cls); UsVarChar(msg); BVarChar(server); BVarChar(proc); I32(1);
    }

    void Done(byte token, int status, long rows, int curCmd = 0xC1)
    {
        B(token); U16(status); U16(curCmd); I64(rows);
    }

    static int SkipHeaders(byte[] d) => BitConverter.ToInt32(d, 0);

    void Batch(byte[] d)
    {
        int p = SkipHeaders(d);
        string sql = Encoding.Unicode.GetString(d, p, d.Length - p);
        try
        {
            _doneToken = 0xFD;
            if (!Backup.Run(Engine, sql, new List<Param>())) Engine.Execute(sql, new List<Param>(), this);
            Done(0xFD, 0, 0);
        }
        catch (Exception ex)
        {
            Error(ex.Message, ex is TsqlException te ? te.Number : 0);
            Done(0xFD, 2, 0);
        }
        Flush();
    }

    byte _doneToken = 0xFD;

    void Rpc(byte[] d)
    {
        int p = SkipHeaders(d);
        while (p < d.Length)
        {
            string name;
            int nlen = BitConverter.ToUInt16(d, p); p += 2;
            if (nlen == 0xFFFF)
            {
                int id = BitConverter.ToUInt16(d, p); p += 2;
                // Only procedure id 10 (sp_executesql) is known; other ids, such as sp_prepexec,
                // become a name starting with # that no stored procedure matches, where SQL Server
                // runs them.
                name = id == 10 ? "sp_executesql" : "#" + id;
            }
            else { name = Encoding.Unicode.GetString(d, p, nlen * 2); p += nlen * 2; }
            p += 2; // option flags
            var ps = new List<Param>();
            while (p < d.Length && d[p] != 0x80 && d[p] != 0xFF && d[p] != 0xFE) ps.Add(ReadParam(d, ref p));
            try
            {
                _doneToken = 0xFF;
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                {
                    var args = ps.Skip(ps.Count > 1 && (ps[1].Name == "" || ps[1].Name == "@params") ? 2 : 1).ToList();
                    if (!Backup.Run(Engine, ps[0].Value as string, args)) Engine.Execute(ps[0].Value as string, args, this);
                    WriteOutputs(args);
                }
                else
                {
                    int status = Engine.CallProcedure(name, ps, this);
                    B(0x79); I32(status);
                    WriteOutputs(ps);
                }
                Done(0xFE, p < d.Length ? 0x01 : 0, 0, 0xE0);
            }
            catch (Exception ex)
            {
                Error(ex.Message, ex is TsqlException te ? te.Number : 0);
                Done(0xFE, 2 | (p < d.Length ? 1 : 0), 0, 0xE0);
            }
            if (p < d.Length) p++; // batch separator
        }
        Flush();
    }

    void WriteOutputs(List<Param> ps)
    {
        foreach (var prm in ps.Where(x => x.Output))
        {
            B(0xAC); U16(0); BVarChar(prm.Name); B(1); I32(0); U16(0);
            WriteTypeAndValue(prm);
        }
    }

    // RETURNVALUE: UserType, Flags written by caller; here TYPE_INFO and value in the parameter's own type.
    void WriteTypeAndValue(Param prm)
    {
        object v = prm.Value;
        switch (prm.Type)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F:
            {
                int len = prm.MaxLen;
                B(prm.Type); B((byte)len);
                if (v == null) { B(0); break; }
                B((byte)len);
                WriteFixed(prm.Type, len, v);
                break;
            }
            case 0x6A: case 0x6C:
                B(prm.Type); B(17); B((byte)prm.Precision); B((byte)prm.Scale);
                WriteDecimal(v, prm.Scale);
                break;
            case 0xA5: case 0xAD:
                B(0xA5); U16(0xFFFF); WritePlp(v == null ? null : ToBytes(v));
                break;
            case 0x22:
                B(0xA5); U16(0xFFFF); WritePlp(v == null ? null : ToBytes(v));
                break;
            // Every other output type goes back as nvarchar(max) text, while SQL Server returns
            // the parameter's declared type.
            default:
                B(0xE7); U16(0xFFFF); _out.Write(Collation);
                WritePlp(v == null ? null : Encoding.Unicode.GetBytes(Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture)));
                break;
        }
    }

    static byte[] ToBytes(object v) => v as byte[] ?? Encoding.Unicode.GetBytes(v.ToString());

    void WriteFixed(byte type, int len, object v)
    {
        var inv = System.Globalization.CultureInfo.InvariantCulture;
        switch (type)
        {
            case 0x26:
                long l = Convert.ToInt64(v is string s0 && s0 == "" ? 0 : v, inv);
                if (len == 1) B((byte)l); else if (len == 2) U16((int)l); else if (len == 4) I32((int)l); else I64(l);
                break;
            case 0x68: B((byte)(Convert.ToBoolean(v is string s1 ? (s1 != "0" && s1 != "") : v, inv) ? 1 : 0)); break;
            case 0x6D:
                if (len == 4) _out.Write(BitConverter.GetBytes(Convert.ToSingle(v, inv))); else _out.Write(BitConverter.GetBytes(Convert.ToDouble(v, inv)));
                break;
            case 0x6E:
                long m = (long)Math.Round(Convert.ToDecimal(v, inv) * 10000m);
                if (len == 4) I32((int)m); else { I32((int)(m >> 32)); I32((int)m); }
                break;
            case 0x6F:
                var dt = Engine.ToDate(v);
                var days = (dt.Date - new DateTime(1900, 1, 1)).Days;
                if (len == 4) { U16(days); U16((int)dt.TimeOfDay.TotalMinutes); }
                else { I32(days); I32((int)Math.Round(dt.TimeOfDay.Ticks / 33333.3333)); }
                break;
        }
    }

    void WriteDecimal(object v, int scale)
    {
        if (v == null) { B(0); return; }
        decimal dv = Math.Round(Convert.ToDecimal(v, System.Globalization.CultureInfo.InvariantCulture), scale);
        B(17); B((byte)(dv < 0 ? 0 : 1));
        var n = System.Numerics.BigInteger.Abs(new System.Numerics.BigInteger(dv * (decimal)Math.Pow(10, scale)));
        var bytes = n.ToByteArray();
        var buf = new byte[16];
        Array.Copy(bytes, buf, Math.Min(16, bytes.Length));
        _out.Write(buf);
    }

    void WritePlp(byte[] b)
    {
        if (b == null) { I64(-1); return; }
        I64(b.Length);
        if (b.Length > 0) { I32(b.Length); _out.Write(b); }
        I32(0);
    }

    // ---- result sets
    public void WriteResult(Result r)
    {
        long start = _out.Length;
        try { WriteRows(r); }
        catch { _out.SetLength(start); throw; }
    }

    void WriteRows(Result r)
    {
        int n = r.Names.Length;
        var cols = new Param[n];
        for (int i = 0; i < n; i++) cols[i] = ColumnType(r.DeclTypes[i], r.Rows, i);
        B(0x81); U16(n);
        for (int i = 0; i < n; i++)
        {
            var c = cols[i];
            I32(0); U16(0x09);
            switch (c.Type)
            {
                case 0x6A: B(0x6A); B(17); B((byte)c.Precision); B((byte)c.Scale); break;
                case 0xA5: B(0xA5); U16(0xFFFF); break;
                // Text columns are all described as nvarchar(max), whatever their declared length
                // or whether they are varchar, unlike SQL Server.
                case 0xE7: B(0xE7); U16(0xFFFF); _out.Write(Collation); break;
                default: B(c.Type); B((byte)c.MaxLen); break;
            }
            BVarChar(r.Names[i]);
        }
        foreach (var row in r.Rows)
        {
            B(0xD1);
            for (int i = 0; i < n; i++)
            {
                var c = cols[i];
                object v = row[i];
                if (v is DBNull) v = null;
                if (c.Type == 0x6A) WriteDecimal(v, c.Scale);
                else if (c.Type == 0xA5) WritePlp(v == null ? null : ToBytes(v));
                else if (c.Type == 0xE7) WritePlp(v == null ? null : Encoding.Unicode.GetBytes(Engine.ToText(v)));
                else if (v == null) B(0);
                else { B((byte)c.MaxLen); WriteFixed(c.Type, c.MaxLen, v); }
            }
        }
        Done(_doneToken, 0x11, r.Rows.Count);
    }

    public void WriteCount(long n) { Done(_doneToken, 0x11, n, 0xC3); }

    static Param ColumnType(string decl, List<object[]> rows, int i)
    {
        decl = (decl ?? "").ToLowerInvariant();
        string bare = decl.Split('(')[0].Trim();
        Param P(byte t, int len = 0) => new Param { Type = t, MaxLen = len };
        switch (bare)
        {
            case "int": case "integer": return P(0x26, 4);
            case "bigint": return P(0x26, 8);
            case "smallint": return P(0x26, 2);
            case "tinyint": return P(0x26, 1);
            case "bit": return P(0x68, 1);
            // real is sent as an 8-byte float and date and datetime2 as datetime, while SQL Server
            // sends real in 4 bytes and date and datetime2 as their own types and ranges.
            case "float": case "real": return P(0x6D, 8);
            case "datetime": case "smalldatetime": case "date": case "datetime2": return P(0x6F, 8);
            // money and smallmoney go out as decimal(19,4), not as money types.
            case "money": case "smallmoney": return new Param { Type = 0x6A, Precision = 19, Scale = 4 };
            case "decimal": case "numeric":
            {
                var m = System.Text.RegularExpressions.Regex.Match(decl, @"\((\d+)\s*(?:,\s*(\d+))?\)");
                return new Param { Type = 0x6A, Precision = m.Success ? int.Parse(m.Groups[1].Value) : 18, Scale = m.Success && m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : 0 };
            }
            case "varbinary": case "binary": case "image": case "blob": return P(0xA5);
            case "": break;
            default: return P(0xE7);
        }
        // no declared type (an expression): from the values
        Type t = null;
        bool big = false;
        foreach (var row in rows)
        {
            var v = row[i];
            if (v is DBNull || v == null) continue;
            if (v is long l) { if (l > int.MaxValue || l < int.MinValue) big = true; t ??= typeof(long); }
            else { t = v.GetType(); break; }
        }
        if (t == typeof(long)) return P(0x26, big ? 8 : 4);
        if (t == typeof(double)) return P(0x6D, 8);
        if (t == typeof(byte[])) return P(0xA5);
        if (t == typeof(decimal)) return new Param { Type = 0x6A, Precision = 38, Scale = 10 };
        if (t == typeof(DateTime)) return P(0x6F, 8);
        if (t == typeof(bool)) return P(0x68, 1);
        return P(0xE7);
    }

    // ---- RPC parameters
    Param ReadParam(byte[] d, ref int p)
    {
        var prm = new Param();
        int nl = d[p++];
        prm.Name = Encoding.Unicode.GetString(d, p, nl * 2); p += nl * 2;
        prm.Output = (d[p++] & 1) != 0;
        byte t = d[p++];
        prm.Type = t;
        switch (t)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
            {
                prm.MaxLen = d[p++];
                int len = d[p++];
                if (len == 0) break;
                prm.Value = t switch
                {
                    0x26 => len == 1 ? d[p] : len == 2 ? BitConverter.ToInt16(d, p) : len == 4 ? BitConverter.ToInt32(d, p) : (object)BitConverter.ToInt64(d, p),
                    0x68 => d[p] != 0,
                    0x6D => len == 4 ? BitConverter.ToSingle(d, p) : BitConverter.ToDouble(d, p),
                    0x6E => (len == 4 ? BitConverter.ToInt32(d, p) : ((long)BitConverter.ToInt32(d, p) << 32) | BitConverter.ToUInt32(d, p + 4)) / 10000m,
                    0x6F => len == 4 ? new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, p)).AddMinutes(BitConverter.ToUInt16(d, p + 2))
                                     : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, p)).AddTicks((long)Math.Round(BitConverter.ToUInt32(d, p + 4) * 33333.3333)),
                    _ => new Guid(d.AsSpan(p, 16)).ToString(),
                };
                p += len;
                break;
            }
            case 0x6A: case 0x6C:
            {
                prm.MaxLen = d[p++]; prm.Precision = d[p++]; prm.Scale = d[p++];
                int len = d[p++];
                if (len == 0) break;
                var mag = new System.Numerics.BigInteger(d.AsSpan(p + 1, len - 1), isUnsigned: true);
                decimal v = (decimal)mag / (decimal)Math.Pow(10, prm.Scale);
                prm.Value = d[p] == 0 ? -v : v;
                p += len;
                break;
            }
            case 0x28: case 0x29: case 0x2A: case 0x2B:
            {
                int scale = t == 0x28 ? 0 : d[p++];
                int len = d[p++];
                if (len == 0) break;
                // For datetimeoffset the two offset bytes are skipped, leaving the stored UTC time
                // without its offset.
                long ticks = 0; int tl = t == 0x28 ? 0 : len - 3 - (t == 0x2B ? 2 : 0);
                for (int i = tl - 1; i >= 0; i--) ticks = (ticks << 8) | d[p + i];
                ticks *= (long)Math.Pow(10, 7 - scale);
                int days = d[p + tl] | (d[p + tl + 1] << 8) | (d[p + tl + 2] << 16);
                prm.Value = new DateTime(1, 1, 1).AddDays(days).AddTicks(ticks);
                p += len;
                break;
            }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF: case 0xA5: case 0xAD:
            {
                prm.MaxLen = BitConverter.ToUInt16(d, p); p += 2;
                bool chars = t != 0xA5 && t != 0xAD;
                if (chars) p += 5;
                byte[] raw;
                if (prm.MaxLen == 0xFFFF) raw = ReadPlp(d, ref p);
                else
                {
                    int len = BitConverter.ToUInt16(d, p); p += 2;
                    raw = len == 0xFFFF ? null : d.AsSpan(p, len).ToArray();
                    if (raw != null) p += len;
                }
                // varchar and char are decoded as Latin1 whatever the collation sent, while SQL
                // Server uses the collation's code page.
                if (raw != null) prm.Value = !chars ? raw : (t == 0xE7 || t == 0xEF) ? Encoding.Unicode.GetString(raw) : Encoding.Latin1.GetString(raw);
                break;
            }
            case 0x22: case 0x23: case 0x63:
            {
                prm.MaxLen = BitConverter.ToInt32(d, p); p += 4;
                if (t != 0x22) p += 5;
                int len = BitConverter.ToInt32(d, p); p += 4;
                if (len == -1) break;
                var raw = d.AsSpan(p, len).ToArray(); p += len;
                prm.Value = t == 0x22 ? raw : t == 0x63 ? Encoding.Unicode.GetString(raw) : Encoding.Latin1.GetString(raw);
                break;
            }
            default:
                throw new InvalidDataException($"Unsupported parameter type 0x{t:X2}");
        }
        // Trailing spaces are cut from char and nchar values, which SQL Server keeps as padding.
        if (prm.Value is string s && prm.Type is 0xEF or 0xAF) prm.Value = s.TrimEnd();
        return prm;
    }

    static byte[] ReadPlp(byte[] d, ref int p)
    {
        ulong total = BitConverter.ToUInt64(d, p); p += 8;
        if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        while (true)
        {
            int n = BitConverter.ToInt32(d, p); p += 4;
            if (n == 0) break;
            ms.Write(d, p, n); p += n;
        }
        return ms.ToArray();
    }

    void Transaction(byte[] d)
    {
        int p = SkipHeaders(d);
        int req = BitConverter.ToUInt16(d, p);
        try
        {
            switch (req)
            {
                // The isolation level in a begin request is ignored, and requests other than
                // begin, commit and rollback, save points included, get a plain DONE and do
                // nothing.
                case 5: Engine.Begin(); B(0xE3); U16(1 + 1 + 8 + 1); B(8); B(8); I64(1); B(0); break;
                case 7: Engine.Commit(); B(0xE3); U16(1 + 1 + 8 + 1); B(9); B(0); B(8); I64(1); break;
                case 8: Engine.Rollback(); B(0xE3); U16(1 + 1 + 8 + 1); B(10); B(0); B(8); I64(1); break;
            }
            Done(0xFD, 0, 0);
        }
        catch (Exception ex) { Error(ex.Message, 0); Done(0xFD, 2, 0); }
        Flush();
    }
}

public sealed class TsqlException : Exception
{
    public int Number;
    public TsqlException(string msg, int number = 50000) : base(msg) { Number = number; }
}
