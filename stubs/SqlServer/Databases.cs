// Stands in for SQL Server's database files and catalog: one SQLite file per database (the
// registry maps names to files, as sys.databases/sys.master_files do), SQL Server column types
// kept as SQLite declared types, IDENTITY counters, and stored views/procedures/functions.
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlStandIn;

public sealed class Server
{
    public string DataDir;
    readonly object gate = new();
    public string ScriptsDir; // db/ scripts folder (--scripts), for databases made on demand
    public int SchemaVersion; // bumped by any DDL, so sessions drop cached catalog data
    public bool Verbose = Environment.GetEnvironmentVariable("SQLSTANDIN_LOG") == "1";

    public Server(string dataDir)
    {
        DataDir = Path.GetFullPath(dataDir);
        Directory.CreateDirectory(DataDir);
        if (FileOf("master") == null) Register("master", Path.Combine(DataDir, "master.mdf"));
        using var c = Open(FileOf("master")); // make the file
    }

    string RegistryPath => Path.Combine(DataDir, "databases.tsv");

    Dictionary<string, string> registry;
    public Dictionary<string, string> Registry()
    {
        lock (gate)
        {
            if (registry == null)
            {
                registry = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                if (File.Exists(RegistryPath))
                    foreach (var line in File.ReadAllLines(RegistryPath))
                    {
                        var p = line.Split('\t'); if (p.Length == 2) registry[p[0]] = p[1];
                    }
            }
            return new Dictionary<string, string>(registry, StringComparer.OrdinalIgnoreCase);
        }
    }
    void Save(Dictionary<string, string> d)
    {
        registry = new Dictionary<string, string>(d, StringComparer.OrdinalIgnoreCase);
        File.WriteAllLines(RegistryPath, d.OrderBy(k => k.Key == "master" ? 0 : 1).ThenBy(k => k.Key).Select(k => k.Key + "\t" + k.Value));
    }
    public string FileOf(string db) { var r = Registry(); return r.TryGetValue(db ?? "", out var p) ? p : null; }
    public string CanonicalName(string db) { var r = Registry(); return r.Keys.FirstOrDefault(k => k.Equals(db, StringComparison.OrdinalIgnoreCase)); }
    public void Register(string db, string path) { lock (gate) { var r = Registry(); r[db] = path; Save(r); } Interlocked.Increment(ref SchemaVersion); }
    public void Unregister(string db) { lock (gate) { var r = Registry(); r.Remove(db); Save(r); } Interlocked.Increment(ref SchemaVersion); }

    /// <summary>A path the client named (maybe Windows-style) as a path on this machine.</summary>
    public string MapPath(string p)
    {
        if (string.IsNullOrEmpty(p)) return p;
        p = p.Trim();
        // A drive-letter path becomes a folder under the data directory, so C:\Data\x.mdf maps to
        // DataDir/drive_c/Data/x.mdf, where SQL Server would use the Windows path itself.
        if (p.Length >= 2 && p[1] == ':' && char.IsLetter(p[0]))
            p = Path.Combine(DataDir, "drive_" + char.ToLowerInvariant(p[0]), p.Substring(2).Replace('\\', '/').TrimStart('/'));
        p = p.Replace('\\', '/');
        if (!Path.IsPathRooted(p)) p = Path.Combine(DataDir, p);
        // resolve each folder case-insensitively, as MONO_IOMAP does on the client side
        var parts = p.Split('/', StringSplitOptions.RemoveEmptyEntries);
        var cur = "/";
        foreach (var part in parts)
        {
            var exact = Path.Combine(cur, part);
            if (!File.Exists(exact) && !Directory.Exists(exact) && Directory.Exists(cur))
            {
                var m = Directory.EnumerateFileSystemEntries(cur).FirstOrDefault(e => Path.GetFileName(e).Equals(part, StringComparison.OrdinalIgnoreCase));
                if (m != null) exact = m;
            }
            cur = exact;
        }
        return cur;
    }

