/*
 * Turns ScriptDom T-SQL trees into SQLite SQL text for the Session. A stack of scopes records each
 * FROM source's alias with its table or derived column types, so that TypeOf can type column
 * references. Variable values are gathered into Params and the top query's output columns into
 * Cols. Subqueries and derived tables use a nested Translator that sees the outer scopes and
 * merges its Params back.
 */
using System.Globalization;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

// Translates T-SQL expressions and queries (ScriptDom) into SQLite SQL.
class Translator
{
    readonly Session s;
    readonly Ctx ctx;
    public readonly Dictionary<string, object> Params = new(StringComparer.OrdinalIgnoreCase);
    readonly List<List<(string Alias, string Table, Dictionary<string, string> Types)>> scopes = new();
    public List<(string Name, string Type)> Cols;
    List<(string Name, string Type)> last;
    public readonly Dictionary<string, string> StarTypes = new(StringComparer.OrdinalIgnoreCase);
    int aliasN;
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    public Translator(Session s, Ctx ctx) { this.s = s; this.ctx = ctx; scopes.Add(new()); }

    static string Q(string id) => Session.Q(id);
    static string Lit(string v) => "'" + v.Replace("'", "''") + "'";

    // ---- queries
    public string Query(QueryExpression q, bool top = true)
    {
        switch (q)
        {
            case QuerySpecification spec: return Spec(spec, top);
            case QueryParenthesisExpression p: return Query(p.QueryExpression, top);
            case BinaryQueryExpression b:
                {
                    var l = Query(b.FirstQueryExpression, top); var lc = last;
                    var r = Query(b.SecondQueryExpression, false); var rc = last;
                    last = lc;
                    // SQL Server types each column by data type precedence over the branches, and a branch's text becomes that
                    // number or date ('' reads 0).
                    if (lc.Count == rc.Count && !lc.Concat(rc).Any(c => c.Name == "*"))
                    {
                        last = lc.Select((c, i) => (c.Name, Rank(rc[i].Type) < Rank(c.Type) ? rc[i].Type : c.Type)).ToList();
                        if (Cols == lc) Cols = last;
                        l = Fit(l, lc); r = Fit(r, rc);
                    }
                    var op = b.BinaryQueryExpressionType switch { BinaryQueryExpressionType.Union => b.All ? "UNION ALL" : "UNION", BinaryQueryExpressionType.Except => "EXCEPT", _ => "INTERSECT" };
                    var sql = Unwrap(l) + " " + op + " " + Unwrap(r);
                    if (b.OrderByClause != null) sql += OrderBy(b.OrderByClause, true);
                    return sql;
                }
        }
        throw new SqlError(50000, "Unsupported query " + q.GetType().Name);
    }
    // SQL Server's data type precedence, highest first; a type not listed, or not known, yields to a listed one.
    static readonly string[] Precedence = { "datetimeoffset", "datetime2", "datetime", "smalldatetime", "date", "time", "float", "real", "decimal", "numeric", "money", "smallmoney",
        "bigint", "int", "smallint", "tinyint", "bit", "ntext", "text", "image", "timestamp", "uniqueidentifier", "nvarchar", "nchar", "varchar", "char", "varbinary", "binary" };
    static int Rank(string t) { int i = t == null ? -1 : Array.IndexOf(Precedence, t.ToLowerInvariant().Split('(')[0].Trim()); return i < 0 ? Precedence.Length : i; }

    string Fit(string sql, List<(string Name, string Type)> cols)
    {
        var f = cols.Select((c, i) => !IsText(c.Type) ? "{0}" : IsNum(last[i].Type) ? "tsql_num({0}, " + Lit(last[i].Type) + ")" : Conv.IsDateType(last[i].Type) ? "tsql_date({0})" : "{0}").ToList();
        if (f.All(x => x == "{0}")) return sql;
        return "SELECT " + string.Join(", ", cols.Select((c, i) => Q(c.Name == "" ? "__c" + (i + 1) : c.Name)).Select((a, i) => string.Format(f[i], a) + " AS " + a)) + " FROM (" + sql + ")";
    }

    static string Unwrap(string s) => s.Contains(" ORDER BY ") || s.Contains(" LIMIT ") ? "SELECT * FROM (" + s + ")" : s;

