/*
 * Registers T-SQL built-ins as tsql_ functions on a database's SQLite connection, turning DBNull
 * into null and back; a SqlError thrown inside one is kept in LastError for the thread before it
 * propagates.
 */
using System.Globalization;
using Microsoft.Data.Sqlite;

// T-SQL built-in functions as SQLite functions (names tsql_*).
static class Funcs
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    static object N(object v) => v is DBNull ? null : v;

    static void F(SqliteConnection c, string name, Func<object[], object> f, bool det = true)
        => c.CreateFunction<object>("tsql_" + name, a =>
        {
            try { var r = f(a.Select(N).ToArray()); return r ?? DBNull.Value; }
            catch (SqlError e) { LastError = e; throw; }
        }, det);
    [ThreadStatic] public static SqlError LastError;

    public static void Register(Db db)
    {
        var c = db.Conn;
        F(c, "add", a => Add(a[0], a[1]));
        F(c, "date", a => a[0] == null ? null : Conv.DateStr(a[0], a.Length > 1 && a[1] != null ? (int)Conv.ToLong(a[1]) : 0));
        F(c, "objprop", a =>
        {
            if (a[0] == null || a[1] == null) return null;
            var t = Conv.ToStr(a[1]).ToLowerInvariant() switch { "isusertable" or "istable" => "U", "istrigger" => "TR", "isprocedure" => "P", "isview" => "V", "isscalarfunction" => "FN", "istablefunction" => "TF", _ => null };
            if (t == null) return null;
            long id = Conv.ToLong(a[0]);
            var names = new List<(string, string)>();
            using (var cmd = db.Conn.CreateCommand())
            {
                cmd.CommandText = "SELECT name, type FROM sqlite_master WHERE type IN ('table','view') UNION ALL SELECT name, type FROM __objects";
                using var r = cmd.ExecuteReader();
                while (r.Read()) names.Add((r.GetString(0), r.GetString(1)));
            }
            var hit = names.FirstOrDefault(n => ObjId(n.Item1) == id);
            if (hit.Item1 == null) return null;
            var ty = hit.Item2 == "table" ? "U" : hit.Item2 == "view" ? "V" : hit.Item2;
            return ty == t || (t == "TF" && ty == "IF") ? 1L : 0L;
        }, false);
        F(c, "iscanon", a => Conv.LooksDate(a[0]) ? 1L : 0L);
        F(c, "num", a => Num(a[0], (string)a[1]));
        F(c, "reverse", a => a[0] == null ? null : new string(Conv.ToStr(a[0]).Reverse().ToArray()));
        F(c, "now", a => DateTime.Now.ToString(Conv.DateFmt, Inv), false);
        F(c, "utcnow", a => DateTime.UtcNow.ToString(Conv.DateFmt, Inv), false);
        F(c, "newid", a => Guid.NewGuid().ToString().ToUpper(), false);
        F(c, "dateadd", a => a[1] == null || a[2] == null ? null : DateAdd((string)a[0], Conv.ToDouble(a[1]), Conv.ToDate(a[2])).ToString(Conv.DateFmt, Inv));
        F(c, "datediff", a => a[1] == null || a[2] == null ? null : DateDiff((string)a[0], Conv.ToDate(a[1]), Conv.ToDate(a[2])));
        F(c, "datepart", a => a[1] == null ? null : DatePart((string)a[0], Conv.ToDate(a[1])));
        F(c, "datename", a => a[1] == null ? null : DateName((string)a[0], Conv.ToDate(a[1])));
        F(c, "eomonth", a =>
        {
            if (a[0] == null) return null; var d = Conv.ToDate(a[0]); if (a.Length > 1 && a[1] != null) d = d.AddMonths((int)Conv.ToLong(a[1]));
            return new DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month)).ToString(Conv.DateFmt, Inv);
        });
        F(c, "convert", a => Convert_((string)a[0], a[1], a.Length > 2 && a[2] != null ? (int)Conv.ToLong(a[2]) : -1, a.Length > 3 ? a[3] as string : null));
        F(c, "len", a => a[0] == null ? null : (long)Conv.ToStr(a[0]).TrimEnd(' ').Length);
        // A negative count gives an empty string in right and left here; SQL Server raises an
        // invalid length error.
        F(c, "right", a => { if (a[0] == null || a[1] == null) return null; var s = Conv.ToStr(a[0]); int n = (int)Conv.ToLong(a[1]); return n >= s.Length ? s : s.Substring(s.Length - Math.Max(0, n)); });
        F(c, "left", a => { if (a[0] == null || a[1] == null) return null; var s = Conv.ToStr(a[0]); int n = (int)Conv.ToLong(a[1]); return n >= s.Length ? s : s.Substring(0, Math.Max(0, n)); });
        F(c, "substring", a =>
        {
            if (a[0] == null || a[1] == null || a[2] == null) return null; var s = Conv.ToStr(a[0]); long st = Conv.ToLong(a[1]), ln = Conv.ToLong(a[2]);
            // A negative length gives an empty string here; SQL Server raises an invalid length
            // error.
            long e = st + ln; st = Math.Max(1, st); e = Math.Min(e, s.Length + 1); return e <= st ? "" : s.Substring((int)st - 1, (int)(e - st));
        });
        F(c, "charindex", a =>
        {
            if (a[0] == null || a[1] == null) return null; var f = Conv.ToStr(a[0]); var s = Conv.ToStr(a[1]);
            int st = a.Length > 2 && a[2] != null ? Math.Max(0, (int)Conv.ToLong(a[2]) - 1) : 0; if (st > s.Length) return 0L;
            return (long)(s.IndexOf(f, st, StringComparison.OrdinalIgnoreCase) + 1);
        });
        F(c, "patindex", a =>
        {
            if (a[0] == null || a[1] == null) return null;
            var p = Conv.ToStr(a[0]); bool lead = p.StartsWith("%"), trail = p.EndsWith("%") && p.Length > 1;
            var core = p.Substring(lead ? 1 : 0, p.Length - (lead ? 1 : 0) - (trail ? 1 : 0));
            var m = System.Text.RegularExpressions.Regex.Match(Conv.ToStr(a[1]), (lead ? "" : "^") + LikeRegex(core) + (trail ? "" : "$"), System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline);
            return m.Success ? (long)(m.Index + 1) : 0L;
        });
        F(c, "like", a => a[0] == null || a[1] == null ? null : System.Text.RegularExpressions.Regex.IsMatch(Conv.ToStr(a[0]), "^" + LikeRegex(Conv.ToStr(a[1])) + "$", System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline) ? 1L : 0L);
        F(c, "replace", a => a[0] == null || a[1] == null || a[2] == null ? null : Conv.ToStr(a[1]) == "" ? Conv.ToStr(a[0]) : Conv.ToStr(a[0]).Replace(Conv.ToStr(a[1]), Conv.ToStr(a[2]), StringComparison.OrdinalIgnoreCase));
        // A negative count gives an empty string in space and replicate; SQL Server returns NULL
        // for both.
        F(c, "space", a => a[0] == null ? null : new string(' ', (int)Math.Max(0, Conv.ToLong(a[0]))));
        F(c, "replicate", a => a[0] == null || a[1] == null ? null : string.Concat(Enumerable.Repeat(Conv.ToStr(a[0]), (int)Math.Max(0, Conv.ToLong(a[1])))));
        F(c, "str", a =>
        {
            if (a[0] == null) return null; int len = a.Length > 1 ? (int)Conv.ToLong(a[1]) : 10, dec = a.Length > 2 ? (int)Conv.ToLong(a[2]) : 0;
            var s = Math.Round(Conv.ToDouble(a[0]), dec, MidpointRounding.AwayFromZero).ToString("F" + dec, Inv);
            return s.Length > len ? new string('*', len) : s.PadLeft(len);
        });
        F(c, "stuff", a =>
        {
            if (a[0] == null || a[1] == null || a[2] == null) return null; var s = Conv.ToStr(a[0]); int st = (int)Conv.ToLong(a[1]) - 1, ln = (int)Conv.ToLong(a[2]);
            // A start one past the end appends the new text here; SQL Server returns NULL when
            // start exceeds the string's length.
            if (st < 0 || st > s.Length) return null; ln = Math.Min(ln, s.Length - st); return s.Remove(st, ln).Insert(st, Conv.ToStr(a[3]) ?? "");
        });
        F(c, "round", a =>
        {
            if (a[0] == null) return null; int n = a.Length > 1 && a[1] != null ? (int)Conv.ToLong(a[1]) : 0; bool trunc = a.Length > 2 && a[2] != null && Conv.ToLong(a[2]) != 0;
            if (a[0] is long l0 && n >= 0) return l0;
            var d = Conv.ToDecimal(a[0]); decimal f = 1; for (int i = 0; i < Math.Abs(n); i++) f *= 10;
            decimal r = n >= 0 ? (trunc ? decimal.Truncate(d * f) / f : Math.Round(d, n, MidpointRounding.AwayFromZero)) : (trunc ? decimal.Truncate(d / f) * f : Math.Round(d / f, 0, MidpointRounding.AwayFromZero) * f);
            return a[0] is long ? (object)(long)r : (double)r;
        });
        F(c, "ceiling", a => a[0] == null ? null : a[0] is long ? a[0] : Math.Ceiling(Conv.ToDouble(a[0])));
        F(c, "floor", a => a[0] == null ? null : a[0] is long ? a[0] : Math.Floor(Conv.ToDouble(a[0])));
        F(c, "power", a => a[0] == null || a[1] == null ? null : Math.Pow(Conv.ToDouble(a[0]), Conv.ToDouble(a[1])));
        F(c, "sqrt", a => a[0] == null ? null : Math.Sqrt(Conv.ToDouble(a[0])));
        F(c, "sign", a => a[0] == null ? null : (long)Math.Sign(Conv.ToDouble(a[0])));
        F(c, "isnumeric", a => a[0] is long || a[0] is double ? 1L : a[0] is string s && s.Trim().Length > 0 && double.TryParse(s.Trim(), NumberStyles.Float | NumberStyles.AllowThousands | NumberStyles.AllowCurrencySymbol, Inv, out _) ? 1L : 0L);
        F(c, "isdate", a => a[0] is string s && s.Trim().Length > 0 && Conv.TryDate(s, out _) ? 1L : 0L);
        F(c, "div", a =>
        {
            if (a[0] == null || a[1] == null) return null;
            // Only long or double zero divisors are caught, so a string such as '0' divides to
            // infinity here instead of raising SQL Server's divide-by-zero error.
            if (a[1] is long l1 && l1 == 0 || a[1] is double d1 && d1 == 0) throw new SqlError(8134, "Divide by zero error encountered.");
            if (a[0] is long x && a[1] is long y) return x / y;
            return Conv.ToDouble(a[0]) / Conv.ToDouble(a[1]);
        });
        // A double operand gives a floating remainder, and a zero double divisor gives NaN, where
        // SQL Server rejects float operands of % and raises divide by zero.
        F(c, "mod", a => a[0] == null || a[1] == null ? null : a[0] is long x && a[1] is long y ? (y == 0 ? throw new SqlError(8134, "Divide by zero error encountered.") : (object)(x % y)) : Conv.ToDouble(a[0]) % Conv.ToDouble(a[1]));
        // Any name, existing or not, gets a hash-based id here; SQL Server's OBJECT_ID returns
        // NULL for a missing object, and its ids are not derived from names.
        F(c, "objid", a => a[0] == null ? null : (long)ObjId(Conv.ToStr(a[0])));
        F(c, "typeid", a => (long)TypeId(Conv.ToStr(a[0])));
        F(c, "typelen", a => (long)TypeLen(Conv.ToStr(a[0])));
        F(c, "typename", a => TypeName(Conv.ToStr(a[0])));
        F(c, "isident", a => Conv.ToStr(a[0]).Contains("_identity", StringComparison.OrdinalIgnoreCase) ? 1L : 0L);
        F(c, "ident", a => { long v = db.NextIdent(Conv.ToStr(a[0])); if (db.Current != null) db.Current.LastIdentity = v; return v; }, false);
        F(c, "udf", a => db.Current.CallFunction(Conv.ToStr(a[0]), a.Skip(1).ToArray()), false);
    }

    static object Num(object v, string type)
    {
        if (v is not string s) return v;
        s = s.Trim(); var t = type.ToLowerInvariant();
        if (t == "bit") return s.Equals("true", StringComparison.OrdinalIgnoreCase) ? 1L : s.Equals("false", StringComparison.OrdinalIgnoreCase) || s == "" ? 0L
            : double.TryParse(s, NumberStyles.Float, Inv, out var b) ? (b != 0 ? 1L : 0L) : throw new SqlError(245, $"Conversion failed when converting the varchar value '{v}' to data type bit.");
        if (s == "") return t.Contains("int") ? (object)0L : 0.0;
        if (t.Contains("int")) return long.TryParse(s, NumberStyles.Integer, Inv, out var l) ? l : throw new SqlError(245, $"Conversion failed when converting the varchar value '{v}' to data type {t}.");
        return double.TryParse(s.TrimStart('$'), NumberStyles.Float | NumberStyles.AllowThousands, Inv, out var d) ? d : throw new SqlError(8114, $"Error converting data type varchar to {(t.StartsWith("money") ? "money" : "numeric")}.");
    }

    public static string LikeRegex(string p)
    {
        var sb = new System.Text.StringBuilder();
        for (int i = 0; i < p.Length; i++)
        {
            char ch = p[i];
            if (ch == '%') sb.Append(".*");
            else if (ch == '_') sb.Append('.');
            else if (ch == '[')
            {
                int j = p.IndexOf(']', i + 1);
                if (j < 0) { sb.Append("\\["); continue; }
                var cls = p.Substring(i + 1, j - i - 1);
                sb.Append('[').Append(cls.StartsWith("^") ? "^" + cls.Substring(1).Replace("\\", "\\\\") : cls.Replace("\\", "\\\\")).Append(']');
                i = j;
            }
            else sb.Append(System.Text.RegularExpressions.Regex.Escape(ch.ToString()));
        }
        return sb.ToString();
    }

    public static int ObjId(string name)
    {
        unchecked
        {
            int h = 17; foreach (char ch in name.ToLowerInvariant()) h = h * 31 + ch;
            return (h & 0x3FFFFFFF) | 0x1000;
        }
    }

    static string BaseType(string decl)
    {
        var t = new ColInfo { Decl = decl ?? "" }.Type.ToLowerInvariant(); int p = t.IndexOf('(');
        return (p >= 0 ? t.Substring(0, p) : t).Trim();
    }
    public static string TypeName(string decl) => BaseType(decl);
    static int TypeId(string decl) => BaseType(decl) switch
    {
        "int" => 56, "bigint" => 127, "smallint" => 52, "tinyint" => 48, "bit" => 104, "float" => 62, "real" => 59, "money" => 60, "smallmoney" => 122,
        "decimal" => 106, "numeric" => 108, "datetime" => 61, "smalldatetime" => 58, "date" => 40, "char" => 175, "varchar" => 167, "nchar" => 239,
        "nvarchar" => 231, "text" => 35, "ntext" => 99, "image" => 34, "varbinary" => 165, "binary" => 173, "uniqueidentifier" => 36, _ => 167
    };
    static int TypeLen(string decl)
    {
        var bt = BaseType(decl); var t = new ColInfo { Decl = decl ?? "" }.Type; int p = t.IndexOf('(');
        int n = 0; if (p >= 0) { var a = t.Substring(p + 1).TrimEnd(')').Split(',')[0].Trim(); n = a.Equals("max", StringComparison.OrdinalIgnoreCase) ? -1 : int.TryParse(a, out var x) ? x : 0; }
        // decimal and numeric report 9 bytes whatever their precision; SQL Server uses 5, 9, 13 or
        // 17 bytes as precision grows.
        return bt switch
        {
            "int" => 4, "bigint" => 8, "smallint" => 2, "tinyint" => 1, "bit" => 1, "float" => 8, "real" => 4, "money" => 8, "smallmoney" => 4,
            "decimal" or "numeric" => 9, "datetime" => 8, "smalldatetime" => 4, "date" => 3, "nchar" or "nvarchar" => n < 0 ? -1 : (n == 0 ? 1 : n) * 2,
            "text" or "ntext" or "image" => 16, "uniqueidentifier" => 16, _ => n == 0 ? 1 : n
        };
    }

    public static object Add(object a, object b)
    {
        if (a == null || b == null) return null;
        bool sa = a is string, sb = b is string;
        if (sa && sb) return (string)a + (string)b;
        if (a is byte[] || b is byte[]) return null;
        if (sa && Conv.LooksDate(a)) return Conv.ToDate(a).AddDays(Conv.ToDouble(b)).ToString(Conv.DateFmt, Inv);
        if (sb && Conv.LooksDate(b)) return Conv.ToDate(b).AddDays(Conv.ToDouble(a)).ToString(Conv.DateFmt, Inv);
        // A string that is not a whole number is added as double even beside an integer, so '1.5'
        // + 1 gives 2.5; SQL Server converts the string to int and fails.
        if (sa) { var s = ((string)a).Trim(); if (s == "") return b; if (b is long && long.TryParse(s, out var la)) return la + (long)b; return NumOf(s, b) + Conv.ToDouble(b); }
        if (sb) { var s = ((string)b).Trim(); if (s == "") return a; if (a is long && long.TryParse(s, out var lb)) return (long)a + lb; return Conv.ToDouble(a) + NumOf(s, a); }
        if (a is long x && b is long y) return x + y;
        return Conv.ToDouble(a) + Conv.ToDouble(b);
    }

    static double NumOf(string s, object other) => double.TryParse(s, NumberStyles.Float, Inv, out var d) ? d
        : throw new SqlError(245, $"Conversion failed when converting the varchar value '{s}' to data type {(other is long ? "int" : "float")}.");

    static string Part(string p) => p.ToLowerInvariant() switch
    {
        "yy" or "yyyy" or "year" => "year", "qq" or "q" or "quarter" => "quarter", "mm" or "m" or "month" => "month", "dy" or "y" or "dayofyear" => "dayofyear",
        "dd" or "d" or "day" => "day", "wk" or "ww" or "week" => "week", "dw" or "w" or "weekday" => "weekday", "hh" or "hour" => "hour",
        "mi" or "n" or "minute" => "minute", "ss" or "s" or "second" => "second", "ms" or "millisecond" => "millisecond", _ => p.ToLowerInvariant()
    };

    static DateTime DateAdd(string part, double n, DateTime d) => Part(part) switch
    {
        "year" => d.AddYears((int)n), "quarter" => d.AddMonths(3 * (int)n), "month" => d.AddMonths((int)n), "dayofyear" or "day" or "weekday" => d.AddDays((int)n),
        "week" => d.AddDays(7 * (int)n), "hour" => d.AddHours((int)n), "minute" => d.AddMinutes((int)n), "second" => d.AddSeconds((int)n), "millisecond" => d.AddMilliseconds((int)n),
        _ => throw new SqlError(155, $"'{part}' is not a recognized dateadd option.")
    };

    static long DateDiff(string part, DateTime a, DateTime b) => Part(part) switch
    {
        "year" => b.Year - a.Year, "quarter" => (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3, "month" => (b.Year - a.Year) * 12 + b.Month - a.Month,
        "dayofyear" or "day" or "weekday" => (long)(b.Date - a.Date).TotalDays, "week" => ((long)(b.Date.AddDays(-(int)b.DayOfWeek) - a.Date.AddDays(-(int)a.DayOfWeek)).TotalDays) / 7,
        "hour" => (long)(new DateTime(b.Year, b.Month, b.Day, b.Hour, 0, 0) - new DateTime(a.Year, a.Month, a.Day, a.Hour, 0, 0)).TotalHours,
        "minute" => (long)(Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)).TotalMinutes,
        "second" => (long)(Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)).TotalSeconds, "millisecond" => (long)(b - a).TotalMilliseconds,
        _ => throw new SqlError(155, $"'{part}' is not a recognized datediff option.")
    };
    static DateTime Trunc(DateTime d, long t) => new DateTime(d.Ticks - d.Ticks % t);

    static long DatePart(string part, DateTime d) => Part(part) switch
    {
        "year" => d.Year, "quarter" => (d.Month - 1) / 3 + 1, "month" => d.Month, "dayofyear" => d.DayOfYear, "day" => d.Day,
        "week" => CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday), "weekday" => (int)d.DayOfWeek + 1,
        "hour" => d.Hour, "minute" => d.Minute, "second" => d.Second, "millisecond" => d.Millisecond,
        _ => throw new SqlError(155, $"'{part}' is not a recognized datepart option.")
    };

    static string DateName(string part, DateTime d) => Part(part) switch
    {
        "month" => d.ToString("MMMM", Inv), "weekday" => d.ToString("dddd", Inv), _ => DatePart(part, d).ToString(Inv)
    };

    static int ScaleOf(string t) { int p = t.IndexOf(','); return p < 0 ? 0 : int.TryParse(t.Substring(p + 1).TrimEnd(')').Trim(), out var v) ? v : 0; }

    // CONVERT/CAST: target type name, value, style, whether the value is a date.
    public static object Convert_(string type, object v, int style, string srcType)
    {
        bool srcDate = Conv.IsDateType(srcType);
        var st = (srcType ?? "").ToLowerInvariant();
        if (v == null) return null;
        var t = type.ToLowerInvariant(); int p = t.IndexOf('('); var bt = (p >= 0 ? t.Substring(0, p) : t).Trim();
        switch (bt)
        {
            case "varchar": case "nvarchar": case "char": case "nchar": case "text": case "ntext": case "sysname":
                {
                    string s;
                    if ((srcDate || (style >= 0 && Conv.LooksDate(v))) && Conv.TryDate(v, out var d))
                    {
                        s = style switch
                        {
                            1 => d.ToString("MM/dd/yy", Inv), 101 => d.ToString("MM/dd/yyyy", Inv), 3 => d.ToString("dd/MM/yy", Inv), 103 => d.ToString("dd/MM/yyyy", Inv),
                            4 => d.ToString("dd.MM.yy", Inv), 104 => d.ToString("dd.MM.yyyy", Inv), 5 => d.ToString("dd-MM-yy", Inv), 105 => d.ToString("dd-MM-yyyy", Inv),
                            6 => d.ToString("dd MMM yy", Inv), 106 => d.ToString("dd MMM yyyy", Inv), 7 => d.ToString("MMM dd, yy", Inv), 107 => d.ToString("MMM dd, yyyy", Inv),
                            8 or 108 => d.ToString("HH:mm:ss", Inv), 10 => d.ToString("MM-dd-yy", Inv), 110 => d.ToString("MM-dd-yyyy", Inv), 11 => d.ToString("yy/MM/dd", Inv),
                            111 => d.ToString("yyyy/MM/dd", Inv), 12 => d.ToString("yyMMdd", Inv), 112 => d.ToString("yyyyMMdd", Inv),
                            20 or 120 => d.ToString("yyyy-MM-dd HH:mm:ss", Inv), 21 or 121 => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv), 23 => d.ToString("yyyy-MM-dd", Inv),
                            126 => d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv), 9 or 109 => d.ToString("MMM dd yyyy hh:mm:ss:ffftt", Inv),
                            13 or 113 => d.ToString("dd MMM yyyy HH:mm:ss:fff", Inv), 14 or 114 => d.ToString("HH:mm:ss:fff", Inv),
                            _ => d.ToString("MMM ", Inv) + d.Day.ToString(Inv).PadLeft(2) + d.ToString(" yyyy h:mmtt", Inv).Replace(" ", " ").PadLeft(0)
                        };
                        if (style <= 0 || style == 100) s = d.ToString("MMM", Inv) + " " + d.Day.ToString(Inv).PadLeft(2) + " " + d.Year + " " + d.ToString("h:mm", Inv).PadLeft(5) + d.ToString("tt", Inv);
                    }
                    else if (st.Contains("money") && !(v is string)) s = style == 1 ? Conv.ToDouble(v).ToString("#,0.00", Inv) : style == 2 ? Conv.ToDouble(v).ToString("0.0000", Inv) : Conv.ToDouble(v).ToString("0.00", Inv);
                    else if ((st.StartsWith("decimal") || st.StartsWith("numeric")) && !(v is string)) s = Conv.ToDecimal(v).ToString("F" + ScaleOf(st), Inv);
                    else if (st == "bit" && !(v is string)) s = Conv.ToDouble(v) != 0 ? "1" : "0";
                    else if (v is double dv) s = dv.ToString("0.##############", Inv);
                    else s = Conv.ToStr(v);
                    int len = 30;
                    if (p >= 0) { var a = t.Substring(p + 1).TrimEnd(')').Trim(); len = a == "max" ? int.MaxValue : int.TryParse(a, out var n) ? n : 30; }
                    if (bt == "char" || bt == "nchar") s = s.PadRight(Math.Min(len, 8000));
                    return s.Length > len ? s.Substring(0, len) : s;
                }
            case "int": case "bigint": case "smallint": case "tinyint":
                // A canonical date string becomes whole days since 1900-01-01 by truncation, so
                // 13:00 on a day still gives that day; SQL Server rounds a datetime converted to
                // int and gives the next day from noon.
                if (v is string sv && !long.TryParse(sv.Trim(), out _)) { if (Conv.LooksDate(sv)) return (long)(Conv.ToDate(sv) - new DateTime(1900, 1, 1)).TotalDays; throw new SqlError(245, $"Conversion failed when converting the varchar value '{sv}' to data type {bt}."); }
                return Conv.ToLong(v);
            case "datetime": case "smalldatetime": case "date": case "datetime2":
                {
                    var d = Conv.ToDate(v, style);
                    if (bt == "date") d = d.Date;
                    if (bt == "smalldatetime") d = new DateTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0).AddMinutes(d.Second >= 30 ? 1 : 0);
                    return d.ToString(Conv.DateFmt, Inv);
                }
            case "time":
                return Conv.ToDate(v, style).ToString("HH:mm:ss.fff", Inv);
            default: return Conv.Coerce(v, type);
        }
    }
}
