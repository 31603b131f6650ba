// Stands in for SQL Server's statement execution: DML (through views too), DDL, variables and flow
// control, stored procedures, transactions, and the database-file statements (CREATE/DROP/ALTER
// DATABASE, BACKUP, RESTORE, sp_attach_db), run on SQLite.
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed partial class Engine
{
    byte DoneTok => InProc ? (byte)0xFF : (byte)0xFD;
    const int MORE = 0x01, ERR = 0x02, COUNT = 0x10;

    static readonly Regex NoBrowse = new(@"\bSET\s+NO_BROWSETABLE\s+(ON|OFF)\s*;?", RegexOptions.IgnoreCase);

    /// <summary>Runs a batch text; writes every statement's tokens with DONE(MORE). Throws SqlError to abort.</summary>
    public void RunBatch(string text)
    {
        text = NoBrowse.Replace(text, " ");
        var frag = Parse(text, out var errors);
        if (errors.Count > 0) { var e = errors[0]; throw new SqlError(102, 15, e.Message) { State = 1 }; }
        var saved = curText; curText = text;
        try
        {
            foreach (var b in ((TSqlScript)frag).Batches) RunList(b.Statements);
        }
        catch (ReturnSignal) { }
        finally { curText = saved; }
    }

    static readonly HashSet<int> StatementOnly = new() { 2627, 2601, 515, 547, 8152, 50000, 3701, 2714, 4902, 5074, 4924 };

    void RunList(IList<TSqlStatement> list)
    {
        foreach (var st in list)
        {
            try { RunStatement(st); LastError = 0; }
            catch (SqlError e) when (StatementOnly.Contains(e.Number) && e.Class < 20)
            {
                LastError = e.Number;
                W.Message(true, e.Number, (byte)e.State, (byte)e.Class, e.Message, InProc ? "" : "", 1);
                W.Done(DoneTok, MORE | ERR, 0, 0);
                ErrorsSent = true;
            }
        }
    }
    public bool ErrorsSent;

    SqlError Map(SqliteException ex)
    {
        var m = ex.Message;
        int i = m.IndexOf("Error ", StringComparison.Ordinal);
        var msg = Regex.Replace(m, @"^SQLite Error \d+: '(.*)'\.?$", "$1", RegexOptions.Singleline);
        if (msg.Contains("no such table")) return new SqlError(208, 16, $"Invalid object name '{msg.Substring(msg.LastIndexOf(':') + 1).Trim().Split('.').Last()}'.");
        if (msg.Contains("no such column")) return new SqlError(207, 16, $"Invalid column name '{msg.Substring(msg.LastIndexOf(':') + 1).Trim().Split('.').Last()}'.");
        // Every SQLite UNIQUE failure becomes error 2627 with a generic text that names no
        // constraint, object or key value. SQL Server raises 2601 for a duplicate in a unique
        // index and 2627 for a PRIMARY KEY or UNIQUE constraint, naming the constraint, the object
        // and the duplicate value.
        if (msg.Contains("UNIQUE constraint failed")) return new SqlError(2627, 14, $"Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object. ({msg})");
        if (msg.Contains("NOT NULL constraint failed"))
        {
            var tc = msg.Substring(msg.LastIndexOf(':') + 1).Trim().Split('.');
            return new SqlError(515, 16, $"Cannot insert the value NULL into column '{tc.Last()}', table '{Db}.dbo.{tc.First()}'; column does not allow nulls. INSERT fails.");
        }
        if (msg.Contains("would be truncated")) return new SqlError(8152, 16, "String or binary data would be truncated.\r\nThe statement has been terminated.");
        if (msg.Contains("Divide by zero")) return new SqlError(8134, 16, "Divide by zero error encountered.");
        if (msg.Contains("Conversion failed")) return new SqlError(msg.Contains("date") ? 241 : 245, 16, msg);
        if (msg.Contains("Error converting")) return new SqlError(8114, 16, msg);
        if (msg.Contains("database is locked") || msg.Contains("busy")) return new SqlError(1222, 16, "Lock request time out period exceeded.");
        if (msg.Contains("syntax error")) return new SqlError(102, 15, "Incorrect syntax (stand-in translation): " + msg);
        return new SqlError(50000, 16, msg);
    }

    SqliteCommand Cmd(string sql)
    {
        var c = Conn.CreateCommand();
        sql = With() + sql;
        c.CommandText = sql;
        foreach (var v in UsedVars)
            if (Vars.TryGetValue(v, out var var)) c.Parameters.AddWithValue(ParamName(v), var.Value ?? DBNull.Value);
        if (Srv.Verbose) Console.Error.WriteLine("  sqlite> " + sql);
        return c;
    }

    string With() => ctes.Count > 0 ? "WITH " + string.Join(", ", ctes.Select(x => $"{Q(x.name)} AS ({x.sql})")) + " " : "";

    int NonQuery(string sql)
    {
        using var c = Cmd(sql);
        try { return c.ExecuteNonQuery(); } catch (SqliteException ex) { throw Map(ex); }
    }

    List<object[]> Query(string sql, int ncols)
    {
        using var c = Cmd(sql);
        var rows = new List<object[]>();
        try
        {
            using var r = c.ExecuteReader();
            while (r.Read())
            {
                var row = new object[ncols];
                for (int i = 0; i < ncols && i < r.FieldCount; i++) row[i] = r.IsDBNull(i) ? null : r.GetValue(i);
                rows.Add(row);
            }
        }
        catch (SqliteException ex) { throw Map(ex); }
        return rows;
    }

    /// <summary>Runs a translated query and sends its rows as a result set.</summary>
    public void SendQuery(string sql, List<Column> cols)
    {
        List<object[]> rows = FmtOnly ? new() : Query(sql, cols.Count);
        if (capture != null) { capture.AddRange(rows); RowCount = rows.Count; return; }
        for (int i = 0; i < cols.Count; i++)
        {
            if (!cols[i].Type.IsUnknown) continue;
            cols[i] = new Column(cols[i].Name, Infer(rows, i), true);
        }
        // Outside FMTONLY, every column is sent as nullable whatever the table defines. SQL
        // Server's column metadata marks NOT NULL columns as not nullable.
        var outCols = cols.Select(c => new Column(c.Name, c.Type, FmtOnly ? c.Nullable : true) { Identity = c.Identity }).ToList();
        W.ColMetadata(outCols);
        foreach (var row in rows)
        {
            W.B(0xD1);
            for (int i = 0; i < outCols.Count; i++)
            {
                object v;
                try { v = outCols[i].Type.ToClr(row[i]); }
                catch (SqlError) { throw; }
                catch (Exception) { v = null; }
                W.Value(outCols[i].Type, outCols[i].Nullable, v);
            }
        }
        RowCount = rows.Count;
        W.Done(DoneTok, MORE | COUNT, 0xC1, rows.Count);
    }

    static SqlType Infer(List<object[]> rows, int i)
    {
        bool anyLong = false, anyBig = false, anyDouble = false, anyText = false, anyBlob = false; int maxLen = 1;
        foreach (var r in rows)
            switch (r[i])
            {
                case long l: anyLong = true; if (l is > int.MaxValue or < int.MinValue) anyBig = true; break;
                case double: anyDouble = true; break;
                case string s: anyText = true; maxLen = Math.Max(maxLen, s.Length); break;
                case byte[]: anyBlob = true; break;
            }
        if (anyBlob) return new SqlType("varbinary", -1);
        if (anyText) return new SqlType("nvarchar", maxLen > 4000 ? -1 : Math.Max(maxLen, 1));
        if (anyDouble) return SqlType.Float;
        if (anyBig) return SqlType.BigInt;
        return SqlType.Int;
    }

    void Done(int cmd, long count, bool counted = true)
        => W.Done(DoneTok, MORE | (counted && !NoCount ? COUNT : 0), cmd, count);

    // ------------------------------------------------------------ statements
    void RunStatement(TSqlStatement st)
    {
        UsedVars.Clear(); ctes.Clear(); cteCols.Clear(); localCtes.Clear(); stmtAttached.Clear();
        if (st is StatementWithCtesAndXmlNamespaces sw) DeclareCtes(sw.WithCtesAndXmlNamespaces);
        LastAssignments = null;
        if (Srv.Verbose) Console.Error.WriteLine($"[{Spid}] {st.GetType().Name}: {Frag(st).Replace('\n', ' ')}");
        if (FmtOnly && st is InsertStatement or UpdateStatement or DeleteStatement or CreateTableStatement or DropTableStatement or AlterTableStatement) { Done(0xC1, 0, false); return; }
        switch (st)
        {
            case SelectStatement ss: Select(ss); return;
            case InsertStatement ins: Insert(ins.InsertSpecification); return;
            case UpdateStatement us: Update(us.UpdateSpecification); return;
            case DeleteStatement ds: Delete(ds.DeleteSpecification); return;
            case DeclareVariableStatement dv:
                foreach (var d in dv.Declarations)
                {
                    var t = TypeOf(d.DataType);
                    Vars[d.VariableName.Value] = new Var(t, null);
                    if (d.Value != null) Vars[d.VariableName.Value].Value = Eval(d.Value, t);
                }
                return;
            case SetVariableStatement sv: SetVar(sv); return;
            case IfStatement ifs:
                if (EvalBool(ifs.Predicate)) RunOne(ifs.ThenStatement);
                else if (ifs.ElseStatement != null) RunOne(ifs.ElseStatement);
                return;
            case WhileStatement ws:
                // The loop stops after one million passes even while its condition still holds,
                // and then carries on as if the loop had ended normally. SQL Server puts no limit
                // on WHILE iterations.
                for (int n = 0; n < 1_000_000 && EvalBool(ws.Predicate); n++)
                {
                    try { RunOne(ws.Statement); }
                    catch (BreakSignal) { break; }
                    catch (ContinueSignal) { }
                }
                return;
            case BreakStatement: throw new BreakSignal();
            case ContinueStatement: throw new ContinueSignal();
            case BeginEndBlockStatement be: RunList(be.StatementList.Statements); return;
            case TryCatchStatement tc:
                try { RunList(tc.TryStatements.Statements); }
                catch (SqlError e) { LastError = e.Number; lastCaught = e; RunList(tc.CatchStatements.Statements); }
                return;
            case ReturnStatement rs:
                throw new ReturnSignal(rs.Expression == null ? 0 : (int)SqlType.ToLong(Eval(rs.Expression, SqlType.Int) ?? 0L));
            case PrintStatement ps: W.Message(false, 0, 1, 0, SqlType.ToText(Eval(ps.Expression, SqlType.NVarCharMax)) ?? ""); return;
            case RaiseErrorStatement re:
                {
                    var msg = SqlType.ToText(Eval(re.FirstParameter, SqlType.NVarCharMax)) ?? "";
                    // Only the message and the severity are used here. A state argument and any
                    // further arguments are ignored, so %s or %d placeholders stay in the text as
                    // written, and a numeric first argument is sent as text. SQL Server
                    // substitutes the arguments into the message and looks a message number up in
                    // sys.messages.
                    int sev = (int)SqlType.ToLong(Eval(re.SecondParameter, SqlType.Int) ?? 16L);
                    if (sev > 10) throw new SqlError(50000, sev, msg);
                    W.Message(false, 50000, 1, (byte)sev, msg); return;
                }
            case ThrowStatement th:
                if (th.ErrorNumber == null) throw lastCaught ?? new SqlError(50000, 16, "");
                throw new SqlError((int)SqlType.ToLong(Eval(th.ErrorNumber, SqlType.Int)), 16, SqlType.ToText(Eval(th.Message, SqlType.NVarCharMax)));
            case UseStatement us: ChangeDb(us.DatabaseName.Value); return;
            case BeginTransactionStatement: BeginTran(); return;
            case CommitTransactionStatement: CommitTran(); return;
            case RollbackTransactionStatement: RollbackTran(); return;
            // SAVE TRANSACTION does nothing, so no savepoint exists, and ROLLBACK TRANSACTION with
            // a savepoint name still rolls back the whole transaction because RollbackTran is
            // called without the name. In SQL Server the savepoint is kept, and rolling back to it
            // leaves the transaction open.
            case SaveTransactionStatement: return;
            case PredicateSetStatement pss:
                // Of the options a PredicateSetStatement carries, only NOCOUNT and FMTONLY take
                // effect here. Others such as XACT_ABORT or ANSI_NULLS are accepted and ignored,
                // while SQL Server applies them; with XACT_ABORT ON, for instance, most run-time
                // errors roll back the transaction.
                if ((pss.Options & SetOptions.NoCount) != 0) NoCount = pss.IsOn;
                if ((pss.Options & SetOptions.FmtOnly) != 0) FmtOnly = pss.IsOn;
                return;
            case CreateTableStatement ct: CreateTable(ct); return;
            case AlterTableAddTableElementStatement aa: AlterAdd(aa); return;
            case AlterTableAlterColumnStatement ac: AlterColumn(ac); return;
            case AlterTableDropTableElementStatement ad: AlterDrop(ad); return;
            case AlterTableStatement: return; // CHECK/NOCHECK CONSTRAINT, SET (...): nothing to keep
            case DropTableStatement dt: DropTables(dt); return;
            case TruncateTableStatement tt: Truncate(tt); return;
            case ViewStatementBody vb: SaveModule(vb.SchemaObjectName, "V", vb); return;
            case ProcedureStatementBody pb: SaveModule(pb.ProcedureReference.Name, "P", pb); return;
            case FunctionStatementBody fb: SaveModule(fb.Name, fb.ReturnType is SelectFunctionReturnType ? "IF" : fb.ReturnType is TableValuedFunctionReturnType ? "TF" : "FN", fb); return;
            case DropViewStatement dv2: DropModules(dv2.Objects, dv2.IsIfExists, "view"); return;
            case DropProcedureStatement dp: DropModules(dp.Objects, dp.IsIfExists, "procedure"); return;
            case DropFunctionStatement df: DropModules(df.Objects, df.IsIfExists, "function"); return;
            case CreateIndexStatement ci: CreateIndex(ci); return;
            // DROP INDEX, ALTER INDEX and the statistics statements are accepted and change
            // nothing. SQL Server removes the index on DROP INDEX, whereas here an index made by
            // CreateIndex stays in the SQLite file, and a unique one keeps rejecting duplicates.
            case DropIndexStatement: case AlterIndexStatement: case CreateStatisticsStatement: case UpdateStatisticsStatement: return;
            case TriggerStatementBody tb: SaveTrigger(tb); return;
            case DropTriggerStatement dtr: foreach (var so in dtr.Objects) DropTrigger(SchemaFor(so.DatabaseIdentifier?.Value), so.BaseIdentifier.Value); Done(0, 0, false); return;
            // ENABLE and DISABLE TRIGGER have no effect, so a stored INSERT trigger keeps firing
            // after DISABLE TRIGGER. SQL Server stops firing a disabled trigger until it is
            // enabled again.
            case EnableDisableTriggerStatement: return;
            case ExecuteStatement ex: Execute(ex.ExecuteSpecification); return;
            case DbccStatement db: Dbcc(db); return;
            case BackupDatabaseStatement bk: Backup(bk); return;
            // BACKUP LOG is accepted and writes nothing, unlike SQL Server, which writes a log
            // backup to the named device.
            case BackupTransactionLogStatement: return;
            case RestoreStatement rs2: Restore(rs2); return;
            case CreateDatabaseStatement cd: CreateDatabase(cd); return;
            case AlterDatabaseModifyNameStatement mn: RenameDatabase(mn.DatabaseName.Value, mn.NewDatabaseName.Value); return;
            case AlterDatabaseStatement: return; // SET SINGLE_USER / MULTI_USER, options: no effect here
            case DropDatabaseStatement dd: foreach (var d in dd.Databases) DropDatabase(d.Value, dd.IsIfExists); return;
            case InsertBulkStatement ib: InsertBulk(ib); return;
            // These statements return at once with no effect: WAITFOR does not wait, KILL ends no
            // session, SHUTDOWN leaves the server running, and CHECKPOINT and RECONFIGURE change
            // nothing. SQL Server carries out each of them.
            case CheckpointStatement: case ShutdownStatement: case ReconfigureStatement: case KillStatement: case WaitForStatement: case SetCommandStatement: return;
            // These settings are accepted and kept nowhere. SET ROWCOUNT does not cap the rows
            // later statements return or change, and SET TEXTSIZE does not shorten returned text,
            // as both do in SQL Server. Isolation level and IDENTITY_INSERT settings are not
            // recorded.
            case SetIdentityInsertStatement: case SetTransactionIsolationLevelStatement: case SetRowCountStatement: case SetTextSizeStatement: case SetOnOffStatement: return;
            // GOTO does not jump here; execution simply goes on with the next statement. SQL
            // Server continues at the named label and skips the statements in between.
            case GoToStatement: case LabelStatement: return;
            // Login, user and permission statements succeed without creating or checking anything.
            // SQL Server creates the principals and enforces the permissions granted or denied.
            case CreateLoginStatement: case CreateUserStatement: case AlterLoginStatement: case AlterUserStatement: case GrantStatement: case RevokeStatement: case DenyStatement: case DropUserStatement: case DropLoginStatement: case AlterAuthorizationStatement: return;
        }
        // Any other statement class whose name begins with Set is accepted and ignored here,
        // whatever option it sets. SQL Server applies each such option.
        if (st.GetType().Name.StartsWith("Set")) return;
        throw new SqlError(40000, 16, $"The SQL Server stand-in does not support {st.GetType().Name}.");
    }

    SqlError lastCaught;

    void RunOne(TSqlStatement st)
    {
        if (st is BeginEndBlockStatement be) RunList(be.StatementList.Statements); else RunList(new[] { st });
    }

    string Frag(TSqlFragment f)
    {
        if (f.StartOffset < 0 || f.StartOffset + f.FragmentLength > curText.Length) return "";
        return curText.Substring(f.StartOffset, f.FragmentLength);
    }

    public object Eval(ScalarExpression e, SqlType target)
    {
        UsedVars.Clear();
        var sql = TExpr(e, new Scope(), out var t);
        var rows = Query("SELECT " + sql, 1);
        var v = rows.Count > 0 ? rows[0][0] : null;
        return target == null || target.IsUnknown ? v : target.Coerce(v);
    }

    bool EvalBool(BooleanExpression b)
    {
        UsedVars.Clear();
        var sql = TBool(b, new Scope());
        var rows = Query($"SELECT CASE WHEN {sql} THEN 1 ELSE 0 END", 1);
        return rows.Count > 0 && rows[0][0] is long l && l == 1;
    }

    void SetVar(SetVariableStatement sv)
    {
        var key = sv.Variable.Name;
        if (!Vars.TryGetValue(key, out var v)) throw new SqlError(137, 15, $"Must declare the scalar variable \"{key}\".");
        if (sv.Expression == null) return;
        ScalarExpression e = sv.Expression;
        if (sv.AssignmentKind != AssignmentKind.Equals)
            e = new BinaryExpression { FirstExpression = sv.Variable, SecondExpression = new ParenthesisExpression { Expression = sv.Expression }, BinaryExpressionType = sv.AssignmentKind switch { AssignmentKind.AddEquals => BinaryExpressionType.Add, AssignmentKind.SubtractEquals => BinaryExpressionType.Subtract, AssignmentKind.MultiplyEquals => BinaryExpressionType.Multiply, AssignmentKind.DivideEquals => BinaryExpressionType.Divide, _ => BinaryExpressionType.Add } };
        v.Value = Eval(e, v.Type);
    }

    // ------------------------------------------------------------ SELECT
    void Select(SelectStatement ss)
    {
        var sql = TQuery(ss.QueryExpression, null, out var cols);
        if (ss.Into != null) { SelectInto(ss.Into, sql, cols); return; }
        if (LastAssignments != null)
        {
            var assigns = LastAssignments;
            var rows = Query(sql, cols.Count);
            foreach (var row in rows)
                foreach (var (var, idx, kind) in assigns)
                {
                    if (!Vars.TryGetValue(var, out var v)) throw new SqlError(137, 15, $"Must declare the scalar variable \"{var}\".");
                    var val = v.Type.Coerce(row[idx]);
                    if (kind == AssignmentKind.AddEquals && v.Value != null && val != null)
                        val = v.Type.IsString ? SqlType.ToText(v.Value) + SqlType.ToText(val) : v.Type.Coerce(Functions.ToDouble(v.Value) + Functions.ToDouble(val));
                    v.Value = val;
                }
            RowCount = rows.Count;
            return;
        }
        SendQuery(sql, cols);
    }

    void SelectInto(SchemaObjectName into, string sql, List<Column> cols)
    {
        var o = ResolveObject(into);
        if (o.Kind != ObjKind.Missing) throw new SqlError(2714, 16, $"There is already an object named '{o.Name}' in the database.");
        var schema = o.Schema ?? "main";
        var defs = cols.Select((c, i) => new ColDef { Name = string.IsNullOrEmpty(c.Name) ? "__c" + i : c.Name, Type = c.Type.IsUnknown ? SqlType.Int : c.Type, NotNull = false }).ToList();
        if (schema == "temp") Server.EnsureSystemTables(Conn, "temp");
        Server.Exec(Conn, Catalog.CreateSql(schema, o.Name, defs, null));
        Bump();
        int n = NonQuery($"INSERT INTO {schema}.{Q(o.Name)} SELECT * FROM ({sql})");
        RowCount = n;
        Done(0xC3, n);
    }

    // ------------------------------------------------------------ INSERT / UPDATE / DELETE
    static NamedTableReference FindAlias(TableReference tr, string alias) => tr switch
    {
        NamedTableReference n when n.Alias != null && n.Alias.Value.Equals(alias, StringComparison.OrdinalIgnoreCase) => n,
        JoinTableReference j => FindAlias(j.FirstTableReference, alias) ?? FindAlias(j.SecondTableReference, alias),
        JoinParenthesisTableReference jp => FindAlias(jp.Join, alias),
        _ => null
    };

    /// <summary>UPDATE a ... FROM t a: the target names an alias of the FROM clause.</summary>
    TableReference DmlTarget(TableReference target, FromClause from)
    {
        if (from != null && target is NamedTableReference nt && nt.SchemaObject.Identifiers.Count == 1)
            foreach (var tr in from.TableReferences)
                if (FindAlias(tr, nt.SchemaObject.BaseIdentifier.Value) is { } hit) return hit;
        return target;
    }

    TableInfo TargetTable(TableReference tr, out string alias)
    {
        if (tr is not NamedTableReference nt) throw new SqlError(40000, 16, "The stand-in supports only tables as DML targets.");
        var o = ResolveObject(nt.SchemaObject);
        if (o.Kind != ObjKind.Table) throw new SqlError(208, 16, $"Invalid object name '{ObjText(nt.SchemaObject)}'.");
        alias = nt.Alias?.Value ?? o.Table.Name;
        return o.Table;
    }

    string CoerceTo(ScalarExpression node, string sql, SqlType from, SqlType to)
    {
        if (from == null || from.IsUnknown || to == null) return sql;
        if (to.Name == "bit")
        {
            if (from.Name == "bit") return sql;
            if (from.IsString) return ToNum(node, sql, to) is var s2 && s2.StartsWith("__") ? s2 : $"__tobit({ToNum(node, sql, to)})";
            return $"__tobit({sql})";
        }
        if (to.IsInteger)
        {
            if (from.IsInteger || from.Name == "bit") return sql;
            if (from.IsString && Unparen(node) is StringLiteral) return $"__toint({ToNum(node, sql, to)})";
            return $"__toint({sql})";
        }
        if (to.IsDecimal || to.Name is "money" or "smallmoney")
        {
            int sc = to.IsDecimal ? to.Scale : 4;
            if (from.IsInteger) return sql;
            if (from.IsString && Unparen(node) is StringLiteral) return $"__todec({ToNum(node, sql, to)}, {sc})";
            return $"__todec({sql}, {sc})";
        }
        if (to.IsApprox) return from.IsString ? $"__tofloat({sql})" : sql;
        if (to.IsDate) return from.IsDate ? sql : from.IsString ? ToDate(node, sql) : $"__todt({sql}, 0)";
        if (to.IsString)
        {
            if (from.IsString) return sql;
            if (from.IsDate) return $"__dtstr({sql}, 0)";
            if (from.IsNumeric) return $"__tostr({sql}, 0, 0, {(from.IsDecimal ? from.Scale : from.IsApprox ? -2 : -1)})";
        }
        return sql;
    }

    /// <summary>A value stored into a column: converted to its type; strings padded (char) or checked for length.</summary>
    string ColumnValue(ScalarExpression node, string sql, SqlType from, SqlType to)
    {
        var x = CoerceTo(node, sql, from, to);
        if (to.IsString && to.Length > 0 && !(from.IsUnknown && x == "NULL")) x = $"__fit({x}, {to.Length}, {(to.Name is "char" or "nchar" ? 1 : 0)})";
        return x;
    }

    void Insert(InsertSpecification spec)
    {
        // INSERT into a view: into the one base table its columns come from
        var vt = ViewTargetOf(spec.Target, out _, out var vo) ? ViewOf(vo, spec.Columns.Count > 0 ? spec.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value).ToList() : null, false) : null;
        var t = vt?.Table ?? TargetTable(spec.Target, out _);
        var target = $"{t.Schema}.{Q(t.Name)}";
        List<ColDef> cols;
        if (spec.Columns.Count > 0)
            cols = spec.Columns.Select(c =>
            {
                var n = c.MultiPartIdentifier.Identifiers.Last().Value;
                return t.Col(vt != null && vt.BaseCol.TryGetValue(n, out var b) ? b : n) ?? throw new SqlError(207, 16, $"Invalid column name '{n}'.");
            }).ToList();
        else if (vt != null) cols = vt.Cols.Select(c => t.Col(vt.BaseCol[c.Name])).ToList();
        else cols = t.Cols.Where(c => !c.Name.Equals(t.IdentityCol, StringComparison.OrdinalIgnoreCase)).ToList();
        var colList = "(" + string.Join(", ", cols.Select(c => Q(c.Name))) + ")";
        string sql;
        switch (spec.InsertSource)
        {
            case ValuesInsertSource vs:
                if (vs.IsDefaultValues) { sql = $"INSERT INTO {target} DEFAULT VALUES"; break; }
                var rows = new List<string>();
                foreach (var rv in vs.RowValues)
                {
                    if (rv.ColumnValues.Count != cols.Count)
                        throw new SqlError(rv.ColumnValues.Count > cols.Count ? 110 : 109, 15, rv.ColumnValues.Count > cols.Count
                            ? "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."
                            : "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.");
                    var vals = new List<string>();
                    for (int i = 0; i < cols.Count; i++)
                    {
                        var ve = rv.ColumnValues[i];
                        if (ve is DefaultLiteral) { vals.Add(cols[i].Default ?? "NULL"); continue; }
                        var x = TExpr(ve, new Scope(), out var tx);
                        vals.Add(ColumnValue(ve, x, tx, cols[i].Type));
                    }
                    rows.Add("(" + string.Join(", ", vals) + ")");
                }
                sql = $"INSERT INTO {target} {colList} VALUES {string.Join(", ", rows)}";
                break;
            case SelectInsertSource sis:
                {
                    var q = TQuery(sis.Select, null, out var scols);
                    if (scols.Count != cols.Count) throw new SqlError(120, 15, "The select list for the INSERT statement contains " + (scols.Count < cols.Count ? "fewer" : "more") + " items than the insert list. The number of SELECT values must match the number of INSERT columns.");
                    q = Recast(q, scols, (i, r) => ColumnValue(null, r, scols[i].Type, cols[i].Type));
                    sql = $"INSERT INTO {target} {colList} {q}";
                    break;
                }
            case ExecuteInsertSource eis:
                {
                    var captured = CaptureExecute(eis.Execute);
                    int total = Inserting(t, () =>
                    {
                        int k = 0;
                        foreach (var row in captured)
                        {
                            using var c = Conn.CreateCommand();
                            c.CommandText = $"INSERT INTO {target} {colList} VALUES ({string.Join(", ", cols.Select((_, i) => "@p" + i))})";
                            for (int i = 0; i < cols.Count; i++) c.Parameters.AddWithValue("@p" + i, cols[i].Type.Coerce(i < row.Length ? row[i] : null) ?? DBNull.Value);
                            try { k += c.ExecuteNonQuery(); } catch (SqliteException ex) { throw Map(ex); }
                        }
                        return k;
                    });
                    AfterInsert(t, total);
                    return;
                }
            default: throw new SqlError(40000, 16, "Unsupported INSERT source.");
        }
        int n = Inserting(t, () => NonQuery(sql));
        AfterInsert(t, n);
    }

    void AfterInsert(TableInfo t, int n)
    {
        RowCount = n;
        if (t.IdentityCol != null && n > 0)
        {
            var v = Server.Scalar(Conn, $"SELECT last FROM {t.Schema}.__identity WHERE tbl=@t", ("@t", t.Name));
            if (v != null) LastIdentity = System.Convert.ToDecimal(v);
        }
        Done(0xC3, n);
    }

    void Update(UpdateSpecification spec)
    {
        if (ViewTargetOf(DmlTarget(spec.Target, spec.FromClause), out var vn, out var vo)) { UpdateView(spec, vn, vo); return; }
        var t = TargetTable(DmlTarget(spec.Target, spec.FromClause), out var alias);
        var target = $"{t.Schema}.{Q(t.Name)}";
        var sets = new List<(string col, string expr)>();
        string where;
        if (spec.FromClause == null)
        {
            var scope = new Scope();
            scope.Srcs.Add(new Src { Alias = alias, TableName = t.Name, Cols = t.Columns });
            foreach (var sc in spec.SetClauses)
                sets.Add(SetClause(sc, t, scope, null));
            where = spec.WhereClause?.SearchCondition != null ? " WHERE " + TBool(spec.WhereClause.SearchCondition, scope) : "";
            if (spec.TopRowFilter != null) where = $" WHERE rowid IN (SELECT {Q(alias)}.rowid FROM {target} AS {Q(alias)}{where} LIMIT {TExpr(spec.TopRowFilter.Expression, scope, out _)})";
            int n = UpdateFromSnapshot(target, $"{Q(alias)}.rowid", $"{target} AS {Q(alias)}", sets, where);
            RowCount = n; Done(0xC5, n);
            return;
        }
        // UPDATE ... FROM: each row of the target is matched through its rowid in the FROM query
        var (fromSql, fscope, talias) = FromForDml(spec.FromClause, spec.WhereClause, t, alias);
        foreach (var sc in spec.SetClauses)
            sets.Add(SetClause(sc, t, fscope, $"FROM {fromSql} AND {Q(talias)}.rowid = \"__upd\".rowid LIMIT 1"));
        int m = UpdateFromSnapshot(target, "\"__upd\".rowid", $"{target} AS \"__upd\"", sets, $" WHERE rowid IN (SELECT {Q(talias)}.rowid FROM {fromSql})");
        RowCount = m; Done(0xC5, m);
    }

    // SQL Server computes every new value from the table as it stood before the UPDATE; SQLite lets a
    // subquery on the same table see the rows the statement has already changed (a numbering such as
    // SET n = (SELECT count(*) ... WHERE x.date < t.date) then gives two rows one number). So the new
    // values are computed first, into a temporary table, and then set. (The views the statement names
    // go in that table's query: a WITH may not stand before CREATE TABLE or DROP TABLE.)
    int UpdateFromSnapshot(string target, string rid, string from, List<(string col, string expr)> sets, string where)
    {
        var tmp = Q("__upd_values");
        var with = With(); var saved = ctes; ctes = new();
        try
        {
            NonQuery($"DROP TABLE IF EXISTS temp.{tmp}");
            NonQuery($"CREATE TEMP TABLE {tmp} AS {with}SELECT {rid} AS rid{string.Concat(sets.Select((x, i) => $", {x.expr} AS v{i}"))} FROM {from}{where}");
            return NonQuery($"UPDATE {target} AS \"__t\" SET {string.Join(", ", sets.Select((x, i) => $"{x.col} = (SELECT v{i} FROM temp.{tmp} WHERE rid = \"__t\".rowid)"))} WHERE rowid IN (SELECT rid FROM temp.{tmp})");
        }
        finally { NonQuery($"DROP TABLE IF EXISTS temp.{tmp}"); ctes = saved; }
    }

    // ------------------------------------------------------------ DML through a view
    // UPDATE, DELETE and INSERT that name a view change the one base table of the view that the
    // columns they set come from (DELETE: a view of one table), as SQL Server lets them; the view's
    // rows carry that table's rowid (__rid), by which the rows to change are found.
    sealed class ViewTarget { public TableInfo Table; public string Sql; public List<Column> Cols; public Dictionary<string, string> BaseCol = new(StringComparer.OrdinalIgnoreCase); }

    bool ViewTargetOf(TableReference tr, out NamedTableReference nt, out ObjRef view)
    {
        nt = tr as NamedTableReference;
        view = nt == null ? null : ResolveObject(nt.SchemaObject);
        return view?.Kind == ObjKind.View;
    }

    /// <summary>The view as a target: its query with the base table's rowid, and which base column each
    /// of its plain columns is. changed: the view columns the statement sets (null: all of them).</summary>
    ViewTarget ViewOf(ObjRef view, List<string> changed, bool delete)
    {
        var v = FirstStatement<ViewStatementBody>(ParseDef(view.Definition));
        if (v?.SelectStatement.QueryExpression is not QuerySpecification qs || qs.UniqueRowFilter == UniqueRowFilter.Distinct || qs.GroupByClause != null || qs.FromClause == null)
            throw new SqlError(4403, 16, $"Cannot update the view or function '{view.Name}' because it contains aggregates, or a DISTINCT or GROUP BY clause, or PIVOT or UNPIVOT operator.");
        var saved = ctxDb; ctxDb = view.Db;
        try
        {
            var tables = new List<(string name, TableInfo t)>();
            void Walk(TableReference tr)
            {
                switch (tr)
                {
                    case NamedTableReference n: var o = ResolveObject(n.SchemaObject); tables.Add((n.Alias?.Value ?? o.Table?.Name, o.Table)); break;
                    case JoinTableReference j: Walk(j.FirstTableReference); Walk(j.SecondTableReference); break;
                    case JoinParenthesisTableReference jp: Walk(jp.Join); break;
                    default: tables.Add((null, null)); break;
                }
            }
            foreach (var tr in qs.FromClause.TableReferences) Walk(tr);
            // each view column that is a plain column of a base table: (its table, its column)
            var plain = new List<(string name, int table, string col)>();
            foreach (var el in qs.SelectElements)
            {
                if (el is SelectStarExpression star)
                {
                    var q = star.Qualifier?.Identifiers.Last().Value;
                    for (int i = 0; i < tables.Count; i++)
                        if (tables[i].t != null && (q == null || q.Equals(tables[i].name, StringComparison.OrdinalIgnoreCase)))
                            plain.AddRange(tables[i].t.Cols.Select(c => (c.Name, i, c.Name)));
                }
                else if (el is SelectScalarExpression se)
                {
                    var ids = (Unparen(se.Expression) as ColumnReferenceExpression)?.MultiPartIdentifier?.Identifiers;
                    var name = se.ColumnName?.Value ?? ids?.Last().Value ?? "";
                    int ti = ids == null ? -1 : tables.FindIndex(x => x.t != null && (ids.Count >= 2 ? ids[^2].Value.Equals(x.name, StringComparison.OrdinalIgnoreCase) : x.t.Col(ids[^1].Value) != null));
                    plain.Add((name, ti, ti < 0 ? null : tables[ti].t.Col(ids[^1].Value)?.Name));
                }
            }
            if (v.Columns?.Count > 0) plain = plain.Select((p, i) => (i < v.Columns.Count ? v.Columns[i].Value : p.name, p.table, p.col)).ToList();
            var missing = changed?.FirstOrDefault(n => !plain.Any(p => p.name.Equals(n, StringComparison.OrdinalIgnoreCase)));
            if (missing != null) throw new SqlError(207, 16, $"Invalid column name '{missing}'.");
            var used = changed == null ? plain : changed.Select(n => plain.First(p => p.name.Equals(n, StringComparison.OrdinalIgnoreCase))).ToList();
            if (!delete && used.Any(p => p.col == null))
                throw new SqlError(4406, 16, $"Update or insert of view or function '{view.Name}' failed because it contains a derived or constant field.");
            var ix = used.Select(p => p.table).Distinct().ToList();
            if (delete ? tables.Count != 1 || tables[0].t == null : ix.Count != 1)
                throw new SqlError(4405, 16, $"View or function '{view.Name}' is not updatable because the modification affects multiple base tables.");
            int bt = delete ? 0 : ix[0];
            var vt = new ViewTarget { Table = tables[bt].t };
            foreach (var p in plain) if (p.table == bt && p.col != null) vt.BaseCol[p.name] = p.col;
            var sql = TQuery(qs, null, out var cols);
            sql = $"SELECT {Q(tables[bt].name)}.rowid AS \"__rid\", " + sql.Substring("SELECT ".Length);
            if (v.Columns?.Count > 0)
            {
                sql = "SELECT __v.\"__rid\" AS \"__rid\", " + string.Join(", ", cols.Select((c, i) => $"__v.{Q(ColAlias(c, i))} AS {Q(v.Columns[i].Value)}")) + $" FROM ({sql}) AS __v";
                cols = cols.Select((c, i) => new Column(v.Columns[i].Value, c.Type, c.Nullable)).ToList();
            }
            vt.Sql = sql; vt.Cols = cols;
            return vt;
        }
        finally { ctxDb = saved; }
    }

    void UpdateView(UpdateSpecification spec, NamedTableReference nt, ObjRef view)
    {
        if (spec.FromClause != null || spec.TopRowFilter != null) throw new SqlError(40000, 16, "UPDATE through a view takes only SET and WHERE in the stand-in.");
        var names = spec.SetClauses.Select(sc => (sc as AssignmentSetClause)?.Column?.MultiPartIdentifier.Identifiers.Last().Value).ToList();
        var vt = ViewOf(view, names, false);
        var alias = nt.Alias?.Value ?? view.Name;
        var scope = new Scope();
        scope.Srcs.Add(new Src { Alias = alias, TableName = view.Name, BaseName = view.Name, Cols = vt.Cols });
        var asTable = new TableInfo { Cols = vt.Cols.Select(c => new ColDef { Name = c.Name, Type = c.Type }).ToList() };
        var sets = spec.SetClauses.Select(sc => SetClause(sc, asTable, scope, null)).Select((x, i) => (Q(vt.BaseCol[names[i]]), x.expr)).ToList();
        var where = spec.WhereClause?.SearchCondition != null ? " WHERE " + TBool(spec.WhereClause.SearchCondition, scope) : "";
        var t = vt.Table;
        int n = UpdateFromSnapshot($"{t.Schema}.{Q(t.Name)}", $"{Q(alias)}.\"__rid\"", $"({vt.Sql}) AS {Q(alias)}", sets, where);
        RowCount = n; Done(0xC5, n);
    }

    (string sql, Scope scope, string alias) FromForDml(FromClause from, WhereClause wh, TableInfo t, string alias)
    {
        var scope = new Scope();
        var f = string.Join(", ", from.TableReferences.Select(x => TFrom(x, scope)));
        var src = scope.Srcs.FirstOrDefault(s => s.Alias.Equals(alias, StringComparison.OrdinalIgnoreCase))
                  ?? scope.Srcs.FirstOrDefault(s => (s.BaseName ?? "").Equals(t.Name, StringComparison.OrdinalIgnoreCase));
        if (src == null) { f = $"{t.Schema}.{Q(t.Name)} AS {Q(alias)}, " + f; scope.Srcs.Add(new Src { Alias = alias, TableName = t.Name, Cols = t.Columns }); src = scope.Srcs.Last(); }
        var w = wh?.SearchCondition != null ? TBool(wh.SearchCondition, scope) : "1";
        return ($"{f} WHERE {w}", scope, src.Alias);
    }

    (string col, string expr) SetClause(SetClause sc, TableInfo t, Scope scope, string correlated)
    {
        if (sc is not AssignmentSetClause a) throw new SqlError(40000, 16, "Unsupported SET clause.");
        if (a.Column == null) throw new SqlError(40000, 16, "Variable assignment in UPDATE is not supported by the stand-in.");
        var cn = a.Column.MultiPartIdentifier.Identifiers.Last().Value;
        var col = t.Col(cn) ?? throw new SqlError(207, 16, $"Invalid column name '{cn}'.");
        var x = TExpr(a.NewValue, scope, out var tx);
        if (a.AssignmentKind != AssignmentKind.Equals)
        {
            var op = a.AssignmentKind switch { AssignmentKind.AddEquals => "+", AssignmentKind.SubtractEquals => "-", AssignmentKind.MultiplyEquals => "*", _ => "/" };
            x = col.Type.IsString && op == "+" ? $"{Q(col.Name)} || {x}" : $"{Q(col.Name)} {op} {x}";
        }
        x = ColumnValue(a.NewValue, x, tx, col.Type);
        if (correlated != null) x = $"(SELECT {x} {correlated})";
        return (Q(col.Name), x);
    }

    void Delete(DeleteSpecification spec)
    {
        if (ViewTargetOf(DmlTarget(spec.Target, spec.FromClause), out var vn, out var vo))
        {
            var vt = ViewOf(vo, null, true);
            var valias = vn.Alias?.Value ?? vo.Name;
            var vscope = new Scope();
            vscope.Srcs.Add(new Src { Alias = valias, TableName = vo.Name, BaseName = vo.Name, Cols = vt.Cols });
            if (spec.FromClause != null || spec.TopRowFilter != null) throw new SqlError(40000, 16, "DELETE through a view takes only a WHERE clause in the stand-in.");
            var vwhere = spec.WhereClause?.SearchCondition != null ? " WHERE " + TBool(spec.WhereClause.SearchCondition, vscope) : "";
            int k = NonQuery($"DELETE FROM {vt.Table.Schema}.{Q(vt.Table.Name)} WHERE rowid IN (SELECT {Q(valias)}.\"__rid\" FROM ({vt.Sql}) AS {Q(valias)}{vwhere})");
            RowCount = k; Done(0xC4, k);
            return;
        }
        var t = TargetTable(DmlTarget(spec.Target, spec.FromClause), out var alias);
        var target = $"{t.Schema}.{Q(t.Name)}";
        int n;
        if (spec.FromClause == null)
        {
            var scope = new Scope();
            scope.Srcs.Add(new Src { Alias = alias, TableName = t.Name, Cols = t.Columns });
            var where = spec.WhereClause?.SearchCondition != null ? " WHERE " + TBool(spec.WhereClause.SearchCondition, scope) : "";
            if (spec.TopRowFilter != null) where = $" WHERE rowid IN (SELECT {Q(alias)}.rowid FROM {target} AS {Q(alias)}{where} LIMIT {TExpr(spec.TopRowFilter.Expression, scope, out _)})";
            n = NonQuery($"DELETE FROM {target} AS {Q(alias)}{where}");
        }
        else
        {
            var (fromSql, _, talias) = FromForDml(spec.FromClause, spec.WhereClause, t, alias);
            n = NonQuery($"DELETE FROM {target} WHERE rowid IN (SELECT {Q(talias)}.rowid FROM {fromSql})");
        }
        RowCount = n; Done(0xC4, n);
    }

    // ------------------------------------------------------------ DDL
    string DefaultSql(ScalarExpression e)
    {
        UsedVars.Clear();
        var x = TExpr(e, new Scope(), out _);
        return "(" + x + ")";
    }

    ColDef ColumnDef(ColumnDefinition cd, out bool identity, out long seed, out long incr)
    {
        var type = cd.DataType == null ? SqlType.Int : TypeOf(cd.DataType);
        var c = new ColDef { Name = cd.ColumnIdentifier.Value, Type = type };
        identity = cd.IdentityOptions != null; seed = 1; incr = 1;
        if (identity)
        {
            if (cd.IdentityOptions.IdentitySeed != null) seed = SqlType.ToLong(Eval(cd.IdentityOptions.IdentitySeed, SqlType.BigInt));
            if (cd.IdentityOptions.IdentityIncrement != null) incr = SqlType.ToLong(Eval(cd.IdentityOptions.IdentityIncrement, SqlType.BigInt));
            c.NotNull = true;
        }
        if (cd.DefaultConstraint != null) c.Default = DefaultSql(cd.DefaultConstraint.Expression);
        foreach (var k in cd.Constraints)
        {
            if (k is NullableConstraintDefinition nc) c.NotNull = !nc.Nullable;
            if (k is UniqueConstraintDefinition u && u.IsPrimaryKey) { c.Pk = 1; c.NotNull = true; }
            if (k is DefaultConstraintDefinition dc) c.Default = DefaultSql(dc.Expression);
        }
        if (cd.ComputedColumnExpression != null) c.Type = SqlType.Unknown;
        return c;
    }

    void CreateTable(CreateTableStatement ct)
    {
        var o = ResolveObject(ct.SchemaObjectName);
        if (o.Kind != ObjKind.Missing) throw new SqlError(2714, 16, $"There is already an object named '{o.Name}' in the database.");
        var schema = o.Schema ?? "main";
        if (schema == "temp") Server.EnsureSystemTables(Conn, "temp");
        var cols = new List<ColDef>(); string idCol = null; long seed = 1, incr = 1;
        foreach (var cd in ct.Definition.ColumnDefinitions)
        {
            var c = ColumnDef(cd, out var ident, out var s1, out var i1);
            if (c.Type.IsUnknown) continue; // computed column
            if (ident) { idCol = c.Name; seed = s1; incr = i1; }
            cols.Add(c);
        }
        foreach (var tc in ct.Definition.TableConstraints)
        {
            if (tc is UniqueConstraintDefinition u && u.IsPrimaryKey)
            {
                int k = 1;
                foreach (var cc in u.Columns)
                {
                    var c = cols.FirstOrDefault(x => x.Name.Equals(cc.Column.MultiPartIdentifier.Identifiers.Last().Value, StringComparison.OrdinalIgnoreCase));
                    if (c != null) { c.Pk = k++; c.NotNull = true; }
                }
            }
            if (tc is DefaultConstraintDefinition dc && dc.Column != null)
            {
                var c = cols.FirstOrDefault(x => x.Name.Equals(dc.Column.Value, StringComparison.OrdinalIgnoreCase));
                if (c != null) c.Default = DefaultSql(dc.Expression);
            }
        }
        if (cols.Count(c => c.Pk > 0) == 1 && cols.First(c => c.Pk > 0).Pk != 1) cols.First(c => c.Pk > 0).Pk = 1;
        try { Catalog.CreateTable(Conn, schema, o.Name, cols, idCol, seed, incr); }
        catch (SqliteException ex) { throw Map(ex); }
        Bump();
        Done(0, 0, false);
    }

    TableInfo AlterTarget(SchemaObjectName so)
    {
        var o = ResolveObject(so);
        if (o.Kind != ObjKind.Table) throw new SqlError(4902, 16, $"Cannot find the object \"{ObjText(so)}\" because it does not exist or you do not have permissions.");
        return o.Table;
    }

    Dictionary<string, string> SameCols(TableInfo t) => t.Cols.ToDictionary(c => c.Name, c => Q(c.Name), StringComparer.OrdinalIgnoreCase);

    void AlterAdd(AlterTableAddTableElementStatement aa)
    {
        var t = AlterTarget(aa.SchemaObjectName);
        foreach (var cd in aa.Definition.ColumnDefinitions)
        {
            var c = ColumnDef(cd, out var ident, out var seed, out var incr);
            if (t.Col(c.Name) != null) throw new SqlError(2705, 16, $"Column names in each table must be unique. Column name '{c.Name}' in table '{t.Name}' is specified more than once.");
            bool hasRows = Server.Scalar(Conn, $"SELECT 1 FROM {t.Schema}.{Q(t.Name)} LIMIT 1") != null;
            if (c.NotNull && c.Default == null && !ident && hasRows)
                throw new SqlError(4901, 16, $"ALTER TABLE only allows columns to be added that can contain nulls, or have a DEFAULT definition specified, or the column being added is an identity or timestamp column, or alternatively if none of the previous conditions are satisfied the table must be empty to allow addition of this column. Column '{c.Name}' cannot be added to non-empty table '{t.Name}' because it does not satisfy these conditions.");
            bool withValues = cd.DefaultConstraint?.WithValues == true || cd.Constraints.OfType<DefaultConstraintDefinition>().Any(d => d.WithValues);
            bool added = false;
            if (!ident && c.Pk == 0 && (!c.NotNull || c.Default != null))
            {
                try
                {
                    Server.Exec(Conn, $"ALTER TABLE {t.Schema}.{Q(t.Name)} ADD COLUMN {Catalog.ColumnSql(c, false)}");
                    if (!c.NotNull && c.Default != null && !withValues && hasRows) Server.Exec(Conn, $"UPDATE {t.Schema}.{Q(t.Name)} SET {Q(c.Name)} = NULL");
                    added = true;
                }
                catch (SqliteException ex) when (ex.Message.Contains("non-constant default")) { } // rebuilt below
            }
            if (!added)
            {
                var ncols = t.Cols.Select(x => x.Clone()).ToList(); ncols.Add(c);
                var t2 = new TableInfo { Schema = t.Schema, Name = t.Name, Cols = t.Cols, IdentityCol = ident ? c.Name : t.IdentityCol, Seed = ident ? seed : t.Seed, Incr = ident ? incr : t.Incr };
                if (ident) Server.Exec(Conn, $"INSERT OR REPLACE INTO {t.Schema}.__identity(tbl,col,seed,incr,last) VALUES(@t,@c,@s,@i,@l)", ("@t", t.Name), ("@c", c.Name), ("@s", seed), ("@i", incr), ("@l", seed - incr));
                var copy = SameCols(t);
                if (ident) copy[c.Name] = $"{seed} + (row_number() OVER () - 1) * {incr}";
                else if (c.Default != null && (c.NotNull || withValues)) copy[c.Name] = c.Default;
                else copy[c.Name] = "NULL";
                Catalog.Rebuild(Conn, t2, ncols, copy);
                if (ident) Server.Exec(Conn, $"UPDATE {t.Schema}.__identity SET last = coalesce((SELECT max({Q(c.Name)}) FROM {t.Schema}.{Q(t.Name)}), seed - incr) WHERE tbl=@t", ("@t", t.Name));
            }
            Bump();
            t = AlterTarget(aa.SchemaObjectName);
        }
        foreach (var tc in aa.Definition.TableConstraints)
        {
            if (tc is DefaultConstraintDefinition dc && dc.Column != null)
            {
                var ncols = t.Cols.Select(x => x.Clone()).ToList();
                var c = ncols.FirstOrDefault(x => x.Name.Equals(dc.Column.Value, StringComparison.OrdinalIgnoreCase)) ?? throw new SqlError(1752, 16, $"Column '{dc.Column.Value}' in table '{t.Name}' is invalid for creating a default constraint.");
                c.Default = DefaultSql(dc.Expression);
                Catalog.Rebuild(Conn, t, ncols, SameCols(t)); Bump(); t = AlterTarget(aa.SchemaObjectName);
            }
            else if (tc is UniqueConstraintDefinition u && u.IsPrimaryKey)
            {
                var ncols = t.Cols.Select(x => x.Clone()).ToList(); int k = 1;
                foreach (var cc in u.Columns)
                {
                    var c = ncols.FirstOrDefault(x => x.Name.Equals(cc.Column.MultiPartIdentifier.Identifiers.Last().Value, StringComparison.OrdinalIgnoreCase));
                    if (c != null) { c.Pk = k++; c.NotNull = true; }
                }
                Catalog.Rebuild(Conn, t, ncols, SameCols(t)); Bump(); t = AlterTarget(aa.SchemaObjectName);
            }
        }
        Done(0, 0, false);
    }

    void AlterColumn(AlterTableAlterColumnStatement ac)
    {
        var t = AlterTarget(ac.SchemaObjectName);
        var ncols = t.Cols.Select(x => x.Clone()).ToList();
        var c = ncols.FirstOrDefault(x => x.Name.Equals(ac.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase))
                ?? throw new SqlError(4924, 16, $"ALTER TABLE ALTER COLUMN failed because column '{ac.ColumnIdentifier.Value}' does not exist in table '{t.Name}'.");
        if (ac.DataType != null)
        {
            c.Type = TypeOf(ac.DataType);
            c.NotNull = ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NotNull;
        }
        else if (ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NotNull) c.NotNull = true;
        else if (ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.Null) c.NotNull = false;
        else { Done(0, 0, false); return; }
        if (c.Pk > 0) c.NotNull = true;
        if (c.NotNull && Server.Scalar(Conn, $"SELECT 1 FROM {t.Schema}.{Q(t.Name)} WHERE {Q(c.Name)} IS NULL LIMIT 1") != null)
            throw new SqlError(515, 16, $"Cannot insert the value NULL into column '{c.Name}', table '{Db}.dbo.{t.Name}'; column does not allow nulls. UPDATE fails.");
        var copy = SameCols(t);
        if (c.Type.IsInteger) copy[c.Name] = $"__toint({Q(c.Name)})";
        else if (c.Type.IsDecimal) copy[c.Name] = $"__todec({Q(c.Name)}, {c.Type.Scale})";
        else if (c.Type.IsString && c.Type.Length > 0) copy[c.Name] = $"__fit(__tostr({Q(c.Name)}, 0, 0, -1), {c.Type.Length}, {(c.Type.Name is "char" or "nchar" ? 1 : 0)})";
        try { Catalog.Rebuild(Conn, t, ncols, copy); } catch (SqliteException ex) { throw Map(ex); }
        Bump();
        Done(0, 0, false);
    }

    void AlterDrop(AlterTableDropTableElementStatement ad)
    {
        var t = AlterTarget(ad.SchemaObjectName);
        var ncols = t.Cols.Select(x => x.Clone()).ToList();
        bool changed = false;
        foreach (var el in ad.AlterTableDropTableElements)
        {
            var n = el.Name.Value;
            if (el.TableElementType == TableElementType.Column)
            {
                var c = ncols.FirstOrDefault(x => x.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
                if (c == null) { if (el.IsIfExists) continue; throw new SqlError(4924, 16, $"ALTER TABLE DROP COLUMN failed because column '{n}' does not exist in table '{t.Name}'."); }
                ncols.Remove(c); changed = true;
            }
            else
            {
                foreach (var c in ncols)
                    if (c.Default != null && DefaultName(t.Name, c.Name).Equals(n, StringComparison.OrdinalIgnoreCase)) { c.Default = null; changed = true; }
                if (n.Equals("PK_" + t.Name, StringComparison.OrdinalIgnoreCase)) { foreach (var c in ncols) c.Pk = 0; changed = true; }
            }
        }
        if (changed)
        {
            var copy = SameCols(t);
            try { Catalog.Rebuild(Conn, t, ncols, copy); } catch (SqliteException ex) { throw Map(ex); }
            Bump();
        }
        Done(0, 0, false);
    }

    void DropTables(DropTableStatement dt)
    {
        foreach (var so in dt.Objects)
        {
            var o = ResolveObject(so);
            if (o.Kind != ObjKind.Table)
            {
                if (dt.IsIfExists) continue;
                throw new SqlError(3701, 11, $"Cannot drop the table '{ObjText(so)}', because it does not exist or you do not have permission.");
            }
            Server.Exec(Conn, $"DROP TABLE {o.Schema}.{Q(o.Table.Name)}");
            try { Server.Exec(Conn, $"DELETE FROM {o.Schema}.__identity WHERE tbl=@t", ("@t", o.Table.Name)); } catch (SqliteException) { }
            try { Server.Exec(Conn, $"DELETE FROM {o.Schema}.__triggers WHERE tbl=@t", ("@t", o.Table.Name)); } catch (SqliteException) { }
            Bump();
        }
        Done(0, 0, false);
    }

    /// <summary>CREATE INDEX: kept as a SQLite index (names are per table in SQL Server, per file in SQLite).</summary>
    void CreateIndex(CreateIndexStatement ci)
    {
        var o = ResolveObject(ci.OnName);
        if (o.Kind != ObjKind.Table) throw new SqlError(1088, 16, $"Cannot find the object \"{ObjText(ci.OnName)}\" because it does not exist or you do not have permissions.");
        var cols = ci.Columns.Select(c => c.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList();
        foreach (var c in cols) if (o.Table.Col(c) == null) throw new SqlError(1911, 16, $"Column name '{c}' does not exist in the target table or view.");
        var name = "__ix_" + o.Table.Name + "_" + ci.Name.Value;
        try { Server.Exec(Conn, $"CREATE {(ci.Unique ? "UNIQUE " : "")}INDEX IF NOT EXISTS {o.Schema}.{Q(name)} ON {Q(o.Table.Name)} ({string.Join(", ", cols.Select(Q))})"); }
        catch (SqliteException ex) { throw Map(ex); }
        Done(0, 0, false);
    }

    void Truncate(TruncateTableStatement tt)
    {
        var o = ResolveObject(tt.TableName);
        if (o.Kind != ObjKind.Table) throw new SqlError(4701, 16, $"Cannot find the object \"{ObjText(tt.TableName)}\" because it does not exist or you do not have permissions.");
        Server.Exec(Conn, $"DELETE FROM {o.Schema}.{Q(o.Table.Name)}");
        try { Server.Exec(Conn, $"UPDATE {o.Schema}.__identity SET last = seed - incr WHERE tbl=@t", ("@t", o.Table.Name)); } catch (SqliteException) { }
        Done(0, 0, false);
    }

    void SaveModule(SchemaObjectName so, string type, TSqlStatement st)
    {
        var o = ResolveObject(so);
        bool isAlter = st.GetType().Name.StartsWith("Alter"), isCreateOrAlter = st.GetType().Name.StartsWith("CreateOrAlter");
        var name = so.BaseIdentifier.Value;
        if (!isAlter && !isCreateOrAlter && o.Kind != ObjKind.Missing) throw new SqlError(2714, 16, $"There is already an object named '{o.Name}' in the database.");
        if (isAlter && o.Kind == ObjKind.Missing) throw new SqlError(208, 16, $"Invalid object name '{name}'.");
        if (o.Kind == ObjKind.Table) throw new SqlError(2714, 16, $"There is already an object named '{o.Name}' in the database.");
        var schema = o.Schema ?? SchemaFor(so.DatabaseIdentifier?.Value) ?? "main";
        var text = Frag(st);
        if (type == "V")
        {
            // check that the view compiles, as SQL Server does at CREATE time
            try { ExpandView(new ObjRef { Name = name, Definition = text, Db = DbOfSchema(schema) }, out _); }
            catch (SqlError e) when (e.Number is not (207 or 208 or 4104 or 137 or 102 or 205 or 4506)) { } // forms the stand-in cannot run yet still get stored
        }
        Server.Exec(Conn, $"INSERT OR REPLACE INTO {schema}.__modules(name, type, definition, created) VALUES(@n, @t, @d, @c)",
            ("@n", o.Kind != ObjKind.Missing ? o.Name : name), ("@t", type), ("@d", text), ("@c", DateTime.Now.ToString(SqlType.DateFmt, Inv)));
        Bump();
        Done(0, 0, false);
    }

    void DropModules(IList<SchemaObjectName> objs, bool ifExists, string what)
    {
        foreach (var so in objs)
        {
            var o = ResolveObject(so);
            if (o.Kind is not (ObjKind.View or ObjKind.Procedure or ObjKind.Function))
            {
                if (ifExists) continue;
                throw new SqlError(3701, 11, $"Cannot drop the {what} '{ObjText(so)}', because it does not exist or you do not have permission.");
            }
            Server.Exec(Conn, $"DELETE FROM {o.Schema}.__modules WHERE name=@n", ("@n", o.Name));
            Bump();
        }
        Done(0, 0, false);
    }

    // ------------------------------------------------------------ triggers
    // An AFTER (FOR) INSERT trigger is kept in __triggers with its table; other kinds are accepted and
    // not kept. After each INSERT into the table its body runs, with the rows just added (rowids above
    // the table's largest before the insert: no stand-in table has an INTEGER PRIMARY KEY rowid alias)
    // as `inserted`, a temp table. A statement in a trigger fires no trigger (nested triggers off).
    bool inTrigger;

    void SaveTrigger(TriggerStatementBody tb)
    {
        var name = tb.Name.BaseIdentifier.Value;
        if (tb.TriggerObject.TriggerScope != TriggerScope.Normal || tb.TriggerType == TriggerType.InsteadOf || !tb.TriggerActions.Any(a => a.TriggerActionType == TriggerActionType.Insert))
        { DropTrigger(SchemaFor(tb.Name.DatabaseIdentifier?.Value), name); Done(0, 0, false); return; }
        var o = ResolveObject(tb.TriggerObject.Name);
        if (o.Kind != ObjKind.Table) throw new SqlError(8197, 16, $"The object '{ObjText(tb.TriggerObject.Name)}' does not exist or is invalid for this operation.");
        Server.Exec(Conn, $"INSERT OR REPLACE INTO {o.Schema}.__triggers(name, tbl, definition) VALUES(@n, @t, @d)", ("@n", name), ("@t", o.Table.Name), ("@d", Frag(tb)));
        Done(0, 0, false);
    }

    void DropTrigger(string schema, string name)
    {
        if (schema != null && schema != "temp") Server.Exec(Conn, $"DELETE FROM {schema}.__triggers WHERE name=@n", ("@n", name));
    }

    List<string> TriggersOn(TableInfo t)
    {
        if (inTrigger || t.Schema == "temp") return null;
        using var c = Conn.CreateCommand();
        c.CommandText = $"SELECT definition FROM {t.Schema}.__triggers WHERE tbl=@t";
        c.Parameters.AddWithValue("@t", t.Name);
        var defs = new List<string>();
        using (var r = c.ExecuteReader()) while (r.Read()) defs.Add(r.GetString(0));
        return defs.Count > 0 ? defs : null;
    }

    long MaxRowid(TableInfo t) => System.Convert.ToInt64(Server.Scalar(Conn, $"SELECT max(rowid) FROM {t.Schema}.{Q(t.Name)}") ?? 0L);

    /// <summary>Runs insert and then the table's INSERT triggers; an error in either undoes both.</summary>
    int Inserting(TableInfo t, Func<int> insert)
    {
        var defs = TriggersOn(t);
        if (defs == null) return insert();
        long before = MaxRowid(t);
        Server.Exec(Conn, "SAVEPOINT __trigger");
        try
        {
            int n = insert();
            FireInsertTriggers(t, defs, before);
            Server.Exec(Conn, "RELEASE __trigger");
            return n;
        }
        catch
        {
            try { Server.Exec(Conn, "ROLLBACK TO __trigger"); Server.Exec(Conn, "RELEASE __trigger"); } catch (SqliteException) { }
            throw;
        }
    }

    void FireInsertTriggers(TableInfo t, List<string> defs, long before)
    {
        var (savedVars, savedText, savedDb, savedNoCount, savedProc) = (Vars, curText, ctxDb, NoCount, InProc);
        var cols = t.Cols.Select(c => { var d = c.Clone(); d.Pk = 0; d.Default = null; return d; }).ToList();
        try
        {
            Server.Exec(Conn, "DROP TABLE IF EXISTS temp.\"inserted\"");
            Server.Exec(Conn, Catalog.CreateSql("temp", "inserted", cols, null));
            Server.Exec(Conn, $"INSERT INTO temp.\"inserted\" SELECT {string.Join(", ", cols.Select(c => Q(c.Name)))} FROM {t.Schema}.{Q(t.Name)} WHERE rowid > @b", ("@b", before));
            inTrigger = true; InProc = true;
            var db = DbOfSchema(t.Schema);
            foreach (var def in defs)
            {
                var tb = FirstStatement<TriggerStatementBody>(ParseDef(def));
                Vars = new(StringComparer.OrdinalIgnoreCase); curText = def; ctxDb = db.Equals(Db, StringComparison.OrdinalIgnoreCase) ? null : db;
                try { foreach (var st in tb.StatementList.Statements) RunStatement(st); }
                catch (ReturnSignal) { }
            }
        }
        finally
        {
            inTrigger = false;
            (Vars, curText, ctxDb, NoCount, InProc) = (savedVars, savedText, savedDb, savedNoCount, savedProc);
            Server.Exec(Conn, "DROP TABLE IF EXISTS temp.\"inserted\"");
        }
    }

    // ------------------------------------------------------------ transactions
    public void BeginTran()
    {
        if (TranCount > 0) { TranCount++; return; }
        AttachAll(); // SQLite cannot ATTACH inside a transaction: open the other databases first
        TranCount = 1;
        Server.Exec(Conn, "BEGIN");
        TranId = Interlocked.Increment(ref tranSeq);
        W.EnvChangeBytes(8, BitConverter.GetBytes(TranId), Array.Empty<byte>());
    }
    public void CommitTran()
    {
        if (TranCount == 0) throw new SqlError(3902, 16, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        if (--TranCount > 0) return;
        try { Server.Exec(Conn, "COMMIT"); } catch (SqliteException ex) { throw Map(ex); }
        W.EnvChangeBytes(9, Array.Empty<byte>(), BitConverter.GetBytes(TranId));
        TranId = 0;
    }
    public void RollbackTran()
    {
        if (TranCount == 0) throw new SqlError(3903, 16, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        TranCount = 0;
        try { Server.Exec(Conn, "ROLLBACK"); } catch (SqliteException) { }
        W.EnvChangeBytes(10, Array.Empty<byte>(), BitConverter.GetBytes(TranId));
        TranId = 0;
        Bump();
    }

    // ------------------------------------------------------------ EXEC and procedures
    public sealed class Arg { public string Name; public object Value; public SqlType Type; public bool Output; public string OutVar; }

    void Execute(ExecuteSpecification spec)
    {
        switch (spec.ExecutableEntity)
        {
            case ExecutableStringList esl:
                {
                    var sb = new StringBuilder();
                    foreach (var s in esl.Strings) sb.Append(SqlType.ToText(Eval(s, SqlType.NVarCharMax)));
                    var savedVars = Vars; Vars = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
                    try { RunBatch(sb.ToString()); } finally { Vars = savedVars; }
                    return;
                }
            case ExecutableProcedureReference epr:
                {
                    var pr = epr.ProcedureReference;
                    string name;
                    ObjRef obj = null;
                    if (pr.ProcedureVariable != null) name = SqlType.ToText(Eval(pr.ProcedureVariable, SqlType.NVarCharMax));
                    else name = ObjText(pr.ProcedureReference.Name);
                    var args = new List<Arg>();
                    foreach (var p in epr.Parameters)
                    {
                        var a = new Arg { Name = p.Variable?.Name, Output = p.IsOutput };
                        if (p.ParameterValue is VariableReference vr && p.IsOutput) { a.OutVar = vr.Name; Vars.TryGetValue(vr.Name, out var ov); a.Value = ov?.Value; a.Type = ov?.Type; }
                        else if (p.ParameterValue is DefaultLiteral) a.Value = null;
                        else if (p.ParameterValue is ColumnReferenceExpression cre && cre.MultiPartIdentifier?.Count == 1) { a.Value = cre.MultiPartIdentifier.Identifiers[0].Value; a.Type = new SqlType("nvarchar", 128); }
                        else { UsedVars.Clear(); TExpr(p.ParameterValue, new Scope(), out var at); a.Type = at; a.Value = Eval(p.ParameterValue, null); }
                        args.Add(a);
                    }
                    var ret = CallProcedure(name, args, true);
                    foreach (var a in args) if (a.OutVar != null && Vars.TryGetValue(a.OutVar, out var v)) v.Value = v.Type.Coerce(a.Value);
                    if (spec.Variable != null && Vars.TryGetValue(spec.Variable.Name, out var rv)) rv.Value = (long)ret;
                    return;
                }
        }
        throw new SqlError(40000, 16, "Unsupported EXEC form.");
    }

    List<object[]> CaptureExecute(ExecuteSpecification spec)
    {
        var savedW = W; var cap = new TokenWriter();
        W = cap; capture = new List<object[]>();
        try { Execute(spec); return capture; }
        finally { W = savedW; capture = null; }
    }
    List<object[]> capture;

    /// <summary>Runs a stored or built-in procedure. inBatch: write RETURNSTATUS and DONEPROC as SQL Server does for EXEC in a batch.</summary>
    public int CallProcedure(string name, List<Arg> args, bool inBatch)
    {
        var parts = SplitName(name);
        var baseName = parts[^1];
        int semi = baseName.IndexOf(';'); if (semi >= 0) baseName = baseName.Substring(0, semi);
        var lower = baseName.ToLowerInvariant();
        int ret = 0;
        bool savedProc = InProc; InProc = true;
        try
        {
            if (!BuiltIn(lower, args, out ret))
            {
                var obj = ResolveParts(parts.Count >= 3 && parts[^3] != "" ? parts[^3] : null, null, baseName);
                if (obj.Kind != ObjKind.Procedure) throw new SqlError(2812, 16, $"Could not find stored procedure '{name}'.");
                ret = RunProcedure(obj, args);
            }
        }
        finally { InProc = savedProc; }
        if (inBatch && capture == null)
        {
            W.ReturnStatus(ret);
            W.Done(0xFE, MORE, 0xE0, 0);
        }
        return ret;
    }

    int RunProcedure(ObjRef obj, List<Arg> args)
    {
        if (++depth > 32) throw new SqlError(217, 16, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
        var p = FirstStatement<ProcedureStatementBody>(ParseDef(obj.Definition)) ?? throw new SqlError(2812, 16, $"Could not find stored procedure '{obj.Name}'.");
        var savedVars = Vars; var savedText = curText; var savedDb = ctxDb; var savedNoCount = NoCount;
        var frame = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
        try
        {
            int pos = 0;
            var used = new HashSet<Arg>();
            foreach (var pp in p.Parameters)
            {
                var pname = pp.VariableName.Value;
                var t = TypeOf(pp.DataType);
                var a = args.FirstOrDefault(x => x.Name != null && x.Name.Equals(pname, StringComparison.OrdinalIgnoreCase));
                if (a == null && pos < args.Count && args[pos].Name == null) a = args[pos];
                pos++;
                object v;
                if (a != null) { used.Add(a); v = a.Value == null ? null : t.Coerce(a.Type != null && a.Type.IsString && !t.IsString ? a.Value : a.Value); }
                else if (pp.Value != null) { Vars = frame; v = Eval(pp.Value, t); Vars = savedVars; }
                else if (pp.Modifier == ParameterModifier.Output) v = null;
                else throw new SqlError(201, 16, $"Procedure or function '{obj.Name}' expects parameter '{pname}', which was not supplied.");
                frame[pname] = new Var(t, v);
            }
            var extra = args.FirstOrDefault(a => a.Name != null && !used.Contains(a));
            if (extra != null) throw new SqlError(8145, 16, $"{extra.Name} is not a parameter for procedure {obj.Name}.");
            Vars = frame; curText = obj.Definition;
            if (obj.Db != null && !obj.Db.Equals(Db, StringComparison.OrdinalIgnoreCase)) ctxDb = obj.Db;
            int ret = 0;
            try { RunList(p.StatementList.Statements); }
            catch (ReturnSignal r) { ret = r.Value; }
            foreach (var a in args.Where(x => x.Output))
            {
                var key = a.Name ?? (args.IndexOf(a) < p.Parameters.Count ? p.Parameters[args.IndexOf(a)].VariableName.Value : null);
                if (key != null && frame.TryGetValue(key, out var v)) { a.Value = v.Value; a.Type = v.Type; }
            }
            return ret;
        }
        finally { Vars = savedVars; curText = savedText; ctxDb = savedDb; NoCount = savedNoCount; depth--; }
    }

    string ArgText(List<Arg> args, int i, string name = null)
    {
        var a = name != null ? args.FirstOrDefault(x => x.Name != null && x.Name.Equals(name, StringComparison.OrdinalIgnoreCase)) : null;
        a ??= i < args.Count && args[i].Name == null ? args[i] : i < args.Count ? args[i] : null;
        return a == null ? null : SqlType.ToText(a.Value);
    }

    bool BuiltIn(string name, List<Arg> args, out int ret)
    {
        ret = 0;
        switch (name)
        {
            case "sp_executesql":
                {
                    var stmt = ArgText(args, 0, "@stmt");
                    var decl = args.Count > 1 ? ArgText(args, 1, "@params") : null;
                    var vars = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
                    var declared = ParseParamDecl(decl);
                    int k = 0;
                    foreach (var a in args.Skip(2))
                    {
                        string n = a.Name ?? (k < declared.Count ? declared[k].name : "@p" + k);
                        var dt = declared.FirstOrDefault(d => d.name.Equals(n, StringComparison.OrdinalIgnoreCase)).type ?? a.Type ?? SqlType.NVarCharMax;
                        vars[n] = new Var(dt, a.Value is string || a.Value is long || a.Value is double || a.Value is byte[] || a.Value == null ? a.Value : dt.ToStore(a.Value));
                        k++;
                    }
                    foreach (var d in declared) if (!vars.ContainsKey(d.name)) vars[d.name] = new Var(d.type, null);
                    var saved = Vars; Vars = vars;
                    try { RunBatch(stmt ?? ""); }
                    finally
                    {
                        Vars = saved;
                        foreach (var a in args.Where(x => x.Output && x.Name != null)) if (vars.TryGetValue(a.Name, out var v)) { a.Value = v.Value; a.Type = v.Type; }
                    }
                    return true;
                }
            case "sp_tablecollations_100": case "sp_tablecollations_90": case "sp_tablecollations":
                {
                    var o = ResolveObjectText(ArgText(args, 0) ?? "");
                    var cols = new List<Column> { new("colid", SqlType.Int, false), new("name", new SqlType("nvarchar", 128), false), new("tds_collation_100", new SqlType("binary", 5)), new("collation_name", new SqlType("nvarchar", 128)) };
                    W.ColMetadata(cols);
                    int i = 0;
                    foreach (var c in o?.Table?.Cols ?? new List<ColDef>())
                    {
                        i++;
                        W.B(0xD1);
                        W.Value(cols[0].Type, false, i); W.Value(cols[1].Type, false, c.Name);
                        W.Value(cols[2].Type, true, c.Type.IsString ? Tds.Collation : null);
                        // Every string column gets the same fixed collation name, and the same
                        // Tds.Collation bytes on the line above. SQL Server's sp_tablecollations
                        // reports each column's own collation.
                        W.Value(cols[3].Type, true, c.Type.IsString ? "Arabic_CI_AS" : null);
                    }
                    W.Done(0xFF, MORE | COUNT, 0xC1, i);
                    return true;
                }
            case "sp_attach_db":
                {
                    var db = ArgText(args, 0, "@dbname");
                    var file = ArgText(args, 1, "@filename1");
                    AttachDatabase(db, file);
                    return true;
                }
            case "sp_attach_single_file_db":
                AttachDatabase(ArgText(args, 0, "@dbname"), ArgText(args, 1, "@physname")); return true;
            case "sp_detach_db":
                {
                    var db = ArgText(args, 0, "@dbname");
                    var canon = Srv.CanonicalName(db) ?? throw new SqlError(15010, 16, $"The database '{db}' does not exist. Supply a valid database name.");
                    if (canon.Equals(Db, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3703, 16, $"Cannot detach the database '{canon}' because it is currently in use.");
                    DetachEverywhere(canon);
                    Srv.Unregister(canon);
                    return true;
                }
            case "sp_renamedb":
                RenameDatabase(ArgText(args, 0, "@dbname"), ArgText(args, 1, "@newname")); return true;
            case "sp_rename":
                {
                    var objName = ArgText(args, 0, "@objname"); var newName = ArgText(args, 1, "@newname"); var kind = ArgText(args, 2, "@objtype");
                    if (string.Equals(kind, "COLUMN", StringComparison.OrdinalIgnoreCase))
                    {
                        var parts = SplitName(objName);
                        var o = ResolveObjectText(string.Join(".", parts.Take(parts.Count - 1)));
                        if (o?.Table == null) throw new SqlError(15248, 11, "Either the parameter @objname is ambiguous or the claimed @objtype (COLUMN) is wrong.");
                        Server.Exec(Conn, $"ALTER TABLE {o.Schema}.{Q(o.Table.Name)} RENAME COLUMN {Q(parts[^1])} TO {Q(newName)}");
                    }
                    else
                    {
                        var o = ResolveObjectText(objName) ?? throw new SqlError(15248, 11, "Either the parameter @objname is ambiguous or the claimed @objtype is wrong.");
                        if (o.Table != null) Server.Exec(Conn, $"ALTER TABLE {o.Schema}.{Q(o.Table.Name)} RENAME TO {Q(newName)}");
                        else Server.Exec(Conn, $"UPDATE {o.Schema}.__modules SET name=@n WHERE name=@o", ("@n", newName), ("@o", o.Name));
                    }
                    Bump();
                    return true;
                }
            case "sp_helpdb": case "sp_databases":
                SendQuery(CatalogRows("databases", out var dc), dc); return true;
            case "sp_tables":
                SendQuery(CatalogRows("is_tables", out var tc), tc); return true;
            // These system procedures do nothing and return 0 with no result set. In SQL Server,
            // sp_who, sp_who2, sp_lock and sp_configure (called without arguments) return result
            // sets. The others change logins, users, roles, options or statistics.
            case "sp_refreshview": case "sp_recompile": case "sp_lock": case "sp_who": case "sp_who2": case "sp_configure": case "sp_dboption": case "sp_addextendedproperty": case "sp_updatestats": case "sp_changedbowner": case "sp_addlogin": case "sp_adduser": case "sp_grantdbaccess": case "sp_addsrvrolemember": case "sp_addrolemember": case "sp_defaultdb": case "sp_password": case "sp_reset_connection": case "sp_unprepare":
                return true;
        }
        return false;
    }

    public static List<(string name, SqlType type)> ParseParamDecl(string decl)
    {
        var list = new List<(string, SqlType)>();
        if (string.IsNullOrWhiteSpace(decl)) return list;
        int depthP = 0; var cur = new StringBuilder(); var parts = new List<string>();
        foreach (var ch in decl)
        {
            if (ch == '(') depthP++; if (ch == ')') depthP--;
            if (ch == ',' && depthP == 0) { parts.Add(cur.ToString()); cur.Clear(); } else cur.Append(ch);
        }
        parts.Add(cur.ToString());
        foreach (var p in parts)
        {
            var s = p.Trim(); if (s == "") continue;
            int sp = s.IndexOfAny(new[] { ' ', '\t', '\n', '\r' });
            if (sp < 0) continue;
            var name = s.Substring(0, sp);
            var type = Regex.Replace(s.Substring(sp).Trim(), @"\s+(OUTPUT|OUT|READONLY)\s*$", "", RegexOptions.IgnoreCase);
            type = Regex.Replace(type, @"^AS\s+", "", RegexOptions.IgnoreCase);
            var eq = type.IndexOf('='); if (eq >= 0) type = type.Substring(0, eq);
            list.Add((name, SqlType.Parse(type)));
        }
        return list;
    }

    // ------------------------------------------------------------ DBCC
    void Dbcc(DbccStatement db)
    {
        // Only DBCC CHECKIDENT does anything here. Every other DBCC command, CHECKDB included,
        // just sends DONE with no messages or rows, whereas SQL Server runs the command and
        // reports its output.
        if (db.Command == DbccCommand.CheckIdent && db.Literals.Count > 0)
        {
            var tname = db.Literals[0].Value is StringLiteral sl ? sl.Value : db.Literals[0].Value is ColumnReferenceExpression cr ? string.Join(".", cr.MultiPartIdentifier.Identifiers.Select(i => i.Value)) : Frag(db.Literals[0].Value);
            var o = ResolveObjectText(tname);
            if (o?.Table == null) throw new SqlError(2501, 16, $"Cannot find a table or object with the name \"{tname}\". Check the system catalog.");
            if (o.Table.IdentityCol == null) throw new SqlError(7997, 16, $"'{o.Table.Name}' does not contain an identity column.");
            if (db.Literals.Count >= 3)
            {
                var v = SqlType.ToLong(Eval(db.Literals[2].Value, SqlType.BigInt));
                Server.Exec(Conn, $"UPDATE {o.Schema}.__identity SET last=@v WHERE tbl=@t", ("@v", v), ("@t", o.Table.Name));
            }
            else if (db.Literals.Count >= 2)
                Server.Exec(Conn, $"UPDATE {o.Schema}.__identity SET last=coalesce((SELECT max({Q(o.Table.IdentityCol)}) FROM {o.Schema}.{Q(o.Table.Name)}), seed - incr) WHERE tbl=@t", ("@t", o.Table.Name));
            var cur = Server.Scalar(Conn, $"SELECT last FROM {o.Schema}.__identity WHERE tbl=@t", ("@t", o.Table.Name));
            W.Message(false, 2559, 1, 0, $"Checking identity information: current identity value '{cur}'.");
        }
        Done(0, 0, false);
    }
}
