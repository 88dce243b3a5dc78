/*
 * Serves one TCP client over TDS: Run reads each message, joining packets until the end-of-message
 * bit, and dispatches it by type to prelogin, login, SQL batch, RPC or transaction handling, which
 * hand the work to the Session in Sql. The TokenWriter's token stream is then sent back, split
 * into packets of the negotiated size. Col.Prepare picks each result column's wire type from its
 * type name and the row values.
 */
using System.Net.Sockets;
using System.Text;

// One client connection: TDS packets in, token streams out.
class TdsSession
{
    static int nextSpid = 51;
    readonly NetworkStream ns;
    public int Spid = Interlocked.Increment(ref nextSpid);
    int packetSize = 4096;
    public uint TdsVersion = 0x74000004;
    public bool Long => (TdsVersion >> 24) >= 0x72;
    public Session Sql;
    static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

    public TdsSession(TcpClient c) { ns = c.GetStream(); }

    bool reset;
    bool ReadMessage(out byte type, out byte[] data)
    {
        var ms = new MemoryStream(); type = 0; data = null; reset = false;
        var h = new byte[8];
        while (true)
        {
            if (!ReadFull(h, 8)) return false;
            type = h[0];
            if ((h[1] & 0x18) != 0) reset = true;
            int len = (h[2] << 8) | h[3];
            var b = new byte[len - 8];
            if (!ReadFull(b, b.Length)) return false;
            ms.Write(b);
            if ((h[1] & 1) != 0) break;
        }
        data = ms.ToArray();
        return true;
    }

    bool ReadFull(byte[] b, int n)
    {
        int o = 0;
        while (o < n) { int r = ns.Read(b, o, n - o); if (r <= 0) return false; o += r; }
        return true;
    }

    void Send(byte type, byte[] data)
    {
        int max = packetSize - 8, off = 0; byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(off + n >= data.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
            p[4] = (byte)(Spid >> 8); p[5] = (byte)Spid; p[6] = id++;
            Buffer.BlockCopy(data, off, p, 8, n);
            ns.Write(p);
            off += n;
        } while (off < data.Length);
    }

    public void Run()
    {
        try
        {
            while (ReadMessage(out var type, out var data))
            {
                if (Program.Trace) Console.WriteLine($"[{Spid}] type {type:X2} len {data.Length}: {Convert.ToHexString(data, 0, Math.Min(data.Length, 200))}");
                var w = new TokenWriter(this);
                if (reset && Sql != null) Sql.Close();
                try {
                switch (type)
                {
                    case 0x12: Send(4, PreloginReply()); continue;
                    case 0x10: Login(data, w); break;
                    case 0x01:
                        {
                            int p = AllHeaders(data);
                            string sql = Encoding.Unicode.GetString(data, p, data.Length - p);
                            if (Program.Trace) Console.WriteLine($"[{Spid}] SQL: {sql}");
                            Sql.Batch(sql, null, w, false);
                            break;
                        }
                    case 0x03: Rpc(data, w); break;
                    case 0x0E: TransactionManagerRequest(data, w); break;
                    case 0x06: w.Done(0xFD, 0x20, 0, 0); break;
                    // Bulk load, SSPI and any other message type not listed above end here with an
                    // error, where SQL Server handles them.
                    default: w.Error(0, "Unsupported TDS packet type " + type); w.Done(0xFD, 2, 0, 0); break;
                }
                }
                catch (Exception e) when (e is not IOException)
                {
                    Console.WriteLine($"[{Spid}] {e}");
                    w = new TokenWriter(this); w.Error(50000, "SQL Server stand-in: " + e.Message); w.Done(0xFD, 2, 0, 0);
                }
                Send(4, w.ToArray());
            }
        }
        catch (IOException) { }
        catch (Exception e) { Console.WriteLine($"[{Spid}] {e}"); }
        finally { Sql?.Close(); ns.Close(); }
    }

    static byte[] PreloginReply()
    {
        var b = new List<byte>();
        byte[] ver = { 0x0F, 0x00, 0x07, 0xD0, 0, 0 };
        int off = 5 * 5 + 1;
        void Opt(byte tok, int len) { b.Add(tok); b.Add((byte)(off >> 8)); b.Add((byte)off); b.Add(0); b.Add((byte)len); off += len; }
        Opt(0, 6); Opt(1, 1); Opt(2, 1); Opt(3, 0); Opt(4, 1);
        b.Add(0xFF);
        // Encryption is always answered as not supported and MARS as off, so no TLS handshake
        // follows; SQL Server can offer encryption at this step.
        b.AddRange(ver); b.Add(2); b.Add(0); b.Add(0);
        return b.ToArray();
    }

