// Stands in for Microsoft SQL Server's network side: the TDS 7.x protocol as the managed System.Data.SqlClient speaks it
// (PRELOGIN without encryption, LOGIN7, SQL batches, RPC, transaction manager requests, attention).
using System.Buffers.Binary;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn;

/// <summary>The kinds of values the stand-in sends to the client.</summary>
public enum Kind { Bit, TinyInt, SmallInt, Int, BigInt, Decimal, Money, Float, Real, NVarChar, DateTime, SmallDateTime, Date, Guid, VarBinary }

/// <summary>A result or parameter column: its name and SQL Server type.</summary>
public sealed class Col
{
    public string Name = "";
    public Kind Kind;
    public byte Precision = 38, Scale;
    public bool Max;
    /// <summary>Browse-mode information (SET NO_BROWSETABLE ON): the base table and column, key and identity.</summary>
    public string BaseTable, BaseColumn; public bool IsKey, IsIdentity;
    public Col() { }
    public Col(string name, Kind kind) { Name = name; Kind = kind; }
}

/// <summary>A parameter of an RPC request.</summary>
public sealed class RpcParam
{
    public string Name = "";
    public bool Output, Default;
    public Col Type = new();
    public object Value;
}

/// <summary>Builds the tokens of one response and sends them in packets.</summary>
public sealed class TdsWriter
{
    readonly Stream stream;
    readonly MemoryStream buf = new();
    public int PacketSize = 4096;
    // The DONE of the last statement is held back so that it can carry DONE_MORE when more follows.
    (byte token, ushort status, ushort cmd, long count)? pending;

    public TdsWriter(Stream s) { stream = s; }

