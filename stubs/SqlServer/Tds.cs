// Stands in for SQL Server's TDS wire protocol (MS-TDS 7.4): packet framing, the token stream the
// server writes (COLMETADATA, ROW, DONE, ERROR, ENVCHANGE, LOGINACK, RETURNVALUE, ...) and the
// type codec for values read from RPC parameters and bulk loads.
using System.Buffers.Binary;
using System.Net.Sockets;
using System.Numerics;
using System.Text;

namespace SqlStandIn;

/// <summary>
/// Splits incoming TDS messages out of their packets, frames outgoing token streams into packets,
/// and converts column metadata and values between .NET objects and wire bytes. TokenWriter encodes
/// through TypeInfo and Value, and BodyReader decodes through ReadTypeInfo and ReadValue; both use
/// the one collation and code page held in Tds.
/// </summary>
public sealed class Column
{
    public string Name = "";
    public SqlType Type = SqlType.Int;
    public bool Nullable = true;
    public bool Identity;
    public Column() { }
    public Column(string name, SqlType t, bool nullable = true) { Name = name; Type = t; Nullable = nullable; }
}

public static class Tds
{
    /// <summary>
    /// Every char and nchar column declares this one collation and every ANSI string uses code page
    /// 1256, unlike SQL Server, which sends each column's own collation and encodes with that
    /// collation's code page.
    /// </summary>
    public static readonly byte[] Collation = { 0x01, 0x04, 0xD0, 0x00, 0x00 }; // Arabic_CI_AS
    public static Encoding Ansi;
    static Tds() { Encoding.RegisterProvider(CodePagesEncodingProvider.Instance); Ansi = Encoding.GetEncoding(1256); }
}

/// <summary>Reads whole TDS messages from a socket.</summary>
public sealed class PacketReader
{
    readonly Stream s;
    public PacketReader(Stream s) { this.s = s; }
    public byte Type; public byte Status;

    void ReadExact(byte[] b, int off, int n)
    {
        while (n > 0) { int r = s.Read(b, off, n); if (r <= 0) throw new EndOfStreamException(); off += r; n -= r; }
    }

    /// <summary>Reads one message (all packets up to EOM). Returns null at end of stream.</summary>
    public byte[] ReadMessage()
    {
        var ms = new MemoryStream();
        var h = new byte[8];
        bool first = true;
        while (true)
        {
            try { ReadExact(h, 0, 8); } catch (EndOfStreamException) { if (first) return null; throw; }
            if (first) { Type = h[0]; Status = h[1]; first = false; }
            int len = (h[2] << 8) | h[3];
            var body = new byte[len - 8];
            ReadExact(body, 0, body.Length);
            ms.Write(body);
            if ((h[1] & 0x01) != 0) break;
        }
        return ms.ToArray();
    }
}

/// <summary>Builds a token stream and sends it as packets of the negotiated size.</summary>
public sealed class TokenWriter
{
    public MemoryStream Buf = new();
    public int PacketSize = 4096;

