// SQL Server stand-in (not the real server): the TDS 7.4 packets and tokens that
// System.Data.SqlClient exchanges with a server, written from the protocol's public description.
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn;

/// <summary>Reads whole request messages and sends replies split into packets.</summary>
sealed class TdsStream
{
    readonly NetworkStream _s;
    public int PacketSize = 4096;

    public TdsStream(NetworkStream s) { _s = s; }

    /// <summary>Reads packets until end of message. Null at end of stream.</summary>
    public (byte Type, byte Status, byte[] Data)? Read()
    {
        var data = new MemoryStream();
        byte type = 0, status = 0; bool first = true;
        var head = new byte[8];
        while (true)
        {
            if (!Fill(head, 8)) return null;
            int len = head[2] << 8 | head[3];
            var body = new byte[len - 8];
            if (!Fill(body, body.Length)) return null;
            if (first) { type = head[0]; status = head[1]; first = false; }
            data.Write(body);
            if ((head[1] & 1) != 0) return (type, status, data.ToArray());
        }
    }

    bool Fill(byte[] b, int n)
    {
        int got = 0;
        while (got < n)
        {
            int r = _s.Read(b, got, n - got);
            if (r <= 0) return false;
            got += r;
        }
        return true;
    }

    public void Send(byte type, byte[] payload)
    {
        // The session id in bytes 4 and 5 of each header stays zero, whereas SQL Server puts the
        // connection's id there.
        int max = PacketSize - 8, off = 0; byte id = 1;
        do
        {
            int n = Math.Min(max, payload.Length - off);
            var p = new byte[n + 8];
            p[0] = type; p[1] = (byte)(off + n >= payload.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[6] = id++;
            Buffer.BlockCopy(payload, off, p, 8, n);
            _s.Write(p, 0, p.Length);
            off += n;
        } while (off < payload.Length);
        _s.Flush();
    }
}

/// <summary>Builds a reply's token stream.</summary>
sealed class TokenWriter
{
    public const byte ColMetadata = 0x81, Row = 0xD1, Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF,
        Error = 0xAA, Info = 0xAB, EnvChange = 0xE3, LoginAck = 0xAD, ReturnStatus = 0x79;
    public const ushort DoneMore = 1, DoneError = 2, DoneCount = 0x10, DoneAttn = 0x20;
    // SQL_Latin1_General_CP1_CI_AS
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    static readonly DateTime Epoch = new DateTime(1900, 1, 1);

    readonly MemoryStream _ms = new();
    readonly BinaryWriter _w;
    public TokenWriter() { _w = new BinaryWriter(_ms, Encoding.Unicode); }
    public byte[] ToArray() => _ms.ToArray();
    public bool HasError;

    void BVarChar(string s) { s ??= ""; _w.Write((byte)s.Length); _w.Write(Encoding.Unicode.GetBytes(s)); }

    byte[] Sub(Action<BinaryWriter> body)
    {
        var m = new MemoryStream(); var w = new BinaryWriter(m);
        body(w); return m.ToArray();
    }