    void B(byte b) => buf.WriteByte(b);
    void U16(int v) { Span<byte> s = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(s, (ushort)v); buf.Write(s); }
    void I32(int v) { Span<byte> s = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(s, v); buf.Write(s); }
    void I64(long v) { Span<byte> s = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(s, v); buf.Write(s); }
    void Bytes(byte[] b) => buf.Write(b);
    void BVarChar(string s) { s ??= ""; B((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    void UsVarChar(string s) { s ??= ""; U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    void FlushPending(bool more)
    {
        if (pending is not { } p) return;
        pending = null;
        B(p.token); U16(p.status | (more ? 1 : 0)); U16(p.cmd); I64(p.count);
    }

    void Token(byte t) { FlushPending(true); B(t); }

    // Latin1_General_CI_AS; strings are sent as nvarchar, so the code page is not used.
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

    public void LoginAck(string db, int packetSize)
    {
        EnvChange(1, db, "master");
        Token(0xE3); var c = new MemoryStream(); c.WriteByte(7); c.WriteByte(5); c.Write(Collation); c.WriteByte(0); U16((int)c.Length); Bytes(c.ToArray());
        EnvChange(2, "us_english", "");
        var name = "Microsoft SQL Server";
        // The interface, TDS version and server version in this LOGINACK are fixed bytes, whereas
        // SQL Server answers with its own build and with the TDS version it agrees on from the
        // client's LOGIN7.
        Token(0xAD); U16(1 + 4 + 1 + name.Length * 2 + 4); B(1); Bytes(new byte[] { 0x74, 0, 0, 4 }); BVarChar(name); Bytes(new byte[] { 15, 0, 0x07, 0xD0 });
        EnvChange(4, packetSize.ToString(), "4096");
    }

    public void EnvChange(byte type, string nv, string ov)
    {
        Token(0xE3); U16(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2); B(type); BVarChar(nv); BVarChar(ov);
    }

    /// <summary>ENVCHANGE for begin (8), commit (9) and rollback (10) of a transaction, with its 8-byte descriptor.</summary>
    public void TranChange(byte type, long descriptor)
    {
        Token(0xE3);
        var d = BitConverter.GetBytes(descriptor);
        if (type == 8) { U16(1 + 1 + 8 + 1); B(type); B(8); Bytes(d); B(0); }
        else { U16(1 + 1 + 1 + 8); B(type); B(0); B(8); Bytes(d); }
    }

    public void Message(bool error, int number, byte state, byte cls, string msg, string proc = "", int line = 1)
    {
        msg ??= "";
        if (msg.Length > 4000) msg = msg[..4000];
        // Every message names its server with this fixed string, whereas SQL Server sends its own
        // instance name.
        var server = "ACCWIN";
        Token(error ? (byte)0xAA : (byte)0xAB);
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + proc.Length * 2 + 4);
        I32(number); B(state); B(cls); UsVarChar(msg); BVarChar(server); BVarChar(proc); I32(line);
    }

    public void Done(ushort status, ushort cmd, long count, byte token = 0xFD)
    {
        FlushPending(true);
        pending = (token, status, cmd, count);
    }

    public void ReturnStatus(int v) { Token(0x79); I32(v); }

    public void ReturnValue(int ordinal, string name, Col c, object v)
    {
        Token(0xAC); U16(ordinal); BVarChar(name); B(1); I32(0); U16(0x09); TypeInfo(c); Value(c, v);
    }

    public void ColMetadata(IList<Col> cols)
    {
        Token(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            I32(0); U16(0x09 | (c.IsIdentity ? 0x10 : 0)); TypeInfo(c); BVarChar(c.Name);
        }
        var tables = cols.Where(c => c.BaseTable != null).Select(c => c.BaseTable).Distinct().ToList();
        if (tables.Count == 0) return;
        // TABNAME and COLINFO: which table and column each result column comes from, and the key columns
        Token(0xA4);
        U16(tables.Sum(t => 1 + 2 + t.Length * 2));
        foreach (var t in tables) { B(1); UsVarChar(t); }
        Token(0xA5);
        U16(cols.Sum(c => 3 + (c.BaseTable != null ? 1 + c.BaseColumn.Length * 2 : 0)));
        for (int i = 0; i < cols.Count; i++)
        {
            var c = cols[i];
            B((byte)(i + 1));
            if (c.BaseTable == null) { B(0); B(0x04); continue; }
            B((byte)(tables.IndexOf(c.BaseTable) + 1)); B((byte)(0x20 | (c.IsKey ? 0x08 : 0))); BVarChar(c.BaseColumn);
        }
    }

    public void Row(IList<Col> cols, object[] vals)
    {
        Token(0xD1);
        for (int i = 0; i < cols.Count; i++) Value(cols[i], vals[i]);
    }

    void TypeInfo(Col c)
    {
        switch (c.Kind)
        {
            case Kind.Bit: B(0x68); B(1); break;
            case Kind.TinyInt: B(0x26); B(1); break;
            case Kind.SmallInt: B(0x26); B(2); break;
            case Kind.Int: B(0x26); B(4); break;
            case Kind.BigInt: B(0x26); B(8); break;
            case Kind.Decimal: B(0x6A); B(17); B(c.Precision); B(c.Scale); break;
            case Kind.Money: B(0x6E); B(8); break;
            case Kind.Float: B(0x6D); B(8); break;
            case Kind.Real: B(0x6D); B(4); break;
            case Kind.DateTime: B(0x6F); B(8); break;
            case Kind.SmallDateTime: B(0x6F); B(4); break;
            case Kind.Date: B(0x28); break;
            case Kind.Guid: B(0x24); B(16); break;
            case Kind.NVarChar: B(0xE7); U16(c.Max ? 0xFFFF : 8000); Bytes(Collation); break;
            case Kind.VarBinary: B(0xA5); U16(c.Max ? 0xFFFF : 8000); break;
        }
    }

    static readonly DateTime Base1900 = new(1900, 1, 1);

    void Value(Col c, object v)
    {
        if (v is DBNull) v = null;
        if (v != null && c.Kind != Kind.NVarChar && c.Kind != Kind.VarBinary && c.Kind != Kind.Guid && c.Kind != Kind.Date && c.Kind != Kind.DateTime && c.Kind != Kind.SmallDateTime && v is string vs)
            v = vs.Trim();
        switch (c.Kind)
        {
            case Kind.Bit: if (v == null) B(0); else { B(1); B((byte)(Convert.ToBoolean(v is string s1 ? (object)(s1 == "1" || s1.Equals("true", StringComparison.OrdinalIgnoreCase)) : v) ? 1 : 0)); } break;
            case Kind.TinyInt: if (v == null) B(0); else { B(1); B(Convert.ToByte(v)); } break;
            case Kind.SmallInt: if (v == null) B(0); else { B(2); U16(Convert.ToInt16(v)); } break;
            case Kind.Int: if (v == null) B(0); else { B(4); I32(Convert.ToInt32(v)); } break;
            case Kind.BigInt: if (v == null) B(0); else { B(8); I64(Convert.ToInt64(v)); } break;
            case Kind.Float: if (v == null) B(0); else { B(8); I64(BitConverter.DoubleToInt64Bits(Convert.ToDouble(v))); } break;
            case Kind.Real: if (v == null) B(0); else { B(4); I32(BitConverter.SingleToInt32Bits(Convert.ToSingle(v))); } break;
            case Kind.Money:
                if (v == null) { B(0); break; }
                {
                    long m = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                    B(8); I32((int)(m >> 32)); I32((int)(m & 0xFFFFFFFF));
                }
                break;
            case Kind.Decimal:
                if (v == null) { B(0); break; }
                {
                    var d = Math.Round(Convert.ToDecimal(v), c.Scale);
                    var n = new System.Numerics.BigInteger(Math.Abs(d) * Pow10(c.Scale));
                    var bytes = new byte[16];
                    n.TryWriteBytes(bytes, out _, isUnsigned: true);
                    B(17); B((byte)(d < 0 ? 0 : 1)); Bytes(bytes);
                }
                break;
            case Kind.DateTime:
                if (v == null) { B(0); break; }
                {
                    var t = ToDateTime(v);
                    int days = (int)(t.Date - Base1900).TotalDays;
                    uint ticks = (uint)Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3);
                    if (ticks >= 25920000) { days++; ticks = 0; }
                    B(8); I32(days); I32((int)ticks);
                }
                break;
            case Kind.SmallDateTime:
                if (v == null) { B(0); break; }
                {
                    var t = ToDateTime(v);
                    B(4); U16((int)(t.Date - Base1900).TotalDays); U16((int)t.TimeOfDay.TotalMinutes);
                }
                break;
            case Kind.Date:
                if (v == null) { B(0); break; }
                {
                    int days = (int)(ToDateTime(v).Date - DateTime.MinValue).TotalDays;
                    B(3); B((byte)days); B((byte)(days >> 8)); B((byte)(days >> 16));
                }
                break;
            case Kind.Guid:
                if (v == null) { B(0); break; }
                B(16); Bytes((v is Guid g ? g : Guid.Parse(v.ToString())).ToByteArray()); break;
            case Kind.NVarChar:
            case Kind.VarBinary:
                {
                    byte[] data = v == null ? null : c.Kind == Kind.VarBinary ? (byte[])v : Encoding.Unicode.GetBytes(ToText(v));
                    if (c.Max)
                    {
                        if (data == null) { I64(-1); break; }
                        I64(data.Length);
                        if (data.Length > 0) { I32(data.Length); Bytes(data); }
                        I32(0);
                    }
                    else if (data == null) U16(0xFFFF);
                    else { U16(data.Length); Bytes(data); }
                }
                break;
        }
    }

    static decimal Pow10(int n) { decimal r = 1; for (int i = 0; i < n; i++) r *= 10; return r; }

    public static DateTime ToDateTime(object v) => v switch
    {
        DateTime d => d,
        DateOnly d => d.ToDateTime(TimeOnly.MinValue),
        DateTimeOffset o => o.DateTime,
        string s => DateTime.Parse(s, System.Globalization.CultureInfo.InvariantCulture),
        _ => Convert.ToDateTime(v)
    };

    public static string ToText(object v) => v switch
    {
        string s => s,
        bool b => b ? "1" : "0",
        DateTime d => d.ToString("MMM d yyyy h:mmtt", System.Globalization.CultureInfo.InvariantCulture),
        IFormattable f => f.ToString(null, System.Globalization.CultureInfo.InvariantCulture),
        _ => v.ToString()
    };

    /// <summary>Ends the response: the held-back DONE goes out without DONE_MORE, then the packets.</summary>
    public void Flush(byte packetType = 0x04)
    {
        if (pending == null) Done(0, 0, 0);
        FlushPending(false);
        var data = buf.ToArray();
        buf.SetLength(0);
        int max = PacketSize - 8, off = 0;
        byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            var head = new byte[8];
            head[0] = packetType; head[1] = (byte)(off + n >= data.Length ? 1 : 0);
            BinaryPrimitives.WriteUInt16BigEndian(head.AsSpan(2), (ushort)(n + 8));
            head[6] = id++;
            stream.Write(head); stream.Write(data, off, n);
            off += n;
        } while (off < data.Length);
        stream.Flush();
    }

    public void RawFlush(byte[] payload)
    {
        var head = new byte[8];
        head[0] = 0x04; head[1] = 1;
        BinaryPrimitives.WriteUInt16BigEndian(head.AsSpan(2), (ushort)(payload.Length + 8));
        head[6] = 1;
        stream.Write(head); stream.Write(payload); stream.Flush();
    }
}

/// <summary>Reads the values of a request message (little endian).</summary>
public sealed class TdsReader
{
    readonly byte[] d; public int Pos;
    public TdsReader(byte[] data, int pos = 0) { d = data; Pos = pos; }
    public bool Eof => Pos >= d.Length;
    public byte B() => d[Pos++];
    public ushort U16() { var v = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(Pos)); Pos += 2; return v; }
    public int I32() { var v = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(Pos)); Pos += 4; return v; }
    public long I64() { var v = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(Pos)); Pos += 8; return v; }
    public byte[] Bytes(int n) { var r = d.AsSpan(Pos, n).ToArray(); Pos += n; return r; }
    public string Uni(int chars) { var s = Encoding.Unicode.GetString(d, Pos, chars * 2); Pos += chars * 2; return s; }
    public string BVarChar() => Uni(B());
    public string UsVarChar() => Uni(U16());

    /// <summary>Skips ALL_HEADERS and returns the transaction descriptor it holds.</summary>
    public long Headers()
    {
        int start = Pos, total = I32();
        long tran = 0;
        while (Pos < start + total)
        {
            int len = I32(); int type = U16();
            if (type == 2) tran = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(Pos));
            Pos += len - 6;
        }
        Pos = start + total;
        return tran;
    }

    /// <summary>Reads a TYPE_INFO and the value after it, as sent for an RPC parameter.</summary>
    public (Col col, object val) TypedValue()
    {
        byte t = B();
        var c = new Col();
        switch (t)
        {
            case 0x26: { int l = B(); c.Kind = l switch { 1 => Kind.TinyInt, 2 => Kind.SmallInt, 4 => Kind.Int, _ => Kind.BigInt }; int n = B(); if (n == 0) return (c, null); return (c, n switch { 1 => (object)B(), 2 => (short)U16(), 4 => I32(), _ => I64() }); }
            case 0x30: c.Kind = Kind.TinyInt; return (c, B());
            case 0x34: c.Kind = Kind.SmallInt; return (c, (short)U16());
            case 0x38: c.Kind = Kind.Int; return (c, I32());
            case 0x7F: c.Kind = Kind.BigInt; return (c, I64());
            case 0x32: c.Kind = Kind.Bit; return (c, B() != 0);
            case 0x68: { B(); c.Kind = Kind.Bit; int n = B(); return (c, n == 0 ? null : B() != 0); }
            case 0x6D: { int l = B(); c.Kind = l == 4 ? Kind.Real : Kind.Float; int n = B(); if (n == 0) return (c, null); return (c, n == 4 ? (object)BitConverter.Int32BitsToSingle(I32()) : BitConverter.Int64BitsToDouble(I64())); }
            case 0x3E: c.Kind = Kind.Float; return (c, BitConverter.Int64BitsToDouble(I64()));
            case 0x6E: case 0x3C: case 0x7A:
                {
                    int n = t == 0x3C ? 8 : t == 0x7A ? 4 : (B() > 0 ? B() : 0);
                    if (t == 0x6E) { Pos--; n = B(); }
                    c.Kind = Kind.Money; if (n == 0) return (c, null);
                    if (n == 4) return (c, I32() / 10000m);
                    long hi = I32(); long lo = (uint)I32(); return (c, ((hi << 32) | lo) / 10000m);
                }
            case 0x6A: case 0x6C:
                {
                    B(); c.Kind = Kind.Decimal; c.Precision = B(); c.Scale = B();
                    int n = B(); if (n == 0) return (c, null);
                    int sign = B(); var mag = new System.Numerics.BigInteger(Bytes(n - 1), isUnsigned: true);
                    decimal v = (decimal)mag; for (int i = 0; i < c.Scale; i++) v /= 10;
                    return (c, sign == 0 ? -v : v);
                }
            case 0x6F: case 0x3D: case 0x3A:
                {
                    int n = t == 0x3D ? 8 : t == 0x3A ? 4 : B();
                    if (t == 0x6F) n = B();
                    c.Kind = Kind.DateTime; if (n == 0) return (c, null);
                    if (n == 4) { int dd = U16(), mm = U16(); return (c, new DateTime(1900, 1, 1).AddDays(dd).AddMinutes(mm)); }
                    int days = I32(); uint ticks = (uint)I32();
                    return (c, new DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3)));
                }
            case 0x28: { c.Kind = Kind.Date; int n = B(); if (n == 0) return (c, null); int days = B() | B() << 8 | B() << 16; return (c, DateTime.MinValue.AddDays(days)); }
            case 0x29: case 0x2A: case 0x2B:
                {
                    int scale = B(); c.Kind = Kind.DateTime; int n = B(); if (n == 0) return (c, null);
                    int tl = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                    var tb = Bytes(tl); long tv = 0; for (int i = tl - 1; i >= 0; i--) tv = tv << 8 | tb[i];
                    for (int i = scale; i < 7; i++) tv *= 10;
                    if (t == 0x29) return (c, new DateTime(1900, 1, 1).AddTicks(tv));
                    int days = B() | B() << 8 | B() << 16;
                    var dt = DateTime.MinValue.AddDays(days).AddTicks(tv);
                    if (t == 0x2B) { short off = (short)U16(); dt = dt.AddMinutes(off); }
                    return (c, dt);
                }
            case 0x24: { B(); c.Kind = Kind.Guid; int n = B(); return (c, n == 0 ? null : new Guid(Bytes(16))); }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF:
                {
                    int max = U16(); var coll = Bytes(5); c.Kind = Kind.NVarChar; c.Max = max == 0xFFFF;
                    bool uni = t == 0xE7 || t == 0xEF;
                    byte[] data = max == 0xFFFF ? Plp() : ReadShort();
                    if (data == null) return (c, null);
                    return (c, uni ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data));
                }
            case 0xA5: case 0xAD:
                {
                    int max = U16(); c.Kind = Kind.VarBinary; c.Max = max == 0xFFFF;
                    return (c, max == 0xFFFF ? Plp() : ReadShort());
                }
            case 0x63: case 0x23: case 0x22:
                {
                    I32(); if (t != 0x22) Bytes(5);
                    c.Kind = t == 0x22 ? Kind.VarBinary : Kind.NVarChar; c.Max = true;
                    int n = I32(); if (n == -1) return (c, null);
                    var data = Bytes(n);
                    return (c, t == 0x22 ? data : t == 0x63 ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data));
                }
            // Parameter types outside this switch throw here, whereas SQL Server also accepts
            // types such as xml, sql_variant and table-valued parameters.
            default: throw new NotSupportedException($"parameter type 0x{t:X2}");
        }
    }

    byte[] ReadShort() { int n = U16(); return n == 0xFFFF ? null : Bytes(n); }

    byte[] Plp()
    {
        long total = I64();
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true) { int n = I32(); if (n == 0) break; ms.Write(Bytes(n)); }
        return ms.ToArray();
    }
}