    public void B(byte v) => Buf.WriteByte(v);
    public void U16(int v) { Span<byte> b = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(b, (ushort)v); Buf.Write(b); }
    public void I32(int v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(b, v); Buf.Write(b); }
    public void I64(long v) { Span<byte> b = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(b, v); Buf.Write(b); }
    public void Bytes(byte[] b) => Buf.Write(b);
    public void BVarChar(string s) { s ??= ""; B((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void USVarChar(string s) { s ??= ""; U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    public void Send(Stream net, byte type = 0x04)
    {
        var data = Buf.ToArray();
        Buf = new MemoryStream();
        int max = PacketSize - 8, off = 0; byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            bool last = off + n >= data.Length;
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(last ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)((n + 8) & 0xFF);
            // The SPID bytes are always 0x0033 and the window byte 0, unlike SQL Server, which
            // puts the session's own SPID in every packet header.
            p[4] = 0; p[5] = 0x33; p[6] = id++; p[7] = 0;
            Array.Copy(data, off, p, 8, n);
            net.Write(p, 0, p.Length);
            off += n;
        } while (off < data.Length);
        net.Flush();
    }

    // ---------- tokens ----------
    public void EnvChange(byte type, string nv, string ov)
    {
        var n = Encoding.Unicode.GetBytes(nv ?? ""); var o = Encoding.Unicode.GetBytes(ov ?? "");
        B(0xE3); U16(1 + 1 + n.Length + 1 + o.Length); B(type);
        B((byte)(nv ?? "").Length); Bytes(n); B((byte)(ov ?? "").Length); Bytes(o);
    }
    public void EnvChangeBytes(byte type, byte[] nv, byte[] ov)
    {
        B(0xE3); U16(1 + 1 + nv.Length + 1 + ov.Length); B(type); B((byte)nv.Length); Bytes(nv); B((byte)ov.Length); Bytes(ov);
    }
    public void Message(bool error, int number, byte state, byte cls, string msg, string proc = "", int line = 1)
    {
        msg ??= ""; if (msg.Length > 4000) msg = msg.Substring(0, 4000);
        // Every message names this fixed server, unlike SQL Server, which sends its own instance
        // name.
        var server = "SQLSTANDIN";
        int len = 4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + (proc ?? "").Length * 2 + 4;
        B(error ? (byte)0xAA : (byte)0xAB); U16(len); I32(number); B(state); B(cls); USVarChar(msg); BVarChar(server); BVarChar(proc); I32(line);
    }
    public void LoginAck()
    {
        var prog = "Microsoft SQL Server";
        // The acknowledged TDS version and the program version bytes are fixed here, unlike SQL
        // Server, which acknowledges a version no higher than the client asked for and reports its
        // own build.
        B(0xAD); U16(1 + 4 + 1 + prog.Length * 2 + 4); B(1);
        B(0x74); B(0x00); B(0x00); B(0x04);
        BVarChar(prog); B(12); B(0); B(0x07); B(0xD0);
    }
    public void Done(byte token, int status, int cmd, long count) { B(token); U16(status); U16(cmd); I64(count); }
    public void ReturnStatus(int v) { B(0x79); I32(v); }

    public void ColMetadata(IList<Column> cols)
    {
        B(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            I32(0);
            int flags = (c.Nullable ? 1 : 0) | 0x08 | (c.Identity ? 0x10 : 0);
            U16(flags);
            TypeInfo(c.Type, c.Nullable);
            BVarChar(c.Name ?? "");
        }
    }

    public static bool IsPlp(SqlType t) => t.Length < 0 && (t.IsString || t.IsBinary);

    public void TypeInfo(SqlType t, bool nullable)
    {
        switch (t.Name)
        {
            case "int": if (nullable) { B(0x26); B(4); } else B(0x38); break;
            case "bigint": if (nullable) { B(0x26); B(8); } else B(0x7F); break;
            case "smallint": if (nullable) { B(0x26); B(2); } else B(0x34); break;
            case "tinyint": if (nullable) { B(0x26); B(1); } else B(0x30); break;
            case "bit": if (nullable) { B(0x68); B(1); } else B(0x32); break;
            case "float": if (nullable) { B(0x6D); B(8); } else B(0x3E); break;
            case "real": if (nullable) { B(0x6D); B(4); } else B(0x3B); break;
            case "money": if (nullable) { B(0x6E); B(8); } else B(0x3C); break;
            case "smallmoney": if (nullable) { B(0x6E); B(4); } else B(0x7A); break;
            case "datetime": if (nullable) { B(0x6F); B(8); } else B(0x3D); break;
            case "smalldatetime": if (nullable) { B(0x6F); B(4); } else B(0x3A); break;
            // Decimal and numeric always declare 17 bytes whatever the precision, unlike SQL
            // Server, which declares 5, 9, 13 or 17 bytes by precision; Value writes the matching
            // 17-byte form.
            case "decimal": B(0x6A); B(17); B((byte)Math.Max(1, t.Precision)); B((byte)t.Scale); break;
            case "numeric": B(0x6C); B(17); B((byte)Math.Max(1, t.Precision)); B((byte)t.Scale); break;
            case "date": B(0x28); break;
            case "time": B(0x29); B((byte)t.Scale); break;
            case "datetime2": B(0x2A); B((byte)t.Scale); break;
            case "datetimeoffset": B(0x2B); B((byte)t.Scale); break;
            case "uniqueidentifier": B(0x24); B(16); break;
            case "binary": B(0xAD); U16(Math.Max(1, t.Length)); break;
            case "varbinary": case "image": case "timestamp": case "rowversion":
                B(0xA5); U16(t.Length < 0 || t.Name == "image" ? 0xFFFF : Math.Max(1, Math.Min(8000, t.Length))); break;
            case "char": B(0xAF); U16(Math.Max(1, t.Length)); Bytes(Tds.Collation); break;
            case "varchar": case "text":
                B(0xA7); U16(t.Length < 0 || t.Name == "text" ? 0xFFFF : Math.Max(1, Math.Min(8000, t.Length))); Bytes(Tds.Collation); break;
            case "nchar": B(0xEF); U16(Math.Max(1, t.Length) * 2); Bytes(Tds.Collation); break;
            // An xml column goes out here as nvarchar(max), unlike SQL Server, which sends xml
            // columns with their own type code 0xF1.
            default: // nvarchar, ntext, xml, sql_variant and the rest as nvarchar
                B(0xE7); U16(t.Length < 0 || t.Length > 4000 || t.Name != "nvarchar" && t.Name != "sysname" ? 0xFFFF : Math.Max(1, t.Length) * 2); Bytes(Tds.Collation); break;
        }
    }

    /// <summary>Writes one value in the row format of TypeInfo(t, nullable). v is already a .NET value or null.</summary>
    public void Value(SqlType t, bool nullable, object v)
    {
        switch (t.Name)
        {
            case "int": case "bigint": case "smallint": case "tinyint":
                {
                    int n = t.Name switch { "int" => 4, "bigint" => 8, "smallint" => 2, _ => 1 };
                    if (v == null) { if (nullable) B(0); else Zero(n); return; }
                    if (nullable) B((byte)n);
                    long l = Convert.ToInt64(v);
                    if (n == 8) I64(l); else if (n == 4) I32((int)l); else if (n == 2) U16((ushort)(short)l); else B((byte)l);
                    return;
                }
            case "bit":
                if (v == null) { if (nullable) B(0); else B(0); return; }
                if (nullable) B(1); B((bool)v ? (byte)1 : (byte)0); return;
            case "float":
                if (v == null) { if (nullable) B(0); else Zero(8); return; }
                if (nullable) B(8); I64(BitConverter.DoubleToInt64Bits(Convert.ToDouble(v))); return;
            case "real":
                if (v == null) { if (nullable) B(0); else Zero(4); return; }
                if (nullable) B(4); I32(BitConverter.SingleToInt32Bits(Convert.ToSingle(v))); return;
            case "money": case "smallmoney":
                {
                    int n = t.Name == "money" ? 8 : 4;
                    if (v == null) { if (nullable) B(0); else Zero(n); return; }
                    if (nullable) B((byte)n);
                    long m = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                    if (n == 8) { I32((int)(m >> 32)); I32((int)(m & 0xFFFFFFFF)); } else I32((int)m);
                    return;
                }
            case "datetime": case "smalldatetime":
                {
                    int n = t.Name == "datetime" ? 8 : 4;
                    if (v == null) { if (nullable) B(0); else Zero(n); return; }
                    if (nullable) B((byte)n);
                    var d = (DateTime)v;
                    var baseD = new DateTime(1900, 1, 1);
                    int days = (int)(d.Date - baseD).TotalDays;
                    if (n == 8) { I32(days); I32((int)Math.Round(d.TimeOfDay.Ticks / (TimeSpan.TicksPerSecond / 300.0))); }
                    else { U16(days); U16((int)d.TimeOfDay.TotalMinutes); }
                    return;
                }
            case "decimal": case "numeric":
                {
                    if (v == null) { B(0); return; }
                    decimal m = Math.Round(Convert.ToDecimal(v), t.Scale, MidpointRounding.AwayFromZero);
                    var bi = new BigInteger(m * Pow10(t.Scale));
                    B(17); B(bi.Sign < 0 ? (byte)0 : (byte)1);
                    var mag = BigInteger.Abs(bi).ToByteArray();
                    var buf = new byte[16]; Array.Copy(mag, buf, Math.Min(16, mag.Length));
                    Bytes(buf);
                    return;
                }
            case "date":
                if (v == null) { B(0); return; }
                B(3); Days3((DateTime)v); return;
            case "time":
                if (v == null) { B(0); return; }
                { var ts = v is TimeSpan tsp ? tsp : ((DateTime)v).TimeOfDay; Time(ts, t.Scale); } return;
            case "datetime2":
                if (v == null) { B(0); return; }
                { var d = (DateTime)v; Time(d.TimeOfDay, t.Scale, 3); Days3(d); } return;
            case "datetimeoffset":
                if (v == null) { B(0); return; }
                { var d = v is DateTimeOffset o ? o.UtcDateTime : (DateTime)v; Time(d.TimeOfDay, t.Scale, 5); Days3(d); U16(0); } return;
            case "uniqueidentifier":
                if (v == null) { B(0); return; }
                B(16); Bytes(((Guid)v).ToByteArray()); return;
        }
        byte[] data;
        bool plp;
        if (t.IsBinary) { data = (byte[])v; plp = t.Length < 0 || t.Name is "image" or "timestamp"; }
        else
        {
            var s = v as string;
            bool uni = !(t.Name is "char" or "varchar" or "text");
            data = s == null ? null : uni ? Encoding.Unicode.GetBytes(s) : Tds.Ansi.GetBytes(s);
            plp = t.Name is "text" or "varchar" ? t.Length < 0 || t.Name == "text" : t.Name is "char" ? false : t.Name is "nchar" ? false : (t.Length < 0 || t.Length > 4000 || t.Name != "nvarchar" && t.Name != "sysname");
        }
        if (plp)
        {
            if (data == null) { I64(-1); return; }
            I64(data.Length);
            if (data.Length > 0) { I32(data.Length); Bytes(data); }
            I32(0);
        }
        else
        {
            if (data == null) { U16(0xFFFF); return; }
            U16(data.Length); Bytes(data);
        }
    }

    static decimal Pow10(int n) { decimal r = 1; for (int i = 0; i < n; i++) r *= 10; return r; }
    void Zero(int n) { for (int i = 0; i < n; i++) B(0); }
    void Days3(DateTime d) { int days = (int)(d.Date - DateTime.MinValue).TotalDays; B((byte)days); B((byte)(days >> 8)); B((byte)(days >> 16)); }
    void Time(TimeSpan ts, int scale, int lenPrefixExtra = 0)
    {
        long units = ts.Ticks; for (int i = scale; i < 7; i++) units /= 10;
        int n = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
        B((byte)(n + lenPrefixExtra));
        for (int i = 0; i < n; i++) B((byte)(units >> (8 * i)));
    }
}

/// <summary>Reads values from a request body (RPC parameters, bulk rows).</summary>
public sealed class BodyReader
{
    public readonly byte[] D; public int P;
    public BodyReader(byte[] d, int p = 0) { D = d; P = p; }
    public bool End => P >= D.Length;
    public byte B() => D[P++];
    public int U16() { int v = D[P] | (D[P + 1] << 8); P += 2; return v; }
    public int I32() { int v = BinaryPrimitives.ReadInt32LittleEndian(D.AsSpan(P)); P += 4; return v; }
    public long I64() { long v = BinaryPrimitives.ReadInt64LittleEndian(D.AsSpan(P)); P += 8; return v; }
    public byte[] Bytes(int n) { var r = D.AsSpan(P, n).ToArray(); P += n; return r; }
    public string Uni(int chars) { var s = Encoding.Unicode.GetString(D, P, chars * 2); P += chars * 2; return s; }
    public string BVarChar() => Uni(B());
    public string USVarChar() => Uni(U16());

    /// <summary>A TYPE_INFO as read: the wire type code plus the SQL type it means.</summary>
    public sealed class WireType { public byte Code; public int Len; public SqlType Type; public bool Plp; }

    public WireType ReadTypeInfo()
    {
        var w = new WireType { Code = B() };
        switch (w.Code)
        {
            case 0x30: w.Len = 1; w.Type = new("tinyint"); break;
            case 0x32: w.Len = 1; w.Type = new("bit"); break;
            case 0x34: w.Len = 2; w.Type = new("smallint"); break;
            case 0x38: w.Len = 4; w.Type = new("int"); break;
            case 0x7F: w.Len = 8; w.Type = new("bigint"); break;
            case 0x3B: w.Len = 4; w.Type = new("real"); break;
            case 0x3E: w.Len = 8; w.Type = new("float"); break;
            case 0x3C: w.Len = 8; w.Type = new("money"); break;
            case 0x7A: w.Len = 4; w.Type = new("smallmoney"); break;
            case 0x3D: w.Len = 8; w.Type = new("datetime"); break;
            case 0x3A: w.Len = 4; w.Type = new("smalldatetime"); break;
            case 0x26: w.Len = B(); w.Type = new(w.Len switch { 1 => "tinyint", 2 => "smallint", 8 => "bigint", _ => "int" }); break;
            case 0x68: w.Len = B(); w.Type = new("bit"); break;
            case 0x6D: w.Len = B(); w.Type = new(w.Len == 4 ? "real" : "float"); break;
            case 0x6E: w.Len = B(); w.Type = new(w.Len == 4 ? "smallmoney" : "money"); break;
            case 0x6F: w.Len = B(); w.Type = new(w.Len == 4 ? "smalldatetime" : "datetime"); break;
            case 0x6A: case 0x6C: case 0x37: case 0x3F: w.Len = B(); { int p = B(), s = B(); w.Type = new("decimal", 0, p, s); } break;
            case 0x24: w.Len = B(); w.Type = new("uniqueidentifier"); break;
            case 0x28: w.Type = new("date"); break;
            case 0x29: w.Type = new("time", 0, 0, B()); break;
            case 0x2A: w.Type = new("datetime2", 0, 0, B()); break;
            case 0x2B: w.Type = new("datetimeoffset", 0, 0, B()); break;
            case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                {
                    w.Len = U16(); P += 5;
                    bool uni = w.Code is 0xE7 or 0xEF;
                    string n = w.Code switch { 0xA7 => "varchar", 0xAF => "char", 0xE7 => "nvarchar", _ => "nchar" };
                    w.Plp = w.Len == 0xFFFF;
                    w.Type = new(n, w.Plp ? -1 : uni ? w.Len / 2 : w.Len);
                    break;
                }
            case 0xA5: case 0xAD:
                w.Len = U16(); w.Plp = w.Len == 0xFFFF; w.Type = new(w.Code == 0xA5 ? "varbinary" : "binary", w.Plp ? -1 : w.Len); break;
            case 0x23: case 0x63: w.Len = I32(); P += 5; w.Type = new(w.Code == 0x23 ? "text" : "ntext", -1); break;
            case 0x22: w.Len = I32(); w.Type = new("image", -1); break;
            case 0xF1: // XML
                { byte schemaPresent = B(); if (schemaPresent != 0) { BVarChar(); BVarChar(); USVarChar(); } w.Plp = true; w.Type = new("xml", -1); } break;
            default: throw new SqlError(8009, 16, $"The incoming tabular data stream (TDS) protocol stream is incorrect. Unsupported type 0x{w.Code:X2}.");
        }
        return w;
    }

    byte[] ReadPlp()
    {
        long total = I64();
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true) { int n = I32(); if (n == 0) break; ms.Write(D, P, n); P += n; }
        return ms.ToArray();
    }

    /// <summary>Reads a value of the given wire type, returning a .NET value (or null).</summary>
    public object ReadValue(WireType w, bool bulkText = false)
    {
        switch (w.Code)
        {
            case 0x30: return (long)B();
            case 0x32: return B() != 0;
            case 0x34: return (long)(short)U16();
            case 0x38: return (long)I32();
            case 0x7F: return I64();
            case 0x3B: return (double)BitConverter.Int32BitsToSingle(I32());
            case 0x3E: return BitConverter.Int64BitsToDouble(I64());
            case 0x3C: { long hi = I32(); long lo = (uint)I32(); return ((hi << 32) | lo) / 10000m; }
            case 0x7A: return I32() / 10000m;
            case 0x3D: return DateTime8();
            case 0x3A: { int d = U16(), m = U16(); return new DateTime(1900, 1, 1).AddDays(d).AddMinutes(m); }
        }
        if (w.Plp || (w.Code is 0xA7 or 0xAF or 0xE7 or 0xEF or 0xA5 or 0xAD))
        {
            byte[] data;
            if (w.Plp) data = ReadPlp();
            else { int n = U16(); data = n == 0xFFFF ? null : Bytes(n); }
            if (data == null) return null;
            if (w.Code is 0xA5 or 0xAD) return data;
            if (w.Code is 0xE7 or 0xEF || w.Type.Name == "xml") return Encoding.Unicode.GetString(data);
            return Tds.Ansi.GetString(data);
        }
        if (w.Code is 0x23 or 0x63 or 0x22)
        {
            if (bulkText) { int tp = B(); if (tp == 0) return null; P += tp + 8; }
            int n = I32();
            if (n == -1 || (!bulkText && n == -1)) return null;
            var data = Bytes(n);
            if (w.Code == 0x22) return data;
            return w.Code == 0x63 ? Encoding.Unicode.GetString(data) : Tds.Ansi.GetString(data);
        }
        int len = B();
        if (len == 0) return null;
        switch (w.Code)
        {
            case 0x26: return len switch { 1 => (long)B(), 2 => (long)(short)U16(), 4 => (long)I32(), _ => I64() };
            case 0x68: return B() != 0;
            case 0x6D: return len == 4 ? BitConverter.Int32BitsToSingle(I32()) : BitConverter.Int64BitsToDouble(I64());
            case 0x6E: if (len == 4) return I32() / 10000m; { long hi = I32(); long lo = (uint)I32(); return ((hi << 32) | lo) / 10000m; }
            case 0x6F: if (len == 4) { int d = U16(), m = U16(); return new DateTime(1900, 1, 1).AddDays(d).AddMinutes(m); } return DateTime8();
            case 0x6A: case 0x6C: case 0x37: case 0x3F:
                {
                    int sign = B();
                    var mag = new byte[len - 1 + 1]; Array.Copy(D, P, mag, 0, len - 1); P += len - 1;
                    var bi = new BigInteger(mag);
                    decimal m = (decimal)bi;
                    for (int i = 0; i < w.Type.Scale; i++) m /= 10;
                    return sign == 0 ? -m : m;
                }
            case 0x24: return new Guid(Bytes(16));
            case 0x28: return Date3();
            case 0x29: return new TimeSpan(TimeUnits(len, w.Type.Scale));
            case 0x2A: { var t = TimeUnits(len - 3, w.Type.Scale); return Date3().AddTicks(t); }
            case 0x2B: { var t = TimeUnits(len - 5, w.Type.Scale); var d = Date3().AddTicks(t); U16(); return d; }
        }
        P += len; return null;
    }

    DateTime DateTime8() { int d = I32(); int t = I32(); return new DateTime(1900, 1, 1).AddDays(d).AddTicks((long)Math.Round(t * (TimeSpan.TicksPerSecond / 300.0))); }
    DateTime Date3() { int d = D[P] | (D[P + 1] << 8) | (D[P + 2] << 16); P += 3; return DateTime.MinValue.AddDays(d); }
    long TimeUnits(int n, int scale) { long v = 0; for (int i = 0; i < n; i++) v |= (long)D[P + i] << (8 * i); P += n; for (int i = scale; i < 7; i++) v *= 10; return v; }
}
