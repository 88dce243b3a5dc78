/*
 * Runs T-SQL for one client session by parsing it with ScriptDom, carrying the statements out on
 * SQLite and answering through a TokenWriter. Several statements that SQL Server acts on are
 * accepted here and do nothing, and BACKUP and RESTORE always fail.
 */
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

class Var { public string Type; public object Value; public Var(string t, object v) { Type = t; Value = v; } }

class BreakEx : Exception { }
class ContinueEx : Exception { }
class ReturnEx : Exception { public object Value; }

// Execution context of a batch, procedure, function or trigger.
class Ctx
{
    public Dictionary<string, Var> Vars = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<string, string> Pseudo = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<string, string> TableVars = new(StringComparer.OrdinalIgnoreCase);
    public TokenWriter W;
    public bool InProc;
    public List<(List<Col>, List<object[]>)> Capture;
    public int Depth;
    public string Text;
}

partial class Session
{
    public readonly TdsSession Tds;
    public Db Db;
    public long LastIdentity;
    public int TranCount, Error, RowCount;
    public bool NoCount;
    readonly HashSet<string> identityInsert = new(StringComparer.OrdinalIgnoreCase);
    readonly HashSet<string> temps = new(StringComparer.OrdinalIgnoreCase);
    Ctx cur;
    static int tvCounter;
    static readonly Dictionary<string, TSqlFragment> parseCache = new();

    public Session(TdsSession tds, string db)
    {
        Tds = tds;
        Db = Db.Get(db);
        loginDb = db;
    }

    public string Suffix => "_s" + Tds.Spid;

    readonly string loginDb;
    public void Close()
    {
        lock (Db.Lock) { Reset(); }
        Db = Db.Get(loginDb);
    }

    public void Reset()
    {
        try
        {
            TranCount = 0;
            if (Db.TranOwner == this) { Db.TranOwner = null; Db.TranJoined = false; try { Db.Exec("ROLLBACK"); } catch { } Monitor.PulseAll(Db.Lock); }
            foreach (var t in temps) try { Db.Exec($"DROP TABLE IF EXISTS temp.{Q(t)}"); } catch { }
            temps.Clear(); Db.SchemaChanged(); NoCount = false; identityInsert.Clear();
        }
        catch { }
    }

    public static string Q(string id) => "\"" + id.Replace("\"", "\"\"") + "\"";

    static TSqlFragment Parse(string sql, out IList<ParseError> errors)
    {
        lock (parseCache) { if (parseCache.TryGetValue(sql, out var f)) { errors = new List<ParseError>(); return f; } }
        var p = new TSql160Parser(true);
        var frag = p.Parse(new StringReader(sql), out errors);
        if (errors.Count == 0 && sql.Length < 20000) lock (parseCache) { if (parseCache.Count > 5000) parseCache.Clear(); parseCache[sql] = frag; }
        return frag;
    }

    // ---- transactions
    byte[] TranDesc => BitConverter.GetBytes((long)Tds.Spid);
    public void Begin(TokenWriter w)
    {
        if (TranCount == 0)
        {
            if (Db.TranOwner == null) { Db.Exec("BEGIN"); Db.TranOwner = this; }
            w.EnvChangeBytes(8, TranDesc, new byte[0]);
        }
        TranCount++;
    }
    public void Commit(TokenWriter w)
    {
        if (TranCount == 0) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        TranCount--;
        if (TranCount == 0)
        {
            if (Db.TranOwner == this) { Db.TranOwner = null; Db.TranJoined = false; Db.Exec("COMMIT"); Monitor.PulseAll(Db.Lock); }
            w.EnvChangeBytes(9, new byte[0], TranDesc);
        }
    }
    public void Rollback(TokenWriter w)
    {
        if (TranCount == 0) throw new SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        // Any savepoint name is ignored and the whole transaction is undone. In SQL Server,
        // ROLLBACK TRANSACTION to a savepoint name undoes work only back to that savepoint and
        // leaves @@TRANCOUNT unchanged.
        TranCount = 0;
        if (Db.TranOwner == this) { Db.TranOwner = null; Db.TranJoined = false; Db.Exec("ROLLBACK"); Db.Ident.Clear(); Monitor.PulseAll(Db.Lock); }
        w.EnvChangeBytes(10, new byte[0], TranDesc);
    }

