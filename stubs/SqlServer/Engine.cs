// Stands in for SQL Server's query processor for one connection: runs each T-SQL statement of a
// batch (parsed by ScriptDom) on SQLite and writes SQL Server's answer (typed result sets, row
// counts, errors) as TDS tokens. Holds the session's database, variables, transaction and identity.
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed class Var { public SqlType Type; public object Value; public Var(SqlType t, object v) { Type = t; Value = v; } }
public enum ObjKind { Missing, Table, View, Function, Procedure, Catalog }
public sealed class ObjRef { public ObjKind Kind; public string Schema; public string Db; public string Name; public TableInfo Table; public string Definition; public string ModType; }

sealed class ReturnSignal : Exception { public int Value; public ReturnSignal(int v) { Value = v; } }
sealed class BreakSignal : Exception { }
sealed class ContinueSignal : Exception { }

public sealed partial class Engine : IDisposable
{
    public readonly Server Srv;
    public SqliteConnection Conn;
    public string Db;
    public string AppName;
    public int Spid;
    readonly HashSet<string> attached = new(StringComparer.OrdinalIgnoreCase);
    int seenVersion = -1;
    readonly Dictionary<string, TableInfo> tableCache = new(StringComparer.OrdinalIgnoreCase);

    public int TranCount; public long TranId; static long tranSeq = 0;
    public decimal? LastIdentity; public long RowCount; public int LastError;
    public bool FmtOnly, NoCount;
    public Dictionary<string, Var> Vars = new(StringComparer.OrdinalIgnoreCase);
    public TokenWriter W;
    public bool InProc;
    string curText = "";
    public (TableInfo table, List<string> cols, bool keepIdentity, bool fireTriggers, bool keepNulls)? PendingBulk;
    int depth;

    public Engine(Server srv, int spid) { Srv = srv; Spid = spid; }

    public void Dispose()
    {
        try { if (TranCount > 0) Server.Exec(Conn, "ROLLBACK"); } catch { }
        try { Conn?.Dispose(); } catch { }
    }

    // ------------------------------------------------------------ databases of the session
    public void Open(string db)
    {
        var canon = Srv.CanonicalName(db) ?? (Program.CreateOnDemand(Srv, db) ? Srv.CanonicalName(db) : null) ?? throw new SqlError(4060, 11, $"Cannot open database \"{db}\" requested by the login. The login failed.");
        var path = Srv.FileOf(canon);
        var c = Srv.Open(path);
        Conn?.Dispose();
        Conn = c; Db = canon; attached.Clear(); tableCache.Clear();
    }