    string Spec(QuerySpecification q, bool top)
    {
        scopes.Add(new());
        try
        {
            var sb = new StringBuilder();
            string from = q.FromClause != null ? " FROM " + string.Join(", ", q.FromClause.TableReferences.Select(TableRef)) : "";
            sb.Append("SELECT ");
            if (q.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
            var cols = new List<(string, string)>();
            var parts = new List<string>();
            var exprs = new List<(string E, string Alias)>();
            int n = 0;
            foreach (var el in q.SelectElements)
            {
                n++;
                switch (el)
                {
                    case SelectStarExpression st:
                        if (st.Qualifier != null) parts.Add(Q(st.Qualifier.Identifiers.Last().Value) + ".*"); else parts.Add("*");
                        if (top && Cols == null)
                            foreach (var (alias, table, types) in scopes[^1].Where(x => st.Qualifier == null || x.Alias.Equals(st.Qualifier.Identifiers.Last().Value, StringComparison.OrdinalIgnoreCase)))
                                foreach (var (cn, ct) in types?.Select(kv => (kv.Key, kv.Value)) ?? s.ColumnsOf(table)?.Select(c => (c.Name, c.Type)) ?? Enumerable.Empty<(string, string)>())
                                    if (ct != "") StarTypes.TryAdd(cn, ct);
                        cols.Add(("*", null));
                        break;
                    case SelectScalarExpression se:
                        {
                            string name = se.ColumnName?.Value ?? (se.Expression is ColumnReferenceExpression cr && cr.ColumnType == ColumnType.Regular ? cr.MultiPartIdentifier.Identifiers.Last().Value : "");
                            parts.Add(Expr(se.Expression) + " AS " + Q(name == "" ? "__c" + n : name));
                            exprs.Add((Expr(se.Expression), Q(name == "" ? "__c" + n : name)));
                            cols.Add((name, TypeOf(se.Expression)));
                            break;
                        }
                    case SelectSetVariable sv:
                        parts.Add(Expr(sv.Expression) + " AS " + Q("__c" + n));
                        cols.Add((sv.Variable.Name, TypeOf(sv.Expression)));
                        break;
                }
            }
            last = cols;
            if (top && Cols == null) Cols = cols;
            if (q.GroupByClause != null && q.GroupByClause.GroupByOption != GroupByOption.None) return GroupingSets(q, exprs, from);
            sb.Append(string.Join(", ", parts)).Append(from);
            if (q.WhereClause?.SearchCondition != null) sb.Append(" WHERE ").Append(Bool(q.WhereClause.SearchCondition));
            if (q.GroupByClause != null)
                sb.Append(" GROUP BY ").Append(string.Join(", ", q.GroupByClause.GroupingSpecifications.Select(g => g is ExpressionGroupingSpecification eg ? Expr(eg.Expression) : throw new SqlError(50000, "Unsupported GROUP BY"))));
            if (q.HavingClause != null) sb.Append(" HAVING ").Append(Bool(q.HavingClause.SearchCondition));
            if (q.OrderByClause != null) sb.Append(OrderBy(q.OrderByClause, false));
            if (q.TopRowFilter != null) sb.Append(" LIMIT ").Append(Expr(q.TopRowFilter.Expression));
            if (q.OffsetClause != null) sb.Append(q.TopRowFilter == null ? " LIMIT " + Expr(q.OffsetClause.FetchExpression) : "").Append(" OFFSET ").Append(Expr(q.OffsetClause.OffsetExpression));
            return sb.ToString();
        }
        finally { scopes.RemoveAt(scopes.Count - 1); }
    }

    // GROUP BY ... WITH CUBE / WITH ROLLUP: the grouped rows, then the rows of each shorter grouping (cube: every subset of
    // the keys, rollup: each leading part), the keys left out reading NULL, down to the grand total; ORDER BY over them all.
    string GroupingSets(QuerySpecification q, List<(string E, string Alias)> exprs, string from)
    {
        var keys = q.GroupByClause.GroupingSpecifications.Select(g => g is ExpressionGroupingSpecification eg ? Expr(eg.Expression) : throw new SqlError(50000, "Unsupported GROUP BY")).ToList();
        string where = q.WhereClause?.SearchCondition != null ? " WHERE " + Bool(q.WhereClause.SearchCondition) : "";
        string having = q.HavingClause != null ? " HAVING " + Bool(q.HavingClause.SearchCondition) : "";
        var sets = new List<string>();
        bool cube = q.GroupByClause.GroupByOption == GroupByOption.Cube;
        for (int m = (1 << keys.Count) - 1; m >= 0; m--)
        {
            var kept = keys.Where((k, i) => (m & (1 << i)) != 0).ToList();
            if (!cube && m != (1 << kept.Count) - 1) continue;
            sets.Add("SELECT " + string.Join(", ", exprs.Select(x => (keys.Contains(x.E) && !kept.Contains(x.E) ? "NULL" : x.E) + " AS " + x.Alias)) + from + where
                + (kept.Count > 0 ? " GROUP BY " + string.Join(", ", kept) : "") + having);
        }
        var sql = "SELECT * FROM (" + string.Join(" UNION ALL ", sets) + ")";
        if (q.OrderByClause != null)
            sql += " ORDER BY " + string.Join(", ", q.OrderByClause.OrderByElements.Select(e =>
            {
                var x = Expr(e.Expression);
                var a = exprs.FirstOrDefault(c => c.E == x).Alias;
                return (a ?? (e.Expression is ColumnReferenceExpression c ? Q(c.MultiPartIdentifier.Identifiers.Last().Value) : x)) + (e.SortOrder == SortOrder.Descending ? " DESC" : "");
            }));
        return sql;
    }

    string OrderBy(OrderByClause o, bool compound) => " ORDER BY " + string.Join(", ", o.OrderByElements.Select(e =>
        (compound && e.Expression is ColumnReferenceExpression c ? Q(c.MultiPartIdentifier.Identifiers.Last().Value) : Expr(e.Expression))
        + (TypeIsText(e.Expression) ? " COLLATE CI" : "") + (e.SortOrder == SortOrder.Descending ? " DESC" : "")));

    bool TypeIsText(ScalarExpression e) => IsText(TypeOf(e));
    static bool IsText(string t) { t = t?.ToLowerInvariant(); return t != null && (t.Contains("char") || t.Contains("text")); }

    public static readonly HashSet<string> CatalogNames = new(StringComparer.OrdinalIgnoreCase) { "sysobjects", "syscolumns", "sysdatabases", "systypes", "sysindexes" };

    public string TableRef(TableReference t)
    {
        switch (t)
        {
            case NamedTableReference n:
                {
                    var o = n.SchemaObject;
                    var b = o.BaseIdentifier.Value;
                    var schema = o.SchemaIdentifier?.Value;
                    var alias = n.Alias?.Value ?? b;
                    if (CatalogNames.Contains(b) || schema != null && (schema.Equals("sys", StringComparison.OrdinalIgnoreCase) || schema.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)))
                    {
                        var sql = s.CatalogSql(schema, b, o.DatabaseIdentifier?.Value);
                        scopes[^1].Add((alias, null, null));
                        return "(" + sql + ") AS " + Q(alias);
                    }
                    var tn = s.TableName(b, ctx);
                    var db = o.DatabaseIdentifier?.Value;
                    string prefix = "";
                    if (db != null && !db.Equals(s.Db.Name, StringComparison.OrdinalIgnoreCase)) prefix = s.Attach(db) + ".";
                    scopes[^1].Add((alias, prefix == "" ? tn : null, null));
                    return prefix + Q(tn) + " AS " + Q(alias);
                }
            case VariableTableReference v:
                {
                    if (!ctx.TableVars.TryGetValue(v.Variable.Name, out var tn)) throw new SqlError(1087, $"Must declare the table variable \"{v.Variable.Name}\".", 1, 15);
                    var alias = v.Alias?.Value ?? v.Variable.Name;
                    scopes[^1].Add((alias, tn, null));
                    return Q(tn) + " AS " + Q(alias);
                }
            case QualifiedJoin j:
                {
                    var l = TableRef(j.FirstTableReference); var r = TableRef(j.SecondTableReference);
                    if (j.SecondTableReference is JoinTableReference) r = "(" + r + ")";
                    var kind = j.QualifiedJoinType switch { QualifiedJoinType.LeftOuter => " LEFT JOIN ", QualifiedJoinType.RightOuter => " RIGHT JOIN ", QualifiedJoinType.FullOuter => " FULL JOIN ", _ => " JOIN " };
                    return l + kind + r + " ON " + Bool(j.SearchCondition);
                }
            case UnqualifiedJoin u:
                {
                    // CROSS APPLY and OUTER APPLY throw here, though SQL Server supports them.
                    if (u.UnqualifiedJoinType != UnqualifiedJoinType.CrossJoin) throw new SqlError(50000, "The SQL Server stand-in does not support " + u.UnqualifiedJoinType);
                    return TableRef(u.FirstTableReference) + " CROSS JOIN " + TableRef(u.SecondTableReference);
                }
            case JoinParenthesisTableReference p: return "(" + TableRef(p.Join) + ")";
            case QueryDerivedTable d:
                {
                    var inner = new Translator(s, ctx); inner.scopes.Clear(); inner.scopes.AddRange(scopes);
                    var sql = inner.Query(d.QueryExpression);
                    foreach (var kv in inner.Params) Params[kv.Key] = kv.Value;
                    var types = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    if (inner.Cols != null) foreach (var c in inner.Cols) if (c.Name != "" && c.Name != "*" && c.Type != null) types[c.Name] = c.Type;
                    foreach (var kv in inner.StarTypes) types.TryAdd(kv.Key, kv.Value);
                    var alias = d.Alias?.Value ?? "__d" + (++aliasN);
                    scopes[^1].Add((alias, null, types));
                    if (d.Columns.Count > 0 && inner.Cols != null && inner.Cols.Count == d.Columns.Count)
                        return "(SELECT " + string.Join(", ", d.Columns.Select((c, i) => Q(inner.Cols[i].Name == "" ? "__c" + (i + 1) : inner.Cols[i].Name) + " AS " + Q(c.Value))) + " FROM (" + sql + ")) AS " + Q(alias);
                    return "(" + sql + ") AS " + Q(alias);
                }
            case SchemaObjectFunctionTableReference f:
                {
                    var tn = s.MaterializeTvf(f.SchemaObject.BaseIdentifier.Value, f.Parameters.Select(p => s.Eval(p, ctx)).ToArray(), ctx);
                    var alias = f.Alias?.Value ?? f.SchemaObject.BaseIdentifier.Value;
                    scopes[^1].Add((alias, tn, null));
                    return Q(tn) + " AS " + Q(alias);
                }
        }
        throw new SqlError(50000, "The SQL Server stand-in does not support " + t.GetType().Name);
    }