    static int AllHeaders(byte[] d) => d.Length >= 4 && BitConverter.ToInt32(d, 0) is int n && n >= 4 && n <= d.Length && n < 1000 ? n : 0;

    /// <summary>
    /// The password is never read, and user and application names only reach the trace, so any
    /// login is accepted; SQL Server authenticates it. A login is refused only when the Session for
    /// the requested database fails to open.
    /// </summary>
    void Login(byte[] d, TokenWriter w)
    {
        uint ver = BitConverter.ToUInt32(d, 4);
        TdsVersion = (ver >> 24) >= 0x71 && (ver >> 24) <= 0x74 ? ver : 0x74000004;
        int ps = BitConverter.ToInt32(d, 8);
        string Str(int o) { int ib = BitConverter.ToUInt16(d, o), cch = BitConverter.ToUInt16(d, o + 2); return Encoding.Unicode.GetString(d, ib, cch * 2); }
        string db = Str(68); if (db == "") db = "master";
        if (Program.Trace) Console.WriteLine($"[{Spid}] LOGIN7 tds {ver:X8} packet {ps} user {Str(40)} app {Str(48)} db {db}");
        try { Sql = new Session(this, db); }
        catch (Exception e) { w.Error(4060, "Cannot open database \"" + db + "\" requested by the login. " + e.Message, 1, 11); w.Done(0xFD, 2, 0, 0); return; }
        w.EnvChange(1, db, "master");
        w.EnvChangeBytes(7, Collation, new byte[0]);
        w.EnvChange(2, "us_english", "");
        w.B(0xAD);
        var prog = "Microsoft SQL Server";
        w.U16(1 + 4 + 1 + prog.Length * 2 + 4);
        w.B(1); w.B((byte)(TdsVersion >> 24)); w.B((byte)(TdsVersion >> 16)); w.B((byte)(TdsVersion >> 8)); w.B((byte)TdsVersion);
        w.BVar(prog);
        w.B(15); w.B(0); w.B(0x07); w.B(0xD0);
        if (ps >= 512 && ps <= 32767) packetSize = ps;
        w.EnvChange(4, packetSize.ToString(), "4096");
        w.Done(0xFD, 0, 0, 0);
    }

    void TransactionManagerRequest(byte[] d, TokenWriter w)
    {
        int p = AllHeaders(d);
        int req = BitConverter.ToUInt16(d, p);
        try
        {
            lock (Sql.Db.Lock)
            {
                Sql.WaitTurn();
                // Only begin, commit and rollback act; any other request, such as saving a
                // transaction, still gets a success DONE with no effect, where SQL Server acts on
                // it.
                if (req == 5) Sql.Begin(w);
                else if (req == 7) Sql.Commit(w);
                else if (req == 8) Sql.Rollback(w);
            }
            w.Done(0xFD, 0, 0, 0);
        }
        catch (Exception e) { w.Error(3903, e.Message); w.Done(0xFD, 2, 0, 0); }
    }

    void Rpc(byte[] d, TokenWriter w)
    {
        int p = AllHeaders(d);
        while (p < d.Length)
        {
            int nl = BitConverter.ToUInt16(d, p); p += 2;
            string proc;
            if (nl == 0xFFFF) { int id = BitConverter.ToUInt16(d, p); p += 2; proc = id == 10 ? "sp_executesql" : id == 13 ? "sp_prepexec" : "#" + id; }
            else { proc = Encoding.Unicode.GetString(d, p, nl * 2); p += nl * 2; }
            p += 2;
            var pars = new List<Param>();
            while (p < d.Length && d[p] != 0x80 && d[p] != 0xFF)
            {
                var prm = new Param();
                int l = d[p++]; prm.Name = Encoding.Unicode.GetString(d, p, l * 2); p += l * 2;
                prm.Output = (d[p++] & 1) != 0;
                ReadParam(d, ref p, prm);
                pars.Add(prm);
            }
            if (Program.Trace) Console.WriteLine($"[{Spid}] RPC {proc} " + string.Join(", ", pars.Select(x => x.Name + "=" + (x.Value ?? "NULL") + ":" + x.Type)));
            Sql.Rpc(proc, pars, w);
            if (p < d.Length) p++;
        }
    }

