// Stand-in for SQL Server (not the real product): data changes (INSERT, UPDATE, DELETE with identity
// values, defaults and triggers) and definitions (tables, indexes, procedures, functions, views,
// triggers, databases) of a session.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn.Engine
{
    public sealed partial class Session
    {
        static string Q(string n) => TableDef.Q(n);

        static string Text(TSqlFragment f)
        {
            if (f == null) return null;
            var sb = new System.Text.StringBuilder();
            for (int i = f.FirstTokenIndex; i <= f.LastTokenIndex; i++) sb.Append(f.ScriptTokenStream[i].Text);
            return sb.ToString();
        }

        // ---------------------------------------------------------------- identity

        readonly Dictionary<string, (TableDef T, long Last, bool Has)> identRun = new Dictionary<string, (TableDef, long, bool)>(StringComparer.OrdinalIgnoreCase);

        object IdentityLast(TableDef t)
        {
            if (t.IsTemp) return t.IdentityLast == long.MinValue ? null : (object)t.IdentityLast;
            return Scalar("SELECT last FROM __identity WHERE tbl = " + Translator.Lit(t.Name), null);
        }

        void IdentityStart(TableDef t)
        {
            var last = IdentityLast(t);
            identRun[t.Name] = (t, last is long l ? l : 0, last != null);
        }

        void IdentityEnd(TableDef t)
        {
            if (!identRun.TryGetValue(t.Name, out var st)) return;
            identRun.Remove(t.Name);
            if (!st.Has) return;
            if (t.IsTemp) t.IdentityLast = st.Last;
            else Exec($"INSERT OR REPLACE INTO __identity(tbl, last) VALUES ({Translator.Lit(t.Name)}, {st.Last})", null);
        }

        public object NextIdentity(string table)
        {
            var st = identRun[table];
            var col = st.T.IdentityColumn;
            long v = st.Has ? st.Last + col.Incr : col.Seed;
            identRun[table] = (st.T, v, true);
            identity = v;
            cur.ScopeIdentity = v;
            return v;
        }

        // ---------------------------------------------------------------- targets

        /// <summary>The table that an alias names in a FROM clause (UPDATE a SET ... FROM T a).</summary>
        static NamedTableReference AliasIn(FromClause from, string alias)
        {
            IEnumerable<TableReference> Walk(TableReference t) =>
                t is JoinTableReference j ? Walk(j.FirstTableReference).Concat(Walk(j.SecondTableReference))
                : t is JoinParenthesisTableReference p ? Walk(p.Join) : new[] { t };
            return from?.TableReferences.SelectMany(Walk).OfType<NamedTableReference>()
                .FirstOrDefault(n => n.Alias != null && n.Alias.Value.Equals(alias, StringComparison.OrdinalIgnoreCase));
        }

        TableDef Target(TableReference target, Translator tr, out string alias, FromClause from = null)
        {
            alias = null;
            switch (target)
            {
                case NamedTableReference nt:
                    {
                        alias = nt.Alias?.Value;
                        // Only the last part of the object name is used; schema and database parts
                        // are dropped. dbo.T and s.T therefore reach the same table here, whereas
                        // SQL Server keeps them apart.
                        var name = nt.SchemaObject.BaseIdentifier.Value;
                        if (nt.SchemaObject.SchemaIdentifier == null && AliasIn(from, name) is NamedTableReference an)
                            name = an.SchemaObject.BaseIdentifier.Value;
                        var t = FindTable(name, null);
                        if (t == null)
                        {
                            // Any view named as the target is refused with 4405. SQL Server lets a
                            // data change go through a view when the change touches a single base
                            // table.
                            if (GetView(name) != null) throw new TsqlError(4405, $"View or function '{name}' is not updatable because the modification affects multiple base tables.");
                            throw new TsqlError(208, $"Invalid object name '{name}'.", 16, true);
                        }
                        return t;
                    }
                case VariableTableReference vt:
                    alias = vt.Alias?.Value;
                    return cur.FindTableVar(vt.Variable.Name) ?? throw new TsqlError(1087, $"Must declare the table variable \"{vt.Variable.Name}\".", 15, true);
                default: throw new TsqlError(102, "Unsupported target of a data change.", 16, true);
            }
        }

        List<ObjectDef> Triggers(TableDef t, TriggerActionType action)
        {
            if (t.IsTemp) return new List<ObjectDef>();
            db.EnsureLoaded(conn);
            return db.Objects.Values.Where(o => o.Type == "TR" && string.Equals(o.Parent, t.Name, StringComparison.OrdinalIgnoreCase))
                .Where(o => Parsed<TriggerStatementBody>(o).TriggerActions.Any(a => a.TriggerActionType == action)).OrderBy(o => o.Id).ToList();
        }

        string SnapshotTable(TableDef t, string where)
        {
            string name = "temp." + Q("__trg" + (++tvCounter));
            Raw($"CREATE TABLE {name} AS SELECT rowid AS __rid, * FROM {t.SqlName} WHERE {where}");
            return name;
        }

        void FireTriggers(TableDef t, List<ObjectDef> triggers, string ins, string del, HashSet<string> updated, long count)
        {
            foreach (var o in triggers)
            {
                if (cur.TriggerTable == t) continue;   // RECURSIVE_TRIGGERS is OFF
                var trg = Parsed<TriggerStatementBody>(o);
                // SQL Server supports INSTEAD OF triggers. This stub rejects them only at the
                // moment the trigger would fire, not when the trigger is created.
                if (trg.TriggerType == TriggerType.InsteadOf) throw new TsqlError(102, "INSTEAD OF triggers are not supported.", 16, true);
                var f = new Frame { ProcName = o.Name, Nest = cur.Nest + 1, TriggerTable = t, InsertedSql = ins, DeletedSql = del, UpdatedColumns = updated };
                if (f.Nest > 32) throw new TsqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).", 16, true);
                var saved = cur;
                bool savedNocount = nocount;
                cur = f;
                rowcount = count;
                try { ExecBody(trg.StatementList.Statements); }
                finally { EndFrame(f); cur = saved; nocount = savedNocount; }
            }
            TryRaw("DROP TABLE IF EXISTS " + ins);
            TryRaw("DROP TABLE IF EXISTS " + del);
            rowcount = count;
        }

        void Done(long n)
        {
            rowcount = n;
            Out.Add(new DoneEvent { RowCount = nocount ? (long?)null : n });
        }

        Ex DefaultOf(ColumnDef c, Translator tr)
        {
            if (c.Default == null) return new Ex("NULL", c.Type) { IsLit = true };
            var e = new TSql160Parser(true).ParseExpression(new System.IO.StringReader(c.Default), out var errors);
            if (errors.Count > 0) return new Ex("NULL", c.Type) { IsLit = true };
            return tr.Cast(tr.Expr(e), c.Type);
        }

        // ---------------------------------------------------------------- INSERT

        void Insert(InsertSpecification spec, WithCtesAndXmlNamespaces with)
        {
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            var t = Target(spec.Target, tr, out _);
            var idc = t.IdentityColumn;
            bool idInsert = idc != null && identityInsert.Contains(t.Name);
            List<ColumnDef> cols;
            if (spec.Columns.Count > 0)
                cols = spec.Columns.Select(c =>
                {
                    var n = c.MultiPartIdentifier.Identifiers.Last().Value;
                    return t.Find(n) ?? throw new TsqlError(207, $"Invalid column name '{n}'.", 16, true);
                }).ToList();
            else cols = t.Columns.Where(c => !c.Identity || idInsert).ToList();
            if (idc != null && cols.Contains(idc) && !idInsert)
                throw new TsqlError(544, $"Cannot insert explicit value for identity column in table '{t.Name}' when IDENTITY_INSERT is set to OFF.");
            var extra = new List<(ColumnDef Col, string Sql)>();
            // When IDENTITY_INSERT is ON but the column list leaves out the identity column, this
            // stub still generates the next value. SQL Server raises error 545 in that case.
            if (idc != null && !cols.Contains(idc)) extra.Add((idc, "tsql_ident(" + Translator.Lit(t.Name) + ")"));
            foreach (var c in t.Columns)
                if (!cols.Contains(c) && !c.Identity && c.Default != null) extra.Add((c, DefaultOf(c, tr).Sql));
            string colList = string.Join(", ", cols.Select(c => Q(c.Name)).Concat(extra.Select(e => Q(e.Col.Name))));
            string sql;
            switch (spec.InsertSource)
            {
                case ValuesInsertSource vs when vs.IsDefaultValues:
                    sql = extra.Count == 0 ? $"INSERT INTO {t.SqlName} DEFAULT VALUES" : $"INSERT INTO {t.SqlName} ({colList}) VALUES ({string.Join(", ", extra.Select(e => e.Sql))})";
                    break;
                case ValuesInsertSource vs:
                    {
                        var rows = new List<string>();
                        foreach (var rv in vs.RowValues)
                        {
                            if (rv.ColumnValues.Count != cols.Count && spec.Columns.Count == 0)
                                throw new TsqlError(213, "Column name or number of supplied values does not match table definition.", 16, true);
                            if (rv.ColumnValues.Count != cols.Count)
                                throw new TsqlError(rv.ColumnValues.Count > cols.Count ? 110 : 109, rv.ColumnValues.Count > cols.Count
                                    ? "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."
                                    : "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.", 15, true);
                            var vals = rv.ColumnValues.Select((v, i) => v is DefaultLiteral ? DefaultOf(cols[i], tr).Sql : tr.Store(tr.Expr(v), cols[i].Type).Sql);
                            rows.Add("(" + string.Join(", ", vals.Concat(extra.Select(e => e.Sql))) + ")");
                        }
                        sql = $"INSERT INTO {t.SqlName} ({colList}) VALUES {string.Join(", ", rows)}";
                        break;
                    }
                case SelectInsertSource ss:
                    {
                        var q = tr.Query(ss.Select, null, with);
                        if (q.Cols.Count != cols.Count && spec.Columns.Count == 0)
                            throw new TsqlError(213, "Column name or number of supplied values does not match table definition.", 16, true);
                        if (q.Cols.Count != cols.Count)
                            throw new TsqlError(120, "The select list for the INSERT statement contains " + (q.Cols.Count > cols.Count ? "more" : "fewer") + " items than the insert list. The number of SELECT values must match the number of INSERT columns.", 15, true);
                        string src = tr.Conform(q, cols.Select(c => c.Type).ToList(), cols.Select((c, i) => "i" + i).ToList(), true);
                        string sel = string.Join(", ", cols.Select((c, i) => "__s." + Q("i" + i)).Concat(extra.Select(e => e.Sql)));
                        sql = $"INSERT INTO {t.SqlName} ({colList}) SELECT {sel} FROM ({src}) AS __s";
                        break;
                    }
                case ExecuteInsertSource es:
                    {
                        int mark = Out.Count;
                        Execute(es.Execute);
                        var sets = Out.Skip(mark).OfType<ResultSetEvent>().ToList();
                        Out.RemoveRange(mark, Out.Count - mark);
                        var rows = new List<string>();
                        foreach (var rs in sets)
                            foreach (var r in rs.Rows)
                            {
                                if (r.Length != cols.Count) throw new TsqlError(213, "Column name or number of supplied values does not match table definition.", 16, true);
                                rows.Add("(" + string.Join(", ", r.Select((v, i) => tr.Store(Translator.LitEx(Conv.FromNet(v), TType.FromColumnInfo(rs.Columns[i])), cols[i].Type).Sql).Concat(extra.Select(e => e.Sql))) + ")");
                            }
                        // An INSERT ... EXEC that yields no rows returns here without firing
                        // INSERT triggers. SQL Server fires AFTER triggers once per statement even
                        // when no rows are affected.
                        if (rows.Count == 0) { Done(0); return; }
                        sql = $"INSERT INTO {t.SqlName} ({colList}) VALUES {string.Join(", ", rows)}";
                        break;
                    }
                default: throw new TsqlError(102, "Unsupported INSERT source.", 16, true);
            }
            var triggers = Triggers(t, TriggerActionType.Insert);
            long before = triggers.Count > 0 ? (long)(Scalar($"SELECT ifnull(max(rowid), 0) FROM {t.SqlName}", null) ?? 0L) : 0;
            if (idc != null) IdentityStart(t);
            long n;
            try { n = Exec(sql, tr, t); }
            finally { if (idc != null) IdentityEnd(t); }
            if (idInsert && cols.Contains(idc))
            {
                var max = Scalar($"SELECT max({Q(idc.Name)}) FROM {t.SqlName}", null);
                var last = IdentityLast(t);
                if (max is long m && (last == null || (long)last < m))
                {
                    if (t.IsTemp) t.IdentityLast = m;
                    else Exec($"INSERT OR REPLACE INTO __identity(tbl, last) VALUES ({Translator.Lit(t.Name)}, {m})", null);
                }
            }
            Done(n);
            if (triggers.Count > 0)
                FireTriggers(t, triggers, SnapshotTable(t, "rowid > " + before), SnapshotTable(t, "0"), new HashSet<string>(t.Columns.Select(c => c.Name), StringComparer.OrdinalIgnoreCase), n);
        }

        // ---------------------------------------------------------------- UPDATE and DELETE

        /// <summary>Scope, FROM text and row-id query of the rows an UPDATE/DELETE touches.</summary>
        (Scope Scope, string From, string Alias) ChangeSource(TableDef t, string targetName, string alias, FromClause from, Translator tr)
        {
            if (from == null)
            {
                var sc = tr.TableScope(t, alias, out var fsql, out var sqlAlias);
                return (sc, fsql, sqlAlias);
            }
            var scope = new Scope();
            string fromSql = tr.From(from, scope);
            var src = scope.Srcs.FirstOrDefault(s => string.Equals(s.Alias, targetName, StringComparison.OrdinalIgnoreCase) && s.Table != null)
                   ?? scope.Srcs.FirstOrDefault(s => s.Table == t);
            if (src == null)
            {
                var extra = tr.TableScope(t, alias, out var fsql, out _);
                src = extra.Srcs[0];
                scope.Srcs.Add(src);
                fromSql = fsql + ", " + fromSql;
            }
            string a = src.Cols.Count > 0 ? src.Cols[0].Sql.Substring(0, src.Cols[0].Sql.LastIndexOf('.')) : Q(t.Name);
            return (scope, fromSql, a);
        }

        void Update(UpdateSpecification spec)
        {
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            var t = Target(spec.Target, tr, out var alias, spec.FromClause);
            string targetName = ((spec.Target as NamedTableReference)?.SchemaObject.BaseIdentifier.Value) ?? (spec.Target as VariableTableReference)?.Variable.Name;
            var (sc, fromSql, a) = ChangeSource(t, targetName, alias, spec.FromClause, tr);
            var sets = new List<(ColumnDef Col, string Sql)>();
            var varSets = new List<(Var V, Ex E)>();
            foreach (var s in spec.SetClauses)
            {
                if (!(s is AssignmentSetClause asc)) throw new TsqlError(102, "Unsupported SET clause.", 16, true);
                if (asc.Variable != null)
                {
                    // SQL Server accepts SET @variable = column = expression in an UPDATE; this
                    // stub rejects it.
                    if (asc.Column != null) throw new TsqlError(102, "SET @variable = column = expression is not supported.", 16, true);
                    var v = cur.FindVar(asc.Variable.Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{asc.Variable.Name}\".", 15, true);
                    varSets.Add((v, tr.Cast(tr.Expr(asc.NewValue, sc), v.Type)));
                    continue;
                }
                var cn = asc.Column.MultiPartIdentifier.Identifiers.Last().Value;
                var col = t.Find(cn) ?? throw new TsqlError(207, $"Invalid column name '{cn}'.", 16, true);
                if (col.Identity) throw new TsqlError(8102, $"Cannot update identity column '{col.Name}'.");
                Ex e;
                if (asc.NewValue is DefaultLiteral) e = DefaultOf(col, tr);
                else if (asc.AssignmentKind != AssignmentKind.Equals)
                    e = tr.Expr(new BinaryExpression { FirstExpression = asc.Column, SecondExpression = asc.NewValue, BinaryExpressionType = AssignOpOf(asc.AssignmentKind) }, sc);
                else e = tr.Expr(asc.NewValue, sc);
                sets.Add((col, tr.Store(e, col.Type).Sql));
            }
            string where = spec.WhereClause != null ? tr.B(spec.WhereClause.SearchCondition, sc) : null;
            string top = tr.TopLimit(spec.TopRowFilter);
            string inner = $"SELECT {a}.rowid AS __rid{string.Concat(sets.Select((s, i) => ", " + s.Sql + " AS " + Q("__v" + i)))} FROM {fromSql}{(where != null ? " WHERE " + where : "")}{top}";
            var triggers = Triggers(t, TriggerActionType.Update);
            string del = triggers.Count > 0 ? SnapshotTable2(t, inner, tr) : null;
            string sql;
            if (spec.FromClause == null && spec.TopRowFilter == null)
                sql = $"UPDATE {fromSql} SET {string.Join(", ", sets.Select(s => Q(s.Col.Name) + " = " + s.Sql))}{(where != null ? " WHERE " + where : "")}";
            else
                sql = $"UPDATE {t.SqlName} SET {string.Join(", ", sets.Select((s, i) => Q(s.Col.Name) + " = __q." + Q("__v" + i)))} FROM ({inner}) AS __q WHERE {t.SqlName}.rowid = __q.__rid";
            long n2 = 0;
            if (varSets.Count > 0)
            {
                // Variables are filled by a separate query that runs before the UPDATE and takes
                // no account of TOP. Each variable keeps the value from the last row that query
                // returns.
                var rows = Rows($"SELECT {string.Join(", ", varSets.Select(v => v.E.Sql))} FROM {fromSql}{(where != null ? " WHERE " + where : "")}", tr);
                if (rows.Count > 0) for (int i = 0; i < varSets.Count; i++) varSets[i].V.Value = rows[rows.Count - 1][i];
                n2 = rows.Count;
            }
            long n = sets.Count > 0 ? Exec(sql, tr, t) : n2;
            Done(n);
            if (triggers.Count > 0)
                FireTriggers(t, triggers, SnapshotTable(t, "rowid IN (SELECT __rid FROM " + del + ")"), del,
                    new HashSet<string>(sets.Select(s => s.Col.Name), StringComparer.OrdinalIgnoreCase), n);
        }

        /// <summary>The rows (as they are now) whose row ids the query yields, kept in a temp table for DELETED.</summary>
        string SnapshotTable2(TableDef t, string ridQuery, Translator tr)
        {
            string name = "temp." + Q("__trg" + (++tvCounter));
            Exec($"CREATE TABLE {name} AS SELECT rowid AS __rid, * FROM {t.SqlName} WHERE rowid IN (SELECT __rid FROM ({ridQuery}))", tr, t);
            return name;
        }

        void Delete(DeleteSpecification spec)
        {
            var tr = new Translator(this, cur) { UpdatedColumns = cur.UpdatedColumns };
            var t = Target(spec.Target, tr, out var alias, spec.FromClause);
            string targetName = ((spec.Target as NamedTableReference)?.SchemaObject.BaseIdentifier.Value) ?? (spec.Target as VariableTableReference)?.Variable.Name;
            var (sc, fromSql, a) = ChangeSource(t, targetName, alias, spec.FromClause, tr);
            string where = spec.WhereClause != null ? tr.B(spec.WhereClause.SearchCondition, sc) : null;
            string inner = $"SELECT {a}.rowid AS __rid FROM {fromSql}{(where != null ? " WHERE " + where : "")}{tr.TopLimit(spec.TopRowFilter)}";
            var triggers = Triggers(t, TriggerActionType.Delete);
            string del = triggers.Count > 0 ? SnapshotTable2(t, inner, tr) : null;
            string sql = spec.FromClause == null && spec.TopRowFilter == null
                ? $"DELETE FROM {fromSql}{(where != null ? " WHERE " + where : "")}"
                : $"DELETE FROM {t.SqlName} WHERE rowid IN (SELECT __rid FROM ({inner}))";
            long n = Exec(sql, tr, t);
            Done(n);
            if (triggers.Count > 0) FireTriggers(t, triggers, SnapshotTable(t, "0"), del, new HashSet<string>(), n);
        }

        // ---------------------------------------------------------------- tables

        void DeclareTableVar(DeclareTableVariableBody body)
        {
            string name = body.VariableName.Value;
            if (cur.FindTableVar(name) != null) throw new TsqlError(134, $"The variable name '{name}' has already been declared. Variable names must be unique within a query batch or stored procedure.", 15, true);
            var t = Define(name, body.Definition);
            t.IsTemp = true;
            t.IdentityLast = long.MinValue;
            t.SqlName = "temp." + Q("__tv" + (++tvCounter));
            Raw(t.CreateSql(t.SqlName));
            cur.TableVars[name] = t;
        }

        /// <summary>A table definition from CREATE TABLE / DECLARE @t TABLE.</summary>
        TableDef Define(string name, TableDefinition def)
        {
            var t = new TableDef { Name = name };
            foreach (var cd in def.ColumnDefinitions) AddColumn(t, cd);
            foreach (var k in def.TableConstraints) AddConstraint(t, k, null);
            // Of the indexes declared inline in the table definition, only UNIQUE ones are kept,
            // and they are recorded as UQ constraints. SQL Server also creates the non-unique
            // ones.
            foreach (var ix in def.Indexes ?? new List<IndexDefinition>())
                if (ix.Unique) t.Constraints.Add(new ConstraintDef { Name = ix.Name?.Value ?? AutoName("UQ", name), Type = "UQ", Columns = ix.Columns.Select(c => c.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList() });
            return t;
        }

        static string AutoName(string kind, string table) =>
            $"{kind}__{(table.Length > 8 ? table.Substring(0, 8) : table)}__{Guid.NewGuid().ToString("N").Substring(0, 16).ToUpperInvariant()}";

        void AddColumn(TableDef t, ColumnDefinition cd)
        {
            string cname = cd.ColumnIdentifier.Value;
            if (t.Find(cname) != null) throw new TsqlError(2705, $"Column names in each table must be unique. Column name '{cname}' in table '{t.Name}' is specified more than once.");
            TType type = cd.DataType != null ? TType.FromDataType(cd.DataType, false) : TType.Of(SqlKind.NVarChar, 4000);
            var c = new ColumnDef { Name = cname, Type = type };
            if (cd.IdentityOptions != null)
            {
                c.Identity = true; c.Nullable = false;
                if (cd.IdentityOptions.IdentitySeed != null) c.Seed = Functions.ToLong(Eval(cd.IdentityOptions.IdentitySeed).Value);
                if (cd.IdentityOptions.IdentityIncrement != null) c.Incr = Functions.ToLong(Eval(cd.IdentityOptions.IdentityIncrement).Value);
            }
            if (cd.DefaultConstraint != null)
            {
                c.Default = Text(cd.DefaultConstraint.Expression);
                c.DefaultName = cd.DefaultConstraint.ConstraintIdentifier?.Value;
            }
            t.Columns.Add(c);
            foreach (var k in cd.Constraints) AddConstraint(t, k, c);
        }

        void AddConstraint(TableDef t, ConstraintDefinition k, ColumnDef col)
        {
            string kname = k.ConstraintIdentifier?.Value;
            switch (k)
            {
                case NullableConstraintDefinition nc: col.Nullable = nc.Nullable && !col.Identity; break;
                case DefaultConstraintDefinition dc:
                    {
                        var c = col ?? t.Find(dc.Column?.Value ?? "") ?? throw new TsqlError(1752, "Column for the DEFAULT constraint is not valid.");
                        c.Default = Text(dc.Expression);
                        c.DefaultName = kname ?? AutoName("DF", t.Name);
                        break;
                    }
                case UniqueConstraintDefinition uc:
                    {
                        var cols = uc.Columns.Count > 0 ? uc.Columns.Select(x => x.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList() : new List<string> { col.Name };
                        foreach (var cn in cols)
                        {
                            var c = t.Find(cn) ?? throw new TsqlError(1911, $"Column name '{cn}' does not exist in the target table or view.");
                            if (uc.IsPrimaryKey) c.Nullable = false;
                        }
                        if (uc.IsPrimaryKey && t.Constraints.Any(x => x.Type == "PK"))
                            throw new TsqlError(1779, $"Table '{t.Name}' already has a primary key defined on it.");
                        t.Constraints.Add(new ConstraintDef { Name = kname ?? AutoName(uc.IsPrimaryKey ? "PK" : "UQ", t.Name), Type = uc.IsPrimaryKey ? "PK" : "UQ", Columns = cols });
                        break;
                    }
                case CheckConstraintDefinition cc:
                    t.Constraints.Add(new ConstraintDef { Name = kname ?? AutoName("CK", t.Name), Type = "C", Columns = col != null ? new List<string> { col.Name } : new List<string>(), Definition = Text(cc.CheckCondition) });
                    break;
                case ForeignKeyConstraintDefinition fk:
                    // The referenced table is recorded only by name and is not checked to exist.
                    // SQL Server rejects a foreign key that points to a missing table.
                    t.Constraints.Add(new ConstraintDef { Name = kname ?? AutoName("FK", t.Name), Type = "F", Columns = fk.Columns.Count > 0 ? fk.Columns.Select(x => x.Value).ToList() : new List<string> { col.Name }, Definition = fk.ReferenceTableName.BaseIdentifier.Value });
                    break;
            }
        }

        bool ObjectExists(string name) => name.StartsWith("#") ? temps.ContainsKey(name) : FindObject(name, null) != null;

        void CreateTable(CreateTableStatement ct)
        {
            string name = ct.SchemaObjectName.BaseIdentifier.Value;
            if (ObjectExists(name)) throw new TsqlError(2714, $"There is already an object named '{name}' in the database.");
            var t = Define(name, ct.Definition);
            if (name.StartsWith("#"))
            {
                t.IsTemp = true; t.IdentityLast = long.MinValue;
                t.SqlName = "temp." + Q(name);
                Raw(t.CreateSql(t.SqlName));
                temps[name] = t;
                if (cur.ProcName != null) cur.TempTables.Add(name);
                return;
            }
            t.SqlName = Q(name);
            InTransaction(() =>
            {
                Raw(t.CreateSql(t.SqlName));
                DbInfo.SaveTable(conn, t, true);
            });
        }

        void InTransaction(Action a)
        {
            bool own = trancount == 0;
            if (own) Raw("BEGIN");
            try { a(); if (own) Raw("COMMIT"); }
            catch { if (own) TryRaw("ROLLBACK"); throw; }
            finally { db.Invalidate(); }
        }

        void SelectInto(SchemaObjectName into, QResult q, Translator tr)
        {
            string name = into.BaseIdentifier.Value;
            if (ObjectExists(name)) throw new TsqlError(2714, $"There is already an object named '{name}' in the database.");
            var t = new TableDef { Name = name };
            foreach (var c in q.Cols)
            {
                if (string.IsNullOrEmpty(c.Name)) throw new TsqlError(1038, "An object or column name is missing or empty.", 15, true);
                t.Columns.Add(new ColumnDef { Name = c.Name, Type = c.Type.IsNullType ? TType.Int : c.Type });
            }
            string src = tr.Conform(q, t.Columns.Select(c => c.Type).ToList(), t.Columns.Select((c, i) => "i" + i).ToList());
            if (name.StartsWith("#"))
            {
                t.IsTemp = true; t.IdentityLast = long.MinValue; t.SqlName = "temp." + Q(name);
                Raw(t.CreateSql(t.SqlName));
                temps[name] = t;
                if (cur.ProcName != null) cur.TempTables.Add(name);
            }
            else
            {
                t.SqlName = Q(name);
                InTransaction(() => { Raw(t.CreateSql(t.SqlName)); DbInfo.SaveTable(conn, t, true); });
            }
            Done(Exec($"INSERT INTO {t.SqlName} SELECT * FROM ({src})", tr, t));
        }

        /// <summary>Rebuilds a table after ALTER TABLE: new SQLite table, rows copied, indexes made again.</summary>
        void Rebuild(TableDef old, TableDef nt, Translator tr)
        {
            string tmp = (old.IsTemp ? "temp." : "") + Q("__rebuild_" + old.Name.TrimStart('#'));
            var indexes = old.IsTemp ? new List<ObjectDef>() : db.Objects.Values.Where(o => o.Type == "IX" && string.Equals(o.Parent, old.Name, StringComparison.OrdinalIgnoreCase)).ToList();
            InTransaction(() =>
            {
                Raw(nt.CreateSql(tmp));
                var cols = new List<string>(); var vals = new List<string>();
                foreach (var c in nt.Columns)
                {
                    var oc = old.Find(c.Name);
                    cols.Add(Q(c.Name));
                    if (oc != null) vals.Add(tr.Store(new Ex(Q(oc.Name), oc.Type), c.Type).Sql);
                    else vals.Add(DefaultOf(c, tr).Sql);
                }
                Exec($"INSERT INTO {tmp} ({string.Join(", ", cols)}) SELECT {string.Join(", ", vals)} FROM {old.SqlName}", tr, nt);
                Raw("DROP TABLE " + old.SqlName);
                Raw($"ALTER TABLE {tmp} RENAME TO {Q(old.Name)}");
                foreach (var ix in indexes)
                {
                    var ixCols = ix.Definition.Split('|')[1].Split(',');
                    if (ixCols.All(c => nt.Find(c) != null)) Raw(ix.Definition.Split('|')[2]);
                    else Exec("DELETE FROM __objects WHERE id = " + ix.Id, null);
                }
                if (!old.IsTemp) DbInfo.SaveTable(conn, nt, false);
            });
            if (old.IsTemp) temps[old.Name] = nt;
        }

        TableDef CopyDef(TableDef t) => new TableDef
        {
            Name = t.Name, SqlName = t.SqlName, IsTemp = t.IsTemp, IdentityLast = t.IdentityLast,
            Columns = t.Columns.Select(c => new ColumnDef { Name = c.Name, Type = c.Type, Nullable = c.Nullable, Identity = c.Identity, Seed = c.Seed, Incr = c.Incr, Default = c.Default, DefaultName = c.DefaultName }).ToList(),
            Constraints = t.Constraints.Select(k => new ConstraintDef { Name = k.Name, Type = k.Type, Columns = k.Columns.ToList(), Definition = k.Definition }).ToList()
        };

        void AlterTable(AlterTableStatement at)
        {
            string name = at.SchemaObjectName.BaseIdentifier.Value;
            var t = FindTable(name, null) ?? throw new TsqlError(4902, $"Cannot find the object \"{name}\" because it does not exist or you do not have permissions.");
            var tr = new Translator(this, cur);
            var nt = CopyDef(t);
            switch (at)
            {
                case AlterTableAddTableElementStatement add:
                    foreach (var cd in add.Definition.ColumnDefinitions) AddColumn(nt, cd);
                    foreach (var k in add.Definition.TableConstraints) AddConstraint(nt, k, null);
                    // When a CHECK or FOREIGN KEY constraint is added on its own, only the
                    // definition is saved and existing rows are not examined. SQL Server validates
                    // existing rows for a new constraint by default.
                    if (add.Definition.ColumnDefinitions.Count == 0 && nt.Constraints.Count(x => x.Type == "PK" || x.Type == "UQ") == t.Constraints.Count(x => x.Type == "PK" || x.Type == "UQ"))
                    {
                        if (!t.IsTemp) InTransaction(() => DbInfo.SaveTable(conn, nt, false)); else temps[name] = nt;
                        return;
                    }
                    break;
                case AlterTableDropTableElementStatement drop:
                    foreach (var el in drop.AlterTableDropTableElements)
                    {
                        string en = el.Name.Value;
                        if (el.TableElementType == TableElementType.Column)
                        {
                            var c = nt.Find(en);
                            if (c == null) { if (el.IsIfExists) continue; throw new TsqlError(4924, $"ALTER TABLE DROP COLUMN failed because column '{en}' does not exist in table '{name}'."); }
                            nt.Columns.Remove(c);
                            // Constraints that name the dropped column are removed silently. SQL
                            // Server refuses to drop a column while a constraint or default
                            // depends on it.
                            nt.Constraints.RemoveAll(k => k.Columns.Any(x => x.Equals(en, StringComparison.OrdinalIgnoreCase)));
                        }
                        else
                        {
                            int removed = nt.Constraints.RemoveAll(k => k.Name.Equals(en, StringComparison.OrdinalIgnoreCase));
                            foreach (var c in nt.Columns.Where(c => string.Equals(c.DefaultName, en, StringComparison.OrdinalIgnoreCase))) { c.Default = null; c.DefaultName = null; removed++; }
                            if (removed == 0 && !el.IsIfExists) throw new TsqlError(3728, $"'{en}' is not a constraint.");
                        }
                    }
                    break;
                case AlterTableAlterColumnStatement ac:
                    {
                        var c = nt.Find(ac.ColumnIdentifier.Value) ?? throw new TsqlError(4924, $"ALTER TABLE ALTER COLUMN failed because column '{ac.ColumnIdentifier.Value}' does not exist in table '{name}'.");
                        if (ac.DataType != null) c.Type = TType.FromDataType(ac.DataType, false);
                        if (ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NoOptionDefined || ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.Null || ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NotNull)
                            c.Nullable = ac.AlterTableAlterColumnOption != AlterTableAlterColumnOption.NotNull && !nt.Constraints.Any(k => k.Type == "PK" && k.Columns.Contains(c.Name, StringComparer.OrdinalIgnoreCase));
                        break;
                    }
                default: return;   // NOCHECK/CHECK CONSTRAINT, triggers on/off and the like are accepted as they are
            }
            Rebuild(t, nt, tr);
        }

        void DropTable(SchemaObjectName n, bool ifExists)
        {
            string name = n.BaseIdentifier.Value;
            var t = FindTable(name, null);
            if (t == null)
            {
                if (ifExists) return;
                throw new TsqlError(3701, $"Cannot drop the table '{name}', because it does not exist or you do not have permission.", 11);
            }
            if (t.IsTemp) { Raw("DROP TABLE " + t.SqlName); temps.Remove(name); return; }
            // No check is made for foreign keys in other tables that reference this one. SQL
            // Server refuses to drop a table that a FOREIGN KEY constraint references.
            InTransaction(() =>
            {
                Raw("DROP TABLE " + t.SqlName);
                string l = Translator.Lit(t.Name);
                Raw($"DELETE FROM __objects WHERE name = {l} OR parent = {l}; DELETE FROM __columns WHERE tbl = {l}; DELETE FROM __identity WHERE tbl = {l};");
            });
        }

        // ---------------------------------------------------------------- modules (procedures, functions, views, triggers)

        /// <summary>BACKUP DATABASE x TO DISK = 'file': a copy of the database file (SQLite VACUUM INTO) at that path of the server.</summary>
        void Backup(BackupDatabaseStatement bd)
        {
            var ne = Eval(bd.DatabaseName.ValueExpression ?? new StringLiteral { Value = bd.DatabaseName.Identifier.Value });
            string name = (string)Conv.Convert(ne.Value, ne.Type, TType.Str(true, 128), 0);
            var d = Engine.Find(name ?? "") ?? throw new TsqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.", 16, true);
            if (trancount > 0) throw new TsqlError(3021, "Cannot perform a backup or restore operation within a transaction.", 16, true);
            // Each device listed receives a full copy of the database. SQL Server instead stripes
            // one backup across all listed devices.
            foreach (var dev in bd.Devices)
            {
                var pe = Eval(dev.PhysicalDevice ?? dev.LogicalDevice.ValueExpression);
                string file = (string)Conv.Convert(pe.Value, pe.Type, TType.Str(true, 260), 0) ?? "";
                try
                {
                    // Any existing file is replaced, and what is written is a SQLite database
                    // file. SQL Server by default appends a backup set to existing media and
                    // writes its own backup format.
                    if (System.IO.File.Exists(file)) System.IO.File.Delete(file);
                    using var c = d == db ? null : Engine.OpenConnection(d, this);
                    using var cmd = (c ?? conn).CreateCommand();
                    cmd.CommandText = "VACUUM INTO @f";
                    cmd.Parameters.AddWithValue("@f", file);
                    cmd.ExecuteNonQuery();
                }
                catch (Exception e) when (e is System.IO.IOException || e is UnauthorizedAccessException || e is Microsoft.Data.Sqlite.SqliteException)
                {
                    Out.Add(new MessageEvent { Number = 3201, Class = 16, Message = $"Cannot open backup device '{file}'. Operating system error ({e.Message}).", Procedure = cur.ProcName ?? "", Line = bd.StartLine });
                    throw new TsqlError(3013, "BACKUP DATABASE is terminating abnormally.", 16, true);
                }
            }
            // SQL Server's message 3014 reports the number of pages, the elapsed time and the
            // throughput; this stub gives only the database name.
            Out.Add(new MessageEvent { Number = 3014, Class = 0, Message = $"BACKUP DATABASE successfully processed the database '{d.Name}'.", Procedure = cur.ProcName ?? "", Line = bd.StartLine });
        }

        void SaveModule(string name, string type, string parent, string text, bool create, bool alter)
        {
            var existing = FindObject(name, null);
            if (existing != null && !alter) throw new TsqlError(2714, $"There is already an object named '{name}' in the database.");
            if (existing == null && !create) throw new TsqlError(208, $"Invalid object name '{name}'.");
            if (existing != null && existing.Type != type) throw new TsqlError(2714, $"There is already an object named '{name}' in the database.");
            InTransaction(() =>
            {
                using var cmd = conn.CreateCommand();
                if (existing != null)
                {
                    cmd.CommandText = "UPDATE __objects SET definition = @d, parent = @p WHERE id = @id";
                    cmd.Parameters.AddWithValue("@id", existing.Id);
                }
                else
                {
                    cmd.CommandText = "INSERT INTO __objects(name, type, parent, definition, crdate) VALUES (@n, @t, @p, @d, @c)";
                    cmd.Parameters.AddWithValue("@n", name);
                    cmd.Parameters.AddWithValue("@t", type);
                    cmd.Parameters.AddWithValue("@c", Conv.DateToStorage(DateTime.Now));
                }
                cmd.Parameters.AddWithValue("@d", text);
                cmd.Parameters.AddWithValue("@p", (object)parent ?? DBNull.Value);
                cmd.ExecuteNonQuery();
            });
        }

        void DropModule(SchemaObjectName n, bool ifExists, string type, string what)
        {
            string name = n.BaseIdentifier.Value;
            var o = FindObject(name, null);
            if (o == null || !(o.Type == type || type == "FN" && (o.Type == "IF" || o.Type == "TF")))
            {
                if (ifExists) return;
                throw new TsqlError(3701, $"Cannot drop the {what} '{name}', because it does not exist or you do not have permission.", 11);
            }
            InTransaction(() => Raw("DELETE FROM __objects WHERE id = " + o.Id));
        }

        Flow Ddl(TSqlStatement st)
        {
            switch (st)
            {
                case CreateTableStatement ct: CreateTable(ct); break;
                case AlterTableStatement at: AlterTable(at); break;
                case DropTableStatement dt: foreach (var o in dt.Objects) DropTable(o, dt.IsIfExists); break;
                case TruncateTableStatement tt:
                    {
                        var t = FindTable(tt.TableName.BaseIdentifier.Value, null) ?? throw new TsqlError(4701, $"Cannot find the object \"{tt.TableName.BaseIdentifier.Value}\" because it does not exist or you do not have permissions.");
                        // Rows are deleted without checking for referencing foreign keys. SQL
                        // Server refuses TRUNCATE TABLE on a table that a FOREIGN KEY references.
                        Raw("DELETE FROM " + t.SqlName);
                        if (t.IsTemp) t.IdentityLast = long.MinValue; else Raw("DELETE FROM __identity WHERE tbl = " + Translator.Lit(t.Name));
                        break;
                    }
                case CreateIndexStatement ci:
                    {
                        string tn = ci.OnName.BaseIdentifier.Value;
                        var t = FindTable(tn, null) ?? throw new TsqlError(1088, $"Cannot find the object \"{tn}\" because it does not exist or you do not have permissions.");
                        var cols = ci.Columns.Select(c => c.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList();
                        foreach (var c in cols) if (t.Find(c) == null) throw new TsqlError(1911, $"Column name '{c}' does not exist in the target table or view.");
                        string ixName = (t.IsTemp ? "temp." : "") + Q(t.Name.TrimStart('#') + "." + ci.Name.Value);
                        string sql = $"CREATE {(ci.Unique ? "UNIQUE " : "")}INDEX {ixName} ON {Q(t.Name)} ({string.Join(", ", ci.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + (c.SortOrder == SortOrder.Descending ? " DESC" : "")))})";
                        try
                        {
                            if (t.IsTemp) { Raw(sql); break; }
                            if (FindObject(t.Name + "." + ci.Name.Value, null) != null) throw new TsqlError(1913, $"The operation failed because an index or statistics with name '{ci.Name.Value}' already exists on table '{t.Name}'.");
                            InTransaction(() =>
                            {
                                Raw(sql);
                                using var cmd = conn.CreateCommand();
                                cmd.CommandText = "INSERT INTO __objects(name, type, parent, definition, crdate) VALUES (@n, 'IX', @p, @d, @c)";
                                cmd.Parameters.AddWithValue("@n", ci.Name.Value);
                                cmd.Parameters.AddWithValue("@p", t.Name);
                                cmd.Parameters.AddWithValue("@d", (ci.Unique ? "UNIQUE" : "") + "|" + string.Join(",", cols) + "|" + sql);
                                cmd.Parameters.AddWithValue("@c", Conv.DateToStorage(DateTime.Now));
                                cmd.ExecuteNonQuery();
                            });
                        }
                        catch (Microsoft.Data.Sqlite.SqliteException e) when (e.Message.Contains("UNIQUE"))
                        {
                            throw new TsqlError(1505, $"The CREATE UNIQUE INDEX statement terminated because a duplicate key was found for the object name 'dbo.{t.Name}'.");
                        }
                        break;
                    }
                case DropIndexStatement di:
                    foreach (var c in di.DropIndexClauses)
                    {
                        string tn, ix;
                        if (c is DropIndexClause d) { tn = d.Object.BaseIdentifier.Value; ix = d.Index.Value; }
                        else { var b = ((BackwardsCompatibleDropIndexClause)c).Index; tn = b.BaseIdentifier.Value; ix = b.ChildIdentifier.Value; }
                        var o = FindObject(tn + "." + ix, "IX");
                        if (o == null) { if (di.IsIfExists) continue; throw new TsqlError(3701, $"Cannot drop the index '{tn}.{ix}', because it does not exist or you do not have permission.", 11); }
                        InTransaction(() => { Raw("DROP INDEX IF EXISTS " + Q(tn + "." + ix)); Raw("DELETE FROM __objects WHERE id = " + o.Id); });
                    }
                    break;
                case ProcedureStatementBody pb:
                    SaveModule(pb.ProcedureReference.Name.BaseIdentifier.Value, "P", null, Text(pb), !(pb is AlterProcedureStatement), !(pb is CreateProcedureStatement));
                    break;
                case FunctionStatementBody fb:
                    SaveModule(fb.Name.BaseIdentifier.Value, fb.ReturnType is ScalarFunctionReturnType ? "FN" : fb.ReturnType is SelectFunctionReturnType ? "IF" : "TF",
                        null, Text(fb), !(fb is AlterFunctionStatement), !(fb is CreateFunctionStatement));
                    break;
                case ViewStatementBody vb:
                    {
                        string vn = vb.SchemaObjectName.BaseIdentifier.Value;
                        new Translator(this, new Frame()).Query(vb.SelectStatement.QueryExpression, null, vb.SelectStatement.WithCtesAndXmlNamespaces);
                        SaveModule(vn, "V", null, Text(vb), !(vb is AlterViewStatement), !(vb is CreateViewStatement));
                        break;
                    }
                case TriggerStatementBody tb:
                    {
                        string table = tb.TriggerObject.Name.BaseIdentifier.Value;
                        if (FindTable(table, null) == null || table.StartsWith("#"))
                            throw new TsqlError(8197, $"The object '{table}' does not exist or is invalid for this operation.");
                        SaveModule(tb.Name.BaseIdentifier.Value, "TR", FindTable(table, null).Name, Text(tb), !(tb is AlterTriggerStatement), !(tb is CreateTriggerStatement));
                        break;
                    }
                case DropProcedureStatement dp: foreach (var o in dp.Objects) DropModule(o, dp.IsIfExists, "P", "procedure"); break;
                case DropFunctionStatement df: foreach (var o in df.Objects) DropModule(o, df.IsIfExists, "FN", "function"); break;
                case DropViewStatement dv: foreach (var o in dv.Objects) DropModule(o, dv.IsIfExists, "V", "view"); break;
                case DropTriggerStatement dtr: foreach (var o in dtr.Objects) DropModule(o, dtr.IsIfExists, "TR", "trigger"); break;
                // Only the name is used; file specifications and other CREATE DATABASE options are
                // ignored, and the database is always one SQLite file in the data folder.
                case CreateDatabaseStatement cd: Engine.CreateDatabase(cd.DatabaseName.Value); break;
                case DropDatabaseStatement dd:
                    foreach (var d in dd.Databases)
                        if (!Engine.DropDatabase(d.Value, db) && !dd.IsIfExists)
                            throw new TsqlError(3701, $"Cannot drop the database '{d.Value}', because it does not exist or you do not have permission.", 11);
                    break;
                case BackupDatabaseStatement bd: Backup(bd); break;
                case LabelStatement _: break;
                default:
                    throw new TsqlError(102, "Statement not supported by the stand-in: " + st.GetType().Name, 15, true);
            }
            return Flow.Next;
        }
    }
}