    // ---- boolean expressions
    public string Bool(BooleanExpression b)
    {
        switch (b)
        {
            case BooleanParenthesisExpression p: return "(" + Bool(p.Expression) + ")";
            case BooleanBinaryExpression bb: return Bool(bb.FirstExpression) + (bb.BinaryExpressionType == BooleanBinaryExpressionType.And ? " AND " : " OR ") + Bool(bb.SecondExpression);
            case BooleanNotExpression n: return "NOT (" + Bool(n.Expression) + ")";
            case BooleanIsNullExpression n: return Expr(n.Expression) + (n.IsNot ? " IS NOT NULL" : " IS NULL");
            case BooleanComparisonExpression c:
                {
                    var (l, r) = Pair(c.FirstExpression, c.SecondExpression);
                    var op = c.ComparisonType switch
                    {
                        BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<",
                        BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=", BooleanComparisonType.NotLessThan => ">=",
                        BooleanComparisonType.NotGreaterThan => "<=", _ => "<>"
                    };
                    return l + " " + op + " " + r + Coll(c.FirstExpression, c.SecondExpression);
                }
            case BooleanTernaryExpression t:
                {
                    var (a, b1) = Pair(t.FirstExpression, t.SecondExpression);
                    var (_, c1) = Pair(t.FirstExpression, t.ThirdExpression);
                    return a + Coll(t.FirstExpression, t.SecondExpression) + (t.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? " NOT BETWEEN " : " BETWEEN ") + b1 + " AND " + c1;
                }
            case InPredicate i:
                {
                    var e = Expr(i.Expression);
                    bool date = IsDate(i.Expression);
                    string list = i.Subquery != null ? SubQuery(i.Subquery.QueryExpression) : string.Join(", ", i.Values.Select(v => date && !IsDate(v) ? "tsql_date(" + Expr(v) + ")" : Expr(v)));
                    return e + (TypeIsTextOrNull(i.Expression) ? " COLLATE CI" : "") + (i.NotDefined ? " NOT IN (" : " IN (") + list + ")";
                }
            case LikePredicate l:
                {
                    var pat = Expr(l.SecondExpression);
                    if (l.SecondExpression is StringLiteral sl && sl.Value.Contains('[')) return (l.NotDefined ? "NOT " : "") + "tsql_like(" + Expr(l.FirstExpression) + ", " + pat + ") = 1";
                    return Expr(l.FirstExpression) + (l.NotDefined ? " NOT LIKE " : " LIKE ") + pat + (l.EscapeExpression != null ? " ESCAPE " + Expr(l.EscapeExpression) : "");
                }
            case ExistsPredicate ex: return "EXISTS (" + SubQuery(ex.Subquery.QueryExpression) + ")";
            case SubqueryComparisonPredicate sc:
                {
                    var op = sc.ComparisonType switch { BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<", BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=", _ => "<>" };
                    var e = Expr(sc.Expression);
                    var inner = new Translator(s, ctx); inner.scopes.Clear(); inner.scopes.AddRange(scopes);
                    var sq = inner.Query(sc.Subquery.QueryExpression);
                    foreach (var kv in inner.Params) Params[kv.Key] = kv.Value;
                    var first = inner.Cols?.FirstOrDefault().Name;
                    var col = "__q." + Q(string.IsNullOrEmpty(first) ? "__c1" : first);
                    if (first == "*") { sq = "SELECT * FROM (" + sq + ") LIMIT -1"; col = "__q.*"; }
                    if (sc.SubqueryComparisonPredicateType == SubqueryComparisonPredicateType.All)
                        return "NOT EXISTS (SELECT 1 FROM (" + sq + ") AS __q WHERE NOT (" + e + " " + op + " " + col + "))";
                    return "EXISTS (SELECT 1 FROM (" + sq + ") AS __q WHERE " + e + " " + op + " " + col + ")";
                }
            case BooleanExpressionSnippet: break;
        }
        throw new SqlError(50000, "The SQL Server stand-in does not support " + b.GetType().Name);
    }