    public static string Q(string n) => "\"" + n.Replace("\"", "\"\"") + "\"";

    /// <summary>Opens a SQLite connection to a database file with the stand-in's collation and functions.</summary>
    public SqliteConnection Open(string path)
    {
        var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = path, Pooling = false, DefaultTimeout = 30 }.ToString());
        c.Open();
        Functions.Register(c);
        Exec(c, "PRAGMA busy_timeout=15000");
        try { Exec(c, "PRAGMA journal_mode=WAL"); } catch { }
        EnsureSystemTables(c, "main");
        return c;
    }

    public static void EnsureSystemTables(SqliteConnection c, string schema)
    {
        Exec(c, $"CREATE TABLE IF NOT EXISTS {schema}.__identity(tbl TEXT COLLATE NOCASE PRIMARY KEY, col TEXT, seed INTEGER, incr INTEGER, last INTEGER);" +
                $"CREATE TABLE IF NOT EXISTS {schema}.__modules(name TEXT COLLATE NOCASE PRIMARY KEY, type TEXT, definition TEXT, created TEXT);" +
                $"CREATE TABLE IF NOT EXISTS {schema}.__triggers(name TEXT COLLATE NOCASE PRIMARY KEY, tbl TEXT COLLATE NOCASE, definition TEXT)");
    }

    public static void Exec(SqliteConnection c, string sql, params (string, object)[] ps)
    {
        using var cmd = c.CreateCommand(); cmd.CommandText = sql;
        foreach (var (n, v) in ps) cmd.Parameters.AddWithValue(n, v ?? DBNull.Value);
        cmd.ExecuteNonQuery();
    }
    public static object Scalar(SqliteConnection c, string sql, params (string, object)[] ps)
    {
        using var cmd = c.CreateCommand(); cmd.CommandText = sql;
        foreach (var (n, v) in ps) cmd.Parameters.AddWithValue(n, v ?? DBNull.Value);
        var r = cmd.ExecuteScalar(); return r is DBNull ? null : r;
    }

    /// <summary>Copies a whole database file with SQLite's backup API (safe while others have it open).</summary>
    public void CopyDatabase(string fromPath, string toPath)
    {
        Directory.CreateDirectory(Path.GetDirectoryName(toPath));
        using var src = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = fromPath, Pooling = false, Mode = SqliteOpenMode.ReadOnly }.ToString());
        src.Open();
        using var dst = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = toPath, Pooling = false }.ToString());
        dst.Open();
        Exec(dst, "PRAGMA busy_timeout=15000");
        src.BackupDatabase(dst);
    }

    public static bool IsSqliteFile(string path)
    {
        try
        {
            if (!File.Exists(path)) return false;
            using var f = File.OpenRead(path);
            if (f.Length == 0) return true;
            var h = new byte[16]; f.ReadExactly(h);
            return Encoding.ASCII.GetString(h).StartsWith("SQLite format 3");
        }
        catch { return false; }
    }
}

