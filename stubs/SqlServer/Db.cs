/*
 * Backs each database name with one cached SQLite file and converts values between SQL Server
 * types and the forms SQLite stores, raising SQL Server error numbers where a conversion fails.
 */
using System.Globalization;
using Microsoft.Data.Sqlite;

class SqlError : Exception
{
    public int Number, State, Class;
    public SqlError(int number, string msg, int state = 1, int cls = 16) : base(msg) { Number = number; State = state; Class = cls; }
}

// One SQLite file per database name, shared by all sessions and used under its lock.
class Db
{
    static readonly Dictionary<string, Db> all = new(StringComparer.OrdinalIgnoreCase);
    public string Name;
    public SqliteConnection Conn;
    public readonly object Lock = new();
    public Session TranOwner;
    public bool TranJoined;
    public readonly Dictionary<string, long> Ident = new(StringComparer.OrdinalIgnoreCase);
    readonly Dictionary<string, List<ColInfo>> cols = new(StringComparer.OrdinalIgnoreCase);
    Dictionary<string, ObjInfo> objs;
    public Session Current;

    public static string FileOf(string name) => Path.Combine(Program.DataDir, name.ToLowerInvariant() + ".db");
    public static bool Exists(string name) => File.Exists(FileOf(name));

    public static Db Get(string name)
    {
        lock (all)
        {
            if (all.TryGetValue(name, out var d)) return d;
            d = new Db { Name = name };
            d.Conn = new SqliteConnection("Data Source=" + FileOf(name) + ";Pooling=False");
            d.Conn.Open();
            SQLitePCL.raw.sqlite3_db_config(d.Conn.Handle, 1013, 0, out int _);
            SQLitePCL.raw.sqlite3_db_config(d.Conn.Handle, 1014, 0, out int _);
            Funcs.Register(d);
            d.Conn.CreateCollation("CI", (a, b) => string.Compare(a.TrimEnd(' '), b.TrimEnd(' '), StringComparison.OrdinalIgnoreCase));
            d.Exec("PRAGMA busy_timeout=10000; PRAGMA journal_mode=WAL; PRAGMA synchronous=OFF; PRAGMA case_sensitive_like=OFF;" +
                "CREATE TABLE IF NOT EXISTS __objects(name TEXT COLLATE NOCASE PRIMARY KEY, type TEXT, tbl TEXT COLLATE NOCASE, events TEXT, body TEXT)");
            all[name] = d;
            return d;
        }
    }

    public static void Drop(string name)
    {
        lock (all)
        {
            if (all.TryGetValue(name, out var d)) { d.Conn.Close(); all.Remove(name); }
            SqliteConnection.ClearAllPools();
            foreach (var f in new[] { "", "-wal", "-shm" }) File.Delete(FileOf(name) + f);
        }
    }

    public int Exec(string sql, Dictionary<string, object> p = null)
    {
        using var c = Conn.CreateCommand();
        c.CommandText = sql;
        if (p != null) foreach (var kv in p) c.Parameters.AddWithValue(kv.Key, kv.Value ?? DBNull.Value);
        return c.ExecuteNonQuery();
    }

    public object Scalar(string sql, Dictionary<string, object> p = null)
    {
        using var c = Conn.CreateCommand();
        c.CommandText = sql;
        if (p != null) foreach (var kv in p) c.Parameters.AddWithValue(kv.Key, kv.Value ?? DBNull.Value);
        var r = c.ExecuteScalar();
        return r is DBNull ? null : r;
    }

    public void SchemaChanged() { cols.Clear(); objs = null; }

    // Columns of a table or view: name and SQL Server type (with identity info).
    public List<ColInfo> Columns(string table)
    {
        if (table == null) return null;
        if (cols.TryGetValue(table, out var l)) return l;
        l = new List<ColInfo>();
        using (var c = Conn.CreateCommand())
        {
            c.CommandText = "SELECT name, type, \"notnull\", dflt_value, pk FROM pragma_table_info(@t)";
            c.Parameters.AddWithValue("@t", table);
            using var r = c.ExecuteReader();
            while (r.Read()) l.Add(new ColInfo { Name = r.GetString(0), Decl = r.GetString(1), NotNull = r.GetInt64(2) != 0, Default = r.IsDBNull(3) ? null : r.GetString(3), Pk = r.GetInt64(4) != 0 });
        }
        if (l.Count == 0)
        {
            using var c = Conn.CreateCommand();
            c.CommandText = "SELECT name, type, \"notnull\", dflt_value, pk FROM pragma_table_info(@t, 'temp')";
            c.Parameters.AddWithValue("@t", table);
            using var r = c.ExecuteReader();
            while (r.Read()) l.Add(new ColInfo { Name = r.GetString(0), Decl = r.GetString(1), NotNull = r.GetInt64(2) != 0, Default = r.IsDBNull(3) ? null : r.GetString(3), Pk = r.GetInt64(4) != 0 });
        }
        if (l.Count == 0) return null;
        cols[table] = l;
        return l;
    }