/// <summary>One client connection: reads its requests and hands them to a Session.</summary>
public sealed class TdsConnection
{
    readonly TcpClient client;
    readonly Stream stream;
    readonly TdsWriter w;
    Session session;

    public TdsConnection(TcpClient c) { client = c; stream = c.GetStream(); w = new TdsWriter(stream); }

    (byte type, byte status, byte[] data) ReadMessage()
    {
        var ms = new MemoryStream();
        byte type = 0, status = 0, first = 0;
        var head = new byte[8];
        while (true)
        {
            if (!ReadExact(head)) return (0, 0, null);
            type = head[0]; status = head[1];
            if (ms.Length == 0) first = status;
            int len = BinaryPrimitives.ReadUInt16BigEndian(head.AsSpan(2)) - 8;
            var body = new byte[len];
            if (!ReadExact(body)) return (0, 0, null);
            ms.Write(body);
            if ((status & 1) != 0) break;
        }
        return (type, first, ms.ToArray());
    }

    bool ReadExact(byte[] b)
    {
        int off = 0;
        while (off < b.Length) { int n = stream.Read(b, off, b.Length - off); if (n <= 0) return false; off += n; }
        return true;
    }

    public void Run()
    {
        try
        {
            while (true)
            {
                var (type, status, data) = ReadMessage();
                if (data == null) break;
                if (session != null && (status & 0x08) != 0) session.Reset();
                switch (type)
                {
                    // The client's PRELOGIN options are never read here, and the same fixed answer
                    // goes out whatever the client asks, whereas SQL Server negotiates options
                    // such as encryption from the client's request.
                    case 0x12: PreLogin(); break;
                    case 0x10: Login(data); break;
                    case 0x01: Batch(data); break;
                    case 0x03: Rpc(data); break;
                    case 0x0E: TransMgr(data); break;
                    case 0x06: w.Done(0x20, 0, 0); w.Flush(); break;
                    default: Log.Write($"unknown packet type {type}"); return;
                }
            }
        }
        catch (IOException) { }
        catch (Exception e) { Log.Write("connection: " + e); }
        finally { session?.Dispose(); client.Close(); }
    }