    static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

    void ReadParam(byte[] d, ref int p, Param prm)
    {
        byte t = d[p++];
        int len;
        switch (t)
        {
            case 0x26: p++; len = d[p++]; prm.Type = len == 8 ? "bigint" : len == 2 ? "smallint" : len == 1 ? "tinyint" : "int";
                prm.Value = len == 0 ? null : len == 1 ? d[p] : len == 2 ? BitConverter.ToInt16(d, p) : len == 4 ? BitConverter.ToInt32(d, p) : (object)BitConverter.ToInt64(d, p); p += len; return;
            case 0x38: prm.Type = "int"; prm.Value = BitConverter.ToInt32(d, p); p += 4; return;
            case 0x7F: prm.Type = "bigint"; prm.Value = BitConverter.ToInt64(d, p); p += 8; return;
            case 0x68: p++; len = d[p++]; prm.Type = "bit"; prm.Value = len == 0 ? null : (object)(d[p] != 0 ? 1L : 0L); p += len; return;
            case 0x6D: p++; len = d[p++]; prm.Type = "float"; prm.Value = len == 0 ? null : len == 4 ? BitConverter.ToSingle(d, p) : (object)BitConverter.ToDouble(d, p); p += len; return;
            case 0x6E: p++; len = d[p++]; prm.Type = "money";
                if (len == 8) prm.Value = (decimal)(((long)BitConverter.ToInt32(d, p) << 32) | BitConverter.ToUInt32(d, p + 4)) / 10000m;
                else if (len == 4) prm.Value = BitConverter.ToInt32(d, p) / 10000m;
                p += len; return;
            case 0x6A: case 0x6C:
                {
                    p++; int prec = d[p++], scale = d[p++]; len = d[p++]; prm.Type = $"decimal({prec},{scale})";
                    if (len > 0)
                    {
                        var mag = new byte[16]; Buffer.BlockCopy(d, p + 1, mag, 0, len - 1);
                        var bi = new System.Numerics.BigInteger(mag, true);
                        decimal v = (decimal)bi; for (int i = 0; i < scale; i++) v /= 10;
                        prm.Value = d[p] == 0 ? -v : v;
                    }
                    p += len; return;
                }
            case 0x6F: p++; len = d[p++]; prm.Type = "datetime";
                if (len == 8) prm.Value = Base1900.AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, p + 4) * 10 / 3.0));
                else if (len == 4) prm.Value = Base1900.AddDays(BitConverter.ToUInt16(d, p)).AddMinutes(BitConverter.ToUInt16(d, p + 2));
                p += len; return;
            case 0x28: len = d[p++]; prm.Type = "date"; if (len == 3) prm.Value = DateTime.MinValue.AddDays(d[p] | d[p + 1] << 8 | d[p + 2] << 16); p += len; return;
            case 0x29: case 0x2A: case 0x2B:
                {
                    int scale = d[p++]; len = d[p++]; prm.Type = "datetime";
                    if (len > 0)
                    {
                        int tl = t == 0x29 ? len : t == 0x2A ? len - 3 : len - 5;
                        long ticks = 0; for (int i = tl - 1; i >= 0; i--) ticks = ticks * 256 + d[p + i];
                        for (int i = scale; i < 7; i++) ticks *= 10;
                        if (t == 0x29) prm.Value = new DateTime(1900, 1, 1).AddTicks(ticks);
                        else prm.Value = DateTime.MinValue.AddDays(d[p + tl] | d[p + tl + 1] << 8 | d[p + tl + 2] << 16).AddTicks(ticks);
                    }
                    p += len; return;
                }
            case 0x24: p++; len = d[p++]; prm.Type = "uniqueidentifier"; if (len == 16) prm.Value = new Guid(d.AsSpan(p, 16)).ToString().ToUpper(); p += len; return;
            case 0xE7: case 0xA7: case 0xEF: case 0xAF:
                {
                    int max = BitConverter.ToUInt16(d, p); p += 2 + 5;
                    bool uni = t == 0xE7 || t == 0xEF; prm.Type = uni ? "nvarchar" : "varchar";
                    var bytes = max == 0xFFFF ? Plp(d, ref p) : Short(d, ref p);
                    if (bytes != null) prm.Value = uni ? Encoding.Unicode.GetString(bytes) : Encoding.Latin1.GetString(bytes);
                    return;
                }
            case 0xA5: case 0xAD:
                {
                    int max = BitConverter.ToUInt16(d, p); p += 2; prm.Type = "varbinary";
                    prm.Value = max == 0xFFFF ? Plp(d, ref p) : Short(d, ref p);
                    return;
                }
            case 0x22: case 0x23: case 0x63:
                {
                    p += 4; if (t != 0x22) p += 5;
                    prm.Type = t == 0x22 ? "varbinary" : "nvarchar";
                    int n = BitConverter.ToInt32(d, p); p += 4;
                    if (n >= 0) { var b = d.AsSpan(p, n).ToArray(); p += n; prm.Value = t == 0x22 ? b : t == 0x63 ? Encoding.Unicode.GetString(b) : Encoding.Latin1.GetString(b); }
                    return;
                }
            // Types outside this list, such as table-valued or xml parameters, throw here and fail
            // the whole RPC, though SQL Server accepts them.
            default: throw new Exception("Unsupported parameter type 0x" + t.ToString("X2"));
        }
    }

    static byte[] Short(byte[] d, ref int p)
    {
        int n = BitConverter.ToUInt16(d, p); p += 2;
        if (n == 0xFFFF) return null;
        var b = d.AsSpan(p, n).ToArray(); p += n; return b;
    }

    static byte[] Plp(byte[] d, ref int p)
    {
        ulong total = BitConverter.ToUInt64(d, p); p += 8;
        if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        while (true) { int n = BitConverter.ToInt32(d, p); p += 4; if (n == 0) break; ms.Write(d, p, n); p += n; }
        return ms.ToArray();
    }
}