    public Dictionary<string, ObjInfo> Objects
    {
        get
        {
            if (objs != null) return objs;
            objs = new(StringComparer.OrdinalIgnoreCase);
            using var c = Conn.CreateCommand();
            c.CommandText = "SELECT name, type, tbl, events, body FROM __objects";
            using var r = c.ExecuteReader();
            while (r.Read()) objs[r.GetString(0)] = new ObjInfo { Name = r.GetString(0), Type = r.GetString(1), Table = r.IsDBNull(2) ? null : r.GetString(2), Events = r.IsDBNull(3) ? "" : r.GetString(3), Body = r.GetString(4) };
            return objs;
        }
    }

    public string ObjectType(string name)
    {
        if (Objects.TryGetValue(name, out var o)) return o.Type;
        var t = Scalar("SELECT type FROM sqlite_master WHERE name = @n COLLATE NOCASE AND type IN ('table','view') UNION ALL SELECT type FROM sqlite_temp_master WHERE name = @n COLLATE NOCASE", new() { ["@n"] = name }) as string;
        return t == "table" ? "U" : t == "view" ? "V" : null;
    }

    public long NextIdent(string table)
    {
        if (!Ident.TryGetValue(table, out long cur))
        {
            var ic = Columns(table)?.FirstOrDefault(x => x.Identity);
            if (ic == null) throw new SqlError(8101, "Table '" + table + "' does not have the identity property.");
            var mx = Scalar($"SELECT max(\"{ic.Name}\") FROM \"{table}\"");
            // With no cached value, the next identity comes from the column's current maximum, so
            // values freed by deleting the top rows can come back; SQL Server keeps its own
            // identity counter and does not reuse them.
            cur = mx == null ? ic.Seed - ic.Incr : Convert.ToInt64(mx);
        }
        var ci = Columns(table)?.FirstOrDefault(x => x.Identity);
        cur += ci?.Incr ?? 1;
        Ident[table] = cur;
        return cur;
    }

    public object IdentCurrent(string table)
    {
        if (Ident.TryGetValue(table, out long cur)) return cur;
        var ic = Columns(table)?.FirstOrDefault(x => x.Identity);
        if (ic == null) return null;
        var mx = Scalar($"SELECT max(\"{ic.Name}\") FROM \"{table}\"");
        return mx == null ? ic.Seed : Convert.ToInt64(mx);
    }
}

class ObjInfo { public string Name, Type, Table, Events, Body; }

class ColInfo
{
    public string Name, Decl, Default; public bool NotNull, Pk;
    // Declared types are "<affinity>_<type>[_<len>[_<scale>]][_identity_<seed>_<incr>]", e.g. TEXT_datetime, DOUBLE_decimal_18_2, INT_int_identity_1_1
    public static string Encode(string type, long? seed = null, long incr = 1)
    {
        var t = type.ToLowerInvariant().Replace(" ", ""); int p = t.IndexOf('(');
        var bt = p >= 0 ? t.Substring(0, p) : t;
        var args = p >= 0 ? t.Substring(p + 1).TrimEnd(')').Split(',') : new string[0];
        var aff = bt is "int" or "bigint" or "smallint" or "tinyint" or "bit" ? "INT" : bt is "float" or "real" or "decimal" or "numeric" or "money" or "smallmoney" ? "DOUBLE"
            : bt is "image" or "varbinary" or "binary" or "timestamp" or "rowversion" ? "BLOB" : "TEXT";
        if (seed != null) return "INT_" + bt + "_identity_" + N(seed.Value) + "_" + N(incr);
        return aff + "_" + bt + string.Concat(args.Select(a => "_" + a.Trim()));
    }
    static string N(long v) => v < 0 ? "m" + (-v) : v.ToString();
    public string Type
    {
        get
        {
            var parts = Decl.Split('_');
            if (parts.Length < 2) return Decl;
            var args = parts.Skip(2).TakeWhile(x => x != "identity").ToList();
            return parts[1] + (args.Count > 0 ? "(" + string.Join(",", args) + ")" : "");
        }
    }
    public bool Identity => Decl.Contains("_identity", StringComparison.OrdinalIgnoreCase);
    public long Seed => Arg(0, 1);
    public long Incr => Arg(1, 1);
    long Arg(int k, long def)
    {
        int p = Decl.IndexOf("_identity_", StringComparison.OrdinalIgnoreCase); if (p < 0) return def;
        var a = Decl.Substring(p + 10).Split('_');
        if (a.Length <= k) return def;
        var x = a[k].StartsWith("m") ? "-" + a[k].Substring(1) : a[k];
        return long.TryParse(x, out var v) ? v : def;
    }
    public bool IsDate => Conv.IsDateType(Type);
}