    bool TypeIsTextOrNull(ScalarExpression e) { var t = TypeOf(e); return t == null || TypeIsText(e); }

    string Coll(ScalarExpression a, ScalarExpression b)
    {
        var ta = TypeOf(a); var tb = TypeOf(b);
        bool text(string t) => t != null && (t.Contains("char", StringComparison.OrdinalIgnoreCase) || t.Contains("text", StringComparison.OrdinalIgnoreCase));
        bool num(string t) => t != null && !text(t) && !Conv.IsDateType(t);
        if (num(ta) || num(tb)) return "";
        return " COLLATE CI";
    }

    (string, string) Pair(ScalarExpression a, ScalarExpression b)
    {
        var l = Expr(a); var r = Expr(b);
        bool da = IsDate(a), db = IsDate(b);
        if (da && !db) r = "tsql_date(" + r + ")";
        else if (db && !da) l = "tsql_date(" + l + ")";
        return (l, r);
    }

    public bool IsDate(ScalarExpression e) => Conv.IsDateType(TypeOf(e));

    string SubQuery(QueryExpression q)
    {
        var inner = new Translator(s, ctx); inner.scopes.Clear(); inner.scopes.AddRange(scopes);
        var sql = inner.Query(q);
        foreach (var kv in inner.Params) Params[kv.Key] = kv.Value;
        return sql;
    }