class Param { public string Name, Type; public object Value; public bool Output; }

class TokenWriter
{
    readonly MemoryStream ms = new();
    readonly TdsSession s;
    public TokenWriter(TdsSession s) { this.s = s; }
    public byte[] ToArray() => ms.ToArray();
    public void B(byte b) => ms.WriteByte(b);
    public void U16(int v) { B((byte)v); B((byte)(v >> 8)); }
    public void I32(int v) => ms.Write(BitConverter.GetBytes(v));
    public void I64(long v) => ms.Write(BitConverter.GetBytes(v));
    public void Bytes(byte[] b) => ms.Write(b);
    public void BVar(string x) { B((byte)x.Length); Bytes(Encoding.Unicode.GetBytes(x)); }
    public void USVar(string x) { U16(x.Length); Bytes(Encoding.Unicode.GetBytes(x)); }

    public void EnvChange(byte type, string nv, string ov)
    {
        B(0xE3); U16(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2); B(type); BVar(nv); BVar(ov);
    }
    public void EnvChangeBytes(byte type, byte[] nv, byte[] ov)
    {
        B(0xE3); U16(1 + 1 + nv.Length + 1 + ov.Length); B(type); B((byte)nv.Length); Bytes(nv); B((byte)ov.Length); Bytes(ov);
    }
    public void Error(int number, string msg, int state = 1, int cls = 16, bool info = false)
    {
        if (msg.Length > 2000) msg = msg.Substring(0, 2000);
        // The server name is fixed and the line number written below is always 1; SQL Server
        // reports its own name and the line of the failing statement.
        var srv = "SQLSTANDIN";
        B(info ? (byte)0xAB : (byte)0xAA);
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + (s.Long ? 4 : 2));
        I32(number); B((byte)state); B((byte)cls); USVar(msg); BVar(srv); BVar("");
        if (s.Long) I32(1); else U16(1);
    }
    public void Done(byte token, int status, int curcmd, long rows)
    {
        B(token); U16(status); U16(curcmd);
        if (s.Long) I64(rows); else I32((int)rows);
    }
    public void ReturnStatus(int v) { B(0x79); I32(v); }

    // Result set: columns with SQL Server type names, rows of CLR values.
    public void Result(List<Col> cols, List<object[]> rows)
    {
        foreach (var c in cols) c.Prepare(rows);
        B(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            if (s.Long) I32(0); else U16(0);
            U16(c.Flags);
            WriteTypeInfo(c);
            BVar(c.Name ?? "");
        }
        foreach (var r in rows)
        {
            B(0xD1);
            for (int i = 0; i < cols.Count; i++) WriteValue(cols[i], r[i]);
        }
    }

    public void ReturnValue(int ordinal, string name, Col c, object v)
    {
        c.Prepare(new List<object[]> { new[] { v } }, 0);
        B(0xAC); U16(ordinal); BVar(name); B(1);
        if (s.Long) I32(0); else U16(0);
        U16(1);
        WriteTypeInfo(c);
        WriteValue(c, v);
    }

    static readonly byte[] Coll = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

    void WriteTypeInfo(Col c)
    {
        switch (c.Kind)
        {
            case 'i': B(0x26); B((byte)c.Size); break;
            case 'b': B(0x68); B(1); break;
            case 'f': B(0x6D); B(8); break;
            case 'm': B(0x6E); B(8); break;
            case 'd': B(0x6A); B(17); B((byte)c.Prec); B((byte)c.Scale); break;
            case 't': B(0x6F); B(8); break;
            case 's': B(0xE7); U16(c.Plp ? 0xFFFF : 8000); Bytes(Coll); break;
            case 'x': B(0xA5); U16(c.Plp ? 0xFFFF : 8000); break;
            case 'g': B(0x24); B(16); break;
        }
    }

    static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

    void WriteValue(Col c, object v)
    {
        if (v is DBNull) v = null;
        switch (c.Kind)
        {
            case 'i':
                if (v == null) { B(0); break; }
                long l = Conv.ToLong(v); B((byte)c.Size);
                if (c.Size == 1) B((byte)l); else if (c.Size == 2) U16((int)l); else if (c.Size == 4) I32((int)l); else I64(l);
                break;
            case 'b': if (v == null) B(0); else { B(1); B((byte)(Conv.ToDouble(v) != 0 ? 1 : 0)); } break;
            case 'f': if (v == null) B(0); else { B(8); Bytes(BitConverter.GetBytes(Conv.ToDouble(v))); } break;
            case 'm':
                if (v == null) { B(0); break; }
                long m = (long)Math.Round(Conv.ToDecimal(v) * 10000m); B(8); I32((int)(m >> 32)); I32((int)m); break;
            case 'd':
                {
                    if (v == null) { B(0); break; }
                    decimal dv = Math.Round(Conv.ToDecimal(v), c.Scale, MidpointRounding.AwayFromZero);
                    B(17); B((byte)(dv < 0 ? 0 : 1));
                    var bi = new System.Numerics.BigInteger(Math.Abs(dv));
                    decimal scaled = Math.Abs(dv); for (int i = 0; i < c.Scale; i++) scaled *= 10;
                    bi = new System.Numerics.BigInteger(decimal.Truncate(scaled));
                    var bytes = new byte[16]; var bb = bi.ToByteArray(true, false); Buffer.BlockCopy(bb, 0, bytes, 0, Math.Min(16, bb.Length)); Bytes(bytes);
                    break;
                }
            case 't':
                {
                    if (v == null) { B(0); break; }
                    var dt = Conv.ToDate(v);
                    var span = dt - Base1900; int days = (int)Math.Floor(span.TotalDays);
                    var tod = dt - Base1900.AddDays(days);
                    B(8); I32(days); I32((int)Math.Round(tod.TotalMilliseconds * 0.3)); break;
                }
            case 's':
                {
                    if (v == null) { if (c.Plp) I64(-1); else U16(0xFFFF); break; }
                    var b = Encoding.Unicode.GetBytes(Conv.ToStr(v));
                    if (c.Plp) { I64(b.Length); if (b.Length > 0) { I32(b.Length); Bytes(b); } I32(0); }
                    else { U16(b.Length); Bytes(b); }
                    break;
                }
            case 'x':
                {
                    if (v == null) { if (c.Plp) I64(-1); else U16(0xFFFF); break; }
                    var b = v as byte[] ?? Encoding.UTF8.GetBytes(Conv.ToStr(v));
                    if (c.Plp) { I64(b.Length); if (b.Length > 0) { I32(b.Length); Bytes(b); } I32(0); }
                    else { U16(b.Length); Bytes(b); }
                    break;
                }
            case 'g':
                if (v == null) { B(0); break; }
                B(16); Bytes(Guid.Parse(Conv.ToStr(v)).ToByteArray()); break;
        }
    }
}

