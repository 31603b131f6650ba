// Stands in for Microsoft SQL Server's data types: the declared type of a column, variable or
// expression (name, length, precision, scale), SQL Server's type precedence, and the conversions
// between SQLite's stored values and the .NET values sent over TDS.
using System.Globalization;
using System.Text;

namespace SqlStandIn;

public sealed class SqlType
{
    public string Name = "int";   // lower-case base name
    public int Length;            // characters or bytes; -1 = max
    public int Precision, Scale;
    public bool NotNull;

    public SqlType() { }
    public SqlType(string name, int len = 0, int p = 0, int s = 0) { Name = name; Length = len; Precision = p; Scale = s; }
    public SqlType Clone() => (SqlType)MemberwiseClone();

    public static readonly SqlType Int = new("int"), BigInt = new("bigint"), Bit = new("bit"),
        Float = new("float"), DateTime = new("datetime"), NVarCharMax = new("nvarchar", -1),
        Unknown = new("sql_variant");

    public bool IsString => Name is "char" or "varchar" or "nchar" or "nvarchar" or "text" or "ntext" or "sysname" or "xml";
    public bool IsUnicode => Name is "nchar" or "nvarchar" or "ntext" or "sysname" or "xml";
    public bool IsInteger => Name is "int" or "bigint" or "smallint" or "tinyint";
    public bool IsExactNumeric => IsInteger || IsDecimal || Name is "money" or "smallmoney";
    public bool IsDecimal => Name is "decimal" or "numeric";
    public bool IsApprox => Name is "float" or "real";
    public bool IsNumeric => IsExactNumeric || IsApprox || Name == "bit";
    public bool IsDate => Name is "datetime" or "smalldatetime" or "date" or "datetime2" or "time" or "datetimeoffset";
    public bool IsBinary => Name is "binary" or "varbinary" or "image" or "timestamp" or "rowversion";
    public bool IsUnknown => Name == "sql_variant";

    static readonly string[] Order = {
        "datetimeoffset","datetime2","datetime","smalldatetime","date","time","float","real","decimal","numeric",
        "money","smallmoney","bigint","int","smallint","tinyint","bit","ntext","text","image","timestamp",
        "uniqueidentifier","nvarchar","sysname","nchar","varchar","char","varbinary","binary","sql_variant" };
    public int Rank { get { int i = Array.IndexOf(Order, Name); return i < 0 ? 100 : i; } }

    /// <summary>The result type of combining two operands by SQL Server's precedence.</summary>
    public static SqlType Higher(SqlType a, SqlType b)
    {
        // Here sql_variant means an unknown type and yields to the other operand. In SQL Server,
        // sql_variant outranks every system type, so int combined with sql_variant gives
        // sql_variant.
        if (a == null || a.IsUnknown) return b ?? Unknown;
        if (b == null || b.IsUnknown) return a;
        if (a.IsString && b.IsString)
        {
            var r = a.Rank <= b.Rank ? a.Clone() : b.Clone();
            r.Length = a.Length < 0 || b.Length < 0 ? -1 : Math.Max(a.Length, b.Length);
            return r;
        }
        if (a.IsDecimal && b.IsDecimal) { var r = a.Clone(); r.Scale = Math.Max(a.Scale, b.Scale); r.Precision = Math.Min(38, Math.Max(a.Precision - a.Scale, b.Precision - b.Scale) + r.Scale + 1); return r; }
        return (a.Rank <= b.Rank ? a : b).Clone();
    }

    public static SqlType Parse(string decl)
    {
        if (string.IsNullOrWhiteSpace(decl)) return Unknown.Clone();
        var d = decl.Trim().ToLowerInvariant().Replace("[", "").Replace("]", "");
        int paren = d.IndexOf('(');
        string name = (paren < 0 ? d : d.Substring(0, paren)).Trim();
        int sp = name.IndexOf(' ');
        if (sp > 0) name = name.Substring(0, sp);
        if (name.StartsWith("dbo.")) name = name.Substring(4);
        var t = new SqlType(name);
        if (name == "integer") t.Name = "int";
        if (name == "double") t.Name = "float";
        if (name == "sysname") { t.Name = "nvarchar"; t.Length = 128; }
        if (paren >= 0)
        {
            var inner = d.Substring(paren + 1, d.IndexOf(')', paren) - paren - 1).Split(',');
            if (t.IsDecimal) { t.Precision = int.Parse(inner[0].Trim()); t.Scale = inner.Length > 1 ? int.Parse(inner[1].Trim()) : 0; }
            else if (t.Name is "float") { }
            else if (t.Name is "datetime2" or "time" or "datetimeoffset") { t.Scale = int.Parse(inner[0].Trim()); }
            else t.Length = inner[0].Trim() == "max" ? -1 : int.Parse(inner[0].Trim());
        }
        else
        {
            if (t.IsDecimal) { t.Precision = 18; t.Scale = 0; }
            else if (t.Name is "char" or "varchar" or "nchar" or "nvarchar" or "binary" or "varbinary") t.Length = 1;
            else if (t.Name is "text" or "ntext" or "image" or "xml") t.Length = -1;
            else if (t.Name is "datetime2" or "time" or "datetimeoffset") t.Scale = 7;
        }
        if (t.Name == "float" && paren >= 0) { var n = int.Parse(d.Substring(paren + 1, d.IndexOf(')') - paren - 1)); if (n <= 24) t.Name = "real"; }
        return t;
    }

