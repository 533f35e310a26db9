// Stand-in for SQL Server (not the real product): one client session. It parses T-SQL batches with
// ScriptDom and interprets them: control flow, variables, cursors, procedures, functions and triggers
// run here; queries and data changes go to SQLite through the Translator.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn.Engine
{
    public sealed class Var { public string Name; public TType Type; public object Value; }

    public sealed class Cursor
    {
        public string Name; public SelectStatement Select; public bool Open;
        public List<object[]> Rows; public List<OutCol> Cols; public int Pos = -1;
    }

    /// <summary>The scope of a batch, procedure, function or trigger: its variables, table variables and local cursors.</summary>
    public sealed class Frame
    {
        public string ProcName;
        public int Nest;
        public bool IsFunction;
        public TType ReturnType;
        public object ReturnValue;
        public int? ReturnStatus;
        public object ScopeIdentity;
        public readonly Dictionary<string, Var> Vars = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
        public readonly Dictionary<string, TableDef> TableVars = new Dictionary<string, TableDef>(StringComparer.OrdinalIgnoreCase);
        public readonly Dictionary<string, Cursor> Cursors = new Dictionary<string, Cursor>(StringComparer.OrdinalIgnoreCase);
        public readonly List<string> TempTables = new List<string>();
        public TableDef TriggerTable;
        public string InsertedSql, DeletedSql;
        public HashSet<string> UpdatedColumns;

        public Var FindVar(string name) => Vars.TryGetValue(name, out var v) ? v : null;
        public TableDef FindTableVar(string name) => TableVars.TryGetValue(name, out var t) ? t : null;
        public Var Declare(string name, TType t)
        {
            var v = new Var { Name = name, Type = t };
            Vars[name] = v;
            return v;
        }
        public Frame WithArgs(List<(string Name, TType Type)> args)
        {
            var f = new Frame { ProcName = ProcName, Nest = Nest };
            foreach (var a in args) f.Declare(a.Name, a.Type);
            return f;
        }
    }

    enum Flow { Next, Break, Continue, Return }

    public sealed class Arg
    {
        public string Name = "";
        public object Value;          // storage form
        public TType Type;
        public bool IsOutput, IsDefault;
        public Var OutVar;            // EXEC ... @x OUTPUT: the caller's variable
        public object Result;         // value after the call
    }

    public sealed partial class Session : ISession
    {
        public readonly SqlEngine Engine;
        SqliteConnection conn;
        DbInfo db;
        readonly string user;
        readonly int spid;
        List<EngineEvent> Out = new List<EngineEvent>();
        readonly Dictionary<string, TableDef> temps = new Dictionary<string, TableDef>(StringComparer.OrdinalIgnoreCase);
        readonly Dictionary<string, Cursor> globalCursors = new Dictionary<string, Cursor>(StringComparer.OrdinalIgnoreCase);
        readonly HashSet<string> identityInsert = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        bool nocount;
        string dateFormat = "mdy";
        int trancount, tryDepth, tvCounter;
        long rowcount;
        int error;
        object identity;
        int fetchStatus = -1;
        TsqlError caught;
        volatile bool cancel;
        Frame cur = new Frame();

        public Session(SqlEngine engine, DbInfo db, string user, int spid)
        {
            Engine = engine; this.user = string.IsNullOrEmpty(user) ? "dbo" : user; this.spid = spid;
            Connect(db);
        }

        public string Database => db.Name;

        /// <summary>
        /// A change of database disposes the SQLite connection, which takes its temp schema with
        /// it, and clears temps, so every #table of the session is gone. In SQL Server, #tables
        /// live in tempdb and survive USE.
        /// </summary>
        void Connect(DbInfo d)
        {
            conn?.Dispose();
            temps.Clear();
            db = d;
            conn = Engine.OpenConnection(d, this);
        }

        public void Dispose()
        {
            lock (Engine.Lock)
            {
                if (trancount > 0) try { Raw("ROLLBACK"); } catch (SqliteException) { }
                conn?.Dispose();
                conn = null;
            }
        }

        public void Cancel() => cancel = true;

        public DateTime Now() => DateTime.Now;

        // ---------------------------------------------------------------- entry points

        public IEnumerable<EngineEvent> ExecuteBatch(string sql)
        {
            // The engine-wide lock is held for the whole batch, so sessions sharing the engine run
            // their batches one after another. SQL Server runs sessions concurrently and locks
            // only what they touch.
            lock (Engine.Lock)
            {
                Begin();
                try
                {
                    var script = Parse(sql);
                    if (script != null)
                        foreach (var batch in script.Batches)
                        {
                            cur = new Frame();
                            try { RunTop(batch.Statements); }
                            finally { EndFrame(cur); }
                        }
                }
                finally { Conv.DateFormat = null; }
                return Out;
            }
        }

        public IEnumerable<EngineEvent> ExecuteRpc(string procName, IReadOnlyList<RpcParameter> parameters)
        {
            lock (Engine.Lock)
            {
                Begin();
                try
                {
                    cur = new Frame();
                    var args = parameters.Select(p => new Arg
                    {
                        Name = p.Name ?? "", Type = TType.FromColumnInfo(p.Type), Value = Conv.FromNet(p.Value), IsOutput = p.IsOutput, IsDefault = p.IsDefault
                    }).ToList();
                    int status;
                    try { status = CallProc(BaseName(procName), args, true); }
                    catch (TsqlError e) { Report(e, null); return Out; }
                    catch (SqliteException e) { Report(Map(e, null), null); return Out; }
                    catch (Exception e) when (!(e is OutOfMemoryException)) { Report(new TsqlError(50000, e.Message, 16, true), null); return Out; }
                    Out.Add(new ReturnStatusEvent { Value = status });
                    for (int i = 0; i < args.Count; i++)
                        if (args[i].IsOutput)
                        {
                            var p = parameters[i];
                            var t = TType.FromColumnInfo(p.Type);
                            Out.Add(new ReturnValueEvent { Name = p.Name, Type = p.Type, Value = Conv.ToNet(Conv.Convert(args[i].Result, Conv.TypeOfStorage(args[i].Result), t, 0, true), t) });
                        }
                }
                finally { EndFrame(cur); Conv.DateFormat = null; }
                return Out;
            }
        }

        void Begin()
        {
            Out = new List<EngineEvent>();
            cancel = false;
            tryDepth = 0;
            Conv.DateFormat = dateFormat;
            db.EnsureLoaded(conn);
        }

        static string BaseName(string name)
        {
            var parts = name.Split('.');
            return parts[parts.Length - 1].Trim().TrimStart('[').TrimEnd(']');
        }

        TSqlScript Parse(string sql)
        {
            var parser = new TSql160Parser(true);
            var frag = parser.Parse(new StringReader(sql), out var errors);
            if (errors.Count > 0)
            {
                // Every parse error is reported as number 102 with class 15 and ScriptDom's text,
                // and none of the script's batches run. SQL Server uses other numbers for some
                // syntax errors, such as 156 for a misplaced keyword.
                foreach (var e in errors)
                    Out.Add(new MessageEvent { Number = 102, Class = 15, Message = e.Message, Line = e.Line, Procedure = cur?.ProcName ?? "" });
                return null;
            }
            return (TSqlScript)frag;
        }

        /// <summary>Runs the statements of a batch; an error that aborts the batch ends it here.</summary>
        void RunTop(IList<TSqlStatement> stmts)
        {
            try { ExecBody(stmts); }
            catch (TsqlError e) { Report(e, null); }
            catch (SqliteException e) { Report(Map(e, null), null); }
            catch (Exception e) when (!(e is OutOfMemoryException)) { Report(new TsqlError(50000, e.Message, 16, true), null); }
        }

        void Report(TsqlError e, TSqlStatement st)
        {
            error = e.Number;
            Out.Add(new MessageEvent
            {
                Number = e.Number, Class = e.Class, State = e.State, Message = e.Message,
                Procedure = e.Procedure ?? cur?.ProcName ?? "", Line = e.Line > 0 ? e.Line : st?.StartLine ?? 1
            });
        }

        void EndFrame(Frame f)
        {
            foreach (var tv in f.TableVars.Values) TryRaw("DROP TABLE IF EXISTS " + tv.SqlName);
            foreach (var t in f.TempTables)
                if (temps.TryGetValue(t, out var td)) { TryRaw("DROP TABLE IF EXISTS " + td.SqlName); temps.Remove(t); }
        }

        // ---------------------------------------------------------------- SQLite access

        void TryRaw(string sql) { try { Raw(sql); } catch (SqliteException) { } }

        public void Raw(string sql)
        {
            using var cmd = conn.CreateCommand();
            cmd.CommandText = sql;
            cmd.ExecuteNonQuery();
        }

        SqliteCommand Cmd(string sql, Translator tr)
        {
            var cmd = conn.CreateCommand();
            cmd.CommandText = sql;
            if (tr != null)
                foreach (var (p, v) in tr.Binds)
                {
                    var var = cur.FindVar(v);
                    cmd.Parameters.AddWithValue(p, var?.Value ?? DBNull.Value);
                }
            return cmd;
        }

        long Exec(string sql, Translator tr, TableDef t = null)
        {
            try { using var cmd = Cmd(sql, tr); return cmd.ExecuteNonQuery(); }
            catch (SqliteException e) { throw Map(e, t); }
        }

        List<object[]> Rows(string sql, Translator tr, TableDef t = null)
        {
            var rows = new List<object[]>();
            try
            {
                using var cmd = Cmd(sql, tr);
                using var r = cmd.ExecuteReader();
                while (r.Read())
                {
                    var row = new object[r.FieldCount];
                    for (int i = 0; i < row.Length; i++) row[i] = r.IsDBNull(i) ? null : r.GetValue(i);
                    rows.Add(row);
                    if (cancel) throw new TsqlError(3617, "The query was canceled.", 11, true);
                }
            }
            catch (SqliteException e) { throw Map(e, t); }
            return rows;
        }

        object Scalar(string sql, Translator tr)
        {
            var rows = Rows(sql, tr);
            return rows.Count == 0 ? null : rows[0][0];
        }

        /// <summary>SQLite errors as the SQL Server errors the program checks.</summary>
        TsqlError Map(SqliteException e, TableDef t)
        {
            string m = e.Message;
            int k = m.IndexOf("TSQLERR|", StringComparison.Ordinal);
            if (k >= 0)
            {
                string body = m.Substring(k);
                if (body.EndsWith("'.")) body = body.Substring(0, body.Length - 2);
                var parts = body.Split('|', 4);
                return new TsqlError(int.Parse(parts[1]), parts[3], 16, parts[2] == "1");
            }
            string tn = t?.Name ?? "?";
            if (m.Contains("UNIQUE constraint failed"))
            {
                var cols = m.Substring(m.IndexOf("failed:") + 7).Trim().TrimEnd('.', '\'').Split(',').Select(x => x.Trim().Split('.').Last()).ToList();
                var key = t?.Constraints.FirstOrDefault(c => (c.Type == "PK" || c.Type == "UQ") && c.Columns.Count == cols.Count && c.Columns.All(x => cols.Contains(x, StringComparer.OrdinalIgnoreCase)));
                if (key != null)
                    return new TsqlError(2627, $"Violation of {(key.Type == "PK" ? "PRIMARY KEY" : "UNIQUE KEY")} constraint '{key.Name}'. Cannot insert duplicate key in object 'dbo.{tn}'.", 14);
                return new TsqlError(2601, $"Cannot insert duplicate key row in object 'dbo.{tn}' with unique index.", 14);
            }
            if (m.Contains("NOT NULL constraint failed"))
            {
                string col = m.Substring(m.IndexOf("failed:") + 7).Trim().TrimEnd('.', '\'').Split('.').Last();
                return new TsqlError(515, $"Cannot insert the value NULL into column '{col}', table '{db.Name}.dbo.{tn}'; column does not allow nulls. INSERT fails.", 16);
            }
            if (m.Contains("no such table")) return new TsqlError(208, "Invalid object name '" + m.Substring(m.IndexOf("no such table:") + 14).Trim().TrimEnd('.', '\'') + "'.", 16, true);
            return new TsqlError(50000, "SQLite: " + m, 16, true);
        }

        // ---------------------------------------------------------------- values for SQLite functions

        public object SessionValue(string what)
        {
            switch (what)
            {
                case "IDENTITY": return identity;
                case "SCOPE_IDENTITY": return cur.ScopeIdentity;
                case "ROWCOUNT": return rowcount;
                case "ERROR": return (long)error;
                case "FETCH_STATUS": return (long)fetchStatus;
                case "TRANCOUNT": return (long)trancount;
                case "SPID": return (long)spid;
                case "NESTLEVEL": return (long)cur.Nest;
                case "DB_NAME": return db.Name;
                case "USER": return user;
                case "ERROR_MESSAGE": return caught?.Message;
                case "ERROR_NUMBER": return caught == null ? null : (object)(long)caught.Number;
                case "ERROR_SEVERITY": return caught == null ? null : (object)(long)caught.Class;
                case "ERROR_STATE": return caught == null ? null : (object)(long)caught.State;
                case "ERROR_LINE": return caught == null ? null : (object)(long)caught.Line;
                case "ERROR_PROCEDURE": return caught?.Procedure;
            }
            if (what.StartsWith("IDENT_CURRENT:"))
            {
                var t = FindTable(BaseName(what.Substring(14)), null);
                if (t == null) return null;
                return IdentityLast(t) ?? (t.IdentityColumn != null ? (object)t.IdentityColumn.Seed : null);
            }
            if (what.StartsWith("COL_LENGTH:"))
            {
                var p = what.Substring(11).Split('|');
                var c = FindTable(BaseName(p[0]), null)?.Find(p[1]);
                if (c == null) return null;
                return (long)(c.Type.IsString ? (c.Type.Size < 0 ? -1 : c.Type.Size * (c.Type.IsUnicode ? 2 : 1)) : c.Type.Size);
            }
            return null;
        }

        public object VarValue(string name) => cur.FindVar(name)?.Value;

        public object SetVarValue(string name, object value)
        {
            var v = cur.FindVar(name);
            v.Value = Conv.Convert(value, Conv.TypeOfStorage(value), v.Type, 0);
            return v.Value;
        }

        /// <summary>COLUMNPROPERTY(object id, column, property); NULL for an unknown table, column or property.</summary>
        public object ColumnProperty(object id, string column, string property)
        {
            if (id == null || column == null || property == null) return null;
            db.EnsureLoaded(conn);
            long oid = Functions.ToLong(id);
            var o = db.Objects.Values.FirstOrDefault(x => x.Id == oid && x.Type == "U");
            var t = o == null ? null : FindTable(o.Name, null);
            var c = t?.Find(column);
            if (c == null) return null;
            switch (property.ToLowerInvariant())
            {
                case "isidentity": return c.Identity ? 1L : 0L;
                case "allowsnull": return c.Nullable ? 1L : 0L;
                case "columnid": return (long)(t.Columns.IndexOf(c) + 1);
                case "iscomputed": case "isrowguidcol": return 0L;
                case "precision": return c.Type.IsString ? (long)c.Type.Size : c.Type.IsNumeric ? (long)c.Type.Prec : (object)null;
                case "scale": return c.Type.IsNumeric ? (object)(long)c.Type.Scale : null;
                default: return null;
            }
        }

        public object ObjectId(string name, string type)
        {
            if (name == null) return null;
            string n = BaseName(name);
            // For a '#' name the type argument is ignored and the id comes from
            // string.GetHashCode. .NET randomizes that hash per process, so the id holds only
            // within one run, unlike the catalog id SQL Server gives a tempdb object.
            if (n.StartsWith("#")) return temps.ContainsKey(n) ? (object)(long)(-1000 - Math.Abs(n.GetHashCode() % 100000)) : null;
            db.EnsureLoaded(conn);
            if (db.Objects.TryGetValue(n, out var o) && (type == null || o.Type.Equals(type.Trim(), StringComparison.OrdinalIgnoreCase)))
                return o.Id;
            return null;
        }

        // ---------------------------------------------------------------- catalog look-ups for the translator

        public TableDef FindTable(string name, string dbName)
        {
            if (name.StartsWith("#")) return temps.TryGetValue(name, out var tt) ? tt : null;
            db.EnsureLoaded(conn);
            return db.Tables.TryGetValue(name, out var t) ? t : null;
        }

        public ObjectDef FindObject(string name, string type)
        {
            db.EnsureLoaded(conn);
            return db.Objects.TryGetValue(name, out var o) && (type == null || o.Type == type) ? o : null;
        }

        T Parsed<T>(ObjectDef o) where T : TSqlFragment
        {
            if (o.Parsed == null)
            {
                var frag = (TSqlScript)new TSql160Parser(true).Parse(new StringReader(o.Definition), out var errors);
                if (errors.Count > 0) throw new TsqlError(102, $"The definition of '{o.Name}' cannot be parsed: {errors[0].Message}", 16, true);
                o.Parsed = frag.Batches[0].Statements[0];
            }
            return o.Parsed as T;
        }

        public ViewStatementBody GetView(string name)
        {
            var o = FindObject(name, "V");
            return o == null ? null : Parsed<ViewStatementBody>(o);
        }

        public FunctionStatementBody GetFunction(string name)
        {
            db.EnsureLoaded(conn);
            if (!db.Objects.TryGetValue(name, out var o) || !(o.Type == "FN" || o.Type == "IF" || o.Type == "TF")) return null;
            return Parsed<FunctionStatementBody>(o);
        }

        // ---------------------------------------------------------------- interpreter

        /// <summary>Runs a batch or a procedure, function or trigger body. As in SQL Server, a variable is known from
        /// its DECLARE to the end of the body whichever branch runs, so every variable its DECLAREs name exists (NULL)
        /// before it starts; a DECLARE then only sets its initial value.</summary>
        Flow ExecBody(IList<TSqlStatement> list)
        {
            var found = new DeclarationFinder();
            foreach (var st in list) st.Accept(found);
            foreach (var d in found.Declarations)
                if (cur.FindVar(d.VariableName.Value) == null && !(d.DataType is SqlDataTypeReference sd && sd.SqlDataTypeOption == SqlDataTypeOption.Cursor))
                    cur.Declare(d.VariableName.Value, TType.FromDataType(d.DataType, false));
            return ExecList(list);
        }

        sealed class DeclarationFinder : TSqlFragmentVisitor
        {
            public readonly List<DeclareVariableElement> Declarations = new List<DeclareVariableElement>();
            public override void Visit(DeclareVariableStatement n) => Declarations.AddRange(n.Declarations);
        }

        Flow ExecList(IList<TSqlStatement> list)
        {
            foreach (var st in list)
            {
                if (cancel) throw new TsqlError(3617, "The query was canceled.", 11, true);
                Flow f;
                try { f = Exec(st); }
                catch (TsqlError e) when (!e.AbortsBatch && tryDepth == 0)
                {
                    Report(e, st);
                    continue;
                }
                catch (TsqlError e) when (e.Line == 0)
                {
                    e.Line = st.StartLine;
                    e.Procedure = e.Procedure ?? cur.ProcName;
                    throw;
                }
                if (!(st is BeginEndBlockStatement || st is IfStatement || st is WhileStatement || st is TryCatchStatement)) error = 0;
                if (f != Flow.Next) return f;
            }
            return Flow.Next;
        }

        Flow Exec(TSqlStatement st)
        {
            switch (st)
            {
                case BeginEndBlockStatement be: return ExecList(be.StatementList.Statements);
                case IfStatement ifs:
                    if (Test(ifs.Predicate)) return Exec(ifs.ThenStatement);
                    return ifs.ElseStatement != null ? Exec(ifs.ElseStatement) : Flow.Next;
                case WhileStatement ws:
                    while (Test(ws.Predicate))
                    {
                        if (cancel) throw new TsqlError(3617, "The query was canceled.", 11, true);
                        var f = Exec(ws.Statement);
                        if (f == Flow.Break) break;
                        if (f == Flow.Return) return f;
                    }
                    return Flow.Next;
                case BreakStatement _: return Flow.Break;
                case ContinueStatement _: return Flow.Continue;
                case ReturnStatement rs:
                    if (cur.IsFunction)
                    {
                        var e = Eval(rs.Expression);
                        cur.ReturnValue = Conv.Convert(e.Value, e.Type, cur.ReturnType, 0);
                    }
                    else if (rs.Expression != null)
                    {
                        var e = Eval(rs.Expression);
                        cur.ReturnStatus = (int)(long)(Conv.Convert(e.Value, e.Type, TType.Int, 0) ?? 0L);
                    }
                    return Flow.Return;
                case DeclareVariableStatement dv:
                    foreach (var d in dv.Declarations)
                    {
                        var name = d.VariableName.Value;
                        if (d.DataType is SqlDataTypeReference sd && sd.SqlDataTypeOption == SqlDataTypeOption.Cursor)
                            throw new TsqlError(102, "Cursor variables are not supported.", 16, true);
                        if (d.Value == null) continue;
                        var v = cur.FindVar(name);   // declared when its body started (ExecBody)
                        var e = Eval(d.Value);
                        v.Value = Conv.Convert(e.Value, e.Type, v.Type, 0);
                    }
                    return Flow.Next;
                case DeclareTableVariableStatement dt: DeclareTableVar(dt.Body); return Flow.Next;
                case SetVariableStatement sv: SetVariable(sv); return Flow.Next;
                case SelectStatement ss: Select(ss); return Flow.Next;
                case InsertStatement ins: Insert(ins.InsertSpecification, ins.WithCtesAndXmlNamespaces); return Flow.Next;
                case UpdateStatement up: Update(up.UpdateSpecification); return Flow.Next;
                case DeleteStatement del: Delete(del.DeleteSpecification); return Flow.Next;
                case PrintStatement ps:
                    {
                        var e = Eval(ps.Expression);
                        string text = (string)Conv.Convert(e.Value, e.Type, TType.Str(true, 8000), 0) ?? "";
                        Out.Add(new MessageEvent { Number = 0, Class = 0, Message = text, Procedure = cur.ProcName ?? "", Line = ps.StartLine });
                        return Flow.Next;
                    }
                case RaiseErrorStatement re: RaiseError(re); return Flow.Next;
                case ThrowStatement th:
                    {
                        if (th.ErrorNumber == null)
                        {
                            if (caught == null) throw new TsqlError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block.", 15, true);
                            throw caught;
                        }
                        long num = (long)Conv.Convert(Eval(th.ErrorNumber).Value, TType.BigInt, TType.Int, 0);
                        var msg = Eval(th.Message);
                        throw new TsqlError((int)num, (string)Conv.Convert(msg.Value, msg.Type, TType.Str(true, 2048), 0), 16, true);
                    }
                case TryCatchStatement tc:
                    {
                        tryDepth++;
                        try { return ExecList(tc.TryStatements.Statements); }
                        catch (TsqlError e) when (e.Class > 10)
                        {
                            tryDepth--;
                            var saved = caught;
                            caught = e;
                            error = e.Number;
                            try { return ExecList(tc.CatchStatements.Statements); }
                            finally { caught = saved; tryDepth++; }
                        }
                        finally { tryDepth--; }
                    }
                case DeclareCursorStatement dc: DeclareCursor(dc); return Flow.Next;
                case OpenCursorStatement oc: OpenCursor(oc); return Flow.Next;
                case FetchCursorStatement fc: Fetch(fc); return Flow.Next;
                case CloseCursorStatement cc:
                    {
                        var c = FindCursor(cc.Cursor);
                        if (!c.Open) throw new TsqlError(16917, "Cursor is not open.");
                        c.Open = false; c.Rows = null;
                        return Flow.Next;
                    }
                case DeallocateCursorStatement dc2:
                    {
                        var c = FindCursor(dc2.Cursor);
                        if (!cur.Cursors.Remove(c.Name)) globalCursors.Remove(c.Name);
                        return Flow.Next;
                    }
                case ExecuteStatement es: Execute(es.ExecuteSpecification); return Flow.Next;
                case BeginTransactionStatement _:
                    if (trancount == 0) Raw("BEGIN");
                    trancount++;
                    return Flow.Next;
                case CommitTransactionStatement _:
                    if (trancount == 0) throw new TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
                    if (--trancount == 0) Raw("COMMIT");
                    return Flow.Next;
                case RollbackTransactionStatement _:
                    if (trancount == 0) throw new TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
                    Raw("ROLLBACK");
                    trancount = 0;
                    db.Invalidate();
                    return Flow.Next;
                // SAVE TRANSACTION sets no savepoint here. ROLLBACK TRANSACTION above, even one
                // naming a savepoint, rolls back everything and sets @@TRANCOUNT to 0, while SQL
                // Server would undo only the work after the savepoint.
                case SaveTransactionStatement _: return Flow.Next;
                case PredicateSetStatement pss:
                    // Of the predicate SET options only NOCOUNT takes effect. Others, such as
                    // XACT_ABORT, are accepted with no effect, so an error does not roll back the
                    // transaction and abort the batch as SQL Server does with XACT_ABORT ON.
                    if ((pss.Options & SetOptions.NoCount) != 0) nocount = pss.IsOn;
                    return Flow.Next;
                case SetCommandStatement scs:
                    foreach (var c in scs.Commands)
                        if (c is GeneralSetCommand g && g.CommandType == GeneralSetCommandType.DateFormat)
                        {
                            string f = g.Parameter is ColumnReferenceExpression cr ? cr.MultiPartIdentifier.Identifiers.Last().Value : Eval(g.Parameter).Value?.ToString();
                            dateFormat = (f ?? "mdy").ToLowerInvariant();
                            Conv.DateFormat = dateFormat;
                        }
                    return Flow.Next;
                case SetIdentityInsertStatement si:
                    // Any number of tables may have IDENTITY_INSERT on at once here. SQL Server
                    // allows it for only one table per session and raises an error when it is
                    // turned on for a second.
                    if (si.IsOn) identityInsert.Add(si.Table.BaseIdentifier.Value); else identityInsert.Remove(si.Table.BaseIdentifier.Value);
                    return Flow.Next;
                // SET ROWCOUNT, transaction isolation levels and the other SET statements of this
                // group are accepted and ignored. Queries are not limited to the row count and run
                // with SQLite's own isolation.
                case SetOnOffStatement _: case SetTransactionIsolationLevelStatement _: case SetRowCountStatement _:
                case SetErrorLevelStatement _:
                    return Flow.Next;
                case UseStatement us: Use(us.DatabaseName.Value); return Flow.Next;
                // WAITFOR returns at once, where SQL Server waits for the given delay or time.
                case WaitForStatement _: return Flow.Next;
                default: return Ddl(st);
            }
        }

        /// <summary>A value computed by SQLite (or directly, for a literal), with its T-SQL type.</summary>
        (object Value, TType Type) Eval(ScalarExpression e)
        {
            var tr = new Translator(this, cur);
            var x = tr.Expr(e);
            if (x.IsLit) return (x.Lit, x.T);
            return (Scalar("SELECT " + x.Sql, tr), x.T);
        }

        bool Test(BooleanExpression b)
        {
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            var v = Scalar("SELECT CASE WHEN " + tr.Cond(b) + " THEN 1 ELSE 0 END", tr);
            return v is long l && l == 1;
        }

        void SetVariable(SetVariableStatement sv)
        {
            var v = cur.FindVar(sv.Variable.Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".", 15, true);
            if (sv.CursorDefinition != null) throw new TsqlError(102, "Cursor variables are not supported.", 16, true);
            ScalarExpression e = sv.Expression;
            if (sv.AssignmentKind != AssignmentKind.Equals)
                e = new BinaryExpression { FirstExpression = sv.Variable, SecondExpression = sv.Expression, BinaryExpressionType = AssignOpOf(sv.AssignmentKind) };
            var r = Eval(e);
            v.Value = Conv.Convert(r.Value, r.Type, v.Type, 0);
        }

        static BinaryExpressionType AssignOpOf(AssignmentKind k) =>
            k == AssignmentKind.SubtractEquals ? BinaryExpressionType.Subtract : k == AssignmentKind.MultiplyEquals ? BinaryExpressionType.Multiply
            : k == AssignmentKind.DivideEquals ? BinaryExpressionType.Divide : k == AssignmentKind.ModEquals ? BinaryExpressionType.Modulo : BinaryExpressionType.Add;

        void RaiseError(RaiseErrorStatement re)
        {
            var first = Eval(re.FirstParameter);
            int sev = (int)(long)Conv.Convert(Eval(re.SecondParameter).Value, TType.BigInt, TType.Int, 0);
            int state = (int)(long)Conv.Convert(Eval(re.ThirdParameter).Value, TType.BigInt, TType.Int, 0);
            string fmt = first.Type.IsString ? (string)first.Value ?? "" : $"Error {first.Value}";
            var args = re.OptionalParameters.Select(p => Eval(p)).ToList();
            int ai = 0;
            // Each placeholder takes the next argument converted to text. Flags, width and
            // precision are matched but not applied, so %5d or %.3s print the whole value
            // unpadded, unlike SQL Server.
            string msg = System.Text.RegularExpressions.Regex.Replace(fmt, @"%[-+ 0#]*(\d+|\*)?(?:\.(\d+|\*))?(?:h|l)?([diosuxX%])", m =>
            {
                if (m.Groups[3].Value == "%") return "%";
                if (ai >= args.Count) return "(null)";
                var a = args[ai++];
                return a.Value == null ? "(null)" : (string)Conv.Convert(a.Value, a.Type, TType.Str(true, 4000), 0);
            });
            int number = first.Type.IsString ? 50000 : (int)(long)Conv.Convert(first.Value, first.Type, TType.Int, 0);
            if (sev <= 10)
            {
                Out.Add(new MessageEvent { Number = number, Class = (byte)sev, State = (byte)state, Message = msg, Procedure = cur.ProcName ?? "", Line = re.StartLine });
                return;
            }
            throw new TsqlError(number, msg, (byte)Math.Min(sev, 25)) { State = (byte)state };
        }

        // ---------------------------------------------------------------- SELECT

        void Select(SelectStatement ss)
        {
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            var q = tr.Query(ss.QueryExpression, null, ss.WithCtesAndXmlNamespaces, false, true);
            if (ss.Into != null) { SelectInto(ss.Into, q, tr); return; }
            var rows = Rows(q.Sql, tr);
            rowcount = rows.Count;
            if (q.Assigns != null)
            {
                if (q.AssignsDone) return;
                if (rows.Count > 0)
                {
                    var last = rows[rows.Count - 1];
                    foreach (var (name, _, col) in q.Assigns)
                    {
                        var v = cur.FindVar(name);
                        v.Value = Conv.Convert(last[col], Conv.TypeOfStorage(last[col]), v.Type, 0);
                    }
                }
                return;
            }
            SendRows(q.Cols, rows);
        }

        void SendRows(List<OutCol> cols, List<object[]> rows)
        {
            var rs = new ResultSetEvent();
            foreach (var c in cols) rs.Columns.Add(c.Type.ToColumnInfo(c.Name));
            foreach (var r in rows)
            {
                var o = new object[r.Length];
                for (int i = 0; i < r.Length; i++) o[i] = Conv.ToNet(r[i], cols[i].Type);
                rs.Rows.Add(o);
            }
            Out.Add(rs);
            Out.Add(new DoneEvent { RowCount = nocount ? (long?)null : rows.Count });
        }

        // ---------------------------------------------------------------- cursors

        Cursor FindCursor(CursorId id)
        {
            string name = id.Name.Identifier?.Value ?? id.Name.Value;
            if (!id.IsGlobal && cur.Cursors.TryGetValue(name, out var c)) return c;
            if (globalCursors.TryGetValue(name, out c)) return c;
            throw new TsqlError(16916, $"A cursor with the name '{name}' does not exist.");
        }

        void DeclareCursor(DeclareCursorStatement dc)
        {
            string name = dc.Name.Value;
            bool local = dc.CursorDefinition.Options.Any(o => o.OptionKind == CursorOptionKind.Local);
            var dict = local ? cur.Cursors : globalCursors;
            if (dict.ContainsKey(name)) throw new TsqlError(16915, $"A cursor with the name '{name}' already exists.");
            dict[name] = new Cursor { Name = name, Select = dc.CursorDefinition.Select };
        }

        void OpenCursor(OpenCursorStatement oc)
        {
            var c = FindCursor(oc.Cursor);
            if (c.Open) throw new TsqlError(16905, "The cursor is already open.");
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            // All rows are read into memory when the cursor opens, so later changes to the tables
            // are never seen by FETCH, as with a STATIC cursor. SQL Server's default dynamic
            // cursors can see such changes.
            var q = tr.Query(c.Select.QueryExpression, null, c.Select.WithCtesAndXmlNamespaces);
            c.Rows = Rows(q.Sql, tr);
            c.Cols = q.Cols;
            c.Pos = -1;
            c.Open = true;
            rowcount = c.Rows.Count;
        }

        void Fetch(FetchCursorStatement fc)
        {
            var c = FindCursor(fc.Cursor);
            if (!c.Open) throw new TsqlError(16917, "Cursor is not open.");
            // PRIOR, FIRST, LAST, ABSOLUTE and RELATIVE are honored for every cursor here, while
            // SQL Server refuses all but NEXT on a forward-only cursor.
            var o = fc.FetchType?.Orientation ?? FetchOrientation.Next;
            int n = c.Rows.Count;
            switch (o)
            {
                case FetchOrientation.Prior: c.Pos = Math.Max(-1, c.Pos - 1); break;
                case FetchOrientation.First: c.Pos = 0; break;
                case FetchOrientation.Last: c.Pos = n - 1; break;
                case FetchOrientation.Absolute:
                    { long k = (long)Eval(fc.FetchType.RowOffset).Value; c.Pos = k > 0 ? (int)k - 1 : n + (int)k; break; }
                case FetchOrientation.Relative: c.Pos += (int)(long)Eval(fc.FetchType.RowOffset).Value; break;
                default: c.Pos = Math.Min(n, c.Pos + 1); break;
            }
            if (c.Pos < 0 || c.Pos >= n)
            {
                if (c.Pos >= n) c.Pos = n;
                fetchStatus = -1;
                return;
            }
            fetchStatus = 0;
            var row = c.Rows[c.Pos];
            if (fc.IntoVariables == null || fc.IntoVariables.Count == 0)
            {
                SendRows(c.Cols, new List<object[]> { row });
                return;
            }
            if (fc.IntoVariables.Count != row.Length)
                throw new TsqlError(16924, "Cursorfetch: The number of variables declared in the INTO list must match that of selected columns.");
            for (int i = 0; i < row.Length; i++)
            {
                var v = cur.FindVar(fc.IntoVariables[i].Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{fc.IntoVariables[i].Name}\".", 15, true);
                v.Value = Conv.Convert(row[i], c.Cols[i].Type, v.Type, 0);
            }
        }

        // ---------------------------------------------------------------- procedures, functions, EXEC

        void Execute(ExecuteSpecification spec)
        {
            if (spec.ExecutableEntity is ExecutableStringList sl)
            {
                string sql = string.Concat(sl.Strings.Select(s => { var e = Eval(s); return (string)Conv.Convert(e.Value, e.Type, TType.Str(true, -1), 0); }));
                // Unlike procedures and sp_executesql below, the string runs without saving and
                // restoring nocount. So SET NOCOUNT inside EXEC('...') stays in force afterwards,
                // where SQL Server restores SET options when dynamic SQL returns.
                RunNested(sql, new Frame { Nest = cur.Nest + 1 });
                return;
            }
            var pr = (ExecutableProcedureReference)spec.ExecutableEntity;
            string name;
            if (pr.ProcedureReference.ProcedureVariable != null)
            {
                var e = Eval(pr.ProcedureReference.ProcedureVariable);
                name = BaseName((string)Conv.Convert(e.Value, e.Type, TType.Str(true, 400), 0));
            }
            else name = pr.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value;
            var args = new List<Arg>();
            foreach (var p in pr.Parameters)
            {
                var a = new Arg { Name = p.Variable?.Name ?? "", IsOutput = p.IsOutput };
                if (p.ParameterValue is DefaultLiteral) a.IsDefault = true;
                else if (p.ParameterValue is ColumnReferenceExpression cr && cr.MultiPartIdentifier.Count == 1)
                { a.Value = cr.MultiPartIdentifier.Identifiers[0].Value; a.Type = TType.Str(true, 128); }
                else
                {
                    var e = Eval(p.ParameterValue);
                    a.Value = e.Value; a.Type = e.Type;
                    if (p.IsOutput && p.ParameterValue is VariableReference vr) a.OutVar = cur.FindVar(vr.Name);
                }
                args.Add(a);
            }
            int status = CallProc(name, args, false);
            foreach (var a in args)
                if (a.IsOutput && a.OutVar != null)
                    a.OutVar.Value = Conv.Convert(a.Result, Conv.TypeOfStorage(a.Result), a.OutVar.Type, 0);
            if (spec.Variable != null)
            {
                var v = cur.FindVar(spec.Variable.Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{spec.Variable.Name}\".", 15, true);
                v.Value = Conv.Convert((long)status, TType.Int, v.Type, 0);
            }
        }

        /// <summary>Runs dynamic SQL (EXEC('...'), sp_executesql) in its own frame.</summary>
        void RunNested(string sql, Frame f)
        {
            var script = Parse(sql);
            if (script == null) { error = 102; return; }
            var saved = cur;
            cur = f;
            try { foreach (var b in script.Batches) ExecBody(b.Statements); }
            finally { EndFrame(f); cur = saved; }
        }

        int CallProc(string name, List<Arg> args, bool rpc)
        {
            if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) return ExecuteSql(args);
            var o = FindObject(name, "P");
            if (o == null) throw new TsqlError(2812, $"Could not find stored procedure '{name}'.", 16, !rpc);
            var proc = Parsed<ProcedureStatementBody>(o);
            var f = new Frame { ProcName = o.Name, Nest = cur.Nest + 1 };
            if (f.Nest > 32) throw new TsqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).", 16, true);
            var bound = Bind(o.Name, proc.Parameters, args, f);
            var saved = cur;
            bool savedNocount = nocount;
            cur = f;
            try { ExecBody(proc.StatementList?.Statements ?? new List<TSqlStatement>()); }
            finally { EndFrame(f); cur = saved; nocount = savedNocount; }
            foreach (var (a, v) in bound) a.Result = v.Value;
            return f.ReturnStatus ?? 0;
        }

        /// <summary>Gives a procedure's parameters their values from the arguments (named or by position) or their defaults.</summary>
        List<(Arg, Var)> Bind(string proc, IList<ProcedureParameter> ps, List<Arg> args, Frame f, string query = null)
        {
            var outs = new List<(Arg, Var)>();
            var given = new Dictionary<string, Arg>(StringComparer.OrdinalIgnoreCase);
            int pos = 0;
            foreach (var a in args)
            {
                if (a.Name.Length == 0)
                {
                    if (pos >= ps.Count) throw new TsqlError(8144, $"Procedure or function {proc} has too many arguments specified.");
                    given[ps[pos++].VariableName.Value] = a;
                }
                else
                {
                    string n = a.Name.StartsWith("@") ? a.Name : "@" + a.Name;
                    if (!ps.Any(p => p.VariableName.Value.Equals(n, StringComparison.OrdinalIgnoreCase)))
                        throw new TsqlError(8145, $"{n} is not a parameter for procedure {proc}.");
                    given[n] = a;
                }
            }
            foreach (var p in ps)
            {
                var v = f.Declare(p.VariableName.Value, TType.FromDataType(p.DataType, false));
                bool isOut = p.Modifier == ParameterModifier.Output;
                if (given.TryGetValue(v.Name, out var a) && !a.IsDefault)
                {
                    if (a.IsOutput && !isOut)
                        throw new TsqlError(8162, $"The formal parameter \"{v.Name}\" was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.");
                    v.Value = Conv.Convert(a.Value, a.Type ?? Conv.TypeOfStorage(a.Value), v.Type, 0);
                    if (a.IsOutput) outs.Add((a, v));
                }
                else if (p.Value != null)
                {
                    var e = new Translator(this, f).Expr(p.Value);
                    v.Value = e.IsLit ? Conv.Convert(e.Lit, e.T, v.Type, 0) : null;
                    if (a != null && a.IsOutput) outs.Add((a, v));
                }
                else if (query != null) throw new TsqlError(8178, $"The parameterized query '{query}' expects the parameter '{v.Name}', which was not supplied.");
                else throw new TsqlError(201, $"Procedure or function '{proc}' expects parameter '{v.Name}', which was not supplied.");
            }
            return outs;
        }

        int ExecuteSql(List<Arg> all)
        {
            var args = all.ToList();
            Arg Take(string n, int i)
            {
                var a = args.FirstOrDefault(x => x.Name.Equals(n, StringComparison.OrdinalIgnoreCase)) ?? (args.Count > i && args[i].Name.Length == 0 ? args[i] : null);
                if (a != null) args.Remove(a);
                return a;
            }
            var stmt = Take("@stmt", 0);
            if (stmt == null) throw new TsqlError(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.");
            var decl = Take("@params", 0);
            var f = new Frame { Nest = cur.Nest + 1 };
            var bound = new List<(Arg, Var)>();
            if (decl?.Value is string d && d.Trim().Length > 0)
            {
                var frag = (TSqlScript)new TSql160Parser(true).Parse(new StringReader("CREATE PROCEDURE __p " + d + " AS RETURN"), out var errors);
                if (errors.Count > 0) throw new TsqlError(102, "Incorrect syntax in the parameter list: " + errors[0].Message, 15);
                var ps = ((ProcedureStatementBody)frag.Batches[0].Statements[0]).Parameters;
                string query = "(" + d + ")" + (stmt.Value as string ?? "");
                bound = Bind("sp_executesql", ps, args, f, query.Length > 100 ? query.Substring(0, 100) : query);
            }
            var saved = cur;
            bool savedNocount = nocount;
            var script = Parse((string)stmt.Value ?? "");
            if (script == null) return 0;
            cur = f;
            try { foreach (var b in script.Batches) ExecBody(b.Statements); }
            finally { EndFrame(f); cur = saved; nocount = savedNocount; }
            foreach (var (a, v) in bound) a.Result = v.Value;
            return 0;
        }

        /// <summary>A scalar user function called from SQL (through tsql_udf); arguments come converted to the parameter types.</summary>
        public object CallFunction(string name, object[] args)
        {
            return Functions.Wrap(() =>
            {
                var fn = GetFunction(name) ?? throw new TsqlError(4121, $"Cannot find the user-defined function '{name}'.");
                var f = new Frame { ProcName = name, Nest = cur.Nest + 1, IsFunction = true, ReturnType = TType.FromDataType(((ScalarFunctionReturnType)fn.ReturnType).DataType, false) };
                if (f.Nest > 32) throw new TsqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).", 16, true);
                for (int i = 0; i < fn.Parameters.Count; i++)
                    f.Declare(fn.Parameters[i].VariableName.Value, TType.FromDataType(fn.Parameters[i].DataType, false)).Value = i < args.Length ? args[i] : null;
                var saved = cur; int savedTry = tryDepth;
                cur = f; tryDepth = 1;
                try { ExecBody(fn.StatementList.Statements); }
                finally { EndFrame(f); cur = saved; tryDepth = savedTry; }
                return f.ReturnValue;
            });
        }

        void Use(string name)
        {
            var d = Engine.Find(name) ?? throw new TsqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.", 16, true);
            // An open transaction is rolled back silently on USE here; SQL Server keeps it open
            // across a change of database.
            if (trancount > 0) { Raw("ROLLBACK"); trancount = 0; }
            Connect(d);
            d.EnsureLoaded(conn);
            Out.Add(new MessageEvent { Number = 5701, Class = 0, Message = $"Changed database context to '{d.Name}'." });
        }
    }
}