// A result column: its SQL Server type decides the TDS type.
class Col
{
    public string Name, Type;
    public char Kind; public int Size, Prec, Scale, Flags = 1; public bool Plp;
    public Col(string name, string type) { Name = name; Type = type; }

    public void Prepare(List<object[]> rows, int idx = -1)
    {
        int i = idx;
        string t = (Type ?? "").ToLowerInvariant();
        int paren = t.IndexOf('('); string baseT = (paren >= 0 ? t.Substring(0, paren) : t).Trim();
        if (baseT.Contains(' ')) baseT = baseT.Split(' ')[0];
        switch (baseT)
        {
            case "int": Kind = 'i'; Size = 4; break;
            case "bigint": Kind = 'i'; Size = 8; break;
            case "smallint": Kind = 'i'; Size = 2; break;
            case "tinyint": Kind = 'i'; Size = 1; break;
            case "bit": Kind = 'b'; break;
            case "float": case "real": Kind = 'f'; break;
            case "money": case "smallmoney": Kind = 'm'; break;
            case "decimal": case "numeric":
                Kind = 'd'; Prec = 18; Scale = 0;
                if (paren >= 0) { var a = t.Substring(paren + 1).TrimEnd(')').Split(','); int.TryParse(a[0], out Prec); if (a.Length > 1) int.TryParse(a[1], out Scale); }
                if (Prec < 1 || Prec > 38) Prec = 38; if (Scale > Prec) Scale = Prec;
                break;
            case "datetime": case "smalldatetime": case "date": case "datetime2": case "time": Kind = 't'; break;
            case "image": case "varbinary": case "binary": case "timestamp": Kind = 'x'; break;
            case "uniqueidentifier": Kind = 'g'; break;
            case "char": case "varchar": case "nchar": case "nvarchar": case "text": case "ntext": case "sysname": case "xml": Kind = 's'; break;
            default: Kind = '?'; break;
        }
        if (Kind == '?' || Kind == 'g')
        {
            // Infer from the values
            bool anyInt = false, anyReal = false, anyStr = false, anyBlob = false, anyDec = false;
            foreach (var r in rows)
            {
                var v = r[idx >= 0 ? idx : Index];
                if (v == null || v is DBNull) continue;
                if (v is long l) { anyInt = true; if (l > int.MaxValue || l < int.MinValue) Size = 8; }
                else if (v is int || v is short || v is byte || v is bool) anyInt = true;
                else if (v is double || v is float) anyReal = true;
                else if (v is decimal) anyDec = true;
                else if (v is byte[]) anyBlob = true;
                else if (v is DateTime) { Kind = 't'; return; }
                else anyStr = true;
            }
            if (Kind == 'g' && !anyStr) Kind = 's';
            else if (Kind == 'g') { }
            else if (anyStr) Kind = 's';
            else if (anyBlob) Kind = 'x';
            else if (anyDec) { Kind = 'd'; Prec = 38; Scale = 6; }
            else if (anyReal) Kind = 'f';
            else if (anyInt) { Kind = 'i'; if (Size == 0) Size = 4; }
            else { Kind = 'i'; Size = 4; }
        }
        if (Kind is 'i' or 'b' or 'f' or 'm' or 'd' or 't')
            foreach (var r in rows)
            {
                var v = r[idx >= 0 ? idx : Index];
                if (v is string sv && !(Kind == 't' ? Conv.TryDate(sv, out _) : double.TryParse(sv, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out _))) { Kind = 's'; break; }
                if (Kind == 'i' && (v is double || v is decimal)) { Kind = 'f'; }
                if (Kind == 'i' && Size < 8 && v is long lv && (lv > int.MaxValue || lv < int.MinValue)) Size = 8;
                if (Kind == 't' && (v is long || v is double)) { Kind = v is long ? 'i' : 'f'; Size = 8; break; }
            }
        if (Kind == 'd') Prec = 38;
        if (Kind == 'g') foreach (var r in rows) { var v = r[idx >= 0 ? idx : Index]; if (v is string sv && !Guid.TryParse(sv, out _)) { Kind = 's'; break; } }
        if (Kind == 's' || Kind == 'x')
            foreach (var r in rows)
            {
                var v = r[idx >= 0 ? idx : Index];
                if (v == null || v is DBNull) continue;
                int n = v is byte[] bb ? bb.Length : Kind == 's' ? Conv.ToStr(v).Length * 2 : Conv.ToStr(v).Length;
                if (n > 8000) { Plp = true; break; }
            }
        if (Kind == 'x' && baseT == "image") Plp = true;
        if (Kind == 's' && (baseT == "text" || baseT == "ntext" || t.Contains("max"))) Plp = true;
        if (Kind == 'x' && t.Contains("max")) Plp = true;
    }
    public int Index;
}
