// Stands in for SQL Server's query compiler: turns the ScriptDom tree of a T-SQL query into SQLite
// SQL with SQL Server's meaning (types by precedence, '+' on strings, implicit conversions, TOP,
// case-insensitive names, views and inline functions expanded in place) and the typed columns of
// its result.
using System.Globalization;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed class Src { public string Alias; public string TableName; public string BaseName; public List<Column> Cols; }
public sealed class Scope
{
    public List<Src> Srcs = new(); public Scope Parent;
    public List<Column> Outputs; // select-list names for ORDER BY
}

public sealed partial class Engine
{
    static string Q(string n) => Server.Q(n);
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    // parameter substitutions while expanding an inline function: @param -> (sql, type)
    readonly Stack<Dictionary<string, (string sql, SqlType t)>> subst = new();
    // the database whose unqualified names are being resolved (changes inside a view of another db)
    string ctxDb;
    public HashSet<string> UsedVars = new(StringComparer.OrdinalIgnoreCase);
    List<(string name, string sql)> ctes = new();
    readonly Dictionary<string, (string key, List<Column> cols)> localCtes = new(StringComparer.OrdinalIgnoreCase);

    /// <summary>WITH name AS (query) before a statement: each becomes a WITH entry of the SQLite statement.</summary>
    void DeclareCtes(WithCtesAndXmlNamespaces w)
    {
        if (w?.CommonTableExpressions == null) return;
        foreach (var cte in w.CommonTableExpressions)
        {
            var name = cte.ExpressionName.Value;
            var sql = TQuery(cte.QueryExpression, null, out var cols);
            if (cte.Columns?.Count > 0)
            {
                var names = cte.Columns.Select(c => c.Value).ToList();
                sql = "SELECT " + string.Join(", ", cols.Select((c, i) => $"__w.{Q(ColAlias(c, i))} AS {Q(names[i])}")) + $" FROM ({sql}) AS __w";
                cols = cols.Select((c, i) => new Column(names[i], c.Type, c.Nullable)).ToList();
            }
            var key = "__cte_" + name.ToLowerInvariant();
            ctes.Add((key, sql));
            localCtes[name] = (key, cols);
        }
    }
    Dictionary<string, List<Column>> cteCols = new(StringComparer.OrdinalIgnoreCase);