/// <summary>Catalog facts about one table, read from SQLite's schema (declared types are T-SQL types).</summary>
public sealed class TableInfo
{
    public string Schema;      // SQLite schema name: main, temp or an attached alias
    public string Name;        // table name as stored
    public List<ColDef> Cols = new();
    public string IdentityCol; public long Seed = 1, Incr = 1;
    public List<Column> Columns => Cols.Select(c => new Column(c.Name, c.Type, !c.NotNull) { Identity = c.Name.Equals(IdentityCol, StringComparison.OrdinalIgnoreCase) }).ToList();
    public ColDef Col(string n) => Cols.FirstOrDefault(c => c.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
}

public sealed class ColDef
{
    public string Name; public SqlType Type; public bool NotNull; public string Default; public int Pk;
    public ColDef Clone() => new() { Name = Name, Type = Type.Clone(), NotNull = NotNull, Default = Default, Pk = Pk };
}

public static class Catalog
{
    public static TableInfo Table(SqliteConnection c, string schema, string name)
    {
        using var cmd = c.CreateCommand();
        cmd.CommandText = $"SELECT name FROM {schema}.sqlite_master WHERE type='table' AND name=@n COLLATE NOCASE";
        cmd.Parameters.AddWithValue("@n", name);
        var real = cmd.ExecuteScalar() as string;
        if (real == null) return null;
        var t = new TableInfo { Schema = schema, Name = real };
        cmd.Parameters.Clear();
        cmd.CommandText = $"PRAGMA {schema}.table_info({Server.Q(real)})";
        using (var r = cmd.ExecuteReader())
            while (r.Read())
                t.Cols.Add(new ColDef { Name = r.GetString(1), Type = SqlType.Parse(r.IsDBNull(2) ? "" : r.GetString(2)), NotNull = r.GetInt32(3) != 0, Default = r.IsDBNull(4) ? null : r.GetString(4), Pk = r.GetInt32(5) });
        try
        {
            cmd.CommandText = $"SELECT col, seed, incr FROM {schema}.__identity WHERE tbl=@n";
            cmd.Parameters.AddWithValue("@n", real);
            using var r = cmd.ExecuteReader();
            if (r.Read()) { t.IdentityCol = r.GetString(0); t.Seed = r.GetInt64(1); t.Incr = r.GetInt64(2); var ic = t.Col(t.IdentityCol); if (ic != null) ic.NotNull = true; }
        }
        catch (SqliteException) { }
        return t;
    }

    public static string ColumnSql(ColDef c, bool identity)
    {
        var sb = new StringBuilder();
        sb.Append(Server.Q(c.Name)).Append(' ').Append(c.Type.SqliteDecl);
        if (c.NotNull && !identity) sb.Append(" NOT NULL");
        if (c.Default != null) sb.Append(" DEFAULT (").Append(c.Default).Append(')');
        if (c.Type.IsString) sb.Append(" COLLATE TSQL");
        return sb.ToString();
    }

    public static string CreateSql(string schema, string name, List<ColDef> cols, string identityCol)
    {
        var sb = new StringBuilder($"CREATE TABLE {schema}.{Server.Q(name)} (");
        sb.Append(string.Join(", ", cols.Select(c => ColumnSql(c, c.Name.Equals(identityCol, StringComparison.OrdinalIgnoreCase)))));
        var pk = cols.Where(c => c.Pk > 0).OrderBy(c => c.Pk).ToList();
        if (pk.Count > 0) sb.Append(", PRIMARY KEY (").Append(string.Join(", ", pk.Select(c => Server.Q(c.Name)))).Append(')');
        sb.Append(')');
        return sb.ToString();
    }

    public static void CreateTable(SqliteConnection c, string schema, string name, List<ColDef> cols, string identityCol, long seed, long incr)
    {
        Server.Exec(c, CreateSql(schema, name, cols, identityCol));
        if (identityCol != null) SetIdentity(c, schema, name, identityCol, seed, incr, seed - incr);
    }