    public void ChangeDb(string db)
    {
        var canon = Srv.CanonicalName(db) ?? (Program.CreateOnDemand(Srv, db) ? Srv.CanonicalName(db) : null) ?? throw new SqlError(911, 16, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        if (canon == Db) return;
        // SQL Server allows USE inside an open transaction, but here it fails with 3902, since
        // switching replaces the session's SQLite connection.
        if (TranCount > 0) throw new SqlError(3902, 16, "The stand-in cannot change database inside a transaction.");
        var old = Db;
        Open(canon);
        W.EnvChange(1, Db, old);
        W.Message(false, 5701, 2, 0, $"Changed database context to '{Db}'.");
    }

    void CheckVersion()
    {
        if (seenVersion != Srv.SchemaVersion)
        {
            seenVersion = Srv.SchemaVersion; tableCache.Clear();
            if (TranCount == 0 && attached.Count > 0)
            {
                foreach (var a in attached) try { Server.Exec(Conn, $"DETACH DATABASE {Q(a)}"); } catch { }
                attached.Clear();
            }
        }
    }

    void Bump() { Interlocked.Increment(ref Srv.SchemaVersion); seenVersion = Srv.SchemaVersion; tableCache.Clear(); }

    public string SchemaFor(string db)
    {
        if (db == null) return ctxDb == null || ctxDb.Equals(Db, StringComparison.OrdinalIgnoreCase) ? "main" : SchemaFor(ctxDb);
        if (db.Equals(Db, StringComparison.OrdinalIgnoreCase)) return "main";
        if (db.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) return "temp";
        var canon = Srv.CanonicalName(db);
        if (canon == null) return null;
        var alias = canon.ToLowerInvariant();
        if (!attached.Contains(alias))
        {
            // SQLite cannot attach a file while a transaction is open, so the first reference to
            // another database inside a transaction fails here, where SQL Server would simply read
            // it.
            if (TranCount > 0) throw new SqlError(3930, 16, $"The stand-in cannot open database '{canon}' inside a transaction; reference it once before BEGIN TRANSACTION.");
            if (attached.Count >= MaxAttached)
            {
                // SQLite attaches at most 10 files: let go of the one used longest ago
                var victim = mru.FirstOrDefault(a => attached.Contains(a) && !stmtAttached.Contains(a))
                             ?? throw new SqlError(3930, 16, "One statement uses more databases than the stand-in can open at once (10).");
                Server.Exec(Conn, $"DETACH DATABASE {Q(victim)}");
                attached.Remove(victim);
            }
            Server.Exec(Conn, $"ATTACH DATABASE @p AS {Q(alias)}", ("@p", Srv.FileOf(canon)));
            Server.EnsureSystemTables(Conn, Q(alias));
            attached.Add(alias);
        }
        mru.Remove(alias); mru.Add(alias); stmtAttached.Add(alias);
        return Q(alias);
    }

    const int MaxAttached = 10;
    readonly List<string> mru = new();
    readonly HashSet<string> stmtAttached = new(StringComparer.OrdinalIgnoreCase);

    void AttachAll()
    {
        CheckVersion();
        // the databases this session used most recently first, then the rest, while SQLite allows
        var order = Enumerable.Reverse(mru).Concat(Srv.Registry().Keys.Select(k => k.ToLowerInvariant())).Distinct().ToList();
        foreach (var db in order)
        {
            if (attached.Count >= MaxAttached) break;
            if (db.Equals(Db, StringComparison.OrdinalIgnoreCase) || attached.Contains(db) || Srv.CanonicalName(db) == null) continue;
            try { SchemaFor(db); } catch (SqliteException) { break; } catch (SqlError) { }
        }
        stmtAttached.Clear();
    }

    string DbOfSchema(string schema) => schema == "main" ? Db : schema == "temp" ? "tempdb" : Srv.CanonicalName(schema.Trim('"')) ?? schema.Trim('"');

    TableInfo CachedTable(string schema, string name)
    {
        var key = schema + "." + name;
        if (tableCache.TryGetValue(key, out var t)) return t;
        t = Catalog.Table(Conn, schema, name);
        if (t != null && schema != "temp") tableCache[key] = t;
        return t;
    }

    static readonly HashSet<string> SysNames = new(StringComparer.OrdinalIgnoreCase) { "sysobjects", "syscolumns", "sysdatabases", "sysaltfiles", "systypes", "sysindexes" };

    public ObjRef ResolveObject(SchemaObjectName so)
        => ResolveParts(so.DatabaseIdentifier?.Value, so.SchemaIdentifier?.Value, so.BaseIdentifier.Value);

    public ObjRef ResolveParts(string db, string sch, string name)
    {
        CheckVersion();
        if (name.StartsWith("#") || (inTrigger && db == null && sch == null && name.Equals("inserted", StringComparison.OrdinalIgnoreCase)))
        {
            var tt = Catalog.Table(Conn, "temp", name);
            return tt == null ? new ObjRef { Kind = ObjKind.Missing, Name = name, Schema = "temp" } : new ObjRef { Kind = ObjKind.Table, Schema = "temp", Name = tt.Name, Table = tt, Db = "tempdb" };
        }
        if ((sch != null && (sch.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) || sch.Equals("sys", StringComparison.OrdinalIgnoreCase))) || SysNames.Contains(name))
        {
            var d = db == null ? (ctxDb ?? Db) : Srv.CanonicalName(db) ?? db;
            return new ObjRef { Kind = ObjKind.Catalog, Db = d, Name = (sch != null && sch.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) ? "is_" : "") + name.ToLowerInvariant() };
        }
        // Past this point the schema part of the name is not used, so dbo.T and another schema's T
        // name the same table, while SQL Server keeps them apart.
        var schema = SchemaFor(db);
        if (schema == null) return new ObjRef { Kind = ObjKind.Missing, Name = name };
        var t = CachedTable(schema, name);
        var dbName = DbOfSchema(schema);
        if (t != null) return new ObjRef { Kind = ObjKind.Table, Schema = schema, Table = t, Name = t.Name, Db = dbName };
        using var cmd = Conn.CreateCommand();
        cmd.CommandText = $"SELECT name, type, definition FROM {schema}.__modules WHERE name = @n";
        cmd.Parameters.AddWithValue("@n", name);
        using var r = cmd.ExecuteReader();
        if (r.Read())
        {
            var type = r.GetString(1);
            return new ObjRef
            {
                Kind = type == "V" ? ObjKind.View : type == "P" ? ObjKind.Procedure : ObjKind.Function,
                Schema = schema, Name = r.GetString(0), Definition = r.GetString(2), Db = dbName, ModType = type
            };
        }
        return new ObjRef { Kind = ObjKind.Missing, Schema = schema, Name = name, Db = dbName };
    }

    public ObjRef ResolveObjectText(string text)
    {
        var parts = SplitName(text);
        if (parts.Count == 0) return null;
        string name = parts[^1], sch = parts.Count >= 2 ? parts[^2] : null, db = parts.Count >= 3 ? parts[^3] : null;
        if (db == "") db = null; if (sch == "") sch = null;
        if (db != null && db.Equals("tempdb", StringComparison.OrdinalIgnoreCase) && name.StartsWith("#")) db = null;
        try { var o = ResolveParts(db, sch, name); return o.Kind == ObjKind.Missing ? null : o; } catch (SqlError) { return null; }
    }

    public static List<string> SplitName(string text)
    {
        var res = new List<string>(); var sb = new StringBuilder(); bool br = false;
        foreach (var ch in text.Trim())
        {
            if (ch == '[' && !br) { br = true; continue; }
            if (ch == ']' && br) { br = false; continue; }
            if (ch == '.' && !br) { res.Add(sb.ToString().Trim()); sb.Clear(); continue; }
            sb.Append(ch);
        }
        res.Add(sb.ToString().Trim());
        return res;
    }

    int? ObjectIdOf(string text)
    {
        var o = ResolveObjectText(text);
        if (o == null || o.Kind == ObjKind.Catalog) return null;
        return Catalog.ObjectIdStable(o.Db ?? Db, o.Name);
    }

    string ColLength(string table, string col)
    {
        var o = ResolveObjectText(table);
        var c = o?.Table?.Col(col);
        if (c == null) return "NULL";
        var t = c.Type;
        int len = t.Length < 0 ? -1 : t.Name switch
        {
            "nvarchar" or "nchar" => t.Length * 2, "varchar" or "char" or "binary" or "varbinary" => t.Length,
            "int" or "real" or "smalldatetime" or "smallmoney" => 4, "bigint" or "float" or "datetime" or "money" => 8, "smallint" => 2, "tinyint" or "bit" => 1,
            "decimal" or "numeric" => t.Precision <= 9 ? 5 : t.Precision <= 19 ? 9 : t.Precision <= 28 ? 13 : 17,
            "uniqueidentifier" => 16, "date" => 3, "text" or "ntext" or "image" => 16, _ => 8
        };
        return len.ToString(Inv);
    }

    // ------------------------------------------------------------ views and inline functions
    static readonly Dictionary<string, TSqlFragment> parseCache = new();
    public static TSqlFragment ParseDef(string def)
    {
        lock (parseCache)
        {
            if (parseCache.TryGetValue(def, out var f)) return f;
            f = Parse(def, out var errs);
            if (errs.Count > 0) throw new SqlError(102, 15, errs[0].Message);
            parseCache[def] = f;
            return f;
        }
    }

    public static TSqlFragment Parse(string text, out IList<ParseError> errors)
    {
        var p = new TSql160Parser(true);
        using var sr = new StringReader(text);
        return p.Parse(sr, out errors);
    }

    static T FirstStatement<T>(TSqlFragment f) where T : TSqlStatement
        => (f as TSqlScript)?.Batches.SelectMany(b => b.Statements).OfType<T>().FirstOrDefault();

    string ExpandView(ObjRef obj, out List<Column> cols)
    {
        if (++depth > 32) throw new SqlError(217, 16, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
        var saved = ctxDb;
        try
        {
            var v = FirstStatement<ViewStatementBody>(ParseDef(obj.Definition)) ?? throw new SqlError(208, 16, $"Invalid object name '{obj.Name}'.");
            ctxDb = obj.Db;
            var sql = TQuery(v.SelectStatement.QueryExpression, null, out cols);
            if (v.Columns?.Count > 0)
            {
                var names = v.Columns.Select(c => c.Value).ToList();
                var inner = cols;
                sql = "SELECT " + string.Join(", ", inner.Select((c, i) => $"__v.{Q(ColAlias(c, i))} AS {Q(names[i])}")) + $" FROM ({sql}) AS __v";
                cols = inner.Select((c, i) => new Column(names[i], c.Type, c.Nullable)).ToList();
            }
            var twice = cols.GroupBy(c => c.Name, StringComparer.OrdinalIgnoreCase).FirstOrDefault(g => g.Key != "" && g.Count() > 1);
            if (twice != null) throw new SqlError(4506, 16, $"Column names in each view or function must be unique. Column name '{twice.Key}' in view or function '{obj.Name}' is specified more than once.");
            return sql;
        }
        finally { ctxDb = saved; depth--; }
    }

    string ExpandFunction(ObjRef obj, IList<ScalarExpression> args, Scope outer, out List<Column> cols)
    {
        if (++depth > 32) throw new SqlError(217, 16, "Maximum nesting level exceeded (limit 32).");
        var saved = ctxDb;
        try
        {
            var f = FirstStatement<FunctionStatementBody>(ParseDef(obj.Definition));
            if (f?.ReturnType is not SelectFunctionReturnType sr) throw new SqlError(208, 16, $"Only inline table-valued functions are supported by the stand-in ('{obj.Name}').");
            var map = new Dictionary<string, (string, SqlType)>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < f.Parameters.Count; i++)
            {
                var p = f.Parameters[i];
                var pt = TypeOf(p.DataType);
                string sql;
                if (i < args.Count && args[i] is not DefaultLiteral)
                {
                    sql = TExpr(args[i], outer, out var at);
                    sql = CoerceTo(args[i], sql, at, pt);
                }
                else if (p.Value != null) sql = TExpr(p.Value, new Scope(), out _);
                else throw new SqlError(313, 16, $"An insufficient number of arguments were supplied for the procedure or function {obj.Name}.");
                map[p.VariableName.Value.ToLowerInvariant()] = (sql, pt);
            }
            subst.Push(map);
            ctxDb = obj.Db;
            try { return TQuery(sr.SelectStatement.QueryExpression, null, out cols); }
            finally { subst.Pop(); }
        }
        finally { ctxDb = saved; depth--; }
    }

    // ------------------------------------------------------------ catalog views
    public string CatalogRows(string what, out List<Column> cols) => CatalogView(new ObjRef { Kind = ObjKind.Catalog, Name = what, Db = ctxDb ?? Db }, out cols);

    List<(string name, string type, string def)> ObjectsOf(string schema)
    {
        var list = new List<(string, string, string)>();
        using var cmd = Conn.CreateCommand();
        cmd.CommandText = $"SELECT name, 'U', NULL FROM {schema}.sqlite_master WHERE type='table' AND name NOT LIKE '\\_\\_%' ESCAPE '\\' AND name NOT LIKE 'sqlite%' UNION ALL SELECT name, type, definition FROM {schema}.__modules";
        using var r = cmd.ExecuteReader();
        while (r.Read()) list.Add((r.GetString(0), r.GetString(1), r.IsDBNull(2) ? null : r.GetString(2)));
        return list;
    }

    readonly Dictionary<string, (int ver, string sql, List<Column> cols)> catalogCache = new(StringComparer.OrdinalIgnoreCase);

    string CatalogView(ObjRef obj, out List<Column> cols)
    {
        CheckVersion();
        var key = obj.Db + "|" + obj.Name;
        if (catalogCache.TryGetValue(key, out var hit) && hit.ver == Srv.SchemaVersion && obj.Name is not ("databases" or "sysdatabases" or "master_files" or "sysaltfiles"))
        { cols = hit.cols.Select(c => new Column(c.Name, c.Type, c.Nullable)).ToList(); return hit.sql; }
        int ver = Srv.SchemaVersion;
        var savedCtes = ctes; var savedCteCols = cteCols;
        ctes = new(); cteCols = new(StringComparer.OrdinalIgnoreCase);
        string sql;
        try { sql = BuildCatalogView(obj, out cols); }
        finally { ctes = savedCtes; cteCols = savedCteCols; }
        catalogCache[key] = (ver, sql, cols.Select(c => new Column(c.Name, c.Type, c.Nullable)).ToList());
        return sql;
    }

    string BuildCatalogView(ObjRef obj, out List<Column> cols)
    {
        string db = obj.Db;
        var nv = new SqlType("nvarchar", 128); var i32 = SqlType.Int;
        var rows = new List<object[]>();
        string name = obj.Name;
        if (name is "databases" or "sysdatabases" or "master_files" or "sysaltfiles" or "database_files" or "sysfiles")
        {
            var reg = Srv.Registry();
            if (name is "databases" or "sysdatabases")
            {
                cols = new() { new("name", nv), new(name == "databases" ? "database_id" : "dbid", i32), new("state_desc", new SqlType("nvarchar", 60)), new("state", new SqlType("tinyint")), new("filename", new SqlType("nvarchar", 260)), new("create_date", SqlType.DateTime), new("user_access_desc", new SqlType("nvarchar", 60)), new("recovery_model_desc", new SqlType("nvarchar", 60)), new("compatibility_level", new SqlType("tinyint")), new("collation_name", nv) };
                // Every database reports the same fixed state, access mode, recovery model,
                // compatibility level and collation, and create_date is the file's creation time,
                // unlike SQL Server, which reports each database's own settings.
                foreach (var kv in reg) rows.Add(new object[] { kv.Key, DbId(kv.Key), "ONLINE", 0L, kv.Value, File.Exists(kv.Value) ? File.GetCreationTime(kv.Value).ToString(SqlType.DateFmt, Inv) : null, "MULTI_USER", "SIMPLE", 120L, "Arabic_CI_AS" });
            }
            else
            {
                cols = new() { new("database_id", i32), new("dbid", i32), new("file_id", i32), new("fileid", i32), new("name", nv), new("physical_name", new SqlType("nvarchar", 260)), new("filename", new SqlType("nvarchar", 260)), new("type", new SqlType("tinyint")), new("type_desc", new SqlType("nvarchar", 60)), new("size", i32) };
                foreach (var kv in reg)
                {
                    if (name is "database_files" or "sysfiles" && !kv.Key.Equals(db, StringComparison.OrdinalIgnoreCase)) continue;
                    long id = DbId(kv.Key); long size = File.Exists(kv.Value) ? new FileInfo(kv.Value).Length / 8192 : 0;
                    rows.Add(new object[] { id, id, 1L, 1L, kv.Key, kv.Value, kv.Value, 0L, "ROWS", size });
                    var log = Path.ChangeExtension(kv.Value, null) + "_log.ldf";
                    // Each database also gets an invented log-file row of size 0 whose path need
                    // not exist, and the data size is the SQLite file length in 8 KB pages, where
                    // SQL Server lists its real files and sizes.
                    rows.Add(new object[] { id, id, 2L, 2L, kv.Key + "_log", log, log, 1L, "LOG", 0L });
                }
            }
            return Rows(cols, rows);
        }
        var schema = SchemaFor(db.Equals("tempdb", StringComparison.OrdinalIgnoreCase) ? null : db) ?? throw new SqlError(208, 16, $"Invalid object name '{db}'.");
        var objs = ObjectsOf(schema);
        string TypeDesc(string t) => t switch { "U" => "USER_TABLE", "V" => "VIEW", "P" => "SQL_STORED_PROCEDURE", "IF" => "SQL_INLINE_TABLE_VALUED_FUNCTION", "TF" => "SQL_TABLE_VALUED_FUNCTION", "FN" => "SQL_SCALAR_FUNCTION", "D" => "DEFAULT_CONSTRAINT", "PK" => "PRIMARY_KEY_CONSTRAINT", _ => "USER_TABLE" };
        switch (name)
        {
            case "is_tables":
                cols = new() { new("TABLE_CATALOG", nv), new("TABLE_SCHEMA", nv), new("TABLE_NAME", nv), new("TABLE_TYPE", new SqlType("varchar", 10)) };
                // All objects are reported in schema dbo, and sys.schemas lists only dbo, whereas
                // SQL Server lists every schema and the objects in it.
                foreach (var o in objs.Where(o => o.type is "U" or "V")) rows.Add(new object[] { db, "dbo", o.name, o.type == "U" ? "BASE TABLE" : "VIEW" });
                break;
            case "is_views":
                cols = new() { new("TABLE_CATALOG", nv), new("TABLE_SCHEMA", nv), new("TABLE_NAME", nv), new("VIEW_DEFINITION", new SqlType("nvarchar", 4000)) };
                foreach (var o in objs.Where(o => o.type == "V")) rows.Add(new object[] { db, "dbo", o.name, o.def });
                break;
            case "is_routines":
                cols = new() { new("ROUTINE_CATALOG", nv), new("ROUTINE_SCHEMA", nv), new("ROUTINE_NAME", nv), new("SPECIFIC_NAME", nv), new("ROUTINE_TYPE", new SqlType("nvarchar", 20)), new("ROUTINE_DEFINITION", new SqlType("nvarchar", 4000)) };
                foreach (var o in objs.Where(o => o.type is "P" or "IF" or "FN" or "TF")) rows.Add(new object[] { db, "dbo", o.name, o.name, o.type == "P" ? "PROCEDURE" : "FUNCTION", o.def });
                break;
            case "is_columns":
            case "columns":
            case "syscolumns":
                {
                    bool isInfo = name == "is_columns";
                    cols = isInfo
                        ? new() { new("TABLE_CATALOG", nv), new("TABLE_SCHEMA", nv), new("TABLE_NAME", nv), new("COLUMN_NAME", nv), new("ORDINAL_POSITION", i32), new("COLUMN_DEFAULT", new SqlType("nvarchar", 4000)), new("IS_NULLABLE", new SqlType("varchar", 3)), new("DATA_TYPE", nv), new("CHARACTER_MAXIMUM_LENGTH", i32), new("NUMERIC_PRECISION", new SqlType("tinyint")), new("NUMERIC_SCALE", i32), new("COLLATION_NAME", nv) }
                        : new() { new("object_id", i32), new("id", i32), new("name", nv), new("column_id", i32), new("colid", i32), new("system_type_id", new SqlType("tinyint")), new("xtype", new SqlType("tinyint")), new("max_length", new SqlType("smallint")), new("length", new SqlType("smallint")), new("precision", new SqlType("tinyint")), new("scale", new SqlType("tinyint")), new("is_nullable", SqlType.Bit), new("isnullable", i32), new("is_identity", SqlType.Bit) };
                    foreach (var o in objs.Where(o => o.type is "U" or "V"))
                    {
                        List<(string n, SqlType t, bool nn, string d, bool id)> cl;
                        if (o.type == "U")
                        {
                            var ti = CachedTable(schema, o.name);
                            cl = ti.Cols.Select(c => (c.Name, c.Type, c.NotNull, c.Default, c.Name.Equals(ti.IdentityCol, StringComparison.OrdinalIgnoreCase))).ToList();
                        }
                        else
                        {
                            try { ExpandView(new ObjRef { Name = o.name, Definition = o.def, Db = db }, out var vc); cl = vc.Select(c => (c.Name, c.Type, false, (string)null, false)).ToList(); }
                            catch (SqlError) { continue; }
                        }
                        int oid = Catalog.ObjectIdStable(db, o.name);
                        for (int i = 0; i < cl.Count; i++)
                        {
                            var c = cl[i];
                            long? maxLen = c.t.IsString || c.t.IsBinary ? c.t.Length : null;
                            if (isInfo)
                                rows.Add(new object[] { db, "dbo", o.name, c.n, (long)(i + 1), c.d, c.nn ? "NO" : "YES", c.t.Name, maxLen, c.t.IsNumeric ? (long)(c.t.IsDecimal ? c.t.Precision : c.t.Name == "int" ? 10 : c.t.Name == "bigint" ? 19 : c.t.Name == "float" ? 53 : 5) : null, c.t.IsDecimal ? (long)c.t.Scale : c.t.IsInteger ? 0L : null, c.t.IsString ? "Arabic_CI_AS" : null });
                            else
                            {
                                // Every column that is neither string nor binary reports length 8
                                // here, where SQL Server gives each type's own size, for example 4
                                // for int and 1 for bit.
                                long ml = c.t.Length < 0 ? -1 : c.t.IsUnicode ? c.t.Length * 2 : c.t.IsString || c.t.IsBinary ? c.t.Length : 8;
                                rows.Add(new object[] { (long)oid, (long)oid, c.n, (long)(i + 1), (long)(i + 1), (long)TypeId(c.t), (long)TypeId(c.t), ml, ml, (long)c.t.Precision, (long)c.t.Scale, c.nn ? 0L : 1L, c.nn ? 0L : 1L, c.id ? 1L : 0L });
                            }
                        }
                    }
                    break;
                }
            case "objects": case "all_objects": case "tables": case "views": case "procedures": case "sysobjects": case "default_constraints": case "key_constraints":
                {
                    cols = new() { new("name", nv), new("object_id", i32), new("id", i32), new("type", new SqlType("char", 2)), new("xtype", new SqlType("char", 2)), new("type_desc", new SqlType("nvarchar", 60)), new("schema_id", i32), new("uid", i32), new("parent_object_id", i32), new("parent_obj", i32), new("parent_column_id", i32), new("definition", new SqlType("nvarchar", 4000)), new("create_date", SqlType.DateTime), new("modify_date", SqlType.DateTime), new("crdate", SqlType.DateTime), new("is_ms_shipped", SqlType.Bit) };
                    // create_date and modify_date are the time of this query for every object, not
                    // stored times as in SQL Server.
                    var now = DateTime.Now.ToString(SqlType.DateFmt, Inv);
                    foreach (var o in objs)
                    {
                        int oid = Catalog.ObjectIdStable(db, o.name);
                        rows.Add(new object[] { o.name, (long)oid, (long)oid, o.type.PadRight(2), o.type.PadRight(2), TypeDesc(o.type), 1L, 1L, 0L, 0L, 0L, null, now, now, now, 0L });
                        if (o.type == "U" && name is "objects" or "all_objects" or "sysobjects" or "default_constraints" or "key_constraints")
                        {
                            var ti = CachedTable(schema, o.name);
                            for (int i = 0; i < ti.Cols.Count; i++)
                                if (ti.Cols[i].Default != null)
                                {
                                    var dn = DefaultName(ti.Name, ti.Cols[i].Name);
                                    rows.Add(new object[] { dn, (long)Catalog.ObjectIdStable(db, dn), (long)Catalog.ObjectIdStable(db, dn), "D ", "D ", "DEFAULT_CONSTRAINT", 1L, 1L, (long)oid, (long)oid, (long)(i + 1), ti.Cols[i].Default, now, now, now, 0L });
                                }
                            if (ti.Cols.Any(c => c.Pk > 0))
                            {
                                // A primary key always appears as PK_ plus the table name, while
                                // SQL Server uses the name given in the DDL or generates one of
                                // the form PK__table__hex.
                                var pn = "PK_" + ti.Name;
                                rows.Add(new object[] { pn, (long)Catalog.ObjectIdStable(db, pn), (long)Catalog.ObjectIdStable(db, pn), "PK", "PK", "PRIMARY_KEY_CONSTRAINT", 1L, 1L, (long)oid, (long)oid, 0L, null, now, now, now, 0L });
                            }
                        }
                    }
                    string filter = name switch { "tables" => "U ", "views" => "V ", "procedures" => "P ", "default_constraints" => "D ", "key_constraints" => "PK", _ => null };
                    if (filter != null) rows = rows.Where(r => (string)r[3] == filter).ToList();
                    break;
                }
            case "schemas":
                cols = new() { new("name", nv), new("schema_id", i32), new("principal_id", i32) };
                rows.Add(new object[] { "dbo", 1L, 1L });
                break;
            case "types": case "systypes":
                cols = new() { new("name", nv), new("system_type_id", new SqlType("tinyint")), new("user_type_id", i32), new("xtype", new SqlType("tinyint")) };
                foreach (var tn in new[] { "int", "bigint", "smallint", "tinyint", "bit", "decimal", "numeric", "float", "real", "money", "datetime", "nvarchar", "varchar", "nchar", "char", "ntext", "text", "image", "varbinary", "binary", "uniqueidentifier", "date" })
                { var id = TypeId(SqlType.Parse(tn)); rows.Add(new object[] { tn, (long)id, (long)id, (long)id }); }
                break;
            default:
                // A catalog view not handled above yields an empty result with only name and
                // object_id columns, where SQL Server raises error 208 for an unknown object.
                cols = new() { new("name", nv), new("object_id", i32) };
                break;
        }
        return Rows(cols, rows);
    }

    /// <summary>The name SQL Server gives an unnamed default constraint: DF__table__colum__hash.</summary>
    public static string DefaultName(string table, string col)
        => $"DF__{(table.Length > 9 ? table.Substring(0, 9) : table)}__{(col.Length > 5 ? col.Substring(0, 5) : col)}__{Catalog.ObjectIdStable(table, col):X8}";
    /// <summary>
    /// Database ids other than master's are hashed from the name into the range 5 to 30004, so
    /// tempdb, model and msdb do not get 2, 3 and 4, and ids do not follow creation order as they
    /// do in SQL Server.
    /// </summary>
    static long DbId(string name) => name.Equals("master", StringComparison.OrdinalIgnoreCase) ? 1 : Catalog.ObjectIdStable("db", name) % 30000 + 5;

    static int TypeId(SqlType t) => t.Name switch
    {
        "int" => 56, "bigint" => 127, "smallint" => 52, "tinyint" => 48, "bit" => 104, "decimal" => 106, "numeric" => 108, "float" => 62, "real" => 59,
        "money" => 60, "smallmoney" => 122, "datetime" => 61, "smalldatetime" => 58, "date" => 40, "time" => 41, "datetime2" => 42, "nvarchar" => 231, "varchar" => 167,
        "nchar" => 239, "char" => 175, "ntext" => 99, "text" => 35, "image" => 34, "varbinary" => 165, "binary" => 173, "uniqueidentifier" => 36, _ => 231
    };

    static string Rows(List<Column> cols, List<object[]> rows)
    {
        string V(object v) => v switch { null => "NULL", string s => Lit(s), long l => l.ToString(Inv), int i => i.ToString(Inv), double d => d.ToString("R", Inv), _ => Lit(v.ToString()) };
        if (rows.Count == 0) return "SELECT " + string.Join(", ", cols.Select(c => "NULL AS " + Q(c.Name))) + " WHERE 0";
        var sb = new StringBuilder("SELECT " + string.Join(", ", cols.Select((c, i) => $"column{i + 1} AS {Q(c.Name)}")) + " FROM (VALUES ");
        sb.Append(string.Join(", ", rows.Select(r => "(" + string.Join(", ", r.Select(V)) + ")")));
        return sb.Append(')').ToString();
    }
}