    // One SQLite transaction at a time: others wait for it to end; a session still waiting after
    // two seconds (the same client writing through a second connection inside its transaction) joins it.
    public void WaitTurn()
    {
        var until = DateTime.UtcNow.AddSeconds(2);
        while (Db.TranOwner != null && Db.TranOwner != this && !Db.TranJoined)
        {
            var left = until - DateTime.UtcNow;
            if (left <= TimeSpan.Zero) { Db.TranJoined = true; break; }
            Monitor.Wait(Db.Lock, left);
        }
    }

    // ---- entry points
    string pendingDb;
    public void Batch(string sql, List<Param> pars, TokenWriter w, bool rpc)
    {
        lock (Db.Lock)
        {
            WaitTurn();
            Db.Current = this;
            var ctx = new Ctx { W = w, InProc = rpc, Text = sql };
            if (pars != null) foreach (var p in pars) ctx.Vars[p.Name] = new Var(p.Type, Conv.ToDb(p.Value) is DBNull ? null : Conv.ToDb(p.Value));
            bool failed = RunText(sql, ctx, out _);
            if (pendingDb != null)
            {
                var old = Db.Name; Db = Db.Get(pendingDb); pendingDb = null;
                w.EnvChange(1, Db.Name, old);
            }
            if (rpc)
            {
                w.ReturnStatus(0);
                int i = 0;
                if (pars != null) foreach (var p in pars) { i++; if (p.Output) w.ReturnValue(i - 1, p.Name, new Col(p.Name, p.Type), ctx.Vars[p.Name].Value); }
                w.Done(0xFE, failed ? 2 : 0, 0, 0);
            }
            else w.Done(0xFD, failed ? 2 : 0, 0, 0);
            DropTableVars(ctx);
        }
    }

    void DropTableVars(Ctx ctx)
    {
        foreach (var t in ctx.TableVars.Values) try { Db.Exec($"DROP TABLE IF EXISTS temp.{Q(t)}"); temps.Remove(t); } catch { }
    }

    public void Rpc(string proc, List<Param> pars, TokenWriter w)
    {
        if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
        {
            var sql = Conv.ToStr(pars.Count > 0 ? pars[0].Value : "") ?? "";
            var rest = pars.Skip(2).ToList();
            HashSet<string> before;
            lock (Db.Lock) before = new HashSet<string>(temps, StringComparer.OrdinalIgnoreCase);
            bool nc = NoCount;
            Batch(sql, rest, w, true);
            lock (Db.Lock) { DropTempsSince(before); NoCount = nc; }
            return;
        }
        lock (Db.Lock)
        {
            WaitTurn();
            Db.Current = this;
            var ctx = new Ctx { W = w, InProc = true };
            bool failed = false; object status = 0L; bool nc = NoCount;
            var args = pars.Select(p => (p.Name, p.Value, p.Output)).ToList();
            Dictionary<string, object> outs = null;
            try { status = ExecProc(proc.Split('.').Last().Trim('[', ']'), args, ctx, out outs); }
            catch (SqlError e) { failed = true; w.Error(e.Number, e.Message, e.State, e.Class); Error = e.Number; }
            catch (SqliteException e) { failed = true; var se = Map(e); w.Error(se.Number, se.Message, se.State, se.Class); }
            NoCount = nc;
            w.ReturnStatus((int)Conv.ToLong(status ?? 0L));
            int i = 0;
            foreach (var p in pars) { if (p.Output && outs != null && outs.TryGetValue(p.Name, out var v)) w.ReturnValue(i, p.Name, new Col(p.Name, p.Type), v); i++; }
            w.Done(0xFE, failed ? 2 : 0, 0, 0);
        }
    }