    // ---- scalar expressions
    public string Expr(ScalarExpression e)
    {
        switch (e)
        {
            case null: return "NULL";
            case IntegerLiteral i: return i.Value;
            case NumericLiteral n: return n.Value.Contains('.') ? n.Value : n.Value + ".0";
            case RealLiteral r: return double.Parse(r.Value, Inv).ToString("R", Inv);
            case MoneyLiteral m: return m.Value.TrimStart('$');
            case StringLiteral sl: return Lit(sl.Value);
            case NullLiteral: return "NULL";
            case BinaryLiteral bl: return "X'" + bl.Value.Substring(2) + (bl.Value.Length % 2 == 1 ? "0" : "") + "'";
            case DefaultLiteral: return "NULL";
            case IdentifierLiteral il: return Lit(il.Value);
            case VariableReference v:
                {
                    if (!ctx.Vars.TryGetValue(v.Name, out var vv)) throw new SqlError(137, $"Must declare the scalar variable \"{v.Name}\".", 1, 15);
                    var pn = v.Name.ToLowerInvariant();
                    Params[pn] = vv.Value;
                    return pn;
                }
            case GlobalVariableExpression g: return Global(g.Name);
            case ParenthesisExpression p: return "(" + Expr(p.Expression) + ")";
            case UnaryExpression u:
                return u.UnaryExpressionType switch { UnaryExpressionType.Negative => "-" + Expr(u.Expression), UnaryExpressionType.BitwiseNot => "~" + Expr(u.Expression), _ => Expr(u.Expression) };
            case BinaryExpression b:
                {
                    var l = Expr(b.FirstExpression); var r = Expr(b.SecondExpression);
                    switch (b.BinaryExpressionType)
                    {
                        case BinaryExpressionType.Add: return NumericPair(b) ? "(" + l + " + " + r + ")" : "tsql_add(" + l + ", " + r + ")";
                        case BinaryExpressionType.Subtract:
                            if (IsDate(b.FirstExpression) && !IsDate(b.SecondExpression)) return "tsql_add(" + l + ", -(" + r + "))";
                            if (IsDate(b.FirstExpression)) return "(julianday(" + l + ") - julianday(" + r + "))";
                            return "(" + l + " - " + r + ")";
                        case BinaryExpressionType.Multiply: return "(" + l + " * " + r + ")";
                        case BinaryExpressionType.Divide: return "tsql_div(" + l + ", " + r + ")";
                        case BinaryExpressionType.Modulo: return "tsql_mod(" + l + ", " + r + ")";
                        case BinaryExpressionType.BitwiseAnd: return "(" + l + " & " + r + ")";
                        case BinaryExpressionType.BitwiseOr: return "(" + l + " | " + r + ")";
                        default: return "((" + l + " | " + r + ") - (" + l + " & " + r + "))";
                    }
                }
            case ColumnReferenceExpression c: return Column(c);
            case ScalarSubquery sq: return "(" + SubQuery(sq.QueryExpression) + ")";
            case SearchedCaseExpression sc:
                return "CASE" + string.Concat(sc.WhenClauses.Select(w => " WHEN " + Bool(w.WhenExpression) + " THEN " + Expr(w.ThenExpression))) + (sc.ElseExpression != null ? " ELSE " + Expr(sc.ElseExpression) : "") + " END";
            case SimpleCaseExpression sc:
                return "CASE " + Expr(sc.InputExpression) + (TypeIsTextOrNull(sc.InputExpression) ? " COLLATE CI" : "") + string.Concat(sc.WhenClauses.Select(w => " WHEN " + Expr(w.WhenExpression) + " THEN " + Expr(w.ThenExpression))) + (sc.ElseExpression != null ? " ELSE " + Expr(sc.ElseExpression) : "") + " END";
            case CoalesceExpression co: return "coalesce(" + string.Join(", ", co.Expressions.Select(Expr)) + ")";
            case NullIfExpression ni: return "nullif(" + Expr(ni.FirstExpression) + ", " + Expr(ni.SecondExpression) + ")";
            case IIfCall ii: return "CASE WHEN " + Bool(ii.Predicate) + " THEN " + Expr(ii.ThenExpression) + " ELSE " + Expr(ii.ElseExpression) + " END";
            case CastCall cc: return "tsql_convert(" + Lit(TypeText(cc.DataType)) + ", " + Expr(cc.Parameter) + ", NULL, " + Lit(TypeOf(cc.Parameter) ?? "") + ")";
            case TryCastCall tc: return "tsql_convert(" + Lit(TypeText(tc.DataType)) + ", " + Expr(tc.Parameter) + ", NULL, " + Lit(TypeOf(tc.Parameter) ?? "") + ")";
            case ConvertCall cv: return "tsql_convert(" + Lit(TypeText(cv.DataType)) + ", " + Expr(cv.Parameter) + ", " + (cv.Style != null ? Expr(cv.Style) : "NULL") + ", " + Lit(TypeOf(cv.Parameter) ?? "") + ")";
            case TryConvertCall tv: return "tsql_convert(" + Lit(TypeText(tv.DataType)) + ", " + Expr(tv.Parameter) + ", " + (tv.Style != null ? Expr(tv.Style) : "NULL") + ", " + Lit(TypeOf(tv.Parameter) ?? "") + ")";
            case LeftFunctionCall lf: return "tsql_left(" + string.Join(", ", lf.Parameters.Select(Expr)) + ")";
            case RightFunctionCall rf: return "tsql_right(" + string.Join(", ", rf.Parameters.Select(Expr)) + ")";
            case ParameterlessCall pc:
                // CURRENT_USER, SESSION_USER, SYSTEM_USER and USER all give 'dbo'; SQL Server's
                // SYSTEM_USER gives the login name instead.
                return pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "tsql_now()" : "'dbo'";
            case FunctionCall f: return Function(f);
        }
        throw new SqlError(50000, "The SQL Server stand-in does not support " + e.GetType().Name);
    }

    bool NumericPair(BinaryExpression b)
    {
        var ta = TypeOf(b.FirstExpression); var tb = TypeOf(b.SecondExpression);
        return IsNum(ta) && IsNum(tb);
    }
    static bool IsNum(string t) { if (t == null) return false; t = t.ToLowerInvariant(); return t.Contains("int") || t.StartsWith("decimal") || t.StartsWith("numeric") || t.Contains("money") || t == "float" || t == "real" || t == "bit"; }

    string Global(string name)
    {
        switch (name.ToUpperInvariant())
        {
            case "@@IDENTITY": return s.LastIdentity == 0 ? "NULL" : s.LastIdentity.ToString();
            case "@@ROWCOUNT": return s.RowCount.ToString();
            case "@@ERROR": return s.Error.ToString();
            case "@@TRANCOUNT": return s.TranCount.ToString();
            case "@@SPID": return s.Tds.Spid.ToString();
            // @@FETCH_STATUS is always -1 and @@DATEFIRST always 7, whatever cursor was fetched or
            // SET DATEFIRST ran, and @@SERVERNAME and @@VERSION are fixed strings; SQL Server
            // reports the session's real values.
            case "@@FETCH_STATUS": return "-1";
            case "@@SERVERNAME": return "'SQLSTANDIN'";
            case "@@VERSION": return "'Microsoft SQL Server 2019 (stand-in on SQLite)'";
            case "@@LANGUAGE": return "'us_english'";
            case "@@DATEFIRST": return "7";
            default: return "NULL";
        }
    }

