/*
 * Runs the statements of a T-SQL batch (SELECT, INSERT, UPDATE, DELETE, EXEC, DDL and catalog
 * views) by translating them to SQLite SQL. Triggers run against temporary copies of the affected
 * rows. The notes below mark where this stub behaves differently from SQL Server.
 */
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

partial class Session
{
    readonly Dictionary<string, string> pseudoBase = new(StringComparer.OrdinalIgnoreCase);
    static int pseudoN;
    public string LastErrorMessage => lastError?.Message;
    public int? LastErrorNumber => lastError?.Number;
    public long ScopeIdentity;

    public List<ColInfo> ColumnsOf(string table)
    {
        if (table == null) return null;
        if (pseudoBase.TryGetValue(table, out var b)) table = b;
        return Db.Columns(table);
    }

    static string TypeText(DataTypeReference d) => Translator.TypeText(d);

    // ---- SELECT
    string WithCtes(SelectStatement s, Translator tr)
    {
        var w = s.WithCtesAndXmlNamespaces;
        if (w == null || w.CommonTableExpressions.Count == 0) return "";
        return "WITH " + string.Join(", ", w.CommonTableExpressions.Select(c => Q(c.ExpressionName.Value) + (c.Columns.Count > 0 ? "(" + string.Join(", ", c.Columns.Select(x => Q(x.Value))) + ")" : "") + " AS (" + tr.Query(c.QueryExpression, false) + ")")) + " ";
    }

    (List<Col> cols, List<object[]> rows) Query(string sql, Translator tr)
    {
        using var c = Cmd(sql, tr);
        using var r = c.ExecuteReader();
        var rows = new List<object[]>();
        var cols = new List<Col>();
        var trTypes = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        if (tr.Cols != null) foreach (var (n, t) in tr.Cols) if (t != null) trTypes[n] = t;
        bool first = true;
        while (true)
        {
            bool has = r.Read();
            if (first)
            {
                for (int i = 0; i < r.FieldCount; i++)
                {
                    var name = r.GetName(i);
                    string decl = null;
                    try { decl = r.GetDataTypeName(i); } catch { }
                    string type = decl != null && decl.Contains('_') ? new ColInfo { Decl = decl }.Type : null;
                    if (type == null) trTypes.TryGetValue(name, out type);
                    if (type == null && name.StartsWith("__c") && tr.Cols != null && int.TryParse(name.Substring(3), out var k) && k - 1 < tr.Cols.Count) type = tr.Cols[k - 1].Type;
                    cols.Add(new Col(name.StartsWith("__c") && int.TryParse(name.Substring(3), out _) ? "" : name, type) { Index = i });
                }
                first = false;
            }
            if (!has) break;
            var row = new object[r.FieldCount];
            for (int i = 0; i < row.Length; i++) { var v = r.GetValue(i); row[i] = v is DBNull ? null : v; }
            rows.Add(row);
        }
        return (cols, rows);
    }

    void Emit(List<Col> cols, List<object[]> rows, Ctx ctx)
    {
        RowCount = rows.Count;
        if (ctx.Capture != null) { ctx.Capture.Add((cols, rows)); return; }
        ctx.W.Result(cols, rows);
        Done(ctx, rows.Count, true, 0xC1);
    }