    // Runs a batch text; returns true if an error was raised.
    bool RunText(string sql, Ctx ctx, out bool aborted)
    {
        aborted = false;
        var frag = Parse(sql, out var errors);
        if (errors.Count > 0)
        {
            var e = errors[0];
            var near = NearToken(sql, e.Offset);
            ctx.W.Error(102, near != null ? $"Incorrect syntax near '{near}'." : e.Message, 1, 15);
            if (Program.Trace) Console.WriteLine($"[{Tds.Spid}] parse error: {e.Message} in: {sql}");
            aborted = true;
            return true;
        }
        bool failed = false;
        var old = cur; cur = ctx;
        try
        {
            foreach (var b in ((TSqlScript)frag).Batches)
                foreach (var st in b.Statements)
                {
                    ctx.Text = sql;
                    try { Run(st, ctx); }
                    catch (ReturnEx) { return failed; }
                    catch (SqlError e)
                    {
                        failed = true; Error = e.Number; lastError = e;
                        ctx.W.Error(e.Number, e.Message, e.State, e.Class);
                        if (Program.Trace) Console.WriteLine($"[{Tds.Spid}] error {e.Number}: {e.Message}");
                        aborted = true; return true;
                    }
                    catch (BreakEx) { }
                    catch (ContinueEx) { }
                }
        }
        finally { cur = old; }
        return failed;
    }

    static bool StatementLevel(int n) => n is 2627 or 2601 or 515 or 547 or 8152 or 2714 or 3701 or 4902 or 2705 or 3902 or 3903 or 8101 or 544 or 2812 or 213 or 209 or 201 or 8134;

    static string NearToken(string sql, int off)
    {
        if (off < 0 || off >= sql.Length) return null;
        int e = off; while (e < sql.Length && !char.IsWhiteSpace(sql[e]) && (e == off || char.IsLetterOrDigit(sql[e]) || sql[e] == '_')) e++;
        return sql.Substring(off, Math.Max(1, e - off));
    }