    string Column(ColumnReferenceExpression c)
    {
        if (c.ColumnType == ColumnType.Wildcard) return c.MultiPartIdentifier == null ? "*" : Q(c.MultiPartIdentifier.Identifiers.Last().Value) + ".*";
        var ids = c.MultiPartIdentifier.Identifiers;
        if (ids.Count == 1)
        {
            var n = ids[0].Value;
            return Q(n);
        }
        return Q(ids[^2].Value) + "." + Q(ids[^1].Value);
    }

    static string Part(ScalarExpression e) => e is ColumnReferenceExpression c ? c.MultiPartIdentifier.Identifiers.Last().Value : e is StringLiteral s ? s.Value
        : e.ScriptTokenStream != null && e.FirstTokenIndex >= 0 ? e.ScriptTokenStream[e.FirstTokenIndex].Text : "day";

    string Function(FunctionCall f)
    {
        var name = f.FunctionName.Value.ToLowerInvariant();
        var a = f.Parameters;
        string A(int i) => Expr(a[i]);
        string All() => string.Join(", ", a.Select(Expr));
        if (f.CallTarget != null && !(f.CallTarget is MultiPartIdentifierCallTarget mt && mt.MultiPartIdentifier.Identifiers.Count == 1 && (mt.MultiPartIdentifier.Identifiers[0].Value.Equals("dbo", StringComparison.OrdinalIgnoreCase) || mt.MultiPartIdentifier.Identifiers[0].Value.Equals("sys", StringComparison.OrdinalIgnoreCase))))
            throw new SqlError(50000, "The SQL Server stand-in does not support method calls");
        if (f.CallTarget != null || s.Db.Objects.TryGetValue(name, out var ob) && ob.Type == "FN")
            if (s.Db.Objects.ContainsKey(name)) return "tsql_udf(" + Lit(f.FunctionName.Value) + (a.Count > 0 ? ", " + All() : "") + ")";
        if (f.CallTarget != null) throw new SqlError(4121, $"Cannot find either column \"dbo\" or the user-defined function or aggregate \"dbo.{f.FunctionName.Value}\", or the name is ambiguous.");
        string over = f.OverClause != null ? Over(f.OverClause) : "";
        switch (name)
        {
            case "isnull":
                {
                    var t0 = TypeOf(a[0]);
                    var second = IsDate(a[0]) && !IsDate(a[1]) ? "tsql_date(" + A(1) + ")" : IsNum(t0) && !IsNum(TypeOf(a[1])) ? "tsql_num(" + A(1) + ", " + Lit(t0) + ")" : A(1);
                    return "ifnull(" + A(0) + ", " + second + ")";
                }
            case "getdate": case "sysdatetime": case "current_timestamp": return "tsql_now()";
            case "getutcdate": case "sysutcdatetime": return "tsql_utcnow()";
            case "dateadd": return "tsql_dateadd(" + Lit(Part(a[0])) + ", " + A(1) + ", " + A(2) + ")";
            case "datediff": return "tsql_datediff(" + Lit(Part(a[0])) + ", " + A(1) + ", " + A(2) + ")";
            case "datepart": return "tsql_datepart(" + Lit(Part(a[0])) + ", " + A(1) + ")";
            case "datename": return "tsql_datename(" + Lit(Part(a[0])) + ", " + A(1) + ")";
            case "year": case "month": case "day": return "tsql_datepart(" + Lit(name) + ", " + A(0) + ")";
            case "len": case "substring": case "charindex": case "patindex": case "replace": case "space": case "replicate": case "str": case "stuff":
            case "round": case "ceiling": case "floor": case "power": case "sqrt": case "sign": case "isnumeric": case "isdate": case "eomonth": case "newid": case "datalength":
                if (name == "datalength") return "length(CAST(" + A(0) + " AS BLOB))";
                return "tsql_" + name + "(" + All() + ")";
            case "left": return "tsql_left(" + All() + ")";
            case "right": return "tsql_right(" + All() + ")";
            case "upper": case "lower": case "ltrim": case "rtrim": case "abs": case "max": case "min": case "sum": case "avg": case "count":
            case "row_number": case "rank": case "dense_rank": case "lag": case "lead": case "char": case "nchar":
                {
                    if (name == "nchar") name = "char";
                    var distinct = f.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "";
                    if (name == "count" && a.Count == 1 && a[0] is ColumnReferenceExpression w && w.ColumnType == ColumnType.Wildcard) return "count(*)" + over;
                    if (name == "avg" && a.Count == 1 && IsInt(TypeOf(a[0]))) return "CAST(avg(" + distinct + A(0) + ") AS INTEGER)" + over;
                    return name + "(" + distinct + All() + ")" + over;
                }
            case "trim": return "trim(" + A(0) + ")";
            case "quotename": return "('[' || replace(" + A(0) + ", ']', ']]') || ']')";
            case "ascii": case "unicode": return "unicode(" + A(0) + ")";
            case "concat": return "(" + string.Join(" || ", a.Select(x => "ifnull(" + Expr(x) + ", '')")) + ")";
            case "object_id": return s.ObjectId(Conv.ToStr(s.Eval(a[0], ctx)));
            case "object_name": return "(SELECT name FROM (" + Session.UserObjects + ") WHERE id = " + A(0) + ")";
            case "objectproperty": return "tsql_objprop(" + A(0) + ", " + A(1) + ")";
            case "ident_current": { var v = s.Db.IdentCurrent(s.TableName(Conv.ToStr(s.Eval(a[0], ctx)).Split('.').Last().Trim('[', ']'))); return v == null ? "NULL" : v.ToString(); }
            case "scope_identity": return s.ScopeIdentity == 0 ? "NULL" : s.ScopeIdentity.ToString();
            case "col_length": return s.ColLength(Conv.ToStr(s.Eval(a[0], ctx)), Conv.ToStr(s.Eval(a[1], ctx)));
            case "db_name": return Lit(s.Db.Name);
            // Always 1, the id SQL Server gives master, whatever database is current; SQL Server
            // returns the current database's id.
            case "db_id": return "1";
            // HOST_NAME and HOST_ID here describe the machine and process running this code; SQL
            // Server returns the client workstation's name and process id sent at login.
            case "host_name": return Lit(Environment.MachineName);
            case "host_id": return Lit(Environment.ProcessId.ToString());
            // All of these give 'dbo', where SQL Server returns the login name for SUSER_SNAME,
            // SUSER_NAME and SYSTEM_USER.
            case "suser_sname": case "user_name": case "suser_name": case "current_user": case "system_user": return "'dbo'";
            case "error_message": return s.LastErrorMessage == null ? "NULL" : Lit(s.LastErrorMessage);
            case "error_number": return (s.LastErrorNumber ?? 0).ToString();
            // Severity, state and line are fixed at 16, 1 and 1 and the procedure at NULL; SQL
            // Server returns the values of the caught error.
            case "error_severity": return "16";
            case "error_state": return "1";
            case "error_line": return "1";
            case "error_procedure": return "NULL";
            // ISJSON always gives 0, even for valid JSON, for which SQL Server returns 1.
            case "isjson": return "0";
            // The format and culture arguments are ignored and the value is only converted to
            // varchar; SQL Server applies them as a .NET format string.
            case "format": return "tsql_convert('varchar', " + A(0) + ", NULL, '')";
            // Both checksums are always 0; SQL Server computes a hash of the arguments, so
            // comparisons of checksums here always find them equal.
            case "checksum": case "binary_checksum": return "0";
        }
        throw new SqlError(195, $"'{f.FunctionName.Value}' is not a recognized built-in function name.", 1, 15);
    }

