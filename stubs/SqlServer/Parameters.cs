// SQL Server stand-in (not the real server): reads the parameters of an sp_executesql RPC.
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn;

static class Parameters
{
    static readonly DateTime Epoch = new DateTime(1900, 1, 1);

    /// <summary>Reads one parameter's TYPE_INFO and value. Dates come back as the stored text form.</summary>
    public static (string Name, object Value, string Type) Read(TdsReader r, string name)
    {
        byte type = r.U8();
        switch (type)
        {
            // Non-Unicode text is decoded as Latin-1 and its collation bytes are skipped, whereas
            // SQL Server uses the collation's code page; every string also comes back typed
            // nvarchar.
            case 0xE7: case 0xA7: case 0xEF: case 0xAF:
            {
                int max = r.U16(); r.Bytes(5);
                bool wide = type == 0xE7 || type == 0xEF;
                byte[] raw;
                if (max == 0xFFFF)
                {
                    ulong total = r.U64();
                    if (total == ulong.MaxValue) return (name, null, "nvarchar");
                    var m = new MemoryStream();
                    for (uint n = r.U32(); n != 0; n = r.U32()) m.Write(r.Bytes((int)n));
                    raw = m.ToArray();
                }
                else
                {
                    int n = r.U16();
                    if (n == 0xFFFF) return (name, null, "nvarchar");
                    raw = r.Bytes(n);
                }
                return (name, wide ? Encoding.Unicode.GetString(raw) : Encoding.Latin1.GetString(raw), "nvarchar");
            }
            case 0x26:
            {
                r.U8(); int n = r.U8();
                object v = n switch { 0 => null, 1 => (long)r.U8(), 2 => (long)BitConverter.ToInt16(r.Bytes(2)), 4 => (long)r.I32(), _ => r.I64() };
                return (name, v, "int");
            }
            case 0x6D:
            {
                r.U8(); int n = r.U8();
                object v = n switch { 0 => null, 4 => (double)BitConverter.ToSingle(r.Bytes(4)), _ => BitConverter.ToDouble(r.Bytes(8)) };
                return (name, v, "float");
            }
            case 0x68:
            {
                r.U8(); int n = r.U8();
                return (name, n == 0 ? null : (long)r.U8(), "bit");
            }
            case 0x6F:
            {
                r.U8(); int n = r.U8();
                if (n == 0) return (name, null, "datetime");
                DateTime d = n == 4 ? Epoch.AddDays(r.U16()).AddMinutes(r.U16()) : Epoch.AddDays(r.I32()).AddMilliseconds(r.U32() / 0.3);
                return (name, Functions.DateText(d), "datetime");
            }
            // Decimal and numeric values become a double typed float, so digits beyond double
            // precision are lost, whereas SQL Server keeps them exact.
            case 0x6A: case 0x6C:
            {
                r.U8(); r.U8(); int scale = r.U8(); int n = r.U8();
                if (n == 0) return (name, null, "float");
                bool pos = r.U8() == 1;
                var mag = new System.Numerics.BigInteger(r.Bytes(n - 1).Concat(new byte[] { 0 }).ToArray());
                double v = (double)mag / Math.Pow(10, scale);
                return (name, pos ? v : -v, "float");
            }
            case 0x6E:
            {
                r.U8(); int n = r.U8();
                if (n == 0) return (name, null, "float");
                long m = n == 4 ? r.I32() : ((long)r.I32() << 32) | r.U32();
                return (name, m / 10000.0, "float");
            }
            case 0x2A: case 0x28:
            {
                int scale = type == 0x2A ? r.U8() : 0; int n = r.U8();
                if (n == 0) return (name, null, "datetime");
                long ticks = 0;
                if (type == 0x2A)
                {
                    int tlen = n - 3; var tb = r.Bytes(tlen).Concat(new byte[8 - tlen]).ToArray();
                    ticks = BitConverter.ToInt64(tb) * (long)Math.Pow(10, 7 - scale);
                }
                var db = r.Bytes(3);
                var d = new DateTime(1, 1, 1).AddDays(db[0] | db[1] << 8 | db[2] << 16).AddTicks(ticks);
                return (name, Functions.DateText(d), "datetime");
            }
            // Other parameter types, such as binary or uniqueidentifier, end here with an error,
            // though SQL Server accepts them.
            default:
                throw new NotSupportedException($"Parameter type 0x{type:X2} of '{name}' is not supported by the SQL Server stand-in.");
        }
    }

    /// <summary>"@a int, @b nvarchar(10)" as name to type.</summary>
    public static Dictionary<string, string> Declarations(string decl)
    {
        var r = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        if (string.IsNullOrWhiteSpace(decl)) return r;
        foreach (Match m in Regex.Matches(decl, @"(@\w+)\s+([A-Za-z0-9_]+(\s*\([^)]*\))?)"))
            r[m.Groups[1].Value] = m.Groups[2].Value;
        return r;
    }
}