    void PreLogin()
    {
        // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
        var opts = new (byte tok, byte[] val)[] { (0, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (3, Array.Empty<byte>()), (4, new byte[] { 0 }) };
        var ms = new MemoryStream();
        int off = opts.Length * 5 + 1;
        foreach (var (tok, val) in opts) { ms.WriteByte(tok); ms.WriteByte((byte)(off >> 8)); ms.WriteByte((byte)off); ms.WriteByte(0); ms.WriteByte((byte)val.Length); off += val.Length; }
        ms.WriteByte(0xFF);
        foreach (var (_, val) in opts) ms.Write(val);
        w.RawFlush(ms.ToArray());
    }

    void Login(byte[] d)
    {
        var r = new TdsReader(d);
        int packetSize = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(8));
        string Field(int at) { int off = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(at)), len = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(at + 2)); return Encoding.Unicode.GetString(d, off, len * 2); }
        // Only the packet size and the database are read from LOGIN7, and the user name and
        // password are ignored, so a login fails only when the Session cannot be opened, whereas
        // SQL Server checks the credentials and refuses bad ones.
        string db = Field(68);
        if (string.IsNullOrEmpty(db)) db = "master";
        if (packetSize < 512 || packetSize > 32767) packetSize = 4096;
        try
        {
            session = new Session(w, db);
        }
        catch (Exception e)
        {
            w.Message(true, 4060, 1, 11, $"Cannot open database \"{db}\" requested by the login. The login failed. ({e.Message})");
            w.Done(2, 0, 0); w.Flush();
            return;
        }
        w.LoginAck(session.Database, packetSize);
        w.Done(0, 0, 0);
        w.Flush();
        w.PacketSize = packetSize;
    }

    void Batch(byte[] d)
    {
        var r = new TdsReader(d);
        r.Headers();
        var sql = r.Uni((d.Length - r.Pos) / 2);
        session.RunBatch(sql);
        w.Flush();
    }

    void Rpc(byte[] d)
    {
        var r = new TdsReader(d);
        r.Headers();
        while (!r.Eof)
        {
            string name;
            int nameLen = r.U16();
            if (nameLen == 0xFFFF)
            {
                int id = r.U16();
                name = id switch { 10 => "sp_executesql", 11 => "sp_prepare", 12 => "sp_execute", 13 => "sp_prepexec", 15 => "sp_unprepare", 1 => "sp_cursor", _ => "sp_" + id };
            }
            else name = r.Uni(nameLen);
            r.U16();
            var ps = new List<RpcParam>();
            while (!r.Eof && d[r.Pos] != 0x80 && d[r.Pos] != 0xFF)
            {
                var p = new RpcParam { Name = r.BVarChar() };
                int status = r.B();
                p.Output = (status & 1) != 0;
                p.Default = (status & 2) != 0;
                (p.Type, p.Value) = r.TypedValue();
                ps.Add(p);
            }
            session.RunRpc(name, ps);
            if (!r.Eof) r.B();
        }
        w.Flush();
    }

    void TransMgr(byte[] d)
    {
        var r = new TdsReader(d);
        r.Headers();
        int req = r.U16();
        session.TransactionRequest(req);
        w.Flush();
    }
}

public static class Log
{
    public static bool Verbose = Environment.GetEnvironmentVariable("ACC_SQL_LOG") == "1", Quiet;
    static readonly object gate = new();
    public static void Write(string s) { if (!Quiet) lock (gate) Console.Error.WriteLine($"{DateTime.Now:HH:mm:ss} {s}"); }
}