    public override string ToString()
    {
        if (IsDecimal) return $"{Name}({Precision},{Scale})";
        if (Name is "char" or "varchar" or "nchar" or "nvarchar" or "binary" or "varbinary")
            return $"{Name}({(Length < 0 ? "max" : Length.ToString())})";
        if (Name is "datetime2" or "time" or "datetimeoffset") return $"{Name}({Scale})";
        return Name;
    }

    /// <summary>SQLite declared type for a column of this type (keeps the T-SQL text as the catalog).</summary>
    public string SqliteDecl => Length < 0 && (IsString || IsBinary) && Name is not ("text" or "ntext" or "image") ? $"{Name}(-1)" : ToString();

    // ---------- value conversion ----------
    public static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    public const string DateFmt = "yyyy-MM-dd HH:mm:ss.fff";

    public static bool TryDate(object v, out System.DateTime d)
    {
        d = default;
        if (v is System.DateTime dt) { d = dt; return true; }
        if (v is string s)
        {
            s = s.Trim();
            string[] fmts = { DateFmt, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyyMMdd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss" };
            if (System.DateTime.TryParseExact(s, fmts, Inv, DateTimeStyles.None, out d)) return true;
            if (System.DateTime.TryParse(s, Inv, DateTimeStyles.None, out d)) return true;
            if (System.DateTime.TryParse(s, CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.None, out d)) return true;
            return false;
        }
        if (v is long l) { d = new System.DateTime(1900, 1, 1).AddDays(l); return true; }
        if (v is double db) { d = new System.DateTime(1900, 1, 1).AddDays(db); return true; }
        return false;
    }

    public static bool TryNumber(object v, out double d)
    {
        d = 0;
        switch (v)
        {
            case long l: d = l; return true;
            case double x: d = x; return true;
            case string s:
                s = s.Trim();
                if (s == "") { d = 0; return true; }
                return double.TryParse(s, NumberStyles.Float, Inv, out d);
            case byte[] b: return false;
        }
        return false;
    }

    static decimal ToDec(object v)
    {
        if (v is long l) return l;
        if (v is double d) return (decimal)d;
        // An empty string gives 0, and "true" or "false" give 1 or 0. SQL Server instead raises an
        // error when converting either to decimal.
        if (v is string s) { s = s.Trim(); if (s == "") return 0; if (decimal.TryParse(s, NumberStyles.Float, Inv, out var r)) return r; if (double.TryParse(s, NumberStyles.Float, Inv, out var dd)) return (decimal)dd; if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return 1; if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0; }
        throw new SqlError(245, 16, $"Conversion failed when converting the value '{v}' to a numeric data type.");
    }

    /// <summary>Convert a SQLite value (long, double, string, byte[], null) to the .NET value for this type.</summary>
    public object ToClr(object v)
    {
        if (v == null || v is DBNull) return null;
        switch (Name)
        {
            // A value outside the int range wraps around silently here (5000000000 becomes
            // 705032704), unlike SQL Server, which raises arithmetic overflow error 8115.
            case "int": return (int)ToLong(v);
            case "bigint": return ToLong(v);
            case "smallint": return (short)ToLong(v);
            case "tinyint": return (byte)ToLong(v);
            case "bit": return ToBit(v);
            case "float": return v is string s0 && s0.Trim() == "" ? 0.0 : (double)ToDec2(v);
            case "real": return (float)ToDec2(v);
            case "decimal": case "numeric": return Math.Round(ToDec(v), Scale, MidpointRounding.AwayFromZero);
            case "money": case "smallmoney": return Math.Round(ToDec(v), 4, MidpointRounding.AwayFromZero);
            case "datetime": case "smalldatetime": case "date": case "datetime2":
                if (TryDate(v, out var dt)) return Name == "date" ? dt.Date : dt;
                throw new SqlError(241, 16, "Conversion failed when converting date and/or time from character string.");
            // Text that is neither a date nor a time span gives TimeSpan.Zero here, unlike SQL
            // Server, which raises conversion error 241.
            case "time": if (TryDate(v, out var tt)) return tt.TimeOfDay; if (v is string ts && TimeSpan.TryParse(ts, Inv, out var tsp)) return tsp; return TimeSpan.Zero;
            case "uniqueidentifier": return v is byte[] gb && gb.Length == 16 ? new Guid(gb) : Guid.Parse(v.ToString());
            case "binary": case "varbinary": case "image": case "timestamp":
                return v is byte[] b ? b : v is string bs ? Encoding.Unicode.GetBytes(bs) : BitConverter.GetBytes(ToLong(v));
            default:
                var str = ToText(v);
                if ((Name == "char" || Name == "nchar") && Length > 0 && str.Length < Length) str = str.PadRight(Length);
                return str;
        }
    }

    static double ToDec2(object v)
    {
        if (v is long l) return l; if (v is double d) return d;
        if (TryNumber(v, out var x)) return x;
        throw new SqlError(8114, 16, $"Error converting data type nvarchar to float.");
    }

    public static long ToLong(object v)
    {
        switch (v)
        {
            case long l: return l;
            case double d: return (long)Math.Truncate(d);
            case string s:
                s = s.Trim();
                if (s == "") return 0;
                if (long.TryParse(s, NumberStyles.Integer, Inv, out var r)) return r;
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return 1;
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0;
                // Text with a fraction is truncated ('1.9' gives 1), and "true" or "false" give 1
                // or 0. In SQL Server, converting such text to int fails with error 245.
                if (decimal.TryParse(s, NumberStyles.Float, Inv, out var dd)) return (long)Math.Truncate(dd);
                throw new SqlError(245, 16, $"Conversion failed when converting the nvarchar value '{s}' to data type int.");
            case byte[] b: return b.Length >= 8 ? BitConverter.ToInt64(b) : b.Length >= 4 ? BitConverter.ToInt32(b) : b.Length > 0 ? b[0] : 0;
        }
        return Convert.ToInt64(v, Inv);
    }

    public static bool ToBit(object v)
    {
        if (v is string s)
        {
            s = s.Trim();
            if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return true;
            if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return false;
        }
        if (v is double d) return d != 0;
        return ToLong(v) != 0;
    }

    public static string ToText(object v) => v switch
    {
        null => null,
        string s => s,
        long l => l.ToString(Inv),
        double d => d == Math.Floor(d) && Math.Abs(d) < 1e15 ? ((long)d).ToString(Inv) : d.ToString("G15", Inv),
        byte[] b => Encoding.Unicode.GetString(b),
        _ => Convert.ToString(v, Inv)
    };

    /// <summary>Convert a .NET value (from a parameter or bulk load) to what SQLite stores for this type.</summary>
    public object ToStore(object v)
    {
        if (v == null || v is DBNull) return null;
        switch (v)
        {
            case bool b: return b ? 1L : 0L;
            case byte or short or int or long or sbyte or ushort or uint: return Convert.ToInt64(v, Inv);
            case decimal m: return m == Math.Truncate(m) && Math.Abs(m) < 9e18m ? (object)(long)m : (double)m;
            case double d: return d == Math.Floor(d) && Math.Abs(d) < 9e15 ? (object)(long)d : d;
            case float f: return f == Math.Floor(f) && Math.Abs(f) < 9e15 ? (object)(long)f : (double)f;
            case System.DateTime dt: return dt.ToString(DateFmt, Inv);
            case DateTimeOffset dto: return dto.DateTime.ToString(DateFmt, Inv);
            case TimeSpan ts: return ts.ToString("c", Inv);
            case Guid g: return g.ToString().ToUpperInvariant();
            case byte[] bytes: return bytes;
            case string s: return s;
        }
        return v.ToString();
    }

    /// <summary>Coerce a stored value into the storage form of this column type (for inserts of typed values).</summary>
    public object Coerce(object v)
    {
        if (v == null) return null;
        if (Name == "bit") return ToBit(v) ? 1L : 0L;
        if (IsInteger) return v is string s && s.Trim() == "" ? 0L : ToLong(v);
        if (IsDecimal || Name is "money" or "smallmoney" or "float" or "real")
        {
            if (v is long || v is double) return v;
            if (TryNumber(v, out var d)) return d == Math.Floor(d) && Math.Abs(d) < 9e15 ? (object)(long)d : d;
            throw new SqlError(8114, 16, $"Error converting data type nvarchar to numeric.");
        }
        // A value that is not a readable date is stored unchanged, unlike SQL Server, which
        // rejects it with conversion error 241.
        if (IsDate && Name != "time") { if (TryDate(v, out var dt)) return (Name == "date" ? dt.Date : dt).ToString(DateFmt, Inv); return v; }
        if (IsString)
        {
            var s = ToText(v);
            // Text longer than the column is cut to its length without error, unlike SQL Server,
            // which by default fails such an insert with a truncation error.
            if (Length > 0 && s.Length > Length) s = s.Substring(0, Length);
            if (Length > 0 && Name is "char" or "nchar" && s.Length < Length) s = s.PadRight(Length);
            return s;
        }
        return v;
    }
}

public sealed class SqlError : Exception
{
    public int Number, Class, State = 1;
    public SqlError(int number, int cls, string msg) : base(msg) { Number = number; Class = cls; }
}