    public static SqlError Map(SqliteException e)
    {
        var m = e.Message; int i = m.IndexOf("'"); var msg = e.Message;
        var le = Funcs.LastError; Funcs.LastError = null;
        if (le != null && msg.Contains(le.Message)) return le;
        var idx = msg.IndexOf(": "); var detail = idx >= 0 ? msg.Substring(msg.LastIndexOf(": ") + 2).TrimEnd('.', '\'') : msg;
        if (msg.Contains("no such table")) return new SqlError(208, $"Invalid object name '{Unmangle(detail)}'.");
        if (msg.Contains("ambiguous column name")) return new SqlError(209, $"Ambiguous column name '{detail.Split('.').Last()}'.");
        if (msg.Contains(" values for ") && msg.Contains(" columns")) return new SqlError(213, "Column name or number of supplied values does not match table definition.");
        if (msg.Contains("no tables specified")) return new SqlError(263, "Must specify table to select from.");
        if (msg.Contains("no such column")) { var cm = System.Text.RegularExpressions.Regex.Match(msg, "no such column: \"?([^\"\\s']+)"); return new SqlError(207, $"Invalid column name '{(cm.Success ? cm.Groups[1].Value : detail).Split('.').Last()}'."); }
        // Every UNIQUE failure becomes 2627 with a PRIMARY KEY message that names only the table.
        // SQL Server names the violated constraint, and it raises 2601 for a unique index.
        if (msg.Contains("UNIQUE constraint failed")) return new SqlError(2627, $"Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object '{detail.Split('.')[0]}'.", 1, 14);
        if (msg.Contains("NOT NULL constraint failed")) { var p = detail.Split('.'); return new SqlError(515, $"Cannot insert the value NULL into column '{p.Last()}', table '{p[0]}'; column does not allow nulls. INSERT fails."); }
        if (msg.Contains("already exists")) return new SqlError(2714, $"There is already an object named '{(Between(msg, "table ", " already") ?? detail).Trim('"')}' in the database.");
        if (msg.Contains("duplicate column name")) return new SqlError(2705, $"Column names in each table must be unique. Column name '{detail}' is specified more than once.");
        if (msg.Contains("syntax error") || msg.Contains("near \"")) return new SqlError(102, "Incorrect syntax: " + msg, 1, 15);
        if (e.InnerException is SqlError se) return se;
        return new SqlError(50000, msg);
    }
    static string Between(string s, string a, string b) { int i = s.IndexOf(a); if (i < 0) return null; i += a.Length; int j = s.IndexOf(b, i); return j < 0 ? null : s.Substring(i, j - i); }
    static string Unmangle(string t) { int i = t.LastIndexOf("_s"); return t.StartsWith("#") && i > 0 ? t.Substring(0, i) : t; }

    // ---- running statements
    void Done(Ctx ctx, long rows, bool count, int curcmd = 0xC3)
    {
        if (ctx.Capture != null) return;
        ctx.W.Done(ctx.InProc ? (byte)0xFF : (byte)0xFD, 0x01 | (count && !NoCount ? 0x10 : 0), curcmd, rows);
    }

    void Run(TSqlStatement st, Ctx ctx)
    {
        bool control = st is IfStatement || st is BeginEndBlockStatement || st is WhileStatement || st is TryCatchStatement;
        try
        {
            try { RunInner(st, ctx); if (!control && st is not RaiseErrorStatement) Error = 0; }
            catch (SqliteException e) { throw Map(e); }
            catch (InvalidCastException e) { throw new SqlError(245, "Conversion failed: " + e.Message); }
            catch (FormatException e) { throw new SqlError(245, "Conversion failed: " + e.Message); }
            catch (Exception e) when (e is not SqlError && e is not BreakEx && e is not ContinueEx && e is not ReturnEx)
            {
                if (Program.Trace) Console.WriteLine($"[{Tds.Spid}] {e}");
                throw new SqlError(50000, "SQL Server stand-in: " + e.Message);
            }
        }
        catch (SqlError e) when (!control && tryDepth == 0 && StatementLevel(e.Number) && ctx.Depth < 100)
        {
            Error = e.Number; lastError = e;
            ctx.W.Error(e.Number, e.Message, e.State, e.Class);
            if (Program.Trace) Console.WriteLine($"[{Tds.Spid}] error {e.Number}: {e.Message}");
            ctx.W.Done(ctx.InProc ? (byte)0xFF : (byte)0xFD, 0x03, 0, 0);
        }
    }

    void RunList(IEnumerable<TSqlStatement> l, Ctx ctx) { foreach (var s in l) Run(s, ctx); }

    void RunInner(TSqlStatement st, Ctx ctx)
    {
        switch (st)
        {
            case SelectStatement s: RunSelect(s, ctx); break;
            case InsertStatement s: RunInsert(s.InsertSpecification, ctx); break;
            case UpdateStatement s: RunUpdate(s.UpdateSpecification, ctx); break;
            case DeleteStatement s: RunDelete(s.DeleteSpecification, ctx); break;
            case DeclareVariableStatement s:
                foreach (var d in s.Declarations)
                {
                    var t = TypeText(d.DataType);
                    ctx.Vars[d.VariableName.Value] = new Var(t, d.Value == null ? null : Conv.Coerce(Eval(d.Value, ctx), t));
                }
                break;
            case DeclareTableVariableStatement s:
                {
                    var name = "@" + s.Body.VariableName.Value.TrimStart('@') + "_t" + Interlocked.Increment(ref tvCounter);
                    ctx.TableVars[s.Body.VariableName.Value] = name;
                    CreateTable(name, s.Body.Definition, ctx, true);
                    temps.Add(name);
                    break;
                }
            case SetVariableStatement s:
                {
                    if (!ctx.Vars.TryGetValue(s.Variable.Name, out var v)) throw new SqlError(137, $"Must declare the scalar variable \"{s.Variable.Name}\".", 1, 15);
                    object val = Eval(s.Expression, ctx);
                    if (s.AssignmentKind != AssignmentKind.Equals) val = Compound(s.AssignmentKind, v.Value, val);
                    v.Value = Conv.Coerce(val, v.Type);
                    break;
                }
            case IfStatement s:
                if (Cond(s.Predicate, ctx)) Run(s.ThenStatement, ctx);
                else if (s.ElseStatement != null) Run(s.ElseStatement, ctx);
                break;
            case WhileStatement s:
                {
                    int guard = 0;
                    while (Cond(s.Predicate, ctx))
                    {
                        try { Run(s.Statement, ctx); }
                        catch (BreakEx) { break; }
                        catch (ContinueEx) { }
                        // SQL Server puts no cap on WHILE iterations. This stub raises error 50000
                        // once a loop passes 10,000,000 iterations.
                        if (++guard > 10000000) throw new SqlError(50000, "Loop limit");
                    }
                    break;
                }
            case BreakStatement: throw new BreakEx();
            case ContinueStatement: throw new ContinueEx();
            case BeginEndBlockStatement s: RunList(s.StatementList.Statements, ctx); break;
            case ReturnStatement s: throw new ReturnEx { Value = s.Expression == null ? null : Eval(s.Expression, ctx) };
            case TryCatchStatement s:
                tryDepth++;
                try { RunList(s.TryStatements.Statements, ctx); tryDepth--; }
                catch (SqlError e) { tryDepth--; Error = e.Number; lastError = e; RunList(s.CatchStatements.Statements, ctx); }
                break;
            case PredicateSetStatement s:
                // Only NOCOUNT is honoured here. Other predicate SET options, such as XACT_ABORT
                // or ANSI_NULLS, are accepted and ignored, whereas SQL Server applies them; for
                // example, XACT_ABORT ON rolls back the transaction on a run-time error.
                if ((s.Options & SetOptions.NoCount) != 0) NoCount = s.IsOn;
                break;
            case SetIdentityInsertStatement s:
                {
                    var t = TableName(s.Table, ctx);
                    if (s.IsOn) identityInsert.Add(t); else identityInsert.Remove(t);
                    Db.Ident.Remove(t);
                    break;
                }
            case BeginTransactionStatement: Begin(ctx.W); break;
            case CommitTransactionStatement: Commit(ctx.W); break;
            case RollbackTransactionStatement: Rollback(ctx.W); break;
            // SAVE TRANSACTION does nothing here, unlike SQL Server, which records a savepoint
            // that a later ROLLBACK can return to.
            case SaveTransactionStatement: break;
            case RaiseErrorStatement s: RaiseError(s, ctx); break;
            case PrintStatement s: ctx.W.Error(0, Conv.ToStr(Eval(s.Expression, ctx)) ?? "", 1, 0, true); break;
            case ExecuteStatement s: RunExec(s.ExecuteSpecification, ctx); break;
            case CreateTableStatement s:
                {
                    var name = TableName(s.SchemaObjectName, ctx);
                    bool temp = name.StartsWith("#");
                    CreateTable(name, s.Definition, ctx, temp);
                    if (temp) temps.Add(name);
                    break;
                }
            case AlterTableAddTableElementStatement s: AlterAdd(s, ctx); break;
            case AlterTableAlterColumnStatement s: AlterColumn(s, ctx); break;
            case AlterTableDropTableElementStatement s:
                {
                    var t = TableName(s.SchemaObjectName, ctx);
                    foreach (var e in s.AlterTableDropTableElements)
                        if (e.TableElementType == TableElementType.Column) { DropDateTriggers(t); Db.Exec($"ALTER TABLE {Q(t)} DROP COLUMN {Q(e.Name.Value)}"); Db.SchemaChanged(); DateTriggers(t); }
                        else if (e.Name.Value.StartsWith("DF_" + t + "_", StringComparison.OrdinalIgnoreCase))
                        {
                            var col = ColumnsOf(t)?.FirstOrDefault(c => c.Name.Equals(e.Name.Value.Substring(t.Length + 4), StringComparison.OrdinalIgnoreCase));
                            if (col != null && col.Default != null) Rebuild(t, col.Name, ColDefFrom(col, null));
                        }
                    break;
                }
            // CHECK/NOCHECK CONSTRAINT and ENABLE/DISABLE TRIGGER on a table are accepted and
            // ignored. SQL Server turns constraint checking or trigger firing on or off.
            case AlterTableConstraintModificationStatement: break;
            case AlterTableTriggerModificationStatement: break;
            case DropTableStatement s:
                foreach (var o in s.Objects)
                {
                    var t = TableName(o, ctx);
                    if (Db.ObjectType(t) == null) { if (s.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the table '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission."); }
                    Db.Exec($"DROP TABLE {Q(t)}"); Db.Ident.Remove(t); temps.Remove(t);
                    Db.Exec("DELETE FROM __objects WHERE type='TR' AND tbl=@t", new() { ["@t"] = t });
                    Db.SchemaChanged();
                }
                break;
            case TruncateTableStatement s:
                {
                    var t = TableName(s.TableName, ctx);
                    Db.Exec($"DELETE FROM {Q(t)}"); Db.Ident.Remove(t);
                    var ic = Db.Columns(t)?.FirstOrDefault(c => c.Identity);
                    if (ic != null) Db.Ident[t] = ic.Seed - ic.Incr;
                    break;
                }
            case CreateViewStatement s: CreateView(s.SchemaObjectName, s.SelectStatement, s.Columns, ctx, false); break;
            case AlterViewStatement s: CreateView(s.SchemaObjectName, s.SelectStatement, s.Columns, ctx, true); break;
            case CreateOrAlterViewStatement s: CreateView(s.SchemaObjectName, s.SelectStatement, s.Columns, ctx, true); break;
            case DropViewStatement s:
                foreach (var o in s.Objects)
                {
                    if (Db.ObjectType(o.BaseIdentifier.Value) == null) { if (s.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the view '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission."); }
                    Db.Exec($"DROP VIEW {Q(o.BaseIdentifier.Value)}"); Db.SchemaChanged();
                }
                break;
            case ProcedureStatementBody s: StoreObject(s.ProcedureReference.Name.BaseIdentifier.Value, "P", null, null, st, ctx, s is CreateProcedureStatement); break;
            case FunctionStatementBody s:
                StoreObject(s.Name.BaseIdentifier.Value, s.ReturnType is ScalarFunctionReturnType ? "FN" : s.ReturnType is SelectFunctionReturnType ? "IF" : "TF", null, null, st, ctx, s is CreateFunctionStatement);
                break;
            case TriggerStatementBody s:
                StoreObject(s.Name.BaseIdentifier.Value, "TR", TableName(s.TriggerObject.Name, ctx),
                    string.Join(",", s.TriggerActions.Select(a => a.TriggerActionType.ToString())) + (s.TriggerType == TriggerType.InsteadOf ? ",InsteadOf" : ""), st, ctx, s is CreateTriggerStatement);
                break;
            case DropProcedureStatement s: DropObjects(s.Objects, s.IsIfExists, "procedure"); break;
            case DropFunctionStatement s: DropObjects(s.Objects, s.IsIfExists, "function"); break;
            case DropTriggerStatement s: DropObjects(s.Objects, s.IsIfExists, "trigger"); break;
            case CreateIndexStatement s:
                {
                    var t = TableName(s.OnName, ctx);
                    Db.Exec($"CREATE {(s.Unique ? "UNIQUE " : "")}INDEX IF NOT EXISTS {Q(t + "_" + s.Name.Value)} ON {Q(t)} ({string.Join(",", s.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value)))})");
                    break;
                }
            case DropIndexStatement s:
                foreach (var c in s.DropIndexClauses)
                    if (c is DropIndexClause d) Db.Exec($"DROP INDEX IF EXISTS {Q(TableName(d.Object, ctx) + "_" + d.Index.Value)}");
                break;
            case UseStatement s:
                {
                    var name = s.DatabaseName.Value;
                    if (!Db.Exists(name) && !name.Equals("master", StringComparison.OrdinalIgnoreCase)) throw new SqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.");
                    pendingDb = name;
                    break;
                }
            case CreateDatabaseStatement s:
                {
                    var name = s.DatabaseName.Value;
                    if (Db.Exists(name)) throw new SqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
                    Db.Get(name);
                    break;
                }
            case DropDatabaseStatement s:
                foreach (var d in s.Databases)
                {
                    if (!Db.Exists(d.Value)) { if (s.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the database '{d.Value}', because it does not exist or you do not have permission."); }
                    if (d.Value.Equals(Db.Name, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{d.Value}\" because it is currently in use.");
                    Db.Drop(d.Value);
                }
                break;
            // RESTORE always fails, even for a real backup file. An existing file is reported as
            // malformed media (3241) and a missing one as unopenable (3201), and both are followed
            // by 3013, whereas SQL Server restores from a valid backup.
            case RestoreStatement s:
                {
                    var dev = s.Devices.Count > 0 && s.Devices[0].PhysicalDevice != null ? Conv.ToStr(Eval(s.Devices[0].PhysicalDevice, ctx)) : "";
                    if (File.Exists(dev)) ctx.W.Error(3241, $"The media family on device '{dev}' is incorrectly formed. SQL Server cannot process this media family.", 1, 16);
                    else ctx.W.Error(3201, $"Cannot open backup device '{dev}'. Operating system error 2(The system cannot find the file specified.).", 1, 16);
                    throw new SqlError(3013, "RESTORE DATABASE is terminating abnormally.", 1, 16);
                }
            // BACKUP always fails with 3201 whatever the path. SQL Server writes the backup when
            // it can open the device.
            case BackupDatabaseStatement:
                throw new SqlError(3201, "Cannot open backup device. Operating system error 3(The system cannot find the path specified.).", 1, 16);
            case AlterDatabaseSetStatement s:
                if (s.DatabaseName != null && !Db.Exists(s.DatabaseName.Value) && !s.DatabaseName.Value.Equals("master", StringComparison.OrdinalIgnoreCase))
                    throw new SqlError(5011, $"User does not have permission to alter database '{s.DatabaseName.Value}', the database does not exist, or the database is not in a state that allows access checks.", 1, 14);
                break;
            // ALTER DATABASE options are accepted with no effect on the database.
            case AlterDatabaseStatement:
                break;
            // These statements have no effect in this stub. In SQL Server, for example, SET
            // ROWCOUNT limits the rows affected, WAITFOR pauses, GOTO jumps to its label, and
            // GRANT, DENY and REVOKE change permissions.
            case SetTransactionIsolationLevelStatement: case SetCommandStatement: case SetStatisticsStatement: case SetRowCountStatement: case SetErrorLevelStatement:
            case GrantStatement: case DenyStatement: case RevokeStatement: case CheckpointStatement: case SetOnOffStatement: case GoToStatement: case LabelStatement:
            case UpdateStatisticsStatement: case WaitForStatement:
                break;
            case DbccStatement s:
                // Only DBCC CHECKIDENT does anything. Every other DBCC command is accepted and
                // ignored.
                if (s.Command == DbccCommand.CheckIdent) DbccCheckIdent(s, ctx);
                break;
            default:
                throw new SqlError(50000, "The SQL Server stand-in does not support " + st.GetType().Name);
        }
    }

    SqlError lastError;

    void DbccCheckIdent(DbccStatement s, Ctx ctx)
    {
        var lits = s.Literals.ToList();
        if (lits.Count == 0) return;
        var t = TableName(ScalarText(lits[0].Value, ctx));
        if (lits.Count >= 3 && lits[2].Value is ScalarExpression e) Db.Ident[t] = Conv.ToLong(Eval(e, ctx));
        else Db.Ident.Remove(t);
    }

    string ScalarText(ScalarExpression e, Ctx ctx) => e is ColumnReferenceExpression c ? c.MultiPartIdentifier.Identifiers.Last().Value : Conv.ToStr(Eval(e, ctx));

    static object Compound(AssignmentKind k, object a, object b) => k switch
    {
        AssignmentKind.AddEquals => Funcs.Add(a, b),
        AssignmentKind.SubtractEquals => a == null || b == null ? null : a is long x && b is long y ? (object)(x - y) : Conv.ToDouble(a) - Conv.ToDouble(b),
        AssignmentKind.MultiplyEquals => a == null || b == null ? null : a is long x2 && b is long y2 ? (object)(x2 * y2) : Conv.ToDouble(a) * Conv.ToDouble(b),
        AssignmentKind.DivideEquals => a == null || b == null ? null : a is long x3 && b is long y3 ? (object)(x3 / y3) : Conv.ToDouble(a) / Conv.ToDouble(b),
        _ => b
    };

    void RaiseError(RaiseErrorStatement s, Ctx ctx)
    {
        var first = Eval(s.FirstParameter, ctx);
        int sev = (int)Conv.ToLong(Eval(s.SecondParameter, ctx) ?? 16L), state = (int)Conv.ToLong(Eval(s.ThirdParameter, ctx) ?? 1L);
        var args = s.OptionalParameters.Select(p => Eval(p, ctx)).ToList();
        string msg; int num = 50000;
        // An integer message id is not looked up, so the text becomes "Error n". SQL Server takes
        // the message text for that id from sys.messages.
        if (first is long n) { num = (int)n; msg = $"Error {n}"; }
        else msg = Format(Conv.ToStr(first) ?? "", args);
        Error = num;
        if (sev <= 10) { ctx.W.Error(num, msg, state, sev, true); return; }
        if (tryDepth > 0) throw new SqlError(num, msg, state, sev);
        ctx.W.Error(num, msg, state, sev);
        lastError = new SqlError(num, msg, state, sev);
    }
    int tryDepth;

    static string Format(string fmt, List<object> args)
    {
        var sb = new StringBuilder(); int ai = 0;
        for (int i = 0; i < fmt.Length; i++)
        {
            if (fmt[i] == '%' && i + 1 < fmt.Length)
            {
                int j = i + 1;
                while (j < fmt.Length && "-+ #0123456789.lhI".IndexOf(fmt[j]) >= 0) j++;
                if (j < fmt.Length && "sdiuxXo".IndexOf(fmt[j]) >= 0) { sb.Append(ai < args.Count ? Conv.ToStr(args[ai++]) ?? "(null)" : ""); i = j; continue; }
                if (fmt[i + 1] == '%') { sb.Append('%'); i++; continue; }
            }
            sb.Append(fmt[i]);
        }
        return sb.ToString();
    }

    // ---- evaluation of expressions through SQLite
    public object Eval(ScalarExpression e, Ctx ctx)
    {
        switch (e)
        {
            case null: return null;
            case IntegerLiteral i: return long.Parse(i.Value);
            case StringLiteral s: return s.Value;
            case NullLiteral: return null;
            case VariableReference v:
                if (ctx.Vars.TryGetValue(v.Name, out var vv)) return vv.Value;
                throw new SqlError(137, $"Must declare the scalar variable \"{v.Name}\".", 1, 15);
        }
        var tr = new Translator(this, ctx);
        var sql = "SELECT " + tr.Expr(e);
        return Scalar(sql, tr, ctx);
    }

    bool Cond(BooleanExpression b, Ctx ctx)
    {
        var tr = new Translator(this, ctx);
        var sql = "SELECT CASE WHEN " + tr.Bool(b) + " THEN 1 ELSE 0 END";
        return Conv.ToLong(Scalar(sql, tr, ctx)) == 1;
    }

    object Scalar(string sql, Translator tr, Ctx ctx)
    {
        using var c = Cmd(sql, tr);
        var r = c.ExecuteScalar();
        return r is DBNull ? null : r;
    }

    SqliteCommand Cmd(string sql, Translator tr)
    {
        if (Program.Trace) Console.WriteLine($"[{Tds.Spid}]   sqlite: {sql}");
        var c = Db.Conn.CreateCommand();
        c.CommandText = sql;
        foreach (var kv in tr.Params) c.Parameters.AddWithValue(kv.Key, kv.Value ?? DBNull.Value);
        return c;
    }

    int NonQuery(string sql, Translator tr) { using var c = Cmd(sql, tr); return c.ExecuteNonQuery(); }

    // ---- names
    public string TableName(SchemaObjectName n, Ctx ctx) => TableName(n.BaseIdentifier.Value, ctx);
    public string TableName(string b, Ctx ctx = null)
    {
        ctx ??= cur;
        if (ctx != null && ctx.Pseudo.TryGetValue(b, out var p)) return p;
        if (ctx != null && ctx.TableVars.TryGetValue(b, out var tv)) return tv;
        if (b.StartsWith("#") && !b.StartsWith("##")) return b + Suffix;
        return b;
    }
}