    static void BV(BinaryWriter w, string s) { s ??= ""; w.Write((byte)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }

    public void EnvChangeText(byte type, string newValue, string oldValue)
    {
        var b = Sub(w => { w.Write(type); BV(w, newValue); BV(w, oldValue); });
        _w.Write(EnvChange); _w.Write((ushort)b.Length); _w.Write(b);
    }

    public void EnvChangeCollation()
    {
        var b = Sub(w => { w.Write((byte)7); w.Write((byte)5); w.Write(Collation); w.Write((byte)0); });
        _w.Write(EnvChange); _w.Write((ushort)b.Length); _w.Write(b);
    }

    public void LoginAcknowledge()
    {
        var b = Sub(w =>
        {
            w.Write((byte)1);
            w.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            BV(w, "Microsoft SQL Server");
            w.Write(new byte[] { 16, 0, 0x10, 0x00 });
        });
        _w.Write(LoginAck); _w.Write((ushort)b.Length); _w.Write(b);
    }

    public void Message(bool error, int number, byte state, byte cls, string text, string server, int line)
    {
        if (error) HasError = true;
        var b = Sub(w =>
        {
            w.Write(number); w.Write(state); w.Write(cls);
            w.Write((ushort)text.Length); w.Write(Encoding.Unicode.GetBytes(text));
            BV(w, server); BV(w, ""); w.Write(line);
        });
        _w.Write(error ? Error : Info); _w.Write((ushort)b.Length); _w.Write(b);
    }

    public void DoneToken(byte token, ushort status, ushort curCmd, long rows)
    {
        _w.Write(token); _w.Write(status); _w.Write(curCmd); _w.Write(rows);
    }

    public void Return(int value) { _w.Write(ReturnStatus); _w.Write(value); }

    public void Metadata(IList<Column> cols)
    {
        _w.Write(ColMetadata); _w.Write((ushort)cols.Count);
        foreach (var c in cols)
        {
            // Every column carries the same user type and flags whatever its nullability, unlike
            // SQL Server, which sets them per column.
            _w.Write(0u); _w.Write((ushort)0x0009);
            // Columns go out only as intN, float, bit, datetime, money, decimal or nvarchar, so
            // the client sees these types where SQL Server would report the column's own type,
            // such as date, real or varbinary.
            switch (c.Kind)
            {
                case TdsKind.Int: _w.Write((byte)0x26); _w.Write((byte)c.Size); break;
                case TdsKind.Float: _w.Write((byte)0x6D); _w.Write((byte)8); break;
                case TdsKind.Bit: _w.Write((byte)0x68); _w.Write((byte)1); break;
                case TdsKind.Date: _w.Write((byte)0x6F); _w.Write((byte)8); break;
                case TdsKind.Money: _w.Write((byte)0x6E); _w.Write((byte)8); break;
                case TdsKind.Decimal:
                    _w.Write((byte)0x6A); _w.Write((byte)17); _w.Write((byte)c.Precision); _w.Write((byte)c.Scale); break;
                default:
                    _w.Write((byte)0xE7); _w.Write((ushort)(c.Max ? 0xFFFF : 8000)); _w.Write(Collation); break;
            }
            BVarChar(c.Name);
        }
    }

    public void RowValues(IList<Column> cols, object[] row)
    {
        _w.Write(Row);
        for (int i = 0; i < cols.Count; i++)
        {
            var c = cols[i]; var v = row[i];
            bool isNull = v == null || v is DBNull;
            switch (c.Kind)
            {
                case TdsKind.Int:
                    if (isNull) { _w.Write((byte)0); break; }
                    _w.Write((byte)c.Size);
                    if (c.Size == 8) _w.Write(Convert.ToInt64(v));
                    else if (c.Size == 2) _w.Write(Convert.ToInt16(v));
                    else if (c.Size == 1) _w.Write(Convert.ToByte(v));
                    else _w.Write(Convert.ToInt32(v));
                    break;
                case TdsKind.Float:
                    if (isNull) { _w.Write((byte)0); break; }
                    _w.Write((byte)8); _w.Write(Convert.ToDouble(v)); break;
                case TdsKind.Bit:
                    if (isNull) { _w.Write((byte)0); break; }
                    _w.Write((byte)1); _w.Write((byte)(Convert.ToInt64(v) != 0 ? 1 : 0)); break;
                case TdsKind.Date:
                    if (isNull) { _w.Write((byte)0); break; }
                    var d = (DateTime)v;
                    _w.Write((byte)8); _w.Write((int)(d.Date - Epoch).TotalDays);
                    _w.Write((uint)Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)); break;
                case TdsKind.Money:
                    if (isNull) { _w.Write((byte)0); break; }
                    long m = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                    _w.Write((byte)8); _w.Write((int)(m >> 32)); _w.Write((uint)m); break;
                case TdsKind.Decimal:
                    if (isNull) { _w.Write((byte)0); break; }
                    var dec = Math.Round(Convert.ToDecimal(v), c.Scale, MidpointRounding.AwayFromZero);
                    var mag = new System.Numerics.BigInteger(Math.Abs(dec) * Pow10(c.Scale));
                    var bytes = new byte[16]; var mb = mag.ToByteArray(); Buffer.BlockCopy(mb, 0, bytes, 0, Math.Min(16, mb.Length));
                    _w.Write((byte)17); _w.Write((byte)(dec < 0 ? 0 : 1)); _w.Write(bytes); break;
                default:
                    if (c.Max)
                    {
                        if (isNull) { _w.Write(ulong.MaxValue); break; }
                        var sb = Encoding.Unicode.GetBytes((string)v);
                        _w.Write((ulong)sb.Length);
                        if (sb.Length > 0) { _w.Write(sb.Length); _w.Write(sb); }
                        _w.Write(0);
                    }
                    else
                    {
                        if (isNull) { _w.Write((ushort)0xFFFF); break; }
                        var sb = Encoding.Unicode.GetBytes((string)v);
                        _w.Write((ushort)sb.Length); _w.Write(sb);
                    }
                    break;
            }
        }
    }

    static decimal Pow10(int n) { decimal r = 1; while (n-- > 0) r *= 10; return r; }
}

enum TdsKind { Int, Float, Bit, Date, Money, Decimal, Text }

/// <summary>One result column as it goes out in COLMETADATA.</summary>
sealed class Column
{
    public string Name;
    public TdsKind Kind = TdsKind.Text;
    public int Size = 4, Precision = 38, Scale;
    public bool Max;
}

/// <summary>Reads the little-endian fields of a request.</summary>
sealed class TdsReader
{
    public readonly byte[] B; public int Pos;
    public TdsReader(byte[] b, int pos = 0) { B = b; Pos = pos; }
    public bool More => Pos < B.Length;
    public byte U8() => B[Pos++];
    public ushort U16() { var v = BitConverter.ToUInt16(B, Pos); Pos += 2; return v; }
    public int I32() { var v = BitConverter.ToInt32(B, Pos); Pos += 4; return v; }
    public uint U32() { var v = BitConverter.ToUInt32(B, Pos); Pos += 4; return v; }
    public long I64() { var v = BitConverter.ToInt64(B, Pos); Pos += 8; return v; }
    public ulong U64() { var v = BitConverter.ToUInt64(B, Pos); Pos += 8; return v; }
    public byte[] Bytes(int n) { var r = new byte[n]; Buffer.BlockCopy(B, Pos, r, 0, n); Pos += n; return r; }
    public string Text(int chars) { var s = Encoding.Unicode.GetString(B, Pos, chars * 2); Pos += chars * 2; return s; }
    public string BVarChar() => Text(U8());
    public string TextAt(int offset, int chars) => Encoding.Unicode.GetString(B, offset, chars * 2);
}