    // ------------------------------------------------------------ queries
    public string TQuery(QueryExpression q, Scope parent, out List<Column> cols)
    {
        switch (q)
        {
            case QuerySpecification qs: return TSpec(qs, parent, out cols, qs.OrderByClause);
            case QueryParenthesisExpression qp:
                {
                    var inner = TQuery(qp.QueryExpression, parent, out cols);
                    var c1 = cols;
                    if (qp.OrderByClause != null) inner = $"SELECT * FROM ({inner}) ORDER BY " + string.Join(", ", qp.OrderByClause.OrderByElements.Select(o => CompoundOrder(o, c1)));
                    return inner;
                }
            case BinaryQueryExpression bq:
                {
                    var a = Member(bq.FirstQueryExpression, parent, out var ca);
                    var b = Member(bq.SecondQueryExpression, parent, out var cb);
                    cols = new List<Column>();
                    for (int i = 0; i < ca.Count; i++)
                    {
                        var t = i < cb.Count ? SqlType.Higher(ca[i].Type, cb[i].Type) : ca[i].Type;
                        cols.Add(new Column(ca[i].Name, t, true));
                    }
                    if (ca.Count != cb.Count) throw new SqlError(205, 16, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.");
                    // the value of the lower type converts to the result column's type, as SQL Server does,
                    // so that equal values of two members are one row and compare as that type
                    var rc = cols;
                    a = Recast(a, ca, (i, r) => MemberValue(r, ca[i].Type, rc[i].Type));
                    b = Recast(b, cb, (i, r) => MemberValue(r, cb[i].Type, rc[i].Type));
                    var op = bq.BinaryQueryExpressionType switch { BinaryQueryExpressionType.Union => bq.All ? "UNION ALL" : "UNION", BinaryQueryExpressionType.Except => "EXCEPT", _ => "INTERSECT" };
                    var sql = $"{a} {op} {b}";
                    if (bq.OrderByClause != null) { var c2 = cols; sql += " ORDER BY " + string.Join(", ", bq.OrderByClause.OrderByElements.Select(o => CompoundOrder(o, c2))); }
                    return sql;
                }
        }
        throw new SqlError(102, 15, "Unsupported query form " + q.GetType().Name);
    }

    string Member(QueryExpression q, Scope parent, out List<Column> cols)
    {
        var sql = TQuery(q is QueryParenthesisExpression p ? p.QueryExpression : q, parent, out cols);
        bool wrap = q is BinaryQueryExpression || (q is QueryParenthesisExpression qp && qp.QueryExpression is not QuerySpecification)
            || (q is QuerySpecification qs0 && (qs0.TopRowFilter != null || qs0.OrderByClause != null))
            || (q is QueryParenthesisExpression qp2 && qp2.QueryExpression is QuerySpecification qs1 && (qs1.TopRowFilter != null || qs1.OrderByClause != null));
        return wrap ? $"SELECT * FROM ({sql})" : sql;
    }

    string MemberValue(string r, SqlType from, SqlType to)
        => from.IsUnknown || to.IsUnknown || (from.IsString == to.IsString && from.IsDate == to.IsDate && (to.Name != "bit" || from.Name == "bit")) ? r : CoerceTo(null, r, from, to);

    /// <summary>A query whose column i is conv(i, reference to column i) of the given query; that query
    /// itself when conv changes no column. (Columns of the same name are read by position.)</summary>
    static string Recast(string sql, List<Column> cols, Func<int, string, string> conv)
    {
        var names = cols.Select((c, i) => ColAlias(c, i)).ToList();
        bool unique = names.Select(n => n.ToLowerInvariant()).Distinct().Count() == names.Count;
        var refs = names.Select((n, i) => unique ? $"__r.{Q(n)}" : $"__r.\"c{i}\"").ToList();
        var exprs = refs.Select((r, i) => conv(i, r)).ToList();
        if (exprs.SequenceEqual(refs)) return sql;
        var from = unique ? $"({sql})" : $"(SELECT {string.Join(", ", names.Select((_, i) => $"NULL AS \"c{i}\""))} WHERE 0 UNION ALL SELECT * FROM ({sql}))";
        return $"SELECT {string.Join(", ", exprs.Select((x, i) => x + " AS " + Q(names[i])))} FROM {from} AS __r";
    }

    string CompoundOrder(ExpressionWithSortOrder o, List<Column> cols)
    {
        string dir = o.SortOrder == SortOrder.Descending ? " DESC" : "";
        if (o.Expression is ColumnReferenceExpression cr && cr.MultiPartIdentifier != null)
        {
            var n = cr.MultiPartIdentifier.Identifiers.Last().Value;
            int i = cols.FindIndex(c => c.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
            if (i >= 0) return (i + 1) + (cols[i].Type.IsString ? " COLLATE TSQL" : "") + dir;
        }
        if (o.Expression is IntegerLiteral il && int.TryParse(il.Value, out var k) && k >= 1 && k <= cols.Count) return k + (cols[k - 1].Type.IsString ? " COLLATE TSQL" : "") + dir;
        // An ORDER BY item of a UNION, INTERSECT or EXCEPT that matches no output column sorts by
        // the first column here. SQL Server rejects such an item with an error.
        return "1" + dir;
    }

    public List<(string var, int index, AssignmentKind kind)> LastAssignments;

    string TSpec(QuerySpecification qs, Scope parent, out List<Column> cols, OrderByClause order)
    {
        var scope = new Scope { Parent = parent };
        var sb = new StringBuilder("SELECT ");
        if (qs.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
        string from = null;
        if (qs.FromClause != null)
            from = string.Join(", ", qs.FromClause.TableReferences.Select(t => TFrom(t, scope)));
        cols = new List<Column>();
        var items = new List<string>();
        var assigns = new List<(string, int, AssignmentKind)>();
        foreach (var el in qs.SelectElements)
        {
            switch (el)
            {
                case SelectStarExpression star:
                    {
                        string qual = star.Qualifier?.Identifiers.Last().Value;
                        bool any = false;
                        foreach (var src in scope.Srcs)
                        {
                            if (qual != null && !src.Alias.Equals(qual, StringComparison.OrdinalIgnoreCase) && !(src.TableName ?? "").Equals(qual, StringComparison.OrdinalIgnoreCase)) continue;
                            foreach (var c in src.Cols) { items.Add($"{Q(src.Alias)}.{Q(c.Name)}"); cols.Add(new Column(c.Name, c.Type, c.Nullable) { Identity = c.Identity }); any = true; }
                        }
                        if (!any && qual != null) throw new SqlError(4104, 16, $"The multi-part identifier \"{qual}\" could not be bound.");
                        break;
                    }
                case SelectScalarExpression se:
                    {
                        var sql = TExpr(se.Expression, scope, out var t);
                        string name = se.ColumnName?.Value;
                        if (name == null && Unparen(se.Expression) is ColumnReferenceExpression cr && cr.MultiPartIdentifier != null) name = cr.MultiPartIdentifier.Identifiers.Last().Value;
                        var col = new Column(name ?? "", t);
                        if (se.Expression is ColumnReferenceExpression cr2) { var found = FindCol(cr2, scope); if (found != null) { col.Nullable = found.Nullable; col.Identity = found.Identity; } }
                        items.Add(sql + " AS " + Q(string.IsNullOrEmpty(name) ? "__c" + cols.Count : name));
                        cols.Add(col);
                        break;
                    }
                case SelectSetVariable sv:
                    {
                        var sql = TExpr(sv.Expression, scope, out var t);
                        assigns.Add((sv.Variable.Name, cols.Count, sv.AssignmentKind));
                        items.Add(sql + " AS " + Q("__c" + cols.Count));
                        cols.Add(new Column("", t));
                        break;
                    }
            }
        }
        if (assigns.Count > 0) LastAssignments = assigns;
        sb.Append(string.Join(", ", items));
        if (from != null) sb.Append(" FROM ").Append(from);
        if (qs.WhereClause?.SearchCondition != null) sb.Append(" WHERE ").Append(TBool(qs.WhereClause.SearchCondition, scope));
        // Only plain expressions are accepted in GROUP BY. ROLLUP, CUBE and GROUPING SETS, which
        // SQL Server supports, raise an error here.
        if (qs.GroupByClause != null)
            sb.Append(" GROUP BY ").Append(string.Join(", ", qs.GroupByClause.GroupingSpecifications.Select(g => g is ExpressionGroupingSpecification eg ? GroupItem(eg.Expression, scope) : throw new SqlError(102, 15, "Unsupported GROUP BY"))));
        if (qs.HavingClause?.SearchCondition != null) { scope.Outputs = cols; sb.Append(" HAVING ").Append(TBool(qs.HavingClause.SearchCondition, scope)); }
        if (order != null)
        {
            scope.Outputs = cols;
            var c3 = cols;
            sb.Append(" ORDER BY ").Append(string.Join(", ", order.OrderByElements.Select(o => OrderItem(o, scope, c3))));
        }
        // WITH TIES is not read, so TOP n WITH TIES gives exactly n rows here. SQL Server also
        // returns the rows that tie with the last one in ORDER BY order.
        if (qs.TopRowFilter != null && !qs.TopRowFilter.Percent)
            sb.Append(" LIMIT ").Append(TExpr(qs.TopRowFilter.Expression, scope, out _));
        else if (qs.TopRowFilter != null && qs.TopRowFilter.Percent)
        {
            var pct = TExpr(qs.TopRowFilter.Expression, scope, out _);
            if (pct.Trim('(', ')', ' ') != "100")
                sb.Append($" LIMIT (SELECT CAST(ceil(count(*) * ({pct}) / 100.0) AS INTEGER) FROM ({BuildCountSource(from, qs, scope)}))");
        }
        return sb.ToString();
    }

    string BuildCountSource(string from, QuerySpecification qs, Scope scope)
        => "SELECT 1" + (from != null ? " FROM " + from : "") + (qs.WhereClause?.SearchCondition != null ? " WHERE " + TBool(qs.WhereClause.SearchCondition, scope) : "");

    string GroupItem(ScalarExpression e, Scope scope)
    {
        var sql = TExpr(e, scope, out var t);
        return t.IsString && e is not ColumnReferenceExpression ? sql + " COLLATE TSQL" : sql;
    }

    string OrderItem(ExpressionWithSortOrder o, Scope scope, List<Column> cols)
    {
        string dir = o.SortOrder == SortOrder.Descending ? " DESC" : "";
        string Pos(int i) => (i + 1) + (i < cols.Count && cols[i].Type.IsString ? " COLLATE TSQL" : "") + dir;
        if (o.Expression is IntegerLiteral il && int.TryParse(il.Value, out var k)) return Pos(k - 1);
        if (o.Expression is ColumnReferenceExpression cr && cr.MultiPartIdentifier?.Count == 1)
        {
            var n = cr.MultiPartIdentifier.Identifiers[0].Value;
            int i = cols.FindIndex(c => c.Name.Equals(n, StringComparison.OrdinalIgnoreCase));
            if (i >= 0 && FindCol(cr, scope) == null) return Pos(i);
        }
        if (o.Expression is StringLiteral sl)
        {
            int i = cols.FindIndex(c => c.Name.Equals(sl.Value, StringComparison.OrdinalIgnoreCase));
            if (i >= 0) return Pos(i);
        }
        var sql = TExpr(o.Expression, scope, out var t);
        return sql + (t.IsString ? " COLLATE TSQL" : "") + dir;
    }

    // ------------------------------------------------------------ FROM
    string TFrom(TableReference tr, Scope scope)
    {
        switch (tr)
        {
            case NamedTableReference nt when nt.SchemaObject.Identifiers.Count == 1 && localCtes.ContainsKey(nt.SchemaObject.BaseIdentifier.Value):
                {
                    var (key, ccols) = localCtes[nt.SchemaObject.BaseIdentifier.Value];
                    var alias = nt.Alias?.Value ?? nt.SchemaObject.BaseIdentifier.Value;
                    scope.Srcs.Add(new Src { Alias = alias, TableName = nt.Alias == null ? alias : null, BaseName = alias, Cols = ccols.Select(c => new Column(c.Name, c.Type, c.Nullable)).ToList() });
                    return $"{Q(key)} AS {Q(alias)}";
                }
            case NamedTableReference nt:
                {
                    var obj = ResolveObject(nt.SchemaObject);
                    string alias = nt.Alias?.Value ?? obj.Name;
                    switch (obj.Kind)
                    {
                        case ObjKind.Table:
                            scope.Srcs.Add(new Src { Alias = alias, TableName = nt.Alias == null ? obj.Table.Name : null, BaseName = obj.Table.Name, Cols = obj.Table.Columns });
                            return $"{obj.Schema}.{Q(obj.Table.Name)} AS {Q(alias)}";
                        case ObjKind.View:
                            {
                                // each view becomes one WITH entry of the statement, so a view used in several
                                // places (correlated subqueries too) is computed once
                                var key = ("__v_" + (obj.Db ?? Db) + "_" + obj.Name).ToLowerInvariant();
                                if (!cteCols.TryGetValue(key, out var cols))
                                {
                                    var sql = ExpandView(obj, out cols);
                                    ctes.Add((key, sql)); cteCols[key] = cols;
                                }
                                cols = cols.Select(c => new Column(c.Name, c.Type, c.Nullable)).ToList();
                                scope.Srcs.Add(new Src { Alias = alias, TableName = nt.Alias == null ? obj.Name : null, BaseName = obj.Name, Cols = cols });
                                return $"{Q(key)} AS {Q(alias)}";
                            }
                        case ObjKind.Catalog:
                            {
                                var sql = CatalogView(obj, out var cols);
                                scope.Srcs.Add(new Src { Alias = alias, TableName = nt.Alias == null ? obj.Name : null, BaseName = obj.Name, Cols = cols });
                                return $"({sql}) AS {Q(alias)}";
                            }
                        case ObjKind.Function:
                            throw new SqlError(216, 16, $"Parameters were not supplied for the function '{obj.Name}'.");
                    }
                    throw new SqlError(208, 16, $"Invalid object name '{ObjText(nt.SchemaObject)}'.");
                }
            case QualifiedJoin qj:
                {
                    var l = TFrom(qj.FirstTableReference, scope);
                    var r = TFrom(qj.SecondTableReference, scope);
                    if (qj.SecondTableReference is JoinTableReference) r = "(" + r + ")"; // A JOIN B JOIN C ON .. ON ..
                    var kind = qj.QualifiedJoinType switch
                    {
                        QualifiedJoinType.LeftOuter => "LEFT JOIN", QualifiedJoinType.RightOuter => "RIGHT JOIN",
                        QualifiedJoinType.FullOuter => "FULL JOIN", _ => "JOIN"
                    };
                    var on = TBool(qj.SearchCondition, scope);
                    // A RIGHT JOIN B as B LEFT JOIN A: SQLite builds no automatic index for the right side of
                    // a RIGHT JOIN, so each row of B would scan the whole of A (the accounting views join so)
                    if (kind == "RIGHT JOIN") return $"{r} LEFT JOIN {(qj.FirstTableReference is JoinTableReference ? "(" + l + ")" : l)} ON {on}";
                    return $"{l} {kind} {r} ON {on}";
                }
            case UnqualifiedJoin uj:
                {
                    // SQL Server supports CROSS APPLY and OUTER APPLY. Here they raise an error,
                    // and only CROSS JOIN is translated.
                    if (uj.UnqualifiedJoinType != UnqualifiedJoinType.CrossJoin) throw new SqlError(102, 15, "CROSS/OUTER APPLY is not supported by the stand-in.");
                    return $"{TFrom(uj.FirstTableReference, scope)} CROSS JOIN {TFrom(uj.SecondTableReference, scope)}";
                }
            case JoinParenthesisTableReference jp: return "(" + TFrom(jp.Join, scope) + ")";
            case QueryDerivedTable qd:
                {
                    var sql = TQuery(qd.QueryExpression, scope.Parent, out var cols);
                    if (qd.Columns != null && qd.Columns.Count > 0)
                    {
                        // (query) AS t(a, b): rename through a wrapping select
                        var names = qd.Columns.Select(c => c.Value).ToList();
                        var inner = sql;
                        sql = "SELECT " + string.Join(", ", cols.Select((c, i) => $"{Q("__d")}.{Q(ColAlias(c, i))} AS {Q(names[i])}")) + $" FROM ({inner}) AS __d";
                        cols = cols.Select((c, i) => new Column(names[i], c.Type, c.Nullable)).ToList();
                    }
                    var alias = qd.Alias?.Value ?? "__dt";
                    scope.Srcs.Add(new Src { Alias = alias, Cols = cols });
                    return $"({sql}) AS {Q(alias)}";
                }
            case SchemaObjectFunctionTableReference ft:
                {
                    var obj = ResolveObject(ft.SchemaObject);
                    if (obj.Kind != ObjKind.Function) throw new SqlError(208, 16, $"Invalid object name '{ObjText(ft.SchemaObject)}'.");
                    var sql = ExpandFunction(obj, ft.Parameters, scope, out var cols);
                    var alias = ft.Alias?.Value ?? obj.Name;
                    scope.Srcs.Add(new Src { Alias = alias, TableName = ft.Alias == null ? obj.Name : null, BaseName = obj.Name, Cols = cols });
                    return $"({sql}) AS {Q(alias)}";
                }
            // Table variables, which SQL Server allows in FROM, raise an error here.
            case VariableTableReference vt:
                throw new SqlError(102, 15, "Table variables are not supported by the stand-in.");
        }
        throw new SqlError(102, 15, "Unsupported FROM element " + tr.GetType().Name);
    }

    static string ColAlias(Column c, int i) => string.IsNullOrEmpty(c.Name) ? "__c" + i : c.Name;

    public static string ObjText(SchemaObjectName so) => string.Join(".", so.Identifiers.Select(i => i.Value));

    // ------------------------------------------------------------ boolean
    string TBool(BooleanExpression b, Scope s)
    {
        switch (b)
        {
            case BooleanBinaryExpression bb:
                return $"{TBool(bb.FirstExpression, s)} {(bb.BinaryExpressionType == BooleanBinaryExpressionType.And ? "AND" : "OR")} {TBool(bb.SecondExpression, s)}";
            case BooleanParenthesisExpression bp: return "(" + TBool(bp.Expression, s) + ")";
            case BooleanNotExpression bn: return "NOT (" + TBool(bn.Expression, s) + ")";
            case BooleanComparisonExpression bc:
                {
                    var op = bc.ComparisonType switch
                    {
                        BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<",
                        BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=",
                        BooleanComparisonType.NotLessThan => ">=", BooleanComparisonType.NotGreaterThan => "<=", _ => "<>"
                    };
                    var (a, c) = Compare(bc.FirstExpression, bc.SecondExpression, s);
                    return $"{a} {op} {c}";
                }
            case BooleanIsNullExpression bi:
                return $"{TExpr(bi.Expression, s, out _)} IS {(bi.IsNot ? "NOT " : "")}NULL";
            case InPredicate ip:
                {
                    var x = TExpr(ip.Expression, s, out var tx);
                    string not = ip.NotDefined ? "NOT " : "";
                    if (ip.Subquery != null)
                    {
                        var sub = TQuery(ip.Subquery.QueryExpression, s, out var sc);
                        var ts = sc.Count > 0 ? sc[0].Type : SqlType.Unknown;
                        if (tx.IsString && ts.IsString) x += " COLLATE TSQL";
                        else if (tx.IsString && (IsNumOrBit(ts) || ts.IsDate)) x = Harmonize(ip.Expression, x, tx, ts);
                        else if (ts.IsString && (IsNumOrBit(tx) || tx.IsDate)) sub = Recast(sub, sc, (i, r) => i == 0 ? Harmonize(null, r, ts, tx) : r);
                        return $"{x} {not}IN ({sub})";
                    }
                    // x IN (a, b) is x = a OR x = b: each value compares by its own type with x
                    var vals = ip.Values.Select(v => (v, sql: TExpr(v, s, out var tv), tv)).ToList();
                    if (vals.Select(p => p.tv.IsUnknown ? tx.IsString : p.tv.IsString).Distinct().Count() > 1)
                        return $"{not}(" + string.Join(" OR ", vals.Select(p => { var (l, r) = Compare(ip.Expression, p.v, s); return $"{l} = {r}"; })) + ")";
                    var tv0 = vals.Select(p => p.tv).FirstOrDefault(t => !t.IsUnknown) ?? tx;
                    if (tx.IsString && !tv0.IsString) x = Harmonize(ip.Expression, x, tx, tv0);
                    else if (tx.IsString) x += " COLLATE TSQL";
                    return $"{x} {not}IN ({string.Join(", ", vals.Select(p => Harmonize(p.v, p.sql, p.tv, tx)))})";
                }
            case LikePredicate lp:
                {
                    var a = TExpr(lp.FirstExpression, s, out _);
                    var p = TExpr(lp.SecondExpression, s, out _);
                    var esc = lp.EscapeExpression != null ? " ESCAPE " + TExpr(lp.EscapeExpression, s, out _) : "";
                    return $"{a} {(lp.NotDefined ? "NOT " : "")}LIKE {p}{esc}";
                }
            case BooleanTernaryExpression bt:
                {
                    var a = TExpr(bt.FirstExpression, s, out var ta);
                    var lo = Harmonize(bt.SecondExpression, TExpr(bt.SecondExpression, s, out var tl), tl, ta);
                    var hi = Harmonize(bt.ThirdExpression, TExpr(bt.ThirdExpression, s, out var th), th, ta);
                    if (ta.IsString && !tl.IsString && !tl.IsUnknown) a = $"__num({a})";
                    else if (ta.IsString) a += " COLLATE TSQL";
                    return $"{a} {(bt.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? "NOT " : "")}BETWEEN {lo} AND {hi}";
                }
            case ExistsPredicate ep:
                return $"EXISTS ({TQuery(ep.Subquery.QueryExpression, s, out _)})";
            case SubqueryComparisonPredicate sq:
                {
                    var a = TExpr(sq.Expression, s, out var ta);
                    var sub = TQuery(sq.Subquery.QueryExpression, s, out var sc);
                    var op = sq.ComparisonType switch
                    {
                        BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<",
                        BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=", _ => "<>"
                    };
                    bool all = sq.SubqueryComparisonPredicateType == SubqueryComparisonPredicateType.All;
                    // ALL becomes NOT EXISTS over the rows whose comparison fails, so a subquery
                    // row whose comparison is NULL does not count against it. In SQL Server, a
                    // NULL in the subquery makes x op ALL unknown rather than true.
                    return all ? $"NOT EXISTS (SELECT 1 FROM ({sub}) AS __q WHERE NOT ({a} {op} __q.{Q(ColAlias(sc[0], 0))}))"
                               : $"EXISTS (SELECT 1 FROM ({sub}) AS __q WHERE {a} {op} __q.{Q(ColAlias(sc[0], 0))})";
                }
        }
        throw new SqlError(102, 15, "Unsupported condition " + b.GetType().Name);
    }

    (string, string) Compare(ScalarExpression ea, ScalarExpression eb, Scope s)
    {
        var a = TExpr(ea, s, out var ta);
        var b = TExpr(eb, s, out var tb);
        if (ta.IsString && tb.IsString) return (a, b + " COLLATE TSQL");
        if (IsNumOrBit(ta) && tb.IsString) return (a, ToNum(eb, b, ta));
        if (IsNumOrBit(tb) && ta.IsString) return (ToNum(ea, a, tb), b);
        if (ta.IsDate && tb.IsString) return (a, ToDate(eb, b));
        if (tb.IsDate && ta.IsString) return (ToDate(ea, a), b);
        // decimals are kept as binary floating point: compare them at their decimal scale
        int sc = Math.Max(ta.IsDecimal ? ta.Scale : 0, tb.IsDecimal ? tb.Scale : 0);
        if (sc > 0 && !ta.IsApprox && !tb.IsApprox)
        {
            if (!(Unparen(ea) is Literal)) a = $"round({a}, {sc})";
            if (!(Unparen(eb) is Literal)) b = $"round({b}, {sc})";
        }
        return (a, b);
    }

    static bool IsNumOrBit(SqlType t) => t.IsNumeric;

    /// <summary>Converts an operand to the comparison type of the other side.</summary>
    string Harmonize(ScalarExpression e, string sql, SqlType t, SqlType target)
    {
        if (IsNumOrBit(target) && t.IsString) return ToNum(e, sql, target);
        if (target.IsDate && t.IsString) return ToDate(e, sql);
        if (target.IsString && t.IsString) return sql;
        return sql;
    }

    string ToNum(ScalarExpression e, string sql, SqlType target)
    {
        if (Unparen(e) is StringLiteral lit)
        {
            var v = lit.Value.Trim();
            if (v.Equals("true", StringComparison.OrdinalIgnoreCase)) return "1";
            if (v.Equals("false", StringComparison.OrdinalIgnoreCase)) return "0";
            if (v == "") return "0";
            if (decimal.TryParse(v, NumberStyles.Float, Inv, out var d)) return d == Math.Truncate(d) && Math.Abs(d) < 9e15m ? ((long)d).ToString(Inv) : ((double)d).ToString("R", Inv);
            // SQL Server fails only when the comparison runs, not when the statement compiles
            return $"__raise({Lit($"Conversion failed when converting the varchar value '{lit.Value}' to data type {(target.IsUnknown ? "int" : target.Name)}.")})";
        }
        if (target.Name == "bit") return $"__tobit({sql})";
        return $"__num({sql})";
    }

    string ToDate(ScalarExpression e, string sql)
    {
        if (Unparen(e) is StringLiteral lit)
        {
            if (SqlType.TryDate(lit.Value, out var d)) return "'" + d.ToString(SqlType.DateFmt, Inv) + "'";
            throw new SqlError(241, 16, "Conversion failed when converting date and/or time from character string.");
        }
        return $"__todt({sql}, 0)";
    }

    static ScalarExpression Unparen(ScalarExpression e) { while (e is ParenthesisExpression p) e = p.Expression; return e; }

    // ------------------------------------------------------------ scalar expressions
    Column FindCol(ColumnReferenceExpression cr, Scope s)
    {
        if (cr.MultiPartIdentifier == null) return null;
        var ids = cr.MultiPartIdentifier.Identifiers;
        var col = ids[ids.Count - 1].Value; var qual = ids.Count >= 2 ? ids[ids.Count - 2].Value : null;
        for (var sc = s; sc != null; sc = sc.Parent)
            foreach (var src in sc.Srcs)
            {
                if (qual != null && !src.Alias.Equals(qual, StringComparison.OrdinalIgnoreCase) && !(src.TableName ?? "").Equals(qual, StringComparison.OrdinalIgnoreCase)) continue;
                var c = src.Cols.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
                if (c != null) return c;
            }
        return null;
    }

    string ResolveColumn(ColumnReferenceExpression cr, Scope s, out SqlType t)
    {
        var ids = cr.MultiPartIdentifier.Identifiers;
        var col = ids[ids.Count - 1].Value; var qual = ids.Count >= 2 ? ids[ids.Count - 2].Value : null;
        for (var sc = s; sc != null; sc = sc.Parent)
        {
            foreach (var src in sc.Srcs)
            {
                if (qual != null && !src.Alias.Equals(qual, StringComparison.OrdinalIgnoreCase) && !(src.TableName ?? "").Equals(qual, StringComparison.OrdinalIgnoreCase)) continue;
                var c = src.Cols.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
                if (c != null) { t = c.Type; return $"{Q(src.Alias)}.{Q(c.Name)}"; }
            }
            if (qual == null && sc.Outputs != null)
            {
                var o = sc.Outputs.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
                if (o != null) { t = o.Type; return Q(o.Name); }
            }
        }
        if (qual != null && !s.Srcs.Any(x => x.Alias.Equals(qual, StringComparison.OrdinalIgnoreCase)))
            throw new SqlError(4104, 16, $"The multi-part identifier \"{string.Join(".", ids.Select(i => i.Value))}\" could not be bound.");
        throw new SqlError(207, 16, $"Invalid column name '{col}'.");
    }

    public string TExpr(ScalarExpression e, Scope s, out SqlType t)
    {
        switch (e)
        {
            case IntegerLiteral il:
                {
                    var v = long.Parse(il.Value, Inv);
                    t = v is >= int.MinValue and <= int.MaxValue ? new SqlType("int") : new SqlType("bigint");
                    return il.Value;
                }
            case NumericLiteral nl:
                {
                    var v = nl.Value; int dot = v.IndexOf('.'); int sc = dot < 0 ? 0 : v.Length - dot - 1;
                    t = new SqlType("numeric", 0, Math.Max(1, v.Replace(".", "").TrimStart('-').Length), sc);
                    return v.StartsWith(".") ? "0" + v : v.EndsWith(".") ? v + "0" : v;
                }
            case RealLiteral rl: t = new SqlType("float"); return rl.Value;
            case MoneyLiteral ml: t = new SqlType("money"); return ml.Value.Replace("$", "").Replace(",", "");
            case StringLiteral sl:
                t = new SqlType(sl.IsNational ? "nvarchar" : "varchar", Math.Max(1, sl.Value.Length));
                return "'" + sl.Value.Replace("'", "''") + "'";
            case NullLiteral: t = SqlType.Unknown; return "NULL";
            case BinaryLiteral bl: t = new SqlType("varbinary", Math.Max(1, (bl.Value.Length - 2) / 2)); return "X'" + (bl.Value.Length > 2 ? bl.Value.Substring(2) : "") + "'";
            case DefaultLiteral: t = SqlType.Unknown; return "NULL";
            case VariableReference vr: return VarRef(vr.Name, out t);
            case GlobalVariableExpression gv: return GlobalVar(gv.Name, out t);
            case ColumnReferenceExpression cr:
                if (cr.ColumnType == ColumnType.Wildcard) { t = SqlType.Unknown; return "*"; }
                if (cr.MultiPartIdentifier == null) throw new SqlError(102, 15, "Unsupported column reference");
                return ResolveColumn(cr, s, out t);
            case ParenthesisExpression pe: return "(" + TExpr(pe.Expression, s, out t) + ")";
            case UnaryExpression ue:
                {
                    var x = TExpr(ue.Expression, s, out t);
                    if (t.IsString) { x = $"__num({x})"; t = new SqlType("float"); }
                    return ue.UnaryExpressionType switch { UnaryExpressionType.Negative => "-" + x, UnaryExpressionType.BitwiseNot => "~" + x, _ => x };
                }
            case BinaryExpression be: return TBinary(be, s, out t);
            case FunctionCall fc: return TFunction(fc, s, out t);
            case LeftFunctionCall lf:
                {
                    var a = TExpr(lf.Parameters[0], s, out t); var n = TExpr(lf.Parameters[1], s, out _);
                    t = StrResult(t); return $"__left({a}, {n})";
                }
            case RightFunctionCall rf:
                {
                    var a = TExpr(rf.Parameters[0], s, out t); var n = TExpr(rf.Parameters[1], s, out _);
                    t = StrResult(t); return $"__right({a}, {n})";
                }
            case CastCall cc: { var x = TExpr(cc.Parameter, s, out var from); t = TypeOf(cc.DataType); return Convert(x, from, t, null, cc.Parameter); }
            // TRY_CAST takes the same conversion path as CAST. SQL Server's TRY_CAST gives NULL
            // where CAST would fail with a conversion error.
            case TryCastCall tc: { var x = TExpr(tc.Parameter, s, out var from); t = TypeOf(tc.DataType); return Convert(x, from, t, null, tc.Parameter); }
            case ConvertCall cv:
                {
                    var x = TExpr(cv.Parameter, s, out var from); t = TypeOf(cv.DataType);
                    string style = cv.Style != null ? TExpr(cv.Style, s, out _) : null;
                    return Convert(x, from, t, style, cv.Parameter);
                }
            // TRY_CONVERT takes the same path as CAST, so a style argument is not read. SQL
            // Server's TRY_CONVERT honours the style as CONVERT does.
            case TryConvertCall tcv: { var x = TExpr(tcv.Parameter, s, out var from); t = TypeOf(tcv.DataType); return Convert(x, from, t, null, tcv.Parameter); }
            case SearchedCaseExpression sc:
                {
                    var parts = sc.WhenClauses.Select(w => (cond: TBool(w.WhenExpression, s), val: TExpr(w.ThenExpression, s, out var tt), tt, node: w.ThenExpression)).ToList();
                    string els = null; SqlType te = null;
                    if (sc.ElseExpression != null) els = TExpr(sc.ElseExpression, s, out te);
                    t = parts.Select(p => p.tt).Aggregate(te ?? SqlType.Unknown, (acc, x) => SqlType.Higher(acc, x));
                    var rt = t;
                    var sb = new StringBuilder("CASE");
                    foreach (var p in parts) sb.Append(" WHEN ").Append(p.cond).Append(" THEN ").Append(CaseBranch(p.node, p.val, p.tt, rt));
                    if (els != null) sb.Append(" ELSE ").Append(CaseBranch(sc.ElseExpression, els, te, rt));
                    return sb.Append(" END").ToString();
                }
            case SimpleCaseExpression sc2:
                {
                    var input = TExpr(sc2.InputExpression, s, out var ti);
                    var parts = sc2.WhenClauses.Select(w => (cond: Harmonize(w.WhenExpression, TExpr(w.WhenExpression, s, out var tw), tw, ti), val: TExpr(w.ThenExpression, s, out var tt), tt, node: w.ThenExpression)).ToList();
                    string els = null; SqlType te = null;
                    if (sc2.ElseExpression != null) els = TExpr(sc2.ElseExpression, s, out te);
                    t = parts.Select(p => p.tt).Aggregate(te ?? SqlType.Unknown, (acc, x) => SqlType.Higher(acc, x));
                    var rt = t;
                    var sb = new StringBuilder("CASE " + input + (ti.IsString ? " COLLATE TSQL" : ""));
                    foreach (var p in parts) sb.Append(" WHEN ").Append(p.cond).Append(" THEN ").Append(CaseBranch(p.node, p.val, p.tt, rt));
                    if (els != null) sb.Append(" ELSE ").Append(CaseBranch(sc2.ElseExpression, els, te, rt));
                    return sb.Append(" END").ToString();
                }
            case IIfCall ii:
                {
                    var c = TBool(ii.Predicate, s);
                    var a = TExpr(ii.ThenExpression, s, out var ta); var b = TExpr(ii.ElseExpression, s, out var tb);
                    t = SqlType.Higher(ta, tb);
                    return $"CASE WHEN {c} THEN {CaseBranch(ii.ThenExpression, a, ta, t)} ELSE {CaseBranch(ii.ElseExpression, b, tb, t)} END";
                }
            case CoalesceExpression ce:
                {
                    var parts = ce.Expressions.Select(x => (sql: TExpr(x, s, out var tx), tx, node: x)).ToList();
                    t = parts.Select(p => p.tx).Aggregate(SqlType.Unknown, (acc, x) => SqlType.Higher(acc, x));
                    var rt = t;
                    return "coalesce(" + string.Join(", ", parts.Select(p => CaseBranch(p.node, p.sql, p.tx, rt))) + ")";
                }
            case NullIfExpression ni:
                {
                    var (a, b) = Compare(ni.FirstExpression, ni.SecondExpression, s);
                    TExpr(ni.FirstExpression, s, out t);
                    return $"nullif({a}, {b})";
                }
            case ScalarSubquery sq:
                {
                    var sql = TQuery(sq.QueryExpression, s, out var cols);
                    t = cols.Count > 0 ? cols[0].Type : SqlType.Unknown;
                    return "(" + sql + ")";
                }
            case ParameterlessCall pc:
                switch (pc.ParameterlessCallType)
                {
                    case ParameterlessCallType.CurrentTimestamp: t = SqlType.DateTime; return "__getdate()";
                    // The other niladic calls, such as CURRENT_USER and SYSTEM_USER, give the
                    // fixed name 'dbo' here. SQL Server returns the name of the current user or
                    // login.
                    default: t = new SqlType("nvarchar", 128); return "'dbo'";
                }
        }
        throw new SqlError(102, 15, "Unsupported expression " + e.GetType().Name);
    }

    string CaseBranch(ScalarExpression node, string sql, SqlType from, SqlType to)
    {
        if (from == null || to == null) return sql;
        if (IsNumOrBit(to) && from.IsString) return ToNum(node, sql, to);
        if (to.IsDate && from.IsString) return ToDate(node, sql);
        if (to.IsString && (from.IsNumeric || from.IsDate)) return CoerceTo(node, sql, from, to);
        return sql;
    }

    static SqlType StrResult(SqlType t) => t.IsString ? t.Clone() : new SqlType("varchar", 30);

    string VarRef(string name, out SqlType t)
    {
        var key = name.ToLowerInvariant();
        foreach (var m in subst) if (m.TryGetValue(key, out var v)) { t = v.t; return "(" + v.sql + ")"; }
        if (Vars.TryGetValue(key, out var var)) { t = var.Type; UsedVars.Add(key); return ParamName(key); }
        throw new SqlError(137, 15, $"Must declare the scalar variable \"{name}\".");
    }

    public static string ParamName(string key)
    {
        var sb = new StringBuilder("@v_");
        foreach (var ch in key.TrimStart('@')) sb.Append(char.IsLetterOrDigit(ch) || ch == '_' ? ch : '_');
        return sb.ToString();
    }

    string GlobalVar(string name, out SqlType t)
    {
        switch (name.ToLowerInvariant())
        {
            case "@@identity": t = new SqlType("numeric", 0, 38, 0); return LastIdentity?.ToString(Inv) ?? "NULL";
            case "@@rowcount": t = SqlType.Int; return RowCount.ToString(Inv);
            case "@@trancount": t = SqlType.Int; return TranCount.ToString(Inv);
            case "@@error": t = SqlType.Int; return LastError.ToString(Inv);
            // @@FETCH_STATUS is fixed at -1 here. SQL Server reports the outcome of the last FETCH
            // on the connection.
            case "@@fetch_status": t = SqlType.Int; return "-1";
            case "@@spid": t = new SqlType("smallint"); return Spid.ToString(Inv);
            // The instance part of @@SERVERNAME is always SQLEXPRESS here, whatever instance SQL
            // Server would report.
            case "@@servername": t = new SqlType("nvarchar", 128); return "'" + Environment.MachineName.Replace("'", "''") + "\\SQLEXPRESS'";
            case "@@servicename": t = new SqlType("nvarchar", 128); return "'SQLEXPRESS'";
            case "@@version": t = new SqlType("nvarchar", 300); return "'Microsoft SQL Server 2014 - 12.0.2000.8 (SQL Server stand-in on SQLite)'";
            case "@@language": t = new SqlType("nvarchar", 128); return "'us_english'";
            // @@DATEFIRST is fixed at 7 here. In SQL Server it follows SET DATEFIRST and the
            // session language.
            case "@@datefirst": t = new SqlType("tinyint"); return "7";
            // @@OPTIONS is fixed at 0 here. SQL Server returns the bitmask of the session's SET
            // options.
            case "@@options": t = SqlType.Int; return "0";
        }
        throw new SqlError(137, 15, $"Must declare the scalar variable \"{name}\".");
    }

    string TBinary(BinaryExpression be, Scope s, out SqlType t)
    {
        var a = TExpr(be.FirstExpression, s, out var ta);
        var b = TExpr(be.SecondExpression, s, out var tb);
        switch (be.BinaryExpressionType)
        {
            case BinaryExpressionType.Add:
                if ((ta.IsString || ta.IsUnknown) && (tb.IsString || tb.IsUnknown) && !(ta.IsUnknown && tb.IsUnknown))
                {
                    t = SqlType.Higher(ta, tb);
                    if (!ta.IsUnknown && !tb.IsUnknown && ta.Length > 0 && tb.Length > 0) t.Length = ta.Length + tb.Length;
                    if (t.Name is "char") t.Name = "varchar"; if (t.Name is "nchar") t.Name = "nvarchar";
                    return $"{a} || {b}";
                }
                if (ta.IsDate || tb.IsDate)
                {
                    t = SqlType.DateTime;
                    return ta.IsDate ? $"__dateadd('day', {b}, {a})" : $"__dateadd('day', {a}, {b})";
                }
                break;
        }
        if (ta.IsString && (IsNumOrBit(tb) || tb.IsUnknown)) { a = ToNum(be.FirstExpression, a, tb.IsUnknown ? SqlType.Float : tb); ta = tb.IsUnknown ? SqlType.Float : tb; }
        if (tb.IsString && (IsNumOrBit(ta) || ta.IsUnknown)) { b = ToNum(be.SecondExpression, b, ta.IsUnknown ? SqlType.Float : ta); tb = ta.IsUnknown ? SqlType.Float : ta; }
        t = ArithType(ta, tb, be.BinaryExpressionType);
        switch (be.BinaryExpressionType)
        {
            case BinaryExpressionType.Add: return $"{a} + {b}";
            case BinaryExpressionType.Subtract: return $"{a} - {b}";
            case BinaryExpressionType.Multiply: return $"{a} * {b}";
            case BinaryExpressionType.Divide:
                {
                    bool constNonZero = Unparen(be.SecondExpression) is IntegerLiteral or NumericLiteral or RealLiteral && double.TryParse(b, NumberStyles.Float, Inv, out var dv) && dv != 0;
                    if (t.IsInteger) return constNonZero ? $"{a} / {b}" : $"__idiv({a}, {b})";
                    return constNonZero ? $"CAST({a} AS REAL) / {b}" : $"__fdiv({a}, {b})";
                }
            case BinaryExpressionType.Modulo: return $"{a} % {b}";
            case BinaryExpressionType.BitwiseAnd: return $"{a} & {b}";
            case BinaryExpressionType.BitwiseOr: return $"{a} | {b}";
            case BinaryExpressionType.BitwiseXor: return $"(({a}) | ({b})) - (({a}) & ({b}))";
        }
        throw new SqlError(102, 15, "Unsupported operator");
    }

    static SqlType ArithType(SqlType a, SqlType b, BinaryExpressionType op)
    {
        if (a.IsUnknown) return b.IsUnknown ? SqlType.Int : b.Clone();
        if (b.IsUnknown) return a.Clone();
        if (a.Name == "bit") a = SqlType.Int; if (b.Name == "bit") b = SqlType.Int;
        var r = SqlType.Higher(a, b);
        if (r.IsDecimal || (a.IsDecimal && b.IsInteger) || (b.IsDecimal && a.IsInteger))
        {
            var da = a.IsDecimal ? a : new SqlType("decimal", 0, a.Name == "bigint" ? 19 : 10, 0);
            var db = b.IsDecimal ? b : new SqlType("decimal", 0, b.Name == "bigint" ? 19 : 10, 0);
            int p, sc;
            switch (op)
            {
                case BinaryExpressionType.Multiply: p = da.Precision + db.Precision + 1; sc = da.Scale + db.Scale; break;
                case BinaryExpressionType.Divide: sc = Math.Max(6, da.Scale + db.Precision + 1); p = da.Precision - da.Scale + db.Scale + sc; break;
                default: sc = Math.Max(da.Scale, db.Scale); p = Math.Max(da.Precision - da.Scale, db.Precision - db.Scale) + sc + 1; break;
            }
            if (p > 38) { sc = Math.Max(Math.Min(sc, 6), sc - (p - 38)); p = 38; }
            return new SqlType(r.IsDecimal ? r.Name : "numeric", 0, p, sc);
        }
        if (r.Name is "tinyint" or "smallint") return SqlType.Int.Clone();
        return r;
    }

    public SqlType TypeOf(DataTypeReference dt)
    {
        if (dt is SqlDataTypeReference sd)
        {
            var name = sd.SqlDataTypeOption.ToString().ToLowerInvariant();
            var ps = sd.Parameters.Select(p => p is MaxLiteral ? "max" : p.Value).ToList();
            // A character type written without a length gets 30 in every context here. SQL Server
            // uses 30 only in CAST and CONVERT and uses 1 in declarations, so a scalar function
            // parameter declared as plain varchar is typed differently.
            return SqlType.Parse(ps.Count > 0 ? $"{name}({string.Join(",", ps)})" : name switch
            {
                "nvarchar" or "varchar" or "char" or "nchar" => name + "(30)",
                _ => name
            });
        }
        if (dt is UserDataTypeReference ud) return SqlType.Parse(ud.Name.BaseIdentifier.Value);
        return SqlType.Unknown;
    }

    /// <summary>CAST/CONVERT of a translated expression.</summary>
    string Convert(string x, SqlType from, SqlType to, string style, ScalarExpression node)
    {
        if (to.IsString)
        {
            if (from.IsDate) return $"__tostr(__dtstr({x}, {style ?? "0"}), {Math.Max(0, to.Length)}, {(to.Name is "char" or "nchar" ? 1 : 0)}, -1)";
            int scale = from.IsDecimal ? from.Scale : from.Name is "money" or "smallmoney" ? 2 : from.IsApprox ? -2 : -1;
            if (node != null && Unparen(node) is StringLiteral && to.Length <= 0) return x;
            return $"__tostr({x}, {Math.Max(0, to.Length)}, {(to.Name is "char" or "nchar" ? 1 : 0)}, {scale})";
        }
        if (to.Name == "bit") return $"__tobit({x})";
        if (to.IsInteger) return from.IsInteger ? x : $"__toint({x})";
        if (to.IsDecimal) return $"__todec({x}, {to.Scale})";
        if (to.Name is "money" or "smallmoney") return $"__todec({x}, 4)";
        if (to.IsApprox) return $"__tofloat({x})";
        if (to.IsDate) return $"__todt({x}, {(to.Name == "date" ? 1 : 0)})";
        if (to.IsBinary) return $"CAST({x} AS BLOB)";
        return x;
    }

    // ------------------------------------------------------------ functions
    string FArg(FunctionCall fc, int i, Scope s, out SqlType t)
    {
        if (i >= fc.Parameters.Count) { t = SqlType.Unknown; return "NULL"; }
        return TExpr(fc.Parameters[i], s, out t);
    }
    string ArgNum(FunctionCall fc, int i, Scope s)
    {
        var x = FArg(fc, i, s, out var t);
        return t.IsString ? ToNum(fc.Parameters[i], x, SqlType.Float) : x;
    }
    static string PartName(ScalarExpression e) => e switch
    {
        ColumnReferenceExpression c => c.MultiPartIdentifier.Identifiers.Last().Value,
        StringLiteral sl => sl.Value,
        _ => "day"
    };

    string TFunction(FunctionCall fc, Scope s, out SqlType t)
    {
        var name = fc.FunctionName.Value.ToLowerInvariant();
        if (fc.CallTarget is MultiPartIdentifierCallTarget ct)
        {
            // user scalar function dbo.f(...): a body that is one RETURN expression is put in place
            var ids = ct.MultiPartIdentifier.Identifiers.Select(i => i.Value).ToList();
            var obj = ResolveParts(ids.Count >= 2 ? ids[^2] : null, ids[^1], fc.FunctionName.Value);
            if (obj.Kind == ObjKind.Function && FirstStatement<FunctionStatementBody>(ParseDef(obj.Definition)) is { ReturnType: ScalarFunctionReturnType srt } f
                && f.StatementList?.Statements.Count == 1 && (f.StatementList.Statements[0] as ReturnStatement ?? (f.StatementList.Statements[0] as BeginEndBlockStatement)?.StatementList.Statements.OfType<ReturnStatement>().SingleOrDefault()) is { Expression: not null } ret)
            {
                var map = new Dictionary<string, (string, SqlType)>(StringComparer.OrdinalIgnoreCase);
                for (int i = 0; i < f.Parameters.Count; i++)
                {
                    var pt = TypeOf(f.Parameters[i].DataType);
                    var sql = i < fc.Parameters.Count ? CoerceTo(fc.Parameters[i], TExpr(fc.Parameters[i], s, out var at), at, pt) : "NULL";
                    map[f.Parameters[i].VariableName.Value] = (sql, pt);
                }
                subst.Push(map); var savedCtx = ctxDb; ctxDb = obj.Db;
                try { var body = TExpr(ret.Expression, new Scope(), out _); t = TypeOf(srt.DataType); return "(" + body + ")"; }
                finally { subst.Pop(); ctxDb = savedCtx; }
            }
        }
        if (fc.CallTarget != null && name is not ("object_id"))
        {
            // user scalar function dbo.f(...)
            throw new SqlError(4121, 16, $"Cannot find either column \"{(fc.CallTarget as MultiPartIdentifierCallTarget)?.MultiPartIdentifier.Identifiers.Last().Value}\" or the user-defined function or aggregate \"{fc.FunctionName.Value}\", or the name is ambiguous.");
        }
        string over = "";
        if (fc.OverClause != null)
        {
            var parts = new List<string>();
            if (fc.OverClause.Partitions?.Count > 0) parts.Add("PARTITION BY " + string.Join(", ", fc.OverClause.Partitions.Select(p => TExpr(p, s, out _))));
            // Only PARTITION BY and ORDER BY are carried into the window. A ROWS or RANGE frame,
            // which SQL Server would apply, is not read.
            if (fc.OverClause.OrderByClause != null) parts.Add("ORDER BY " + string.Join(", ", fc.OverClause.OrderByClause.OrderByElements.Select(o => TExpr(o.Expression, s, out _) + (o.SortOrder == SortOrder.Descending ? " DESC" : ""))));
            over = " OVER (" + string.Join(" ", parts) + ")";
        }
        string distinct = fc.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "";
        string x, y;
        SqlType tx, ty;
        switch (name)
        {
            case "count": case "count_big":
                x = FArg(fc, 0, s, out _);
                t = name == "count" ? SqlType.Int : SqlType.BigInt;
                return $"count({distinct}{x}){over}";
            case "sum":
                x = FArg(fc, 0, s, out tx);
                if (tx.IsString) { x = $"__num({x})"; tx = SqlType.Float; }
                if (tx.Name == "bit") throw new SqlError(8117, 16, "Operand data type bit is invalid for sum operator.");
                t = tx.IsDecimal ? new SqlType(tx.Name, 0, 38, tx.Scale) : tx.Name is "tinyint" or "smallint" ? SqlType.Int : tx.IsUnknown ? SqlType.Int : tx.Clone();
                return $"sum({distinct}{x}){over}";
            case "avg":
                x = FArg(fc, 0, s, out tx);
                if (tx.IsString) { x = $"__num({x})"; tx = SqlType.Float; }
                t = tx.IsDecimal ? new SqlType(tx.Name, 0, 38, Math.Max(6, tx.Scale)) : tx.Name is "tinyint" or "smallint" ? SqlType.Int : tx.Clone();
                return t.IsInteger ? $"CAST(avg({distinct}{x}){over} AS INTEGER)" : $"avg({distinct}{x}){over}";
            case "min": case "max":
                x = FArg(fc, 0, s, out tx); t = tx.Clone();
                return $"{name}({distinct}{x}{(tx.IsString ? " COLLATE TSQL" : "")}){over}";
            case "row_number": t = SqlType.BigInt; return "row_number()" + over;
            case "rank": t = SqlType.BigInt; return "rank()" + over;
            case "dense_rank": t = SqlType.BigInt; return "dense_rank()" + over;
            case "ntile": t = SqlType.BigInt; return $"ntile({FArg(fc, 0, s, out _)})" + over;
            case "isnull":
                x = FArg(fc, 0, s, out tx); y = FArg(fc, 1, s, out ty);
                t = tx.IsUnknown ? ty : tx;
                return $"ifnull({x}, {CaseBranch(fc.Parameters[1], y, ty, t)})";
            case "len": x = FArg(fc, 0, s, out _); t = SqlType.Int; return $"__len({x})";
            case "datalength": x = FArg(fc, 0, s, out _); t = SqlType.Int; return $"__datalength({x})";
            case "substring":
                x = FArg(fc, 0, s, out tx); t = StrResult(tx);
                return $"substr({x}, {ArgNum(fc, 1, s)}, {ArgNum(fc, 2, s)})";
            case "left": x = FArg(fc, 0, s, out tx); t = StrResult(tx); return $"__left({x}, {ArgNum(fc, 1, s)})";
            case "right": x = FArg(fc, 0, s, out tx); t = StrResult(tx); return $"__right({x}, {ArgNum(fc, 1, s)})";
            case "ltrim": case "rtrim": case "trim": case "upper": case "lower":
                x = FArg(fc, 0, s, out tx); t = StrResult(tx);
                if (!tx.IsString) x = $"__tostr({x}, 0, 0, -1)";
                return $"{name}({x})";
            case "reverse": x = FArg(fc, 0, s, out tx); t = StrResult(tx); return $"__reverse({x})";
            case "replace":
                x = FArg(fc, 0, s, out tx); t = StrResult(tx); if (t.Length > 0) t.Length = Math.Max(t.Length, 4000);
                return $"replace({x}, {FArg(fc, 1, s, out _)}, {FArg(fc, 2, s, out _)})";
            case "charindex":
                t = SqlType.Int;
                return $"__charindex({FArg(fc, 0, s, out _)}, {FArg(fc, 1, s, out _)}, {(fc.Parameters.Count > 2 ? ArgNum(fc, 2, s) : "1")})";
            case "patindex":
                t = SqlType.Int;
                // PATINDEX removes every % from the pattern and then searches for the rest as
                // plain text. The wildcards _ and [ ], and the anchoring of a pattern that lacks a
                // leading or trailing %, do not act as they do in SQL Server.
                return $"__charindex(replace({FArg(fc, 0, s, out _)}, '%', ''), {FArg(fc, 1, s, out _)}, 1)";
            case "replicate": x = FArg(fc, 0, s, out tx); t = new SqlType(tx.IsUnicode ? "nvarchar" : "varchar", -1); return $"__replicate({x}, {ArgNum(fc, 1, s)})";
            case "space": t = new SqlType("varchar", -1); return $"__space({ArgNum(fc, 0, s)})";
            case "stuff": x = FArg(fc, 0, s, out tx); t = StrResult(tx); return $"__stuff({x}, {ArgNum(fc, 1, s)}, {ArgNum(fc, 2, s)}, {FArg(fc, 3, s, out _)})";
            case "str": t = new SqlType("varchar", 10); return $"__str({ArgNum(fc, 0, s)}, {(fc.Parameters.Count > 1 ? ArgNum(fc, 1, s) : "10")}, {(fc.Parameters.Count > 2 ? ArgNum(fc, 2, s) : "0")})";
            case "concat":
                t = new SqlType("nvarchar", -1);
                return fc.Parameters.Select(p => TExpr(p, s, out _)).Aggregate((a, b) => $"__concat({a}, {b})");
            case "round":
                x = FArg(fc, 0, s, out tx);
                if (tx.IsString) { x = ToNum(fc.Parameters[0], x, SqlType.Float); tx = SqlType.Float; }
                t = tx.IsUnknown ? SqlType.Float : tx.Clone();
                return $"__round({x}, {ArgNum(fc, 1, s)}, {(fc.Parameters.Count > 2 ? ArgNum(fc, 2, s) : "0")})";
            case "abs": x = FArg(fc, 0, s, out tx); t = tx.IsString ? SqlType.Float : tx.Clone(); return $"abs({(tx.IsString ? $"__num({x})" : x)})";
            case "sign": x = ArgNum(fc, 0, s); TExpr(fc.Parameters[0], s, out t); return $"__sign({x})";
            case "floor": case "ceiling": x = ArgNum(fc, 0, s); TExpr(fc.Parameters[0], s, out t); if (t.IsDecimal) t = new SqlType(t.Name, 0, t.Precision, 0); return $"__{name}({x})";
            case "power": x = ArgNum(fc, 0, s); TExpr(fc.Parameters[0], s, out t); if (t.IsString || t.Name == "bit") t = SqlType.Float; return $"__power({x}, {ArgNum(fc, 1, s)})";
            case "sqrt": case "exp": case "log": case "log10": t = SqlType.Float; return $"__{name}({ArgNum(fc, 0, s)})";
            case "pi": t = SqlType.Float; return Math.PI.ToString("R", Inv);
            // Any argument to RAND is ignored. SQL Server's RAND(seed) returns a repeatable value
            // for the same seed.
            case "rand": t = SqlType.Float; return "((random() & 1073741823) / 1073741824.0)";
            case "getdate": case "sysdatetime": case "current_timestamp": t = SqlType.DateTime; return "__getdate()";
            case "getutcdate": case "sysutcdatetime": t = SqlType.DateTime; return "__getutcdate()";
            case "newid": t = new SqlType("uniqueidentifier"); return "__newid()";
            case "dateadd": t = SqlType.DateTime; return $"__dateadd('{PartName(fc.Parameters[0])}', {ArgNum(fc, 1, s)}, {FArg(fc, 2, s, out _)})";
            case "datediff": t = SqlType.Int; return $"__datediff('{PartName(fc.Parameters[0])}', {FArg(fc, 1, s, out _)}, {FArg(fc, 2, s, out _)})";
            case "datepart": t = SqlType.Int; return $"__datepart('{PartName(fc.Parameters[0])}', {FArg(fc, 1, s, out _)})";
            case "datename": t = new SqlType("nvarchar", 30); return $"__datename('{PartName(fc.Parameters[0])}', {FArg(fc, 1, s, out _)})";
            case "year": case "month": case "day": t = SqlType.Int; return $"__datepart('{name}', {FArg(fc, 0, s, out _)})";
            case "isnumeric": t = SqlType.Int; return $"__isnumeric({FArg(fc, 0, s, out _)})";
            case "isdate": t = SqlType.Int; return $"__isdate({FArg(fc, 0, s, out _)})";
            // SQL Server's CHAR returns NULL for a code outside 0 to 255. Here SQLite's char turns
            // any code point into a character.
            case "nchar": case "char": t = new SqlType(name == "nchar" ? "nvarchar" : "varchar", 1); return $"char({ArgNum(fc, 0, s)})";
            // ASCII is mapped to SQLite's unicode, which returns the code point of the first
            // character. SQL Server's ASCII returns the code of that character in the non-Unicode
            // code page, so results can differ above 127.
            case "unicode": case "ascii": t = SqlType.Int; return $"unicode({FArg(fc, 0, s, out _)})";
            case "db_name":
                t = new SqlType("nvarchar", 128);
                if (fc.Parameters.Count == 0) return Lit(ctxDb ?? Db);
                return $"(SELECT name FROM ({CatalogRows("databases", out _)}) WHERE database_id = {FArg(fc, 0, s, out _)})";
            case "db_id":
                t = SqlType.Int;
                if (fc.Parameters.Count == 0) return Catalog.ObjectIdStable("db", Db).ToString(Inv);
                return $"(SELECT database_id FROM ({CatalogRows("databases", out _)}) WHERE name = {FArg(fc, 0, s, out _)} COLLATE TSQL)";
            case "object_id":
                {
                    t = SqlType.Int;
                    if (fc.Parameters.Count > 0 && Unparen(fc.Parameters[0]) is StringLiteral sl) return ObjectIdOf(sl.Value)?.ToString(Inv) ?? "NULL";
                    return $"(SELECT object_id FROM ({CatalogRows("objects", out _)}) WHERE name = {FArg(fc, 0, s, out _)} COLLATE TSQL OR ('dbo.' || name) = {FArg(fc, 0, s, out _)} COLLATE TSQL)";
                }
            case "object_name":
                t = new SqlType("nvarchar", 128);
                return $"(SELECT name FROM ({CatalogRows("objects", out _)}) WHERE object_id = {FArg(fc, 0, s, out _)})";
            case "col_name":
                {
                    t = new SqlType("nvarchar", 128);
                    return $"(SELECT name FROM ({CatalogRows("columns", out _)}) WHERE object_id = {FArg(fc, 0, s, out _)} AND column_id = {FArg(fc, 1, s, out _)})";
                }
            case "col_length":
                {
                    t = new SqlType("smallint");
                    if (Unparen(fc.Parameters[0]) is StringLiteral tl && Unparen(fc.Parameters[1]) is StringLiteral cl) return ColLength(tl.Value, cl.Value);
                    // COL_LENGTH accepts only literal table and column names here. SQL Server
                    // evaluates any expression.
                    throw new SqlError(102, 15, "COL_LENGTH needs literal arguments in the stand-in.");
                }
            // SCOPE_IDENTITY gives the same value as @@IDENTITY here. In SQL Server they differ
            // when an insert in another scope, such as a trigger, generates an identity value.
            case "scope_identity": t = new SqlType("numeric", 0, 38, 0); return LastIdentity?.ToString(Inv) ?? "NULL";
            case "ident_current":
                {
                    t = new SqlType("numeric", 0, 38, 0);
                    if (Unparen(fc.Parameters[0]) is StringLiteral tl)
                    {
                        var o = ResolveObjectText(tl.Value);
                        if (o?.Table?.IdentityCol == null) return "NULL";
                        return "(SELECT last FROM " + o.Schema + ".__identity WHERE tbl = " + Lit(o.Table.Name) + ")";
                    }
                    // IDENT_CURRENT with a non-literal argument gives NULL here. SQL Server
                    // evaluates the name.
                    return "NULL";
                }
            // These functions return 'dbo' and ignore any argument here. In SQL Server they name
            // the current user or login, or the one given.
            case "user_name": case "suser_name": case "suser_sname": case "current_user": case "system_user": t = new SqlType("nvarchar", 128); return "'dbo'";
            case "host_name": t = new SqlType("nvarchar", 128); return Lit(Environment.MachineName);
            case "app_name": t = new SqlType("nvarchar", 128); return Lit(AppName ?? "");
            // SERVERPROPERTY returns 'SQLEXPRESS' whatever property is asked for. SQL Server
            // returns a value specific to that property.
            case "serverproperty": t = new SqlType("nvarchar", 128); return Lit("SQLEXPRESS");
            // CHECKSUM and BINARY_CHECKSUM give the length of the first argument only, so later
            // arguments are not read and values of equal length give the same result. SQL Server
            // hashes every argument.
            case "checksum": case "binary_checksum": t = SqlType.Int; return $"(length({FArg(fc, 0, s, out _)}))";
        }
        throw new SqlError(195, 15, $"'{fc.FunctionName.Value}' is not a recognized built-in function name.");
    }

    public static string Lit(string v) => v == null ? "NULL" : "'" + v.Replace("'", "''") + "'";
}