    void RunSelect(SelectStatement s, Ctx ctx)
    {
        var tr = new Translator(this, ctx);
        var q = s.QueryExpression;
        var sql = WithCtes(s, tr) + tr.Query(q);
        if (s.Into != null) { SelectInto(TableName(s.Into, ctx), sql, tr, ctx); return; }
        var spec = q as QuerySpecification;
        if (spec != null && spec.SelectElements.Count > 0 && spec.SelectElements.All(e => e is SelectSetVariable))
        {
            // Row by row, in order, each assignment seeing the values the ones before it set (the row is read again once they change).
            var (cols, rows) = Query(sql, tr);
            RowCount = rows.Count;
            bool stale = false;
            for (int r = 0; r < rows.Count; r++)
            {
                int i = 0;
                foreach (SelectSetVariable sv in spec.SelectElements)
                {
                    if (!ctx.Vars.TryGetValue(sv.Variable.Name, out var v)) throw new SqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".", 1, 15);
                    if (stale) { rows[r] = Query($"SELECT * FROM ({sql}) LIMIT 1 OFFSET {r}", tr).rows[0]; stale = false; }
                    var val = rows[r][i++];
                    if (sv.AssignmentKind != AssignmentKind.Equals) val = Compound(sv.AssignmentKind, v.Value, val);
                    v.Value = Conv.Coerce(val, v.Type);
                    var pn = sv.Variable.Name.ToLowerInvariant();
                    if (tr.Params.ContainsKey(pn)) { tr.Params[pn] = v.Value; stale = true; }
                }
            }
            return;
        }
        var res = Query(sql, tr);
        Emit(res.cols, res.rows, ctx);
    }

    /// <summary>
    /// With no declared type, a SELECT INTO column takes its type from the value in the first row.
    /// If the query returns no rows, the column becomes text nvarchar(max). SQL Server instead
    /// derives the column type from the query expression, not from the data.
    /// </summary>
    public static string DeclOf(string type, object sample) =>
        type != null ? ColInfo.Encode(type) : sample switch { long => "INT_int", double => "DOUBLE_float", byte[] => "BLOB_varbinary_max", _ => "TEXT_nvarchar_max" };

    void SelectInto(string target, string sql, Translator tr, Ctx ctx)
    {
        if (Db.ObjectType(target) != null) throw new SqlError(2714, $"There is already an object named '{Unmangle(target)}' in the database.");
        List<string> decls = new(); List<string> names = new();
        using (var c = Cmd(sql, tr))
        using (var r = c.ExecuteReader())
        {
            bool has = r.Read();
            var trTypes = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (tr.Cols != null) foreach (var (n, t) in tr.Cols) if (t != null) trTypes[n] = t;
            for (int i = 0; i < r.FieldCount; i++)
            {
                string decl = null; try { decl = r.GetDataTypeName(i); } catch { }
                if (decl == null || !decl.Contains('_'))
                {
                    trTypes.TryGetValue(r.GetName(i), out var t);
                    decl = DeclOf(t, has ? r.GetValue(i) : null);
                }
                decls.Add(decl); names.Add(r.GetName(i));
            }
        }
        bool temp = target.StartsWith("#");
        var defs = names.Select((n, i) => Q(n) + " " + decls[i] + (decls[i].StartsWith("TEXT") ? " COLLATE CI" : ""));
        Db.Exec($"CREATE {(temp ? "TEMP " : "")}TABLE {Q(target)} ({string.Join(", ", defs)})");
        if (temp) temps.Add(target);
        Db.SchemaChanged();
        DateTriggers(target);
        int cnt = NonQuery($"INSERT INTO {Q(target)} SELECT * FROM ({sql})", tr);
        RowCount = cnt;
        Done(ctx, cnt, true);
    }

    // ---- INSERT
    void RunInsert(InsertSpecification ins, Ctx ctx)
    {
        string tn = ins.Target switch
        {
            NamedTableReference n => TableName(n.SchemaObject, ctx),
            VariableTableReference v => ctx.TableVars.TryGetValue(v.Variable.Name, out var x) ? x : throw new SqlError(1087, $"Must declare the table variable \"{v.Variable.Name}\".", 1, 15),
            _ => throw new SqlError(50000, "Unsupported INSERT target")
        };
        var cols = ColumnsOf(tn) ?? throw new SqlError(208, $"Invalid object name '{Unmangle(tn)}'.");
        var ic = cols.FirstOrDefault(c => c.Identity);
        bool explicitId = ic != null && identityInsert.Contains(tn);
        var names = ins.Columns.Count > 0 ? ins.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value).ToList()
            : cols.Where(c => !c.Identity || explicitId).Select(c => c.Name).ToList();
        foreach (var n in names) if (!cols.Any(c => c.Name.Equals(n, StringComparison.OrdinalIgnoreCase))) throw new SqlError(207, $"Invalid column name '{n}'.");
        if (ic != null && !explicitId && names.Any(n => n.Equals(ic.Name, StringComparison.OrdinalIgnoreCase)))
            throw new SqlError(544, $"Cannot insert explicit value for identity column in table '{Unmangle(tn)}' when IDENTITY_INSERT is set to OFF.");
        bool addId = ic != null && !explicitId;
        var idExpr = "tsql_ident(" + "'" + tn.Replace("'", "''") + "')";
        var colSql = "(" + string.Join(", ", (addId ? names.Prepend(ic.Name) : names).Select(Q)) + ")";
        var tr = new Translator(this, ctx);
        string sql;
        switch (ins.InsertSource)
        {
            case ValuesInsertSource v when v.IsDefaultValues:
                sql = addId ? $"INSERT INTO {Q(tn)} ({Q(ic.Name)}) VALUES ({idExpr})" : $"INSERT INTO {Q(tn)} DEFAULT VALUES";
                break;
            case ValuesInsertSource v:
                {
                    var rows = v.RowValues.Select(rv =>
                    {
                        if (rv.ColumnValues.Count < names.Count) throw new SqlError(109, "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.", 1, 15);
                        if (rv.ColumnValues.Count != names.Count) throw new SqlError(110, "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.", 1, 15);
                        var vals = rv.ColumnValues.Select((e, i) =>
                        {
                            var ci = cols.First(c => c.Name.Equals(names[i], StringComparison.OrdinalIgnoreCase));
                            return e is DefaultLiteral ? (ci.Default ?? "NULL") : DateToText(tr, e, ci);
                        });
                        return "(" + string.Join(", ", addId ? vals.Prepend(idExpr) : vals) + ")";
                    });
                    sql = $"INSERT INTO {Q(tn)} {colSql} VALUES {string.Join(", ", rows)}";
                    break;
                }
            case SelectInsertSource si:
                {
                    var q = tr.Query(si.Select);
                    sql = addId ? $"INSERT INTO {Q(tn)} {colSql} SELECT {idExpr}, __q.* FROM ({q}) AS __q" : $"INSERT INTO {Q(tn)} {colSql} {q}";
                    break;
                }
            case ExecuteInsertSource ei:
                {
                    var c2 = new Ctx { W = ctx.W, InProc = true, Vars = ctx.Vars, TableVars = ctx.TableVars, Pseudo = ctx.Pseudo, Capture = new(), Text = ctx.Text };
                    RunExec(ei.Execute, c2);
                    int total = 0;
                    long before0 = Triggers(tn, "Insert").Count > 0 ? Conv.ToLong(Db.Scalar($"SELECT ifnull(max(rowid),0) FROM {Q(tn)}")) : 0;
                    foreach (var (_, rows) in c2.Capture)
                        foreach (var row in rows)
                        {
                            var t2 = new Translator(this, ctx);
                            for (int i = 0; i < row.Length; i++) t2.Params["@__p" + i] = row[i];
                            var vals = Enumerable.Range(0, names.Count).Select(i => "@__p" + i);
                            total += NonQuery($"INSERT INTO {Q(tn)} {colSql} VALUES ({string.Join(", ", addId ? vals.Prepend(idExpr) : vals)})", t2);
                        }
                    RowCount = total;
                    if (explicitId) Db.Ident.Remove(tn);
                    if (Triggers(tn, "Insert").Count > 0) FireTriggers(tn, "Insert", $"SELECT * FROM {Q(tn)} WHERE rowid > {before0}", null, ctx);
                    Done(ctx, total, true);
                    return;
                }
            default: throw new SqlError(50000, "Unsupported INSERT source");
        }
        var trig = Triggers(tn, "Insert");
        long before = trig.Count > 0 ? Conv.ToLong(Db.Scalar($"SELECT ifnull(max(rowid),0) FROM {Q(tn)}")) : 0;
        int nrows = NonQuery(sql, tr);
        RowCount = nrows;
        if (addId && nrows > 0) ScopeIdentity = LastIdentity;
        if (explicitId) Db.Ident.Remove(tn);
        if (trig.Count > 0) FireTriggers(tn, "Insert", $"SELECT * FROM {Q(tn)} WHERE rowid > {before}", null, ctx);
        Done(ctx, nrows, true);
    }

    // A date stored into a text column becomes text as SQL Server writes it (style 0).
    static string DateToText(Translator tr, ScalarExpression e, ColInfo c)
    {
        var x = tr.Expr(e);
        return c.Decl.StartsWith("TEXT_") && !c.IsDate && tr.IsDate(e) ? $"tsql_convert('{c.Type}', {x}, NULL, 'datetime')" : x;
    }

    // ---- UPDATE / DELETE
    (string tn, string alias, string from) Target(TableReference target, FromClause fromClause, Translator tr, Ctx ctx)
    {
        string b, tn;
        switch (target)
        {
            case NamedTableReference n: b = n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value; tn = TableName(n.SchemaObject, ctx); break;
            case VariableTableReference v: b = v.Variable.Name; tn = ctx.TableVars.TryGetValue(v.Variable.Name, out var x) ? x : throw new SqlError(1087, $"Must declare the table variable \"{v.Variable.Name}\".", 1, 15); break;
            default: throw new SqlError(50000, "Unsupported target");
        }
        if (fromClause == null) return (tn, b, null);
        // find the target among the FROM tables (by alias or name)
        NamedTableReference found = null;
        void Walk(TableReference t)
        {
            switch (t)
            {
                case NamedTableReference n:
                    if ((n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value).Equals(b, StringComparison.OrdinalIgnoreCase) || found == null && n.SchemaObject.BaseIdentifier.Value.Equals(b, StringComparison.OrdinalIgnoreCase)) found ??= n;
                    break;
                case QualifiedJoin j: Walk(j.FirstTableReference); Walk(j.SecondTableReference); break;
                case UnqualifiedJoin u: Walk(u.FirstTableReference); Walk(u.SecondTableReference); break;
                case JoinParenthesisTableReference p: Walk(p.Join); break;
            }
        }
        foreach (var t in fromClause.TableReferences) Walk(t);
        var froms = fromClause.TableReferences.Select(tr.TableRef).ToList();
        if (found != null) { tn = TableName(found.SchemaObject, ctx); b = found.Alias?.Value ?? found.SchemaObject.BaseIdentifier.Value; }
        else froms.Insert(0, Q(tn) + " AS " + Q(b));
        return (tn, b, string.Join(", ", froms));
    }

    void RunUpdate(UpdateSpecification u, Ctx ctx)
    {
        var tr = new Translator(this, ctx);
        var sets = u.SetClauses.Select(c => c as AssignmentSetClause ?? throw new SqlError(50000, "Unsupported SET")).ToList();
        // An UPDATE whose SET assigns a variable, as in SET @v = col or @v = col = expr, is
        // rejected in this stub, while SQL Server allows it.
        if (sets.Any(c => c.Column == null)) throw new SqlError(50000, "The SQL Server stand-in does not support SET @variable in UPDATE");
        string sql, filter;
        var (tn, alias, from) = Target(u.Target, u.FromClause, tr, ctx);
        if (ColumnsOf(tn) == null) throw new SqlError(208, $"Invalid object name '{Unmangle(tn)}'.");
        var tcols = ColumnsOf(tn);
        string SetExpr(AssignmentSetClause c)
        {
            var col = Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value);
            var ci = tcols.FirstOrDefault(x => x.Name.Equals(c.Column.MultiPartIdentifier.Identifiers.Last().Value, StringComparison.OrdinalIgnoreCase));
            var v = ci == null ? tr.Expr(c.NewValue) : DateToText(tr, c.NewValue, ci);
            return c.AssignmentKind switch
            {
                AssignmentKind.AddEquals => $"tsql_add({Q(alias)}.{col}, {v})",
                AssignmentKind.SubtractEquals => $"({Q(alias)}.{col} - {v})",
                AssignmentKind.MultiplyEquals => $"({Q(alias)}.{col} * {v})",
                AssignmentKind.DivideEquals => $"tsql_div({Q(alias)}.{col}, {v})",
                _ => v
            };
        }
        string where;
        if (from == null)
        {
            // scope of the target for column types
            tr.TableRef(new NamedTableReference { SchemaObject = SchemaObjectNameOf(tn), Alias = new Identifier { Value = alias } });
            where = u.WhereClause?.SearchCondition != null ? " WHERE " + tr.Bool(u.WhereClause.SearchCondition) : "";
            var setSql = string.Join(", ", sets.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + " = " + SetExpr(c)));
            sql = $"UPDATE {Q(tn)} AS {Q(alias)} SET {setSql}{where}";
            filter = $"SELECT {Q(alias)}.rowid FROM {Q(tn)} AS {Q(alias)}{where}";
        }
        else
        {
            where = u.WhereClause?.SearchCondition != null ? " WHERE " + tr.Bool(u.WhereClause.SearchCondition) : "";
            var vals = string.Join("", sets.Select((c, i) => ", " + SetExpr(c) + " AS \"__v" + i + "\""));
            var setSql = string.Join(", ", sets.Select((c, i) => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + " = __u.\"__v" + i + "\""));
            sql = $"UPDATE {Q(tn)} SET {setSql} FROM (SELECT {Q(alias)}.rowid AS __rid{vals} FROM {from}{where}) AS __u WHERE {Q(tn)}.rowid = __u.__rid";
            filter = $"SELECT {Q(alias)}.rowid FROM {from}{where}";
        }
        if (u.TopRowFilter != null) { filter += " LIMIT " + tr.Expr(u.TopRowFilter.Expression); sql = $"UPDATE {Q(tn)} SET {string.Join(", ", sets.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + " = " + SetExpr(c)))} WHERE rowid IN ({filter})"; }
        var trig = Triggers(tn, "Update");
        string ids = null;
        if (trig.Count > 0) ids = RowIds(filter, tr);
        string del = null;
        if (ids != null) del = CopyPseudo(tn, $"SELECT * FROM {Q(tn)} WHERE rowid IN ({ids})");
        int n = NonQuery(sql, tr);
        RowCount = n;
        if (ids != null) FireTriggers(tn, "Update", $"SELECT * FROM {Q(tn)} WHERE rowid IN ({ids})", del, ctx);
        Done(ctx, n, true);
    }

    static SchemaObjectName SchemaObjectNameOf(string name) { var s = new SchemaObjectName(); s.Identifiers.Add(new Identifier { Value = name }); return s; }

    string RowIds(string filter, Translator tr)
    {
        var l = new List<string>();
        using (var c = Cmd(filter, tr)) using (var r = c.ExecuteReader()) while (r.Read()) l.Add(r.GetInt64(0).ToString());
        return l.Count == 0 ? "NULL" : string.Join(",", l);
    }

    void RunDelete(DeleteSpecification d, Ctx ctx)
    {
        var tr = new Translator(this, ctx);
        var (tn, alias, from) = Target(d.Target, d.FromClause, tr, ctx);
        if (ColumnsOf(tn) == null) throw new SqlError(208, $"Invalid object name '{Unmangle(tn)}'.");
        if (from == null) { tr.TableRef(new NamedTableReference { SchemaObject = SchemaObjectNameOf(tn), Alias = new Identifier { Value = alias } }); from = Q(tn) + " AS " + Q(alias); }
        var where = d.WhereClause?.SearchCondition != null ? " WHERE " + tr.Bool(d.WhereClause.SearchCondition) : "";
        var filter = $"SELECT {Q(alias)}.rowid FROM {from}{where}" + (d.TopRowFilter != null ? " LIMIT " + tr.Expr(d.TopRowFilter.Expression) : "");
        var trig = Triggers(tn, "Delete");
        string del = null;
        if (trig.Count > 0)
        {
            var ids = RowIds(filter, tr);
            del = CopyPseudo(tn, $"SELECT * FROM {Q(tn)} WHERE rowid IN ({ids})");
            filter = ids;
        }
        int n = NonQuery($"DELETE FROM {Q(tn)} WHERE rowid IN ({filter})", tr);
        RowCount = n;
        if (del != null) FireTriggers(tn, "Delete", null, del, ctx);
        Done(ctx, n, true);
    }

    // ---- triggers
    List<ObjInfo> Triggers(string tn, string ev) =>
        Db.Objects.Values.Where(o => o.Type == "TR" && tn.Equals(o.Table, StringComparison.OrdinalIgnoreCase) && o.Events.Contains(ev, StringComparison.OrdinalIgnoreCase)).ToList();

    string CopyPseudo(string tn, string select)
    {
        var name = "__pseudo" + Interlocked.Increment(ref pseudoN);
        Db.Exec($"CREATE TEMP TABLE {Q(name)} AS {select}");
        pseudoBase[name] = tn;
        return name;
    }

    void FireTriggers(string tn, string ev, string insertedSel, string deleted, Ctx ctx)
    {
        string ins = insertedSel != null ? CopyPseudo(tn, insertedSel) : null;
        string empty = null;
        if (ins == null || deleted == null) empty = CopyPseudo(tn, $"SELECT * FROM {Q(tn)} WHERE 0");
        try
        {
            foreach (var t in Triggers(tn, ev))
            {
                var body = ParseObject(t) as TriggerStatementBody;
                var c2 = new Ctx { W = ctx.W, InProc = true, Depth = ctx.Depth + 1, Text = t.Body };
                c2.Pseudo["inserted"] = ins ?? empty; c2.Pseudo["deleted"] = deleted ?? empty;
                if (c2.Depth > 32) throw new SqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
                bool nc = NoCount; int rc = RowCount;
                try { RunList(body.StatementList.Statements, c2); }
                catch (ReturnEx) { }
                finally { NoCount = nc; RowCount = rc; }
            }
        }
        finally
        {
            foreach (var n in new[] { ins, deleted, empty }) if (n != null) { Db.Exec($"DROP TABLE IF EXISTS temp.{Q(n)}"); pseudoBase.Remove(n); Db.SchemaChanged(); }
        }
    }

    // ---- stored objects
    static readonly Dictionary<string, TSqlStatement> objCache = new();
    TSqlStatement ParseObject(ObjInfo o)
    {
        lock (objCache)
            if (objCache.TryGetValue(o.Body, out var st)) return st;
        var frag = new TSql160Parser(true).Parse(new StringReader(o.Body), out var errors);
        if (errors.Count > 0) throw new SqlError(50000, $"Stored {o.Name} does not parse: {errors[0].Message}");
        var s2 = ((TSqlScript)frag).Batches[0].Statements[0];
        lock (objCache) objCache[o.Body] = s2;
        return s2;
    }

    void StoreObject(string name, string type, string tbl, string events, TSqlStatement st, Ctx ctx, bool create)
    {
        if (create && (Db.Objects.ContainsKey(name) || Db.ObjectType(name) != null)) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
        if (!create && !Db.Objects.ContainsKey(name) && st.GetType().Name.StartsWith("Alter")) throw new SqlError(208, $"Invalid object name '{name}'.");
        var body = ctx.Text.Substring(st.StartOffset, st.FragmentLength);
        Db.Exec("INSERT OR REPLACE INTO __objects(name, type, tbl, events, body) VALUES (@n, @t, @tb, @e, @b)", new() { ["@n"] = name, ["@t"] = type, ["@tb"] = tbl, ["@e"] = events, ["@b"] = body });
        Db.SchemaChanged();
    }

    void DropObjects(IList<SchemaObjectName> objs, bool ifExists, string kind)
    {
        foreach (var o in objs)
        {
            var n = o.BaseIdentifier.Value;
            if (!Db.Objects.ContainsKey(n)) { if (ifExists) continue; throw new SqlError(3701, $"Cannot drop the {kind} '{n}', because it does not exist or you do not have permission."); }
            Db.Exec("DELETE FROM __objects WHERE name = @n", new() { ["@n"] = n });
            Db.SchemaChanged();
        }
    }

    void Bind(IList<ProcedureParameter> ps, List<(string Name, object Value, bool Output)> args, Ctx c2, string objName)
    {
        int pos = 0;
        foreach (var p in ps)
        {
            var t = TypeText(p.DataType);
            var arg = args.FirstOrDefault(a => a.Name != null && a.Name != "" && a.Name.Equals(p.VariableName.Value, StringComparison.OrdinalIgnoreCase));
            object v;
            if (arg.Name != null) v = arg.Value;
            else if (pos < args.Count && (args[pos].Name == null || args[pos].Name == "")) v = args[pos].Value;
            else if (p.Value != null) v = p.Value is DefaultLiteral ? null : Eval(p.Value, c2);
            else throw new SqlError(201, $"Procedure or function '{objName}' expects parameter '{p.VariableName.Value}', which was not supplied.");
            if (v is DefaultLiteral) v = null;
            pos++;
            c2.Vars[p.VariableName.Value] = new Var(t, Conv.Coerce(v is DBNull ? null : v, t));
        }
    }

    public object ExecProc(string name, List<(string Name, object Value, bool Output)> args, Ctx ctx, out Dictionary<string, object> outs)
    {
        outs = null;
        switch (name.ToLowerInvariant())
        {
            case "sp_executesql":
                {
                    var c2 = new Ctx { W = ctx.W, InProc = true, Depth = ctx.Depth + 1, Capture = ctx.Capture, TableVars = ctx.TableVars };
                    var decl = args.Count > 1 ? Conv.ToStr(args[1].Value) ?? "" : "";
                    var types = ParseParamDecl(decl);
                    for (int i = 2; i < args.Count; i++)
                    {
                        var an = args[i].Name ?? types.ElementAtOrDefault(i - 2).Key;
                        types.TryGetValue(an ?? "", out var t);
                        c2.Vars[an] = new Var(t, Conv.Coerce(args[i].Value, t));
                    }
                    var before0 = new HashSet<string>(temps, StringComparer.OrdinalIgnoreCase);
                    bool nc0 = NoCount;
                    try { RunText(Conv.ToStr(args[0].Value), c2, out _); } finally { DropTempsSince(before0); NoCount = nc0; }
                    outs = args.Skip(2).Where(a => a.Output && a.Name != null).ToDictionary(a => a.Name, a => c2.Vars[a.Name].Value, StringComparer.OrdinalIgnoreCase);
                    return 0L;
                }
            case "sp_rename":
                {
                    var from = Conv.ToStr(args[0].Value); var to = Conv.ToStr(args[1].Value);
                    var kind = args.Count > 2 ? Conv.ToStr(args[2].Value) : null;
                    // Any sp_rename object type other than COLUMN renames a table here. SQL Server
                    // also accepts other types, such as INDEX, and renames that kind of object
                    // instead.
                    if (kind != null && kind.Equals("column", StringComparison.OrdinalIgnoreCase))
                    {
                        var p = from.Split('.');
                        Db.Exec($"ALTER TABLE {Q(p[^2].Trim('[', ']'))} RENAME COLUMN {Q(p[^1].Trim('[', ']'))} TO {Q(to)}");
                    }
                    else Db.Exec($"ALTER TABLE {Q(from.Split('.').Last().Trim('[', ']'))} RENAME TO {Q(to)}");
                    Db.SchemaChanged();
                    return 0L;
                }
            // These system procedures do nothing here and return status 0. In SQL Server they take
            // effect, and some of them, such as sp_helptext, sp_who and sp_lock, return result
            // sets.
            case "sp_helptext": case "sp_configure": case "sp_dboption": case "sp_addlogin": case "sp_adduser": case "sp_grantdbaccess": case "sp_addrolemember":
            case "sp_changedbowner": case "sp_detach_db": case "sp_attach_db": case "sp_defaultdb": case "sp_password": case "sp_who": case "sp_lock":
                return 0L;
        }
        if (!Db.Objects.TryGetValue(name, out var o) || o.Type != "P") throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
        var body = (ProcedureStatementBody)ParseObject(o);
        var ctx2 = new Ctx { W = ctx.W, InProc = true, Depth = ctx.Depth + 1, Capture = ctx.Capture, Text = o.Body };
        if (ctx2.Depth > 32) throw new SqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
        Bind(body.Parameters, args, ctx2, name);
        object status = 0L;
        var old = cur; cur = ctx2;
        var before = new HashSet<string>(temps, StringComparer.OrdinalIgnoreCase);
        bool nc = NoCount;
        try { RunList(body.StatementList?.Statements ?? new List<TSqlStatement>(), ctx2); }
        catch (ReturnEx r) { status = r.Value ?? 0L; }
        finally { cur = old; DropTableVars(ctx2); DropTempsSince(before); NoCount = nc; }
        outs = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        int pos = 0;
        foreach (var p in body.Parameters)
        {
            var arg = args.FirstOrDefault(a => a.Name != null && a.Name.Equals(p.VariableName.Value, StringComparison.OrdinalIgnoreCase));
            if (arg.Name == null && pos < args.Count && string.IsNullOrEmpty(args[pos].Name)) outs["#" + pos] = ctx2.Vars[p.VariableName.Value].Value;
            outs[p.VariableName.Value] = ctx2.Vars[p.VariableName.Value].Value;
            pos++;
        }
        return status;
    }

    static Dictionary<string, string> ParseParamDecl(string decl)
    {
        var d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        int depth = 0, start = 0;
        var parts = new List<string>();
        for (int i = 0; i <= decl.Length; i++)
        {
            if (i == decl.Length || decl[i] == ',' && depth == 0) { parts.Add(decl.Substring(start, i - start)); start = i + 1; continue; }
            if (decl[i] == '(') depth++; else if (decl[i] == ')') depth--;
        }
        foreach (var p in parts)
        {
            var t = p.Trim().Split(new[] { ' ', '\t', '\r', '\n' }, 2, StringSplitOptions.RemoveEmptyEntries);
            if (t.Length < 2) continue;
            var type = System.Text.RegularExpressions.Regex.Replace(t[1], @"\s+(OUTPUT|OUT)\s*$", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Trim();
            type = System.Text.RegularExpressions.Regex.Replace(type, @"\s*=.*$", "");
            d[t[0]] = type.Replace(" ", "").ToLowerInvariant();
        }
        return d;
    }

    void RunExec(ExecuteSpecification es, Ctx ctx)
    {
        switch (es.ExecutableEntity)
        {
            case ExecutableStringList sl:
                {
                    var text = string.Concat(sl.Strings.Select(x => Conv.ToStr(Eval(x, ctx)) ?? ""));
                    var c2 = new Ctx { W = ctx.W, InProc = ctx.InProc, Depth = ctx.Depth + 1, Capture = ctx.Capture };
                    var old = cur;
                    var before = new HashSet<string>(temps, StringComparer.OrdinalIgnoreCase);
                    bool nc = NoCount;
                    try { RunText(text, c2, out _); } finally { cur = old; DropTempsSince(before); NoCount = nc; }
                    break;
                }
            case ExecutableProcedureReference pr:
                {
                    var name = pr.ProcedureReference?.ProcedureReference?.Name?.BaseIdentifier?.Value
                        ?? Conv.ToStr(Eval(pr.ProcedureReference.ProcedureVariable, ctx));
                    var args = pr.Parameters.Select(p => (p.Variable?.Name, p.ParameterValue is DefaultLiteral ? null : p.ParameterValue is ColumnReferenceExpression cr ? cr.MultiPartIdentifier.Identifiers.Last().Value : Eval(p.ParameterValue, ctx), p.IsOutput)).ToList();
                    var status = ExecProc(name.Split('.').Last(), args, ctx, out var outs);
                    if (outs != null)
                    {
                        int i = 0;
                        foreach (var p in pr.Parameters)
                        {
                            if (p.IsOutput && p.ParameterValue is VariableReference vr && ctx.Vars.TryGetValue(vr.Name, out var v))
                            {
                                if (p.Variable != null && outs.TryGetValue(p.Variable.Name, out var ov)) v.Value = Conv.Coerce(ov, v.Type);
                                else if (p.Variable == null && outs.TryGetValue("#" + i, out var ov2)) v.Value = Conv.Coerce(ov2, v.Type);
                            }
                            i++;
                        }
                    }
                    if (es.Variable != null && ctx.Vars.TryGetValue(es.Variable.Name, out var rv)) rv.Value = Conv.Coerce(status, rv.Type);
                    break;
                }
            default: throw new SqlError(50000, "Unsupported EXEC");
        }
    }

    // Scalar user function, called from SQLite.
    public object CallFunction(string name, object[] args)
    {
        if (!Db.Objects.TryGetValue(name, out var o)) throw new SqlError(4121, $"Cannot find either column \"dbo\" or the user-defined function or aggregate \"dbo.{name}\", or the name is ambiguous.");
        var f = (FunctionStatementBody)ParseObject(o);
        var c2 = new Ctx { W = new TokenWriter(Tds), InProc = true, Text = o.Body, Depth = (cur?.Depth ?? 0) + 1 };
        if (c2.Depth > 32) throw new SqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
        Bind(f.Parameters, args.Select(a => ((string)null, a is DBNull ? null : a, false)).ToList(), c2, name);
        var old = cur; cur = c2;
        try { RunList(f.StatementList.Statements, c2); }
        catch (ReturnEx r) { return Conv.Coerce(r.Value, TypeText(((ScalarFunctionReturnType)f.ReturnType).DataType)); }
        finally { cur = old; DropTableVars(c2); }
        // A scalar function that ends without RETURN gives NULL here, whereas SQL Server refuses
        // to create a function whose last statement is not RETURN.
        return null;
    }

    public string FunctionType(ObjInfo o) => ParseObject(o) is FunctionStatementBody f && f.ReturnType is ScalarFunctionReturnType s ? TypeText(s.DataType) : null;

    public string MaterializeTvf(string name, object[] args, Ctx ctx)
    {
        if (!Db.Objects.TryGetValue(name, out var o)) throw new SqlError(208, $"Invalid object name '{name}'.");
        var f = (FunctionStatementBody)ParseObject(o);
        var c2 = new Ctx { W = ctx.W, InProc = true, Text = o.Body, Depth = ctx.Depth + 1 };
        Bind(f.Parameters, args.Select(a => ((string)null, a, false)).ToList(), c2, name);
        var tn = "__tvf" + Interlocked.Increment(ref tvCounter);
        temps.Add(tn);
        var old = cur; cur = c2;
        try
        {
            if (f.ReturnType is SelectFunctionReturnType sr)
            {
                var tr = new Translator(this, c2);
                var sql = WithCtes(sr.SelectStatement, tr) + tr.Query(sr.SelectStatement.QueryExpression);
                var cc = new Ctx { W = new TokenWriter(Tds), Capture = new() };
                SelectInto(tn, sql, tr, cc);
            }
            else if (f.ReturnType is TableValuedFunctionReturnType tv)
            {
                c2.TableVars[tv.DeclareTableVariableBody.VariableName.Value] = tn;
                CreateTable(tn, tv.DeclareTableVariableBody.Definition, c2, true);
                try { RunList(f.StatementList.Statements, c2); } catch (ReturnEx) { }
            }
        }
        finally { cur = old; }
        return tn;
    }

    // Temporary tables made by a procedure or dynamic SQL go when it ends.
    void DropTempsSince(HashSet<string> before)
    {
        foreach (var t in temps.Where(x => !before.Contains(x) && x.StartsWith("#")).ToList())
        {
            try { Db.Exec($"DROP TABLE IF EXISTS temp.{Q(t)}"); } catch { }
            temps.Remove(t); Db.SchemaChanged();
        }
    }

    // ---- DDL
    string ColumnDef(ColumnDefinition cd, Ctx ctx, bool alter)
    {
        var tr = new Translator(this, ctx);
        string type = cd.DataType != null ? TypeText(cd.DataType) : null;
        var sb = new StringBuilder(Q(cd.ColumnIdentifier.Value));
        if (cd.ComputedColumnExpression != null)
        {
            var t = tr.TypeOf(cd.ComputedColumnExpression);
            sb.Append(' ').Append(ColInfo.Encode(t ?? "varchar(max)")).Append(" GENERATED ALWAYS AS (").Append(tr.Expr(cd.ComputedColumnExpression)).Append(") VIRTUAL");
            return sb.ToString();
        }
        var io = cd.IdentityOptions;
        sb.Append(' ').Append(io != null ? ColInfo.Encode(type, io.IdentitySeed != null ? Conv.ToLong(Eval(io.IdentitySeed, ctx)) : 1, io.IdentityIncrement != null ? Conv.ToLong(Eval(io.IdentityIncrement, ctx)) : 1) : ColInfo.Encode(type));
        bool notNull = io != null;
        bool pk = false, unique = false;
        // Only NULL, NOT NULL, PRIMARY KEY and UNIQUE column constraints are read. CHECK and
        // FOREIGN KEY constraints on a column are dropped without any error, while SQL Server
        // enforces them.
        foreach (var c in cd.Constraints)
        {
            if (c is NullableConstraintDefinition n) notNull = !n.Nullable;
            else if (c is UniqueConstraintDefinition u) { if (u.IsPrimaryKey) { pk = true; notNull = true; } else unique = true; }
        }
        string def = cd.DefaultConstraint != null ? tr.Expr(cd.DefaultConstraint.Expression) : null;
        // Adding a NOT NULL column with no default quietly makes it nullable here. SQL Server
        // allows that only on an empty table and otherwise fails the ALTER.
        if (alter && notNull && def == null) notNull = false;
        if (notNull) sb.Append(" NOT NULL");
        if (def != null) sb.Append(" DEFAULT (").Append(def).Append(')');
        // On ALTER TABLE ADD, a PRIMARY KEY or UNIQUE on the new column is not applied, and the
        // rebuild path strips it too. SQL Server applies both.
        if (pk && !alter) sb.Append(" PRIMARY KEY");
        if (unique && !alter) sb.Append(" UNIQUE");
        // Every text column gets the case-insensitive CI collation, and any COLLATE clause on the
        // column is not read. SQL Server uses the column's own collation, which may be
        // case-sensitive.
        if (ColInfo.Encode(type).StartsWith("TEXT")) sb.Append(" COLLATE CI");
        return sb.ToString();
    }

    void CreateTable(string name, TableDefinition def, Ctx ctx, bool temp)
    {
        var parts = def.ColumnDefinitions.Select(c => ColumnDef(c, ctx, false)).ToList();
        // Only PRIMARY KEY and UNIQUE table constraints are kept. Table-level CHECK and FOREIGN
        // KEY constraints are dropped without error, unlike SQL Server, which enforces them.
        foreach (var tc in def.TableConstraints)
            if (tc is UniqueConstraintDefinition u)
                parts.Add((u.IsPrimaryKey ? "PRIMARY KEY" : "UNIQUE") + " (" + string.Join(", ", u.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value))) + ")");
        if (Db.ObjectType(name) != null) throw new SqlError(2714, $"There is already an object named '{Unmangle(name)}' in the database.");
        Db.Exec($"CREATE {(temp ? "TEMP " : "")}TABLE {Q(name)} ({string.Join(", ", parts)})");
        Db.SchemaChanged(); Db.Ident.Remove(name);
        DateTriggers(name);
    }

    void AlterAdd(AlterTableAddTableElementStatement s, Ctx ctx)
    {
        var t = TableName(s.SchemaObjectName, ctx);
        var cols = ColumnsOf(t) ?? throw new SqlError(4902, $"Cannot find the object \"{s.SchemaObjectName.BaseIdentifier.Value}\" because it does not exist or you do not have permissions.");
        foreach (var cd in s.Definition.ColumnDefinitions)
        {
            if (ColumnsOf(t).Any(c => c.Name.Equals(cd.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase)))
                throw new SqlError(2705, $"Column names in each table must be unique. Column name '{cd.ColumnIdentifier.Value}' in table '{Unmangle(t)}' is specified more than once.");
            var def = ColumnDef(cd, ctx, true);
            if (def.Contains("tsql_") || cd.IdentityOptions != null)
            {
                // SQLite cannot add a column with a non-constant default: rebuild the table
                Rebuild(t, cd.ColumnIdentifier.Value, ColumnDef(cd, ctx, false).Replace(" PRIMARY KEY", "").Replace(" UNIQUE", ""));
                continue;
            }
            DropDateTriggers(t);
            Db.Exec($"ALTER TABLE {Q(t)} ADD COLUMN {def}");
            // A WITH VALUES clause on the new default is not read, so existing rows keep NULL. SQL
            // Server with WITH VALUES fills those rows with the default.
            if (!def.Contains(" NOT NULL") && def.Contains(" DEFAULT ")) Db.Exec($"UPDATE {Q(t)} SET {Q(cd.ColumnIdentifier.Value)} = NULL");
            Db.SchemaChanged();
            DateTriggers(t);
        }
        foreach (var tc in s.Definition.TableConstraints)
        {
            if (tc is DefaultConstraintDefinition dc)
            {
                var col = ColumnsOf(t).FirstOrDefault(c => c.Name.Equals(dc.Column.Value, StringComparison.OrdinalIgnoreCase));
                if (col == null) throw new SqlError(1752, $"Column '{dc.Column.Value}' in table '{t}' is invalid for creating a default constraint.");
                var expr = new Translator(this, ctx).Expr(dc.Expression);
                Rebuild(t, col.Name, ColDefFrom(col, expr));
            }
            else if (tc is UniqueConstraintDefinition u)
                Db.Exec($"CREATE UNIQUE INDEX IF NOT EXISTS {Q(t + "_" + (u.ConstraintIdentifier?.Value ?? "uq"))} ON {Q(t)} ({string.Join(", ", u.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value)))})");
        }
    }

    internal static string ColDefFrom(ColInfo c, string defaultExpr) =>
        Q(c.Name) + " " + c.Decl + (c.NotNull ? " NOT NULL" : "") + (defaultExpr != null ? " DEFAULT (" + defaultExpr + ")" : "") + (c.Decl.StartsWith("TEXT") ? " COLLATE CI" : "");

    void AlterColumn(AlterTableAlterColumnStatement s, Ctx ctx)
    {
        var t = TableName(s.SchemaObjectName, ctx);
        var col = ColumnsOf(t)?.FirstOrDefault(c => c.Name.Equals(s.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase))
            ?? throw new SqlError(4902, $"Cannot find the object \"{s.SchemaObjectName.BaseIdentifier.Value}\" because it does not exist or you do not have permissions.");
        if (s.DataType == null) return;
        var decl = col.Identity ? col.Decl : ColInfo.Encode(TypeText(s.DataType));
        bool notNull = s.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NotNull;
        var nc = new ColInfo { Name = col.Name, Decl = decl, NotNull = notNull, Default = col.Default };
        Rebuild(t, col.Name, ColDefFrom(nc, col.Default));
    }

    // Recreates a table with one column definition replaced or added.
    void Rebuild(string t, string colName, string newDef)
    {
        var cols = ColumnsOf(t);
        bool temp = Db.Scalar("SELECT 1 FROM sqlite_temp_master WHERE name = @n", new() { ["@n"] = t }) != null;
        var defs = new List<string>(); bool replaced = false;
        foreach (var c in cols)
        {
            if (c.Name.Equals(colName, StringComparison.OrdinalIgnoreCase)) { defs.Add(newDef); replaced = true; }
            else defs.Add(ColDefFrom(c, c.Default));
        }
        if (!replaced) defs.Add(newDef);
        var pk = cols.Where(c => c.Pk).Select(c => Q(c.Name)).ToList();
        if (pk.Count > 0) defs.Add("PRIMARY KEY (" + string.Join(", ", pk) + ")");
        var tmp = t + "__rebuild";
        var common = string.Join(", ", cols.Select(c => Q(c.Name)));
        var into = common; var from = common;
        var nc = new ColInfo { Decl = newDef.Substring(newDef.IndexOf(' ') + 1).Split(' ')[0] };
        if (!replaced && nc.Identity) { into += ", " + Q(colName); from += $", (row_number() OVER ()) * {nc.Incr} + {nc.Seed - nc.Incr}"; }
        else if (!replaced && !newDef.Contains(" NOT NULL")) { into += ", " + Q(colName); from += ", NULL"; }
        Db.Exec("PRAGMA legacy_alter_table=ON");
        try
        {
            Db.Exec($"DROP TABLE IF EXISTS {Q(tmp)}");
            Db.Exec($"CREATE {(temp ? "TEMP " : "")}TABLE {Q(tmp)} ({string.Join(", ", defs)})");
            try { Db.Exec($"INSERT INTO {Q(tmp)} ({into}) SELECT {from} FROM {Q(t)}"); }
            catch { Db.Exec($"DROP TABLE IF EXISTS {Q(tmp)}"); throw; }
            Db.Exec($"DROP TABLE {Q(t)}");
            Db.Exec($"ALTER TABLE {Q(tmp)} RENAME TO {Q(t)}");
        }
        finally { Db.Exec("PRAGMA legacy_alter_table=OFF"); Db.SchemaChanged(); Db.Ident.Remove(t); }
        DateTriggers(t);
    }

    void DropDateTriggers(string t)
    {
        Db.Exec($"DROP TRIGGER IF EXISTS {Q("__dti_" + t)}; DROP TRIGGER IF EXISTS {Q("__dtu_" + t)}");
    }

    // Dates are kept as 'yyyy-MM-dd HH:mm:ss.fff' text whatever literal the code writes; text in number columns is converted as SQL Server does.
    void DateTriggers(string t)
    {
        DropDateTriggers(t);
        var cols = Db.Columns(t);
        if (cols == null) return;
        var dc = cols.Where(c => c.IsDate || c.Decl.StartsWith("INT_") || c.Decl.StartsWith("DOUBLE_")).ToList();
        if (dc.Count == 0) return;
        bool temp = t.StartsWith("#") || t.StartsWith("@") || t.StartsWith("__");
        string Fix(ColInfo c) => c.IsDate ? $"tsql_date({Q(c.Name)})" : $"tsql_num({Q(c.Name)}, '{c.Type}')";
        string Bad(ColInfo c) => c.IsDate ? $"(NEW.{Q(c.Name)} IS NOT NULL AND tsql_iscanon(NEW.{Q(c.Name)}) = 0)" : $"typeof(NEW.{Q(c.Name)}) = 'text'";
        var set = string.Join(", ", dc.Select(c => $"{Q(c.Name)} = {Fix(c)}"));
        var when = string.Join(" OR ", dc.Select(Bad));
        foreach (var (p, ev) in new[] { ("__dti_", "INSERT"), ("__dtu_", "UPDATE") })
            Db.Exec($"CREATE {(temp ? "TEMP " : "")}TRIGGER {Q(p + t)} AFTER {ev} ON {Q(t)} WHEN {when} BEGIN UPDATE {Q(t)} SET {set} WHERE rowid = NEW.rowid; END");
    }

    void CreateView(SchemaObjectName name, SelectStatement sel, IList<Identifier> cols, Ctx ctx, bool replace)
    {
        var n = name.BaseIdentifier.Value;
        var tr = new Translator(this, ctx);
        var sql = WithCtes(sel, tr) + tr.Query(sel.QueryExpression);
        if (tr.Params.Count > 0) throw new SqlError(50000, "Variables are not allowed in views");
        if (replace) Db.Exec($"DROP VIEW IF EXISTS {Q(n)}");
        else if (Db.ObjectType(n) != null) throw new SqlError(2714, $"There is already an object named '{n}' in the database.");
        Db.Exec($"CREATE VIEW {Q(n)}{(cols != null && cols.Count > 0 ? " (" + string.Join(", ", cols.Select(c => Q(c.Value))) + ")" : "")} AS {sql}");
        Db.SchemaChanged();
    }

    // ---- catalog
    public string Attach(string db)
    {
        if (db.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) return "temp";
        if (!Db.Exists(db)) throw new SqlError(208, $"Invalid object name '{db}'.");
        var attached = new List<string>();
        using (var c = Db.Conn.CreateCommand()) { c.CommandText = "PRAGMA database_list"; using var r = c.ExecuteReader(); while (r.Read()) attached.Add(r.GetString(1)); }
        if (!attached.Contains(db, StringComparer.OrdinalIgnoreCase)) Db.Exec($"ATTACH DATABASE @f AS {Q(db)}", new() { ["@f"] = Db.FileOf(db) });
        return Q(db);
    }

    public string ObjectId(string name)
    {
        if (name == null) return "NULL";
        var parts = name.Split('.');
        var b = parts.Last().Trim('[', ']');
        var db = parts.Length >= 3 ? parts[0].Trim('[', ']') : null;
        if (b.StartsWith("#"))
        {
            var tn = TableName(b);
            return Db.Scalar("SELECT 1 FROM sqlite_temp_master WHERE name = @n COLLATE NOCASE", new() { ["@n"] = tn }) != null ? Funcs.ObjId(tn).ToString() : "NULL";
        }
        if (db != null && !db.Equals(Db.Name, StringComparison.OrdinalIgnoreCase))
        {
            if (!Db.Exists(db)) return "NULL";
            var other = Db.Get(db);
            return other.ObjectType(b) != null ? Funcs.ObjId(b).ToString() : "NULL";
        }
        return Db.ObjectType(b) != null ? Funcs.ObjId(b).ToString() : "NULL";
    }

    public string ColLength(string table, string col)
    {
        var c = ColumnsOf(TableName(table.Split('.').Last().Trim('[', ']')))?.FirstOrDefault(x => x.Name.Equals(col, StringComparison.OrdinalIgnoreCase));
        if (c == null) return "NULL";
        return Db.Scalar("SELECT tsql_typelen(@d)", new() { ["@d"] = c.Decl })?.ToString() ?? "NULL";
    }

    public const string UserObjects = "SELECT name COLLATE CI AS name, tsql_objid(name) AS id, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS xtype, 0 AS parent FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\\_\\_%' ESCAPE '\\' AND name NOT LIKE 'sqlite\\_%' ESCAPE '\\' UNION ALL SELECT name, tsql_objid(name), type, CASE WHEN tbl IS NULL THEN 0 ELSE tsql_objid(tbl) END FROM __objects";
    const string UserColumns = "SELECT m.name AS tbl, p.name COLLATE CI AS name, tsql_objid(m.name) AS id, p.type AS decl, p.cid + 1 AS colid, p.\"notnull\" AS nn, p.dflt_value AS dflt FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view') AND m.name NOT LIKE '\\_\\_%' ESCAPE '\\' AND m.name NOT LIKE 'sqlite\\_%' ESCAPE '\\'";

    public string CatalogSql(string schema, string name, string db)
    {
        // Catalog views of another user database are refused in this stub, though SQL Server
        // answers three-part names such as otherdb.sys.tables.
        if (db != null && !db.Equals(Db.Name, StringComparison.OrdinalIgnoreCase) && !db.Equals("master", StringComparison.OrdinalIgnoreCase) && !name.Equals("sysdatabases", StringComparison.OrdinalIgnoreCase))
            throw new SqlError(50000, "The SQL Server stand-in does not support catalog views of another database");
        var key = ((schema ?? "") + "." + name).ToLowerInvariant().TrimStart('.');
        // Every object reports this one fixed creation and modify date, not the time it was made.
        const string crdate = "'2024-01-01 00:00:00.000'";
        switch (key)
        {
            case "sysobjects": case "dbo.sysobjects": case "sys.sysobjects":
                return $"SELECT name, id, xtype, xtype AS type, 1 AS uid, parent AS parent_obj, {crdate} AS crdate, 0 AS status, 0 AS category FROM ({UserObjects})";
            case "sys.objects": case "sys.all_objects":
                // Every object other than a table, view, procedure or trigger is reported as
                // SQL_SCALAR_FUNCTION, table-valued functions included. SQL Server gives inline
                // and multi-statement table-valued functions their own type_desc values.
                return $"SELECT name, id AS object_id, xtype AS type, CASE xtype WHEN 'U' THEN 'USER_TABLE' WHEN 'V' THEN 'VIEW' WHEN 'P' THEN 'SQL_STORED_PROCEDURE' WHEN 'TR' THEN 'SQL_TRIGGER' ELSE 'SQL_SCALAR_FUNCTION' END AS type_desc, 1 AS schema_id, parent AS parent_object_id, {crdate} AS create_date, {crdate} AS modify_date, 0 AS is_ms_shipped FROM ({UserObjects})";
            case "sys.tables": case "sys.views": case "sys.procedures": case "sys.triggers":
                {
                    var t = name.ToLowerInvariant() switch { "tables" => "U", "views" => "V", "procedures" => "P", _ => "TR" };
                    return $"SELECT name, id AS object_id, xtype AS type, 1 AS schema_id, parent AS parent_object_id, parent AS parent_id, {crdate} AS create_date, {crdate} AS modify_date, 0 AS is_ms_shipped FROM ({UserObjects}) WHERE xtype = '{t}'";
                }
            case "information_schema.tables":
                return $"SELECT {Lit(Db.Name)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE xtype WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE FROM ({UserObjects}) WHERE xtype IN ('U','V')";
            case "information_schema.routines":
                return $"SELECT {Lit(Db.Name)} AS ROUTINE_CATALOG, 'dbo' AS ROUTINE_SCHEMA, name AS ROUTINE_NAME, name AS SPECIFIC_NAME, CASE xtype WHEN 'P' THEN 'PROCEDURE' ELSE 'FUNCTION' END AS ROUTINE_TYPE FROM ({UserObjects}) WHERE xtype IN ('P','FN','IF','TF')";
            case "syscolumns": case "dbo.syscolumns": case "sys.syscolumns":
                // For every column, prec is the same value as length and scale is 0. SQL Server
                // reports the declared precision and scale of decimal and numeric columns.
                return $"SELECT name, id, tsql_typeid(decl) AS xtype, tsql_typeid(decl) AS xusertype, tsql_typeid(decl) AS type, tsql_typelen(decl) AS length, tsql_typelen(decl) AS prec, 0 AS scale, colid, 1 - nn AS isnullable, CASE WHEN dflt IS NULL THEN 0 ELSE tsql_objid('DF_' || tbl || '_' || name) END AS cdefault FROM ({UserColumns})";
            case "sys.columns": case "sys.all_columns":
                // For every column, precision and scale are 0 and is_computed is 0, computed
                // columns included. SQL Server reports the declared precision and scale and sets
                // is_computed to 1 for computed columns.
                return $"SELECT name, id AS object_id, colid AS column_id, tsql_typeid(decl) AS system_type_id, tsql_typeid(decl) AS user_type_id, tsql_typelen(decl) AS max_length, 0 AS precision, 0 AS scale, 1 - nn AS is_nullable, tsql_isident(decl) AS is_identity, 0 AS is_computed, CASE WHEN dflt IS NULL THEN 0 ELSE tsql_objid('DF_' || tbl || '_' || name) END AS default_object_id FROM ({UserColumns})";
            case "information_schema.columns":
                // NUMERIC_PRECISION and NUMERIC_SCALE are always NULL here, while SQL Server fills
                // them in for numeric columns.
                return $"SELECT {Lit(Db.Name)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, tbl COLLATE CI AS TABLE_NAME, name AS COLUMN_NAME, colid AS ORDINAL_POSITION, dflt AS COLUMN_DEFAULT, CASE nn WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, tsql_typename(decl) AS DATA_TYPE, CASE WHEN tsql_typename(decl) LIKE '%char%' THEN tsql_typelen(decl) END AS CHARACTER_MAXIMUM_LENGTH, NULL AS NUMERIC_PRECISION, NULL AS NUMERIC_SCALE FROM ({UserColumns})";
            case "sys.default_constraints":
                // Default constraint names are always built as DF_, table, underscore, column,
                // whatever name the DDL gave. SQL Server keeps a name given in the DDL and
                // otherwise generates one in a different form.
                return $"SELECT 'DF_' || tbl || '_' || name AS name, tsql_objid('DF_' || tbl || '_' || name) AS object_id, id AS parent_object_id, colid AS parent_column_id, '(' || dflt || ')' AS definition, 'D' AS type, 1 AS schema_id FROM ({UserColumns}) WHERE dflt IS NOT NULL";
            case "sysdatabases": case "dbo.sysdatabases": case "sys.databases": case "sys.sysdatabases":
                {
                    // Database ids come from list position: the four system databases first, then
                    // the .db files in the order GetFiles returns them. A database's id can
                    // therefore shift as files are added or removed, whereas in SQL Server a
                    // database keeps its id.
                    var names = new List<string> { "master", "tempdb", "model", "msdb" };
                    foreach (var f in Directory.GetFiles(Program.DataDir, "*.db")) { var n = Path.GetFileNameWithoutExtension(f); if (!names.Contains(n, StringComparer.OrdinalIgnoreCase)) names.Add(n); }
                    // One VALUES row a database: SQLite limits a compound SELECT to 500 terms, a VALUES list not.
                    return $"SELECT column1 COLLATE CI AS name, column2 AS dbid, column2 AS database_id, {crdate} AS crdate, {crdate} AS create_date, column3 AS filename, 0 AS status FROM (VALUES " + string.Join(", ", names.Select((n, i) => $"({Lit(n)}, {i + 1}, {Lit(Db.FileOf(n))})")) + ")";
                }
            case "sys.types": case "systypes": case "dbo.systypes":
                // Only these ten types are listed. SQL Server's sys.types also has smallint,
                // tinyint, char, nchar, text, uniqueidentifier and more.
                return "SELECT 'int' AS name, 56 AS system_type_id, 56 AS user_type_id, 56 AS xtype UNION ALL SELECT 'varchar', 167, 167, 167 UNION ALL SELECT 'nvarchar', 231, 231, 231 UNION ALL SELECT 'datetime', 61, 61, 61 UNION ALL SELECT 'decimal', 106, 106, 106 UNION ALL SELECT 'bit', 104, 104, 104 UNION ALL SELECT 'money', 60, 60, 60 UNION ALL SELECT 'float', 62, 62, 62 UNION ALL SELECT 'bigint', 127, 127, 127 UNION ALL SELECT 'image', 34, 34, 34";
            case "sys.indexes": case "sysindexes": case "sys.foreign_keys": case "sys.key_constraints": case "sys.check_constraints": case "sys.schemas": case "sys.index_columns": case "sys.foreign_key_columns":
                // These views always return no rows here, so indexes, keys, foreign keys, check
                // constraints and even the dbo schema are never found, unlike in SQL Server.
                return "SELECT NULL AS name, 0 AS object_id, 0 AS id, 0 AS parent_object_id, 0 AS index_id, 0 AS schema_id WHERE 0";
        }
        throw new SqlError(208, $"Invalid object name '{(schema != null ? schema + "." : "")}{name}'.");
    }

    static string Lit(string v) => "'" + v.Replace("'", "''") + "'";
}