    public static void SetIdentity(SqliteConnection c, string schema, string name, string col, long seed, long incr, long last)
    {
        if (schema == "temp") Server.EnsureSystemTables(c, "temp");
        Server.Exec(c, $"INSERT OR REPLACE INTO {schema}.__identity(tbl,col,seed,incr,last) VALUES(@t,@c,@s,@i,@l)", ("@t", name), ("@c", col), ("@s", seed), ("@i", incr), ("@l", last));
        var tq = Server.Q(name); var cq = Server.Q(col); var tn = name.Replace("'", "''");
        Server.Exec(c, $"DROP TRIGGER IF EXISTS {schema}.{Server.Q("__idn_" + name)}; DROP TRIGGER IF EXISTS {schema}.{Server.Q("__idv_" + name)}");
        // The counter lives in __identity and these triggers advance it inside the inserting
        // statement's transaction, so a rollback also takes back the values it handed out, whereas
        // SQL Server does not hand those identity values out again after a rollback.
        Server.Exec(c, $"CREATE TRIGGER {schema}.{Server.Q("__idn_" + name)} AFTER INSERT ON {tq} WHEN NEW.{cq} IS NULL BEGIN " +
            $"UPDATE __identity SET last = last + incr WHERE tbl = '{tn}'; " +
            $"UPDATE {tq} SET {cq} = (SELECT last FROM __identity WHERE tbl = '{tn}') WHERE rowid = NEW.rowid; END");
        Server.Exec(c, $"CREATE TRIGGER {schema}.{Server.Q("__idv_" + name)} AFTER INSERT ON {tq} WHEN NEW.{cq} IS NOT NULL BEGIN " +
            $"UPDATE __identity SET last = CASE WHEN incr > 0 THEN max(last, NEW.{cq}) ELSE min(last, NEW.{cq}) END WHERE tbl = '{tn}'; END");
    }

    /// <summary>Rebuilds a table with changed column definitions (SQLite cannot alter columns in place).</summary>
    public static void Rebuild(SqliteConnection c, TableInfo t, List<ColDef> newCols, Dictionary<string, string> copyFrom)
    {
        // all or nothing: a failed copy leaves the table as it was
        Server.Exec(c, "SAVEPOINT __rebuild");
        try { RebuildSteps(c, t, newCols, copyFrom); Server.Exec(c, "RELEASE __rebuild"); }
        catch { Server.Exec(c, "ROLLBACK TO __rebuild"); Server.Exec(c, "RELEASE __rebuild"); throw; }
    }

    static void RebuildSteps(SqliteConnection c, TableInfo t, List<ColDef> newCols, Dictionary<string, string> copyFrom)
    {
        var tmp = "__rebuild_" + t.Name;
        var identity = t.IdentityCol != null && newCols.Any(x => x.Name.Equals(t.IdentityCol, StringComparison.OrdinalIgnoreCase)) ? t.IdentityCol : null;
        long last = 0;
        if (t.IdentityCol != null) last = Convert.ToInt64(Server.Scalar(c, $"SELECT last FROM {t.Schema}.__identity WHERE tbl=@t", ("@t", t.Name)) ?? 0L);
        Server.Exec(c, CreateSql(t.Schema, tmp, newCols, identity));
        var dst = newCols.Where(n => copyFrom.ContainsKey(n.Name)).ToList();
        if (dst.Count > 0)
            Server.Exec(c, $"INSERT INTO {t.Schema}.{Server.Q(tmp)} ({string.Join(",", dst.Select(d => Server.Q(d.Name)))}) SELECT {string.Join(",", dst.Select(d => copyFrom[d.Name]))} FROM {t.Schema}.{Server.Q(t.Name)}");
        Server.Exec(c, $"DROP TABLE {t.Schema}.{Server.Q(t.Name)}");
        Server.Exec(c, $"ALTER TABLE {t.Schema}.{Server.Q(tmp)} RENAME TO {Server.Q(t.Name)}");
        Server.Exec(c, $"DELETE FROM {t.Schema}.__identity WHERE tbl=@t", ("@t", t.Name));
        if (identity != null) SetIdentity(c, t.Schema, t.Name, identity, t.Seed, t.Incr, last);
    }

    public static int ObjectIdStable(string db, string name)
    {
        // FNV-1a over the lower-cased name: the same id in every process
        uint h = 2166136261;
        foreach (var ch in (db + "." + name).ToLowerInvariant()) { h ^= ch; h *= 16777619; }
        // Object ids come from a hash of the names instead of being assigned at creation, so a
        // dropped and re-created object keeps its id, whereas SQL Server gives it a new one.
        return (int)(h & 0x3FFFFFFF) + 1000;
    }
}