static class Conv
{
    public const string DateFmt = "yyyy-MM-dd HH:mm:ss.fff";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    public static bool IsDateType(string t)
    {
        if (t == null) return false; t = t.ToLowerInvariant();
        return t.StartsWith("datetime") || t.StartsWith("smalldatetime") || t == "date" || t.StartsWith("date(") || t.StartsWith("datetime2");
    }

    public static long ToLong(object v) => v switch
    {
        long l => l, int i => i, short s => s, byte b => b, bool b2 => b2 ? 1 : 0,
        double d => (long)Math.Truncate(d), float f => (long)Math.Truncate(f), decimal m => (long)decimal.Truncate(m),
        string s => long.TryParse(s.Trim(), NumberStyles.Integer, Inv, out var r) ? r : double.TryParse(s.Trim(), NumberStyles.Float, Inv, out var dd) ? (long)dd
            : throw new SqlError(245, $"Conversion failed when converting the varchar value '{s}' to data type int."),
        _ => Convert.ToInt64(v)
    };
    public static double ToDouble(object v) => v switch
    {
        long l => l, int i => i, double d => d, float f => f, decimal m => (double)m, bool b => b ? 1 : 0,
        string s => double.TryParse(s.Trim(), NumberStyles.Float, Inv, out var r) ? r : throw new SqlError(8114, $"Error converting data type varchar to numeric."),
        _ => Convert.ToDouble(v)
    };
    public static decimal ToDecimal(object v) => v switch
    {
        long l => l, int i => i, decimal m => m, double d => (decimal)d, float f => (decimal)f, bool b => b ? 1 : 0,
        string s => decimal.TryParse(s.Trim(), NumberStyles.Float, Inv, out var r) ? r : throw new SqlError(8114, $"Error converting data type varchar to numeric."),
        _ => Convert.ToDecimal(v)
    };
    public static string ToStr(object v) => v switch
    {
        null => null, string s => s, double d => d.ToString("0.############", Inv), float f => ((double)f).ToString("0.#######", Inv),
        decimal m => m.ToString(Inv), DateTime dt => dt.ToString(DateFmt, Inv), byte[] b => System.Text.Encoding.UTF8.GetString(b), _ => Convert.ToString(v, Inv)
    };

    static readonly string[] Formats = {
        "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyyMMdd", "yyyyMMdd HH:mm:ss",
        "dd-MMM-yyyy", "d-MMM-yyyy", "dd-MMM-yy", "d-MMM-yy", "dd-MMM-yyyy HH:mm:ss", "dd-MMM-yyyy hh:mm:ss tt", "dd-MMM-yyyy hh:mm tt", "dd-MMM-yyyy HH:mm", "d-MMM-yyyy hh:mm:ss tt",
        "dd MMM yyyy", "d MMM yyyy", "MMM dd yyyy", "MMM d yyyy", "MMM dd yyyy hh:mmtt", "MMM d yyyy hh:mmtt", "MMM  d yyyy hh:mmtt", "MMM  d yyyy",
        "M/d/yyyy", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm tt", "M/d/yyyy H:mm", "MM/dd/yyyy HH:mm:ss.fff", "M/d/yy",
        "M-d-yyyy", "yyyy/MM/dd", "yyyy/M/d", "yyyy/MM/dd HH:mm:ss", "HH:mm:ss", "HH:mm", "hh:mm tt", "h:mm tt", "hh:mm:ss tt",
        "dd-MMM-yyyy HH:mm:ss.fff", "d/MMM/yyyy", "dd/MMM/yyyy",
    };