    string Over(OverClause o)
    {
        var parts = new List<string>();
        if (o.Partitions.Count > 0) parts.Add("PARTITION BY " + string.Join(", ", o.Partitions.Select(Expr)));
        if (o.OrderByClause != null) parts.Add(OrderBy(o.OrderByClause, false).Substring(1));
        return " OVER (" + string.Join(" ", parts) + ")";
    }

    static bool IsInt(string t) => t != null && t.ToLowerInvariant() is "int" or "bigint" or "smallint" or "tinyint";

    public static string TypeText(DataTypeReference d)
    {
        if (d is SqlDataTypeReference sd)
        {
            var n = sd.SqlDataTypeOption.ToString().ToLowerInvariant();
            if (sd.Parameters.Count > 0) n += "(" + string.Join(",", sd.Parameters.Select(p => p is MaxLiteral ? "max" : p.Value)) + ")";
            return n;
        }
        if (d is UserDataTypeReference u)
        {
            var n = u.Name.BaseIdentifier.Value.ToLowerInvariant();
            if (u.Parameters.Count > 0) n += "(" + string.Join(",", u.Parameters.Select(p => p is MaxLiteral ? "max" : p.Value)) + ")";
            return n;
        }
        return "varchar(max)";
    }

    // ---- types of expressions (SQL Server type names), null when unknown
    public string TypeOf(ScalarExpression e)
    {
        switch (e)
        {
            // Every string literal is typed varchar here, N'...' included; SQL Server types an
            // N-prefixed literal as nvarchar.
            case StringLiteral: return "varchar";
            case IntegerLiteral: return "int";
            // Precision is fixed at 18: 12.345 gives 6 - 2 - 1 = 3 digits of scale, so
            // decimal(18,3), where SQL Server gives the literal the precision of its digits,
            // decimal(5,3).
            case NumericLiteral n: return "decimal(18," + (n.Value.Contains('.') ? n.Value.Length - n.Value.IndexOf('.') - 1 : 0) + ")";
            case MoneyLiteral: return "money";
            case RealLiteral: return "float";
            case VariableReference v: return ctx.Vars.TryGetValue(v.Name, out var vv) ? vv.Type : null;
            case ParenthesisExpression p: return TypeOf(p.Expression);
            case UnaryExpression u: return TypeOf(u.Expression);
            case BinaryExpression b:
                {
                    var ta = TypeOf(b.FirstExpression); var tb = TypeOf(b.SecondExpression);
                    if (b.BinaryExpressionType == BinaryExpressionType.Subtract && Conv.IsDateType(ta) && Conv.IsDateType(tb)) return "float";
                    if (Conv.IsDateType(ta) || Conv.IsDateType(tb)) return "datetime";
                    bool txa = ta != null && (ta.Contains("char") || ta.Contains("text")), txb = tb != null && (tb.Contains("char") || tb.Contains("text"));
                    if (txa && txb) return ta;
                    if (txa) return IsNum(tb) ? tb : null;
                    if (txb) return IsNum(ta) ? ta : null;
                    if (ta == null || tb == null) return null;
                    if (IsInt(ta) && IsInt(tb)) return ta == "bigint" || tb == "bigint" ? "bigint" : "int";
                    if (ta == "float" || tb == "float" || ta == "real" || tb == "real") return "float";
                    if (ta.Contains("money") && (tb.Contains("money") || IsInt(tb))) return "money";
                    return Dec(ta, tb, b.BinaryExpressionType);
                }
            case ColumnReferenceExpression c: return ColType(c);
            case CastCall cc: return TypeText(cc.DataType);
            case ConvertCall cv: return TypeText(cv.DataType);
            case TryCastCall tc: return TypeText(tc.DataType);
            case TryConvertCall tv: return TypeText(tv.DataType);
            case LeftFunctionCall: case RightFunctionCall: return "varchar";
            case ParameterlessCall pc: return pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "datetime" : "varchar";
            case SearchedCaseExpression sc: return sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).Append(TypeOf(sc.ElseExpression)).FirstOrDefault(t => t != null);
            case SimpleCaseExpression sc: return sc.WhenClauses.Select(w => TypeOf(w.ThenExpression)).Append(TypeOf(sc.ElseExpression)).FirstOrDefault(t => t != null);
            case CoalesceExpression co: return co.Expressions.Select(TypeOf).FirstOrDefault(t => t != null);
            case NullIfExpression ni: return TypeOf(ni.FirstExpression);
            case IIfCall ii: return TypeOf(ii.ThenExpression) ?? TypeOf(ii.ElseExpression);
            case ScalarSubquery sq:
                {
                    var inner = new Translator(s, ctx); inner.scopes.Clear(); inner.scopes.AddRange(scopes);
                    try { inner.Query(sq.QueryExpression); return inner.Cols?.FirstOrDefault().Type; } catch { return null; }
                }
            case GlobalVariableExpression g: return g.Name.ToUpperInvariant() is "@@SERVERNAME" or "@@VERSION" or "@@LANGUAGE" ? "nvarchar" : g.Name.ToUpperInvariant() == "@@IDENTITY" ? "decimal(38,0)" : "int";
            case FunctionCall f:
                {
                    var a = f.Parameters;
                    switch (f.FunctionName.Value.ToLowerInvariant())
                    {
                        case "getdate": case "getutcdate": case "dateadd": case "eomonth": case "sysdatetime": return "datetime";
                        // ISNULL takes its first argument's type: the second's only stands for a plain NULL.
                        case "isnull": return a.Count > 0 ? TypeOf(a[0]) ?? (a.Count > 1 && a[0] is NullLiteral ? TypeOf(a[1]) : null) : null;
                        case "max": case "min": return a.Count > 0 ? TypeOf(a[0]) ?? (a.Count > 1 ? TypeOf(a[1]) : null) : null;
                        case "sum": { var t = a.Count > 0 ? TypeOf(a[0]) : null; return t == null ? null : IsInt(t) ? (t == "bigint" ? "bigint" : "int") : t.StartsWith("decimal") || t.StartsWith("numeric") ? "decimal(38," + Scale(t) + ")" : t; }
                        case "avg": { var t = a.Count > 0 ? TypeOf(a[0]) : null; return t == null ? null : IsInt(t) ? "int" : t.StartsWith("decimal") || t.StartsWith("numeric") ? "decimal(38,6)" : t; }
                        case "count": case "len": case "charindex": case "patindex": case "datediff": case "datepart": case "year": case "month": case "day": case "row_number":
                        case "rank": case "dense_rank": case "isnumeric": case "isdate": case "object_id": case "ascii": case "unicode": case "sign": case "datalength": case "col_length":
                            return "int";
                        case "scope_identity": case "ident_current": return "decimal(38,0)";
                        case "abs": case "round": case "ceiling": case "floor": return a.Count > 0 ? TypeOf(a[0]) : null;
                        case "power": case "sqrt": return "float";
                        case "upper": case "lower": case "ltrim": case "rtrim": case "substring": case "replace": case "stuff": case "trim": return a.Count > 0 ? TypeOf(a[0]) is string st && st.StartsWith("n") ? st : "varchar" : "varchar";
                        case "space": case "replicate": case "str": case "datename": case "char": case "db_name": case "host_name": case "host_id": case "newid":
                        case "suser_sname": case "user_name": case "error_message": case "concat": case "format":
                            return "varchar";
                    }
                    if (s.Db.Objects.TryGetValue(f.FunctionName.Value, out var o) && o.Type == "FN") return s.FunctionType(o);
                    return null;
                }
        }
        return null;
    }

    static int Scale(string t) { int p = t.IndexOf(','); return p < 0 ? 0 : int.TryParse(t.Substring(p + 1).TrimEnd(')'), out var v) ? v : 0; }
    static string Dec(string a, string b, BinaryExpressionType op)
    {
        int sa = IsInt(a) ? 0 : Scale(a), sb = IsInt(b) ? 0 : Scale(b);
        if (a.Contains("money")) sa = 4; if (b.Contains("money")) sb = 4;
        // Precision is always 38 and scale at most 12: decimal(10,8) times decimal(10,8) gives
        // min(8 + 8, 12), so decimal(38,12) here, while SQL Server adds precisions and scales to
        // give decimal(21,16).
        int sc = op == BinaryExpressionType.Multiply ? Math.Min(sa + sb, 12) : op == BinaryExpressionType.Divide ? Math.Max(6, sa + 6) : Math.Max(sa, sb);
        return $"decimal(38,{Math.Min(sc, 12)})";
    }

    string ColType(ColumnReferenceExpression c)
    {
        if (c.ColumnType != ColumnType.Regular || c.MultiPartIdentifier == null) return null;
        var ids = c.MultiPartIdentifier.Identifiers;
        var col = ids[^1].Value;
        string qual = ids.Count > 1 ? ids[^2].Value : null;
        for (int i = scopes.Count - 1; i >= 0; i--)
        {
            foreach (var (alias, table, types) in scopes[i])
            {
                if (qual != null && !alias.Equals(qual, StringComparison.OrdinalIgnoreCase)) continue;
                if (types != null) { if (types.TryGetValue(col, out var tt)) return tt; continue; }
                var cols = s.ColumnsOf(table);
                var ci = cols?.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
                // A view's computed column has no declared type: its values give it.
                if (ci != null) return ci.Type == "" ? null : ci.Type;
            }
        }
        return null;
    }
}
