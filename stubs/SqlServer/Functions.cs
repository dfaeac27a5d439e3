// SQL Server stand-in (not the real server): T-SQL's built-in functions, conversions, LIKE and the
// case-insensitive collation, registered on every SQLite connection. Dates are stored as text
// "yyyy-MM-dd HH:mm:ss.fff".
using System.Collections.Concurrent;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn;

/// <summary>A SQL Server error: number, severity and message.</summary>
sealed class TsqlException : Exception
{
    public readonly int Number; public readonly byte Class;
    public TsqlException(int number, string message, byte cls = 16) : base(message) { Number = number; Class = cls; }
    // Errors raised inside SQLite functions travel in the message text.
    public string Encoded => $"#TSQL{Number}#{Message}";
    public static TsqlException Decode(string text)
    {
        var m = Regex.Match(text ?? "", @"#TSQL(\d+)#(.*)$", RegexOptions.Singleline);
        if (!m.Success) return null;
        string msg = m.Groups[2].Value;
        if (msg.EndsWith("'.")) msg = msg.Substring(0, msg.Length - 2);
        return new TsqlException(int.Parse(m.Groups[1].Value), msg);
    }
}

static class Functions
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    static readonly DateTime Base = new DateTime(1900, 1, 1);
    static readonly Regex StoredDate = new(@"^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}\.\d{3}$", RegexOptions.Compiled);
    static readonly ConcurrentDictionary<string, Regex> Patterns = new();

    public static string DateText(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
    public static bool IsStoredDate(object v) => v is string s && StoredDate.IsMatch(s);
    public static DateTime ParseStored(string s) => DateTime.ParseExact(s, "yyyy-MM-dd HH:mm:ss.fff", Inv);

    static Exception Fail(int number, string message) => new InvalidOperationException(new TsqlException(number, message).Encoded);

    public static void Register(SqliteConnection c, Func<string> dateFormat)
    {
        c.CreateCollation("TSQL", (a, b) => Compare(a, b));
        c.CreateFunction("like", (object[] a) => Like(a[0], a[1], a.Length > 2 ? a[2] : null), isDeterministic: true);
        // SQLite's own upper/lower know ASCII only, and its replace minds case; SQL Server's do not.
        c.CreateFunction("upper", (object v) => Null(v) ? DBNull.Value : (object)Text(v).ToUpperInvariant(), true);
        c.CreateFunction("lower", (object v) => Null(v) ? DBNull.Value : (object)Text(v).ToLowerInvariant(), true);
        c.CreateFunction("replace", (object v, object o, object n) => Null(v) || Null(o) || Null(n) ? DBNull.Value
            : Text(o) == "" ? Text(v) : (object)Regex.Replace(Text(v), Regex.Escape(Text(o)), Text(n).Replace("$", "$$"), RegexOptions.IgnoreCase | RegexOptions.CultureInvariant), true);
        c.CreateFunction("tsql_add", (object a, object b) => Add(a, b), true);
        c.CreateFunction("tsql_getdate", () => DateText(DateTime.Now), false);
        c.CreateFunction("tsql_len", (object a) => Null(a) ? DBNull.Value : (object)(long)Text(a).TrimEnd(' ').Length, true);
        c.CreateFunction("tsql_str", (object[] a) => Str(a), true);
        c.CreateFunction("tsql_patindex", (object p, object s) => Null(p) || Null(s) ? DBNull.Value : (object)PatIndex(Text(p), Text(s)), true);
        c.CreateFunction("tsql_charindex", (object[] a) => CharIndex(a), true);
        c.CreateFunction("tsql_convert", (object[] a) => Convert(Text(a[0]), a[1], Null(a[2]) ? 0 : System.Convert.ToInt32(a[2]), a.Length > 3 && Text(a[3]) == "date", false, dateFormat()), true);
        c.CreateFunction("tsql_assign", (object t, object v) => Convert(Text(t), v, 0, false, true, dateFormat()), true);
        c.CreateFunction("tsql_date", (object v) => Null(v) ? DBNull.Value : (object)DateText(ToDate(v, 0, dateFormat())), true);
        c.CreateFunction("tsql_dateadd", (object p, object n, object d) => Null(n) || Null(d) ? DBNull.Value : (object)DateText(DateAdd(Text(p), System.Convert.ToDouble(n), ToDate(d, 0, dateFormat()))), true);
        c.CreateFunction("tsql_datediff", (object p, object a, object b) => Null(a) || Null(b) ? DBNull.Value : (object)DateDiff(Text(p), ToDate(a, 0, dateFormat()), ToDate(b, 0, dateFormat())), true);
        c.CreateFunction("tsql_datepart", (object p, object d) => Null(d) ? DBNull.Value : (object)DatePart(Text(p), ToDate(d, 0, dateFormat())), true);
        c.CreateFunction("tsql_right", (object s, object n) => Null(s) || Null(n) ? DBNull.Value : (object)Right(Text(s), System.Convert.ToInt32(n)), true);
        c.CreateFunction("tsql_left", (object s, object n) => Null(s) || Null(n) ? DBNull.Value : (object)Left(Text(s), System.Convert.ToInt32(n)), true);
        // A negative count gives an empty string here, whereas SQL Server's REPLICATE returns
        // NULL.
        c.CreateFunction("tsql_replicate", (object s, object n) => Null(s) || Null(n) ? DBNull.Value : (object)string.Concat(Enumerable.Repeat(Text(s), Math.Max(0, System.Convert.ToInt32(n)))), true);
        // A negative count gives an empty string here, whereas SQL Server's SPACE returns NULL.
        c.CreateFunction("tsql_space", (object n) => Null(n) ? DBNull.Value : (object)new string(' ', Math.Max(0, System.Convert.ToInt32(n))), true);
        c.CreateFunction("tsql_round", (object[] a) => Round(a), true);
        c.CreateFunction("tsql_div", (object a, object b) => Divide(a, b, false), true);
        c.CreateFunction("tsql_mod", (object a, object b) => Divide(a, b, true), true);
        c.CreateFunction("tsql_newid", () => Guid.NewGuid().ToString().ToUpperInvariant(), false);
        c.CreateFunction("tsql_format", (object[] a) => Format(a, dateFormat()), true);
        c.CreateFunction<object, object, object>("tsql_fail", (n, m) => throw Fail(System.Convert.ToInt32(n), Text(m)), true);
    }

    public static bool Null(object v) => v == null || v is DBNull;
    static string Text(object v) => v switch
    {
        null or DBNull => null,
        string s => s,
        double d => NumberText(d),
        byte[] b => Encoding.UTF8.GetString(b),
        _ => System.Convert.ToString(v, Inv)
    };

    static string NumberText(double d) => d.ToString("0.###############", Inv);

    public static int Compare(string a, string b) =>
        Inv.CompareInfo.Compare(a.TrimEnd(' '), b.TrimEnd(' '), CompareOptions.IgnoreCase);

    // T-SQL LIKE: % _ [set] [^set] [a-z], case-insensitive, trailing blanks of the value kept.
    static object Like(object pattern, object value, object escape)
    {
        if (Null(pattern) || Null(value)) return DBNull.Value;
        string esc = Null(escape) ? "" : Text(escape);
        if (esc.Length > 1) throw Fail(506, $"The invalid escape character \"{esc}\" was specified in a LIKE predicate.");
        return Pattern(Text(pattern), true, esc).IsMatch(Text(value)) ? 1L : 0L;
    }

    static Regex Pattern(string p, bool whole, string esc = "") => Patterns.GetOrAdd((whole ? "1" : "0") + esc + "\u0001" + p, _ =>
    {
        var sb = new StringBuilder(whole ? "^" : "");
        for (int i = 0; i < p.Length; i++)
        {
            char ch = p[i];
            if (esc != "" && ch == esc[0] && i + 1 < p.Length) sb.Append(Regex.Escape(p[++i].ToString()));
            else if (ch == '%') sb.Append(".*");
            else if (ch == '_') sb.Append('.');
            else if (ch == '[')
            {
                int end = p.IndexOf(']', i + 2 <= p.Length ? i + 1 : i);
                if (end < 0) { sb.Append(Regex.Escape("[")); continue; }
                string set = p.Substring(i + 1, end - i - 1);
                bool neg = set.StartsWith("^");
                if (neg) set = set.Substring(1);
                sb.Append('[').Append(neg ? "^" : "");
                foreach (char sc in set) sb.Append(sc == '-' ? "-" : Regex.Escape(sc.ToString()).Replace("]", "\\]"));
                sb.Append(']');
                i = end;
            }
            else sb.Append(Regex.Escape(ch.ToString()));
        }
        if (whole) sb.Append('$');
        return new Regex(sb.ToString(), RegexOptions.IgnoreCase | RegexOptions.CultureInvariant | RegexOptions.Singleline);
    });

    static long PatIndex(string p, string s)
    {
        // PATINDEX's pattern is a LIKE pattern; its leading and trailing % are the "anywhere" marks.
        string core = p.StartsWith("%") ? p.Substring(1) : p;
        bool anchoredEnd = !core.EndsWith("%");
        if (!anchoredEnd) core = core.Substring(0, core.Length - 1);
        var rx = Pattern(core, false);
        for (int i = 0; i <= s.Length; i++)
        {
            if (!p.StartsWith("%") && i > 0) break;
            var m = rx.Match(s, i);
            if (!m.Success) break;
            if (m.Index != i && !p.StartsWith("%")) break;
            if (!anchoredEnd || m.Index + m.Length == s.Length) return m.Index + 1;
            i = m.Index;
        }
        return 0;
    }

    static object CharIndex(object[] a)
    {
        if (Null(a[0]) || Null(a[1])) return DBNull.Value;
        int start = a.Length > 2 && !Null(a[2]) ? Math.Max(1, System.Convert.ToInt32(a[2])) : 1;
        string s = Text(a[1]);
        if (start > s.Length) return 0L;
        // An empty search string yields the start position here, because CompareInfo.IndexOf finds
        // an empty value at the start index. SQL Server's CHARINDEX returns 0 for an empty search
        // string.
        return (long)(Inv.CompareInfo.IndexOf(s, Text(a[0]), start - 1, CompareOptions.IgnoreCase) + 1);
    }

    static object Add(object a, object b)
    {
        if (Null(a) || Null(b)) return DBNull.Value;
        if (a is string sa && b is string sb)
            return sa + sb;
        if (IsStoredDate(a) && !(b is string)) return DateText(ParseStored((string)a).AddDays(System.Convert.ToDouble(b)));
        if (IsStoredDate(b) && !(a is string)) return DateText(ParseStored((string)b).AddDays(System.Convert.ToDouble(a)));
        var x = Number(a, b is double ? "float" : "int"); var y = Number(b, a is double ? "float" : "int");
        if (x is long lx && y is long ly) return lx + ly;
        return System.Convert.ToDouble(x) + System.Convert.ToDouble(y);
    }

    static object Divide(object a, object b, bool modulo)
    {
        if (Null(a) || Null(b)) return DBNull.Value;
        var x = Number(a, "float"); var y = Number(b, "float");
        if (System.Convert.ToDouble(y) == 0) throw Fail(8134, "Divide by zero error encountered.");
        if (x is long lx && y is long ly) return modulo ? lx % ly : lx / ly;
        double dx = System.Convert.ToDouble(x), dy = System.Convert.ToDouble(y);
        return modulo ? dx % dy : dx / dy;
    }

    /// <summary>A value as a number: long for whole numbers, double otherwise.</summary>
    static object Number(object v, string type)
    {
        if (v is long || v is double) return v;
        string s = Text(v).Trim();
        if (s == "") return 0L;
        if (long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, out long l)) return l;
        if (type != "int" && double.TryParse(s, NumberStyles.Float, Inv, out double d)) return d;
        throw Fail(245, $"Conversion failed when converting the varchar value '{s}' to data type {type}.");
    }

    static object Str(object[] a)
    {
        if (Null(a[0])) return DBNull.Value;
        int len = a.Length > 1 ? System.Convert.ToInt32(a[1]) : 10, dec = a.Length > 2 ? Math.Min(16, System.Convert.ToInt32(a[2])) : 0;
        double v = System.Convert.ToDouble(Number(a[0], "float"));
        string s = Math.Round(v, dec, MidpointRounding.AwayFromZero).ToString("F" + dec, Inv);
        if (s.Length > len)
        {
            // Decimals give way first; a whole part that does not fit gives asterisks.
            string whole = Math.Round(v, 0, MidpointRounding.AwayFromZero).ToString("F0", Inv);
            if (whole.Length > len) return new string('*', len);
            int room = len - whole.Length - 1;
            s = room > 0 ? Math.Round(v, room, MidpointRounding.AwayFromZero).ToString("F" + room, Inv) : whole;
        }
        return s.PadLeft(len);
    }

    static object Round(object[] a)
    {
        if (Null(a[0]) || Null(a[1])) return DBNull.Value;
        int n = System.Convert.ToInt32(a[1]);
        bool truncate = a.Length > 2 && !Null(a[2]) && System.Convert.ToInt64(a[2]) != 0;
        if (a[0] is long l)
        {
            if (n >= 0) return l;
            long p = (long)Math.Pow(10, -n);
            return truncate ? l / p * p : (long)Math.Round((double)l / p, MidpointRounding.AwayFromZero) * p;
        }
        double v = System.Convert.ToDouble(Number(a[0], "float")), f = Math.Pow(10, n);
        return truncate ? Math.Truncate(v * f) / f : Math.Round((decimal)v * (decimal)f, MidpointRounding.AwayFromZero) is var r ? (double)(r / (decimal)f) : 0;
    }

    // FORMAT(value, format[, culture]): .NET format strings, as T-SQL uses them.
    static object Format(object[] a, string dateFormat)
    {
        if (Null(a[0]) || Null(a[1])) return DBNull.Value;
        bool isDate = Text(a[a.Length - 1]) == "date";
        // Without a culture argument this always formats as en-US, whereas SQL Server's FORMAT
        // uses the session language.
        var culture = a.Length > 3 && !Null(a[2]) ? CultureInfo.GetCultureInfo(Text(a[2])) : CultureInfo.GetCultureInfo("en-US");
        string f = Text(a[1]);
        try
        {
            if (isDate || IsStoredDate(a[0])) return ToDate(a[0], 0, dateFormat).ToString(f, culture);
            if (a[0] is long l) return l.ToString(f, culture);
            if (a[0] is double d) return d.ToString(f, culture);
        }
        catch (FormatException) { return DBNull.Value; }
        throw Fail(8116, "Argument data type varchar is invalid for argument 1 of format function.");
    }

    /// <summary>
    /// A negative length gives an empty string in both helpers, whereas SQL Server's LEFT and RIGHT
    /// raise an invalid length error.
    /// </summary>
    static string Right(string s, int n) => n <= 0 ? "" : n >= s.Length ? s : s.Substring(s.Length - n);
    static string Left(string s, int n) => n <= 0 ? "" : n >= s.Length ? s : s.Substring(0, n);

    /// <summary>CONVERT/CAST (assign: false) and the conversion into a column (assign: true).</summary>
    public static object Convert(string type, object v, int style, bool isDate, bool assign, string dateFormat)
    {
        if (Null(v)) return DBNull.Value;
        var m = Regex.Match(type.ToLowerInvariant().Replace(" ", ""), @"^([a-z0-9_]+)(?:\((max|\d+)(?:,(\d+))?\))?$");
        string baseType = m.Groups[1].Value;
        int? len = m.Groups[2].Success && m.Groups[2].Value != "max" ? int.Parse(m.Groups[2].Value) : null;
        int scale = m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0;
        switch (baseType)
        {
            case "int": case "bigint": case "smallint": case "tinyint": case "integer":
            {
                object n = v is double d ? Math.Truncate(d)
                    : IsStoredDate(v) ? Math.Round((ParseStored((string)v) - Base).TotalDays)
                    : Number(v, baseType == "integer" ? "int" : baseType);
                double x = System.Convert.ToDouble(n);
                (double min, double max) = baseType switch { "tinyint" => (0d, 255d), "smallint" => (-32768d, 32767d), "bigint" => (long.MinValue, long.MaxValue), _ => (int.MinValue, int.MaxValue) };
                if (x < min || x > max)
                    throw baseType is "tinyint" or "smallint"
                        ? Fail(220, $"Arithmetic overflow error for data type {baseType}, value = {NumberText(x)}.")
                        : Fail(8115, $"Arithmetic overflow error converting expression to data type {(baseType == "integer" ? "int" : baseType)}.");
                return n is long ? n : (long)x;
            }
            case "bit":
                if (v is string bs)
                {
                    if (bs.Trim().Equals("true", StringComparison.OrdinalIgnoreCase)) return 1L;
                    if (bs.Trim().Equals("false", StringComparison.OrdinalIgnoreCase)) return 0L;
                }
                return System.Convert.ToDouble(Number(v, "bit")) != 0 ? 1L : 0L;
            case "float": case "real": case "double":
                return System.Convert.ToDouble(Number(v, "float"));
            case "decimal": case "numeric": case "money": case "smallmoney":
            {
                int sc = baseType.EndsWith("money") ? 4 : scale;
                var n = Number(v, baseType);
                // No precision or scale check is made, so a value too wide for the declared
                // decimal or numeric passes, where SQL Server raises an arithmetic overflow. The
                // result is also a long or double rather than an exact decimal.
                if (n is long) return n;
                return Math.Round(System.Convert.ToDouble(n), sc, MidpointRounding.AwayFromZero);
            }
            case "date": case "datetime": case "smalldatetime": case "datetime2":
            {
                var dt = ToDate(v, style, dateFormat);
                // Milliseconds are kept exactly. SQL Server rounds datetime to steps of .000, .003
                // and .007 seconds and smalldatetime to the minute.
                return DateText(baseType == "date" ? dt.Date : dt);
            }
            case "varchar": case "nvarchar": case "char": case "nchar": case "text": case "ntext": case "sysname":
            {
                string s;
                if ((isDate || style != 0) && (IsStoredDate(v) || v is string && style != 0 && isDate)) s = FormatDate(ToDate(v, 0, dateFormat), style);
                else s = Text(v);
                int? max = len ?? (assign ? (baseType.EndsWith("char") ? 1 : null) : (baseType.EndsWith("char") ? 30 : null));
                if (m.Groups[2].Value == "max" || baseType.EndsWith("text")) max = null;
                if (max != null && s.Length > max)
                {
                    if (assign && s.TrimEnd(' ').Length > max) throw Fail(8152, "String or binary data would be truncated.");
                    s = s.Substring(0, max.Value);
                }
                if (max != null && (baseType == "char" || baseType == "nchar")) s = s.PadRight(max.Value);
                return s;
            }
            // Any text passes unchecked, whereas SQL Server fails the conversion when the text is
            // not a valid GUID.
            case "uniqueidentifier": return Text(v);
            default: throw Fail(243, $"Type {type} is not a defined system type.");
        }
    }

    static readonly string[] Months = { "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec" };

    static string FormatDate(DateTime d, int style)
    {
        string f = style switch
        {
            1 => "MM/dd/yy", 101 => "MM/dd/yyyy", 2 => "yy.MM.dd", 102 => "yyyy.MM.dd",
            3 => "dd/MM/yy", 103 => "dd/MM/yyyy", 4 => "dd.MM.yy", 104 => "dd.MM.yyyy",
            5 => "dd-MM-yy", 105 => "dd-MM-yyyy", 10 => "MM-dd-yy", 110 => "MM-dd-yyyy",
            11 => "yy/MM/dd", 111 => "yyyy/MM/dd", 12 => "yyMMdd", 112 => "yyyyMMdd",
            8 or 108 or 24 => "HH:mm:ss", 20 or 120 => "yyyy-MM-dd HH:mm:ss", 21 or 121 => "yyyy-MM-dd HH:mm:ss.fff",
            23 => "yyyy-MM-dd", 126 => "yyyy-MM-ddTHH:mm:ss.fff", _ => null
        };
        if (f != null) return d.ToString(f, Inv);
        // 0 / 100: "Dec 14 2026 10:05PM"
        int h = d.Hour % 12 == 0 ? 12 : d.Hour % 12;
        return $"{Months[d.Month - 1]} {d.Day,2} {d.Year} {h,2}:{d.Minute:00}{(d.Hour < 12 ? "AM" : "PM")}";
    }

    static readonly Regex YmdRx = new(@"^\s*(\d{4})([-/.]?)(\d{1,2})\2(\d{1,2})(?:[ T]+(.+))?\s*$", RegexOptions.Compiled);
    static readonly Regex DmyRx = new(@"^\s*(\d{1,2})([-/.])(\d{1,2})\2(\d{2,4})(?:\s+(.+))?\s*$", RegexOptions.Compiled);
    static readonly Regex TimeRx = new(@"^(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?\s*([AaPp][Mm])?\s*$", RegexOptions.Compiled);

    /// <summary>A value as a date: stored text, T-SQL literals (yyyyMMdd, yyyy-MM-dd, yyyy/MM/dd,
    /// m/d/y or d/m/y by style or DATEFORMAT, month names), or a number of days since 1900.</summary>
    public static DateTime ToDate(object v, int style, string dateFormat)
    {
        if (v is long || v is double)
        {
            double days = System.Convert.ToDouble(v);
            if (days < -53690 || days > 2958463) throw Fail(8115, "Arithmetic overflow error converting expression to data type datetime.");
            return Base.AddDays(days);
        }
        string s = Text(v);
        if (StoredDate.IsMatch(s)) return ParseStored(s);
        if (s.Trim() == "") return Base;
        try
        {
            var m = YmdRx.Match(s);
            // A dashed or slashed year-first literal is always read as year-month-day, whereas SQL
            // Server reads it as year-day-month for datetime under DATEFORMAT dmy.
            if (m.Success && (m.Groups[2].Value != "" || m.Groups[3].Length == 2 && m.Groups[4].Length == 2))
                return new DateTime(int.Parse(m.Groups[1].Value), int.Parse(m.Groups[3].Value), int.Parse(m.Groups[4].Value)) + Time(m.Groups[5].Value);
            m = DmyRx.Match(s);
            if (m.Success)
            {
                int a = int.Parse(m.Groups[1].Value), b = int.Parse(m.Groups[3].Value), y = int.Parse(m.Groups[4].Value);
                if (y < 100) y += y < 50 ? 2000 : 1900;
                bool dmy = style is 3 or 103 or 4 or 104 or 5 or 105 ? true : style is 1 or 101 or 10 or 110 ? false : dateFormat == "dmy";
                return dmy ? new DateTime(y, b, a) + Time(m.Groups[5].Value) : new DateTime(y, a, b) + Time(m.Groups[5].Value);
            }
            if (DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, out var any) && Regex.IsMatch(s, "[A-Za-z]{3}"))
                return any;
        }
        catch (ArgumentOutOfRangeException)
        {
            throw Fail(242, "The conversion of a varchar data type to a datetime data type resulted in an out-of-range value.");
        }
        catch (FormatException) { }
        throw Fail(241, "Conversion failed when converting date and/or time from character string.");
    }

    static TimeSpan Time(string t)
    {
        if (string.IsNullOrWhiteSpace(t)) return TimeSpan.Zero;
        var m = TimeRx.Match(t.Trim());
        if (!m.Success) throw new FormatException();
        int h = int.Parse(m.Groups[1].Value), mi = int.Parse(m.Groups[2].Value);
        int sec = m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0;
        double frac = m.Groups[4].Success ? double.Parse("0." + m.Groups[4].Value, Inv) : 0;
        if (m.Groups[5].Success)
        {
            bool pm = char.ToUpperInvariant(m.Groups[5].Value[0]) == 'P';
            if (h == 12) h = 0;
            if (pm) h += 12;
        }
        if (h > 23 || mi > 59 || sec > 59) throw new ArgumentOutOfRangeException();
        return new TimeSpan(0, h, mi, sec) + TimeSpan.FromMilliseconds(Math.Round(frac * 1000));
    }

    /// <summary>
    /// Datepart names such as iso_week, microsecond and nanosecond raise error 155 here, though SQL
    /// Server's DATEPART accepts them.
    /// </summary>
    static string Part(string p) => p.ToLowerInvariant() switch
    {
        "yy" or "yyyy" or "year" => "year", "qq" or "q" or "quarter" => "quarter", "mm" or "m" or "month" => "month",
        "dy" or "y" or "dayofyear" => "dayofyear", "dd" or "d" or "day" => "day", "wk" or "ww" or "week" => "week",
        "dw" or "w" or "weekday" => "weekday", "hh" or "hour" => "hour", "mi" or "n" or "minute" => "minute",
        "ss" or "s" or "second" => "second", "ms" or "millisecond" => "millisecond",
        _ => throw Fail(155, $"'{p}' is not a recognized datepart option.")
    };

    static DateTime DateAdd(string p, double n, DateTime d)
    {
        int i = (int)Math.Truncate(n);
        return Part(p) switch
        {
            "year" => d.AddYears(i), "quarter" => d.AddMonths(3 * i), "month" => d.AddMonths(i),
            "dayofyear" or "day" or "weekday" => d.AddDays(i), "week" => d.AddDays(7 * i),
            "hour" => d.AddHours(i), "minute" => d.AddMinutes(i), "second" => d.AddSeconds(i), _ => d.AddMilliseconds(i)
        };
    }

    static long DateDiff(string p, DateTime a, DateTime b) => Part(p) switch
    {
        "year" => b.Year - a.Year,
        "quarter" => (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3,
        "month" => (b.Year - a.Year) * 12 + b.Month - a.Month,
        "dayofyear" or "day" or "weekday" => (long)(b.Date - a.Date).TotalDays,
        "week" => ((long)(b.Date.AddDays(-(int)b.DayOfWeek) - a.Date.AddDays(-(int)a.DayOfWeek)).TotalDays) / 7,
        "hour" => (long)(Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)) / TimeSpan.TicksPerHour,
        "minute" => (long)(Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)) / TimeSpan.TicksPerMinute,
        "second" => (long)(Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)) / TimeSpan.TicksPerSecond,
        _ => (long)(b - a).TotalMilliseconds
    };

    static long Trunc(DateTime d, long unit) => d.Ticks / unit * unit;

    /// <summary>
    /// Weekday and week always count from Sunday, which matches SQL Server's default DATEFIRST of
    /// 7. This stub ignores SET DATEFIRST, which SQL Server applies to both parts.
    /// </summary>
    static long DatePart(string p, DateTime d) => Part(p) switch
    {
        "year" => d.Year, "quarter" => (d.Month - 1) / 3 + 1, "month" => d.Month, "dayofyear" => d.DayOfYear,
        "day" => d.Day, "week" => (d.DayOfYear + (int)new DateTime(d.Year, 1, 1).DayOfWeek - 1) / 7 + 1,
        "weekday" => (int)d.DayOfWeek + 1, "hour" => d.Hour, "minute" => d.Minute, "second" => d.Second, _ => d.Millisecond
    };
}