    public static bool TryDate(object v, out DateTime dt, int style = 0)
    {
        dt = default;
        if (v is DateTime d0) { dt = d0; return true; }
        if (v is long || v is double || v is int) { dt = new DateTime(1900, 1, 1).AddDays(ToDouble(v)); return true; }
        if (v is not string s) return false;
        if (LooksDate(s)) return DateTime.TryParseExact(s, DateFmt, Inv, DateTimeStyles.None, out dt);
        s = s.Trim();
        if (s.Length == 0) { dt = new DateTime(1900, 1, 1); return true; }
        if (style == 103 || style == 3 || style == 105 || style == 104)
        {
            if (DateTime.TryParseExact(s, new[] { "d/M/yyyy", "d/M/yy", "d-M-yyyy", "d.M.yyyy", "d/M/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss" }, Inv, DateTimeStyles.AllowWhiteSpaces, out dt)) return true;
        }
        if (DateTime.TryParseExact(s, Formats, Inv, DateTimeStyles.AllowWhiteSpaces, out dt))
        {
            if (dt.Year == DateTime.Now.Year && !s.Contains(DateTime.Now.Year.ToString()) && s.Contains(':') && !s.Contains('-') && !s.Contains('/')) dt = new DateTime(1900, 1, 1) + dt.TimeOfDay;
            return true;
        }
        return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, out dt);
    }

    public static DateTime ToDate(object v, int style = 0)
    {
        if (TryDate(v, out var dt, style)) return dt;
        throw new SqlError(241, "Conversion failed when converting date and/or time from character string.");
    }

    public static string DateStr(object v, int style = 0) => v == null ? null : LooksDate(v) ? (string)v : ToDate(v, style).ToString(DateFmt, Inv);

    public static bool LooksDate(object v) => v is string s && s.Length == 23 && s[4] == '-' && s[7] == '-' && s[10] == ' ' && s[13] == ':' && s[19] == '.';

    // Values as SQLite stores them.
    public static object ToDb(object v) => v switch
    {
        null => DBNull.Value, DBNull => DBNull.Value, decimal m => (double)m, bool b => b ? 1L : 0L, DateTime dt => dt.ToString(DateFmt, Inv),
        int i => (long)i, short s => (long)s, byte b2 => (long)b2, float f => (double)f, _ => v
    };

    // A value stored into a variable or parameter of the given SQL Server type.
    public static object Coerce(object v, string type)
    {
        if (v == null || v is DBNull) return null;
        if (type == null) return ToDb(v);
        var t = type.ToLowerInvariant(); int p = t.IndexOf('('); var bt = p >= 0 ? t.Substring(0, p).Trim() : t.Trim();
        switch (bt)
        {
            // The integer types are kept as 64-bit values with no range check, so a value too
            // large for int or tinyint is stored as is; SQL Server raises an overflow error.
            case "int": case "bigint": case "smallint": case "tinyint": return ToLong(v);
            case "bit": return v is string bs ? (bs.Equals("true", StringComparison.OrdinalIgnoreCase) ? 1L : bs.Equals("false", StringComparison.OrdinalIgnoreCase) ? 0L : ToDouble(bs) != 0 ? 1L : 0L) : ToDouble(v) != 0 ? 1L : 0L;
            case "float": case "real": return ToDouble(v);
            case "decimal": case "numeric": case "money": case "smallmoney":
                {
                    int scale = bt.EndsWith("money") ? 4 : 0;
                    if (bt.EndsWith("money") && v is string ms && ms.Trim() == "") return 0.0; // SQL Server takes a blank string as money 0 (as decimal, an error)
                    if (p >= 0) { var a = t.Substring(p + 1).TrimEnd(')').Split(','); if (a.Length > 1) int.TryParse(a[1], out scale); }
                    // Decimal and money values are rounded and kept as double, losing digits past
                    // about 15 significant places, unlike SQL Server's exact decimal.
                    return Math.Round(ToDouble(v), scale, MidpointRounding.AwayFromZero);
                }
            // A date keeps its time of day and a smalldatetime its seconds here; SQL Server drops
            // the time from date and rounds smalldatetime to the minute.
            case "datetime": case "smalldatetime": case "date": case "datetime2": return DateStr(v);
            case "char": case "varchar": case "nchar": case "nvarchar":
                {
                    var s = v is byte[] ? ToStr(v) : ToStr(v);
                    int len = 1;
                    if (p >= 0) { var a = t.Substring(p + 1).TrimEnd(')'); len = a.Trim() == "max" ? int.MaxValue : int.TryParse(a, out var n) ? n : int.MaxValue; }
                    else len = 30;
                    // char and nchar values are not padded with spaces to their length here,
                    // unlike SQL Server's fixed-length types.
                    return s.Length > len ? s.Substring(0, len) : s;
                }
            case "text": case "ntext": case "sysname": case "uniqueidentifier": return ToStr(v);
            default: return ToDb(v);
        }
    }
}
