// Stand-in for SQL Server (not the real product): turns T-SQL queries and expressions (ScriptDom trees)
// into SQLite SQL, keeping the T-SQL type of every expression so that conversions, '+' on strings,
// comparisons under the collation and the result column types follow SQL Server.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn.Engine
{
    public sealed class Ex
    {
        public string Sql; public TType T; public bool IsLit; public object Lit; public string Name;
        public string Coll;   // an explicit COLLATE name
        public Ex(string sql, TType t) { Sql = sql; T = t; }
        /// <summary>An explicit case-sensitive or binary collation (the default one is case-insensitive).</summary>
        public bool CaseSensitive => Coll != null && (Coll.IndexOf("_CS", StringComparison.OrdinalIgnoreCase) >= 0 || Coll.EndsWith("_BIN", StringComparison.OrdinalIgnoreCase) || Coll.EndsWith("_BIN2", StringComparison.OrdinalIgnoreCase));
    }

    public sealed class Col { public string Name; public TType Type; public string Sql; }
    public sealed class Src { public string Alias; public List<Col> Cols = new List<Col>(); public TableDef Table; }
    public sealed class Scope { public List<Src> Srcs = new List<Src>(); public Scope Outer; public List<OutCol> Out; }
    public sealed class OutCol { public string Name; public string SqlName; public TType Type; }

    public sealed class QResult
    {
        public string Sql; public List<OutCol> Cols = new List<OutCol>();
        public List<(string Var, AssignmentKind Kind, int Col)> Assigns;
        public bool AssignsDone;   // the query itself gives the variables their values, row by row
    }

    public sealed class Translator
    {
        readonly Session S;
        readonly Frame F;
        public readonly List<(string Param, string Var)> Binds = new List<(string, string)>();
        readonly Dictionary<string, string> varParams = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        readonly List<Dictionary<string, Src>> ctes = new List<Dictionary<string, Src>>();
        int aliasN;
        HashSet<string> liveVars;   // variables that a SELECT @v = ... assigns: read as they are at each row
        public HashSet<string> UpdatedColumns;   // UPDATE(col) inside a trigger
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        public Translator(Session s, Frame f) { S = s; F = f; }

        public static string Q(string n) => TableDef.Q(n);

        static TsqlError Err(int n, string m) => new TsqlError(n, m, 16, true);

        // ---------------------------------------------------------------- literals and variables

        public static string Lit(object v)
        {
            switch (v)
            {
                case null: return "NULL";
                case long l: return l.ToString(Inv);
                case double d:
                    if (double.IsNaN(d)) return "NULL";
                    if (double.IsInfinity(d)) return d > 0 ? "9e999" : "-9e999";
                    var s = d.ToString("R", Inv);
                    return s.Contains('.') || s.Contains('E') ? s : s + ".0";
                case byte[] b: return "X'" + Convert.ToHexString(b) + "'";
                default: return "'" + v.ToString().Replace("'", "''") + "'";
            }
        }

        public static Ex LitEx(object v, TType t) => new Ex(Lit(v), t) { IsLit = true, Lit = v };

        public string Param(string var)
        {
            if (!varParams.TryGetValue(var, out var p))
            {
                p = "@v" + varParams.Count;
                varParams[var] = p;
                Binds.Add((p, var));
            }
            return p;
        }

        Ex Var(string name)
        {
            var v = F.FindVar(name);
            if (v == null) throw new TsqlError(137, $"Must declare the scalar variable \"{name}\".", 15, true);
            if (liveVars != null && liveVars.Contains(v.Name)) return new Ex($"tsql_var({Lit(v.Name)})", v.Type);
            return new Ex(Param(v.Name), v.Type);
        }

        // ---------------------------------------------------------------- conversions

        public Ex Cast(Ex e, TType to, int style = 0)
        {
            if (to == null || to.IsNullType) return e;
            if (e.T.IsNullType) return new Ex("NULL", to) { IsLit = true, Name = e.Name };
            var from = e.T;
            if (e.IsLit)
            {
                var v = Conv.Convert(e.Lit, from, to, style);
                var r = LitEx(v, to); r.Name = e.Name; return r;
            }
            bool same = from.Kind == to.Kind && from.Size == to.Size && from.Prec == to.Prec && from.Scale == to.Scale;
            if (same) return e;
            if (from.IsInteger && to.IsInteger && to.Kind != SqlKind.Bit && to.Precedence >= from.Precedence) return new Ex(e.Sql, to) { Name = e.Name };
            if (from.IsInteger && (to.IsApprox || to.IsExact && to.Prec - to.Scale >= 19)) return new Ex("CAST(" + e.Sql + " AS REAL)", to) { Name = e.Name };
            if (from.IsApprox && to.IsApprox) return new Ex(e.Sql, to) { Name = e.Name };
            if (from.IsString && to.IsString && !to.IsFixedChar && (to.Size < 0 || from.Size > 0 && from.Size <= to.Size)) return new Ex(e.Sql, to) { Name = e.Name };
            if (from.IsDate && to.IsDate && (to.Kind == SqlKind.DateTime || to.Kind == SqlKind.DateTime2) && from.Kind != SqlKind.Time) return new Ex(e.Sql, to) { Name = e.Name };
            if (from.IsBinary && to.IsBinary) return new Ex(e.Sql, to) { Name = e.Name };
            return new Ex($"tsql_conv({e.Sql}, '{from.Code}', '{to.Code}', {style})", to) { Name = e.Name };
        }

        /// <summary>A value going into a column: as Cast, but a string or binary value longer than the column
        /// is error 8152 (trailing spaces aside), as SQL Server gives.</summary>
        public Ex Store(Ex e, TType to)
        {
            bool bounded = (to.IsString || to.Kind == SqlKind.Binary || to.Kind == SqlKind.VarBinary) && to.Size > 0;
            if (!bounded || e.T.IsNullType || (e.T.IsString && to.IsString || e.T.IsBinary && to.IsBinary) && e.T.Size > 0 && e.T.Size <= to.Size)
                return Cast(e, to);
            var wide = Cast(e, to.IsString ? TType.Str(to.IsUnicode, -1) : TType.Of(SqlKind.VarBinary, -1));
            var fitType = to.IsString ? TType.Str(to.IsUnicode, to.Size) : TType.Of(SqlKind.VarBinary, to.Size);
            var fit = wide.IsLit ? LitEx(Functions.Fit(wide.Lit, to.Size), fitType) : new Ex($"tsql_fit({wide.Sql}, {to.Size})", fitType);
            fit.Name = e.Name;
            return Cast(fit, to);
        }

        /// <summary>Brings two operands to the type SQL Server compares them in.</summary>
        (Ex, Ex) Unify(Ex a, Ex b)
        {
            if (a.T.IsNullType || b.T.IsNullType) return (a, b);
            if (a.T.IsString && b.T.IsString) return (a, b);
            if (a.T.IsNumeric && b.T.IsNumeric) return (a, b);
            if (a.T.IsDate && b.T.IsDate) return (a, b);
            var t = TType.Higher(a.T, b.T);
            return (a.T.Kind == t.Kind ? a : Cast(a, t), b.T.Kind == t.Kind ? b : Cast(b, t));
        }

        string Cmp(Ex a, string op, Ex b)
        {
            (a, b) = Unify(a, b);
            bool str = (a.T.IsString || a.T.Kind == SqlKind.UniqueIdentifier) && (b.T.IsString || b.T.Kind == SqlKind.UniqueIdentifier || b.T.IsNullType);
            return "(" + a.Sql + " " + op + " " + b.Sql + (str ? Collate(a, b) : "") + ")";
        }

        /// <summary>
        /// Only case sensitivity is taken from an explicit collation, to choose between two SQLite
        /// collations. SQL Server also applies the collation's accent, kana and width rules and its
        /// code page.
        /// </summary>
        static string Collate(Ex a, Ex b = null) => a.CaseSensitive || b != null && b.CaseSensitive ? " COLLATE TSQL_CS" : " COLLATE TSQL";

        public Ex X(ScalarExpression e, Scope sc)
        {
            var x = X0(e, sc);
            if (e is PrimaryExpression pe && pe.Collation != null)
            {
                if (!x.T.IsString && !x.T.IsNullType) throw Err(447, $"Expression type {x.T.Kind.ToString().ToLowerInvariant()} is invalid for COLLATE clause.");
                x = new Ex(x.Sql, x.T) { IsLit = x.IsLit, Lit = x.Lit, Name = x.Name, Coll = pe.Collation.Value };
            }
            return x;
        }

        // ---------------------------------------------------------------- scalar expressions

        Ex X0(ScalarExpression e, Scope sc)
        {
            switch (e)
            {
                case IntegerLiteral il:
                    {
                        // An integer literal outside the int range is typed bigint here. SQL
                        // Server types it numeric instead, so 3000000000 is bigint here but
                        // numeric(10,0) in SQL Server.
                        if (long.TryParse(il.Value, NumberStyles.None, Inv, out var l))
                            return LitEx(l, l >= int.MinValue && l <= int.MaxValue ? TType.Int : TType.BigInt);
                        // A literal beyond the bigint range is held as a double, so digits past
                        // about 15 to 17 are lost. SQL Server keeps such a literal as an exact
                        // numeric.
                        return LitEx(double.Parse(il.Value, Inv), TType.Of(SqlKind.Numeric, 0, Math.Min(38, il.Value.Length), 0));
                    }
                case NumericLiteral nl:
                    {
                        var v = nl.Value; int dot = v.IndexOf('.');
                        int scale = dot < 0 ? 0 : v.Length - dot - 1;
                        int prec = Math.Max(1, v.Replace(".", "").TrimStart('0').Length);
                        // The value is held as a double, so a literal such as 0.1 is not exact
                        // here, as it is in SQL Server's decimal. The money literal below is held
                        // the same way.
                        return LitEx(double.Parse(v, Inv), TType.Of(SqlKind.Numeric, 0, Math.Max(prec, scale), scale));
                    }
                case RealLiteral rl: return LitEx(double.Parse(rl.Value, Inv), TType.Float);
                case MoneyLiteral ml: return LitEx(double.Parse(ml.Value.TrimStart('$', '£', '€'), Inv), TType.Money);
                case StringLiteral sl: return LitEx(sl.Value, TType.Str(sl.IsNational, sl.Value.Length));
                case NullLiteral _: return new Ex("NULL", TType.Null) { IsLit = true };
                case BinaryLiteral bl:
                    {
                        var hex = bl.Value.Substring(2);
                        if (hex.Length % 2 == 1) hex = "0" + hex;
                        var bytes = Convert.FromHexString(hex);
                        return LitEx(bytes, TType.Of(SqlKind.VarBinary, Math.Max(1, bytes.Length)));
                    }
                case VariableReference vr: return Var(vr.Name);
                case GlobalVariableExpression gv: return Global(gv.Name);
                case ColumnReferenceExpression cr: return Column(cr, sc);
                case ParenthesisExpression pe: { var x = X(pe.Expression, sc); return new Ex("(" + x.Sql + ")", x.T) { IsLit = x.IsLit, Lit = x.Lit, Name = x.Name, Coll = x.Coll }; }
                case UnaryExpression ue:
                    {
                        var x = X(ue.Expression, sc);
                        if (ue.UnaryExpressionType == UnaryExpressionType.Positive) return x;
                        if (x.T.IsString) x = Cast(x, TType.Float);
                        if (x.IsLit && x.Lit is long ll) return LitEx(ue.UnaryExpressionType == UnaryExpressionType.Negative ? -ll : ~ll, x.T);
                        if (x.IsLit && x.Lit is double dd && ue.UnaryExpressionType == UnaryExpressionType.Negative) return LitEx(-dd, x.T);
                        return new Ex((ue.UnaryExpressionType == UnaryExpressionType.Negative ? "(-" : "(~") + x.Sql + ")", x.T);
                    }
                case BinaryExpression be: return Binary(be, sc);
                case CastCall cc: return Cast(X(cc.Parameter, sc), TType.FromDataType(cc.DataType, true));
                case TryCastCall tc: return Cast(X(tc.Parameter, sc), TType.FromDataType(tc.DataType, true));
                case ConvertCall cv: return Cast(X(cv.Parameter, sc), TType.FromDataType(cv.DataType, true), cv.Style == null ? 0 : (int)Functions.ToLong(ConstValue(cv.Style, sc)));
                case TryConvertCall tv: return Cast(X(tv.Parameter, sc), TType.FromDataType(tv.DataType, true), tv.Style == null ? 0 : (int)Functions.ToLong(ConstValue(tv.Style, sc)));
                case CoalesceExpression ce:
                    {
                        var xs = ce.Expressions.Select(x => X(x, sc)).ToList();
                        var t = xs.Select(x => x.T).Aggregate(TType.Higher);
                        return new Ex("coalesce(" + string.Join(", ", xs.Select(x => Cast(x, t).Sql)) + ")", t);
                    }
                case NullIfExpression ni:
                    {
                        var a = X(ni.FirstExpression, sc); var b = X(ni.SecondExpression, sc);
                        return new Ex("(CASE WHEN " + Cmp(a, "=", b) + " THEN NULL ELSE " + a.Sql + " END)", a.T);
                    }
                case IIfCall ii:
                    return Case(new[] { (B(ii.Predicate, sc), X(ii.ThenExpression, sc)) }, X(ii.ElseExpression, sc));
                case SearchedCaseExpression sce:
                    return Case(sce.WhenClauses.Select(w => (B(w.WhenExpression, sc), X(w.ThenExpression, sc))).ToList(),
                        sce.ElseExpression == null ? null : X(sce.ElseExpression, sc));
                case SimpleCaseExpression sme:
                    {
                        var input = X(sme.InputExpression, sc);
                        return Case(sme.WhenClauses.Select(w => (Cmp(input, "=", X(w.WhenExpression, sc)), X(w.ThenExpression, sc))).ToList(),
                            sme.ElseExpression == null ? null : X(sme.ElseExpression, sc));
                    }
                case ScalarSubquery sq: return Subquery(sq.QueryExpression, sc);
                case LeftFunctionCall lf: return StrFn("tsql_left", lf.Parameters, sc);
                case RightFunctionCall rf: return StrFn("tsql_right", rf.Parameters, sc);
                case FunctionCall fc: return Function(fc, sc);
                case ParameterlessCall pc:
                    if (pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp) return new Ex("tsql_getdate()", TType.DateTime);
                    return new Ex("tsql_session('USER')", TType.Of(SqlKind.NVarChar, 128));
                case OdbcFunctionCall _: throw Err(102, "ODBC functions are not supported.");
                default: throw Err(102, "Unsupported expression: " + e.GetType().Name);
            }
        }

        /// <summary>Value of a constant expression known while translating (CONVERT styles, TOP without variables).</summary>
        object ConstValue(ScalarExpression e, Scope sc)
        {
            var x = X(e, sc);
            if (x.IsLit) return x.Lit;
            throw Err(102, "A constant expression is required here.");
        }

        Ex Case(IList<(string Cond, Ex Val)> whens, Ex els)
        {
            var t = whens.Select(w => w.Val.T).Concat(els != null ? new[] { els.T } : new TType[0]).Aggregate(TType.Higher);
            var sb = new StringBuilder("(CASE");
            foreach (var w in whens) sb.Append(" WHEN ").Append(w.Cond).Append(" THEN ").Append(Cast(w.Val, t).Sql);
            if (els != null) sb.Append(" ELSE ").Append(Cast(els, t).Sql);
            return new Ex(sb.Append(" END)").ToString(), t);
        }

        Ex Global(string name)
        {
            switch (name.ToUpperInvariant())
            {
                case "@@IDENTITY": return new Ex("tsql_session('IDENTITY')", TType.Of(SqlKind.Numeric, 0, 38, 0));
                case "@@ROWCOUNT": return new Ex("tsql_session('ROWCOUNT')", TType.Int);
                case "@@ERROR": return new Ex("tsql_session('ERROR')", TType.Int);
                case "@@FETCH_STATUS": return new Ex("tsql_session('FETCH_STATUS')", TType.Int);
                case "@@TRANCOUNT": return new Ex("tsql_session('TRANCOUNT')", TType.Int);
                case "@@SPID": return new Ex("tsql_session('SPID')", TType.SmallInt);
                case "@@NESTLEVEL": return new Ex("tsql_session('NESTLEVEL')", TType.Int);
                // The value is fixed at 7 here. SQL Server reports the current SET DATEFIRST
                // setting.
                case "@@DATEFIRST": return LitEx(7L, TType.TinyInt);
                case "@@VERSION": return LitEx("Microsoft SQL Server stand-in on SQLite", TType.Of(SqlKind.NVarChar, 300));
                // @@SERVICENAME gives the machine name here. SQL Server gives the instance's
                // service name, which is MSSQLSERVER for a default instance.
                case "@@SERVERNAME": case "@@SERVICENAME": return LitEx(Environment.MachineName, TType.Of(SqlKind.NVarChar, 128));
                // @@LANGID and @@LANGUAGE are fixed values here. SQL Server changes them with SET
                // LANGUAGE.
                case "@@LANGID": return LitEx(0L, TType.SmallInt);
                case "@@LANGUAGE": return LitEx("us_english", TType.Of(SqlKind.NVarChar, 128));
                case "@@MAX_PRECISION": return LitEx(38L, TType.TinyInt);
                default: throw Err(137, $"Must declare the scalar variable \"{name}\".");
            }
        }

        Ex Binary(BinaryExpression be, Scope sc)
        {
            var a = X(be.FirstExpression, sc); var b = X(be.SecondExpression, sc);
            var op = be.BinaryExpressionType;
            if (op == BinaryExpressionType.Add && (a.T.IsString || a.T.IsNullType) && (b.T.IsString || b.T.IsNullType) && !(a.T.IsNullType && b.T.IsNullType))
            {
                var st = a.T.IsNullType ? b.T : b.T.IsNullType ? a.T : a.T;
                bool uni = a.T.IsUnicode || b.T.IsUnicode;
                int size = a.T.Size < 0 || b.T.Size < 0 || a.T.IsNullType || b.T.IsNullType ? (st.Size < 0 ? -1 : st.Size) : a.T.Size + b.T.Size;
                if (a.IsLit && b.IsLit && a.Lit is string sa && b.Lit is string sb2) return LitEx(sa + sb2, TType.Str(uni, size));
                return new Ex("(" + a.Sql + " || " + b.Sql + ")", TType.Str(uni, size));
            }
            // Adding or subtracting a number is accepted here for every date kind. SQL Server
            // allows it only for datetime and smalldatetime; date, datetime2 and time give an
            // operand type clash.
            if ((op == BinaryExpressionType.Add || op == BinaryExpressionType.Subtract) && (a.T.IsDate || b.T.IsDate))
            {
                var d = a.T.IsDate ? a : b; var n = a.T.IsDate ? b : a;
                if (d == b && op == BinaryExpressionType.Subtract) throw Err(8117, "Operand data type is invalid for subtract operator.");
                if (n.T.IsDate)
                    return new Ex($"tsql_conv((julianday({a.Sql}) - julianday({b.Sql})), 'float', 'datetime', 0)", TType.DateTime);
                if (n.T.IsString) n = Cast(n, TType.Float);
                var ns = op == BinaryExpressionType.Subtract ? "(-(" + n.Sql + "))" : n.Sql;
                return new Ex($"tsql_dateadd('millisecond', round(({ns}) * 86400000.0), {d.Sql})", d.T);
            }
            var t = TType.Higher(a.T, b.T);
            if (!t.IsNumeric)
            {
                if (t.IsNullType) return new Ex("NULL", TType.Int) { IsLit = true };
                throw Err(8117, $"Operand data type {t.Kind.ToString().ToLowerInvariant()} is invalid for {op.ToString().ToLowerInvariant()} operator.");
            }
            if (t.Kind == SqlKind.Bit) t = TType.Int;
            if (t.IsExact && (t.Kind == SqlKind.Decimal || t.Kind == SqlKind.Numeric))
            {
                // Result precision of decimal arithmetic, roughly as SQL Server sets it.
                int s1 = a.T.IsExact ? a.T.Scale : 0, s2 = b.T.IsExact ? b.T.Scale : 0;
                int scale = op == BinaryExpressionType.Multiply ? s1 + s2 : op == BinaryExpressionType.Divide ? Math.Max(6, s1 + (b.T.IsExact ? b.T.Prec : 10) + 1) : Math.Max(s1, s2);
                // The precision is always 38 and the scale is capped at 20, and the value is
                // computed as an SQLite number rather than an exact decimal. SQL Server sets the
                // precision from the operands, for example p1+p2+1 for multiply. When that passes
                // 38 it lowers the scale, not below 6. So decimal(5,2)*decimal(5,2) is
                // decimal(11,4) in SQL Server but decimal(38,4) here.
                t = TType.Of(SqlKind.Decimal, 0, 38, Math.Min(scale, 20));
            }
            a = a.T.IsNumeric && !a.T.IsNullType ? a : Cast(a, t);
            b = b.T.IsNumeric && !b.T.IsNullType ? b : Cast(b, t);
            string sop;
            switch (op)
            {
                case BinaryExpressionType.Add: sop = "+"; break;
                case BinaryExpressionType.Subtract: sop = "-"; break;
                case BinaryExpressionType.Multiply: sop = "*"; break;
                case BinaryExpressionType.Divide:
                    if (!t.IsInteger && !a.T.IsApprox && !b.T.IsApprox && a.T.IsInteger) a = new Ex("CAST(" + a.Sql + " AS REAL)", a.T);
                    return new Ex($"(CASE WHEN {b.Sql} = 0 THEN tsql_div0() ELSE {a.Sql} / {b.Sql} END)", t);
                // A float operand is accepted here. SQL Server rejects float operands of % as
                // incompatible with the modulo operator.
                case BinaryExpressionType.Modulo:
                    return new Ex($"(CASE WHEN {b.Sql} = 0 THEN tsql_div0() ELSE {a.Sql} % {b.Sql} END)", t);
                case BinaryExpressionType.BitwiseAnd: sop = "&"; break;
                case BinaryExpressionType.BitwiseOr: sop = "|"; break;
                case BinaryExpressionType.BitwiseXor: return new Ex($"(({a.Sql} | {b.Sql}) - ({a.Sql} & {b.Sql}))", t);
                default: throw Err(102, "Unsupported operator " + op);
            }
            return new Ex("(" + a.Sql + " " + sop + " " + b.Sql + ")", t);
        }

        Ex StrFn(string fn, IList<ScalarExpression> ps, Scope sc)
        {
            var s = X(ps[0], sc);
            if (!s.T.IsString) s = Cast(s, TType.Str(false, 30));
            var n = X(ps[1], sc);
            return new Ex($"{fn}({s.Sql}, {n.Sql})", s.T.IsNullType ? TType.Str(false, 1) : s.T);
        }

        Ex AsString(Ex e) => e.T.IsString ? e : e.T.IsNullType ? new Ex("NULL", TType.Str(false, 1)) : Cast(e, TType.Str(e.T.IsUnicode, 30));

        static readonly HashSet<string> Aggregates = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "SUM", "COUNT", "AVG", "MIN", "MAX", "COUNT_BIG", "STDEV", "STDEVP", "VAR", "VARP", "STRING_AGG" };

        Ex Function(FunctionCall fc, Scope sc)
        {
            string name = fc.FunctionName.Value.ToUpperInvariant();
            var ps = fc.Parameters;
            if (fc.CallTarget != null)
            {
                if (fc.CallTarget is MultiPartIdentifierCallTarget mt)
                    return Udf(mt.MultiPartIdentifier.Identifiers.Last().Value, fc.FunctionName.Value, ps, sc);
                throw Err(102, "Method calls are not supported.");
            }
            if (Aggregates.Contains(name)) return Aggregate(fc, name, sc);
            if (fc.OverClause != null) return Window(fc, name, sc);
            Ex A(int i) => X(ps[i], sc);
            string Part(int i) => Functions.Part(ps[i] is ColumnReferenceExpression c ? c.MultiPartIdentifier.Identifiers.Last().Value : ps[i] is IdentifierLiteral il ? il.Value : ConstValue(ps[i], sc).ToString());
            Ex Date(int i) { var d = A(i); return d.T.IsDate ? d : Cast(d, TType.DateTime); }
            switch (name)
            {
                // SYSDATETIME is typed datetime here. In SQL Server it returns datetime2(7).
                case "GETDATE": case "SYSDATETIME": case "CURRENT_TIMESTAMP": return new Ex("tsql_getdate()", TType.DateTime);
                // SYSUTCDATETIME is typed datetime here. In SQL Server it returns datetime2(7).
                case "GETUTCDATE": case "SYSUTCDATETIME": return new Ex("tsql_getutcdate()", TType.DateTime);
                case "ISNULL":
                    {
                        var a = A(0); var b = A(1);
                        var t = a.T.IsNullType ? b.T : a.T;
                        return new Ex("ifnull(" + a.Sql + ", " + Cast(b, t).Sql + ")", t);
                    }
                // The result is datetime unless the input is date or smalldatetime. SQL Server
                // returns the input's own type, so datetime2 and time stay as they are.
                case "DATEADD": { var d = Date(2); var n = A(1); if (n.T.IsString) n = Cast(n, TType.Int); return new Ex($"tsql_dateadd('{Part(0)}', {n.Sql}, {d.Sql})", d.T.Kind == SqlKind.Date || d.T.Kind == SqlKind.SmallDateTime ? d.T : TType.DateTime); }
                case "DATEDIFF": return new Ex($"tsql_datediff('{Part(0)}', {Date(1).Sql}, {Date(2).Sql})", TType.Int);
                case "DATEPART": return new Ex($"tsql_datepart('{Part(0)}', {Date(1).Sql})", TType.Int);
                case "DATENAME": return new Ex($"tsql_datename('{Part(0)}', {Date(1).Sql})", TType.Of(SqlKind.NVarChar, 30));
                case "YEAR": return new Ex($"tsql_datepart('year', {Date(0).Sql})", TType.Int);
                case "MONTH": return new Ex($"tsql_datepart('month', {Date(0).Sql})", TType.Int);
                case "DAY": return new Ex($"tsql_datepart('day', {Date(0).Sql})", TType.Int);
                // Any second argument is ignored. SQL Server's EOMONTH(start, months) first adds
                // that many months.
                case "EOMONTH": return new Ex($"tsql_conv(tsql_dateadd('day', -1, tsql_dateadd('month', 1, tsql_dateadd('day', 1 - tsql_datepart('day', {Date(0).Sql}), {Date(0).Sql}))), 'datetime', 'date', 0)", TType.Of(SqlKind.Date));
                case "ISDATE": return new Ex($"tsql_isdate({A(0).Sql})", TType.Int);
                case "ISNUMERIC": return new Ex($"tsql_isnumeric({A(0).Sql})", TType.Int);
                case "LEN": return new Ex($"tsql_len({AsString(A(0)).Sql})", TType.Int);
                case "DATALENGTH": return new Ex($"tsql_datalength({A(0).Sql})", TType.Int);
                case "SUBSTRING": { var s = AsString(A(0)); return new Ex($"tsql_substring({s.Sql}, {A(1).Sql}, {A(2).Sql})", s.T); }
                case "CHARINDEX": { var f = AsString(A(0)); var s = AsString(A(1)); return new Ex($"tsql_charindex({f.Sql}, {s.Sql}, {(ps.Count > 2 ? A(2).Sql : "NULL")}, {(f.CaseSensitive || s.CaseSensitive ? 1 : 0)})", TType.Int); }
                case "PATINDEX": return new Ex($"tsql_charindex({AsString(A(0)).Sql}, {AsString(A(1)).Sql}, NULL, 0)", TType.Int);
                case "SPACE": return new Ex($"tsql_space({A(0).Sql})", TType.Str(false, 8000));
                case "CHAR": return new Ex($"tsql_char({A(0).Sql})", TType.Of(SqlKind.Char, 1));
                case "NCHAR": return new Ex($"tsql_char({A(0).Sql})", TType.Of(SqlKind.NChar, 1));
                case "ASCII": case "UNICODE": return new Ex($"tsql_ascii({AsString(A(0)).Sql})", TType.Int);
                case "LTRIM": case "RTRIM": case "UPPER": case "LOWER": case "REVERSE":
                    { var s = AsString(A(0)); return new Ex($"tsql_{name.ToLowerInvariant()}({s.Sql})", s.T); }
                case "TRIM": { var s = AsString(A(0)); return new Ex($"tsql_ltrim(tsql_rtrim({s.Sql}))", s.T); }
                case "REPLACE":
                    {
                        var s = AsString(A(0)); var f = AsString(A(1));
                        bool cs = s.CaseSensitive || f.CaseSensitive;
                        return new Ex($"tsql_replace({s.Sql}, {f.Sql}, {AsString(A(2)).Sql}, {(cs ? 1 : 0)})", TType.Str(s.T.IsUnicode, s.T.Size < 0 ? -1 : 8000)) { Coll = s.Coll ?? f.Coll };
                    }
                case "REPLICATE": { var s = AsString(A(0)); return new Ex($"tsql_replicate({s.Sql}, {A(1).Sql})", TType.Str(s.T.IsUnicode, -1)); }
                case "STUFF": { var s = AsString(A(0)); return new Ex($"tsql_stuff({s.Sql}, {A(1).Sql}, {A(2).Sql}, {AsString(A(3)).Sql})", TType.Str(s.T.IsUnicode, -1)); }
                case "STR": return new Ex($"tsql_str({Cast(A(0), TType.Float).Sql}, {(ps.Count > 1 ? A(1).Sql : "NULL")}, {(ps.Count > 2 ? A(2).Sql : "NULL")})", TType.Str(false, 10));
                case "CONCAT":
                    {
                        var xs = ps.Select(p => AsString(X(p, sc))).ToList();
                        return new Ex("(" + string.Join(" || ", xs.Select(x => "ifnull(" + x.Sql + ", '')")) + ")", TType.Str(xs.Any(x => x.T.IsUnicode), 8000));
                    }
                // Any second argument is ignored, so brackets are always used. SQL Server accepts
                // a quote character as the second argument and returns NULL when the input is
                // longer than 128 characters.
                case "QUOTENAME": { var s = AsString(A(0)); return new Ex($"('[' || tsql_replace({s.Sql}, ']', ']]', 1) || ']')", TType.Of(SqlKind.NVarChar, 258)); }
                case "ROUND": { var x = A(0); if (x.T.IsString) x = Cast(x, TType.Float); return new Ex($"tsql_round({x.Sql}, {A(1).Sql}, {(ps.Count > 2 ? A(2).Sql : "0")})", x.T); }
                case "ABS": case "FLOOR": case "CEILING": case "SIGN":
                    { var x = A(0); if (x.T.IsString) x = Cast(x, TType.Float); return new Ex($"tsql_{name.ToLowerInvariant()}({x.Sql})", x.T); }
                // Every integer base gives int here. SQL Server returns bigint for a bigint base.
                case "POWER": { var x = A(0); if (x.T.IsString) x = Cast(x, TType.Float); return new Ex($"tsql_power({x.Sql}, {A(1).Sql})", x.T.IsInteger ? TType.Int : x.T); }
                // A second argument of LOG is ignored, whereas SQL Server takes it as the base.
                // ASIN, ACOS, ATN2, COT, DEGREES, RADIANS and SQUARE are missing from this list
                // and reach the default case.
                case "SQRT": case "EXP": case "LOG": case "LOG10": case "SIN": case "COS": case "TAN": case "ATAN":
                    return new Ex($"tsql_math('{name}', {A(0).Sql})", TType.Float);
                case "PI": return LitEx(Math.PI, TType.Float);
                // A seed argument is ignored. In SQL Server, RAND(seed) starts a repeatable
                // sequence.
                case "RAND": return new Ex("tsql_rand()", TType.Float);
                case "NEWID": return new Ex("tsql_newid()", TType.UniqueIdentifier);
                case "OBJECT_ID": return new Ex($"tsql_object_id({AsString(A(0)).Sql}, {(ps.Count > 1 ? AsString(A(1)).Sql : "NULL")})", TType.Int);
                case "DB_ID": return new Ex($"tsql_db_id({(ps.Count > 0 ? AsString(A(0)).Sql : "NULL")})", TType.SmallInt);
                // Any argument is ignored, so the current database is always named. SQL Server's
                // DB_NAME(id) names the database with that id.
                case "DB_NAME": return new Ex("tsql_session('DB_NAME')", TType.Of(SqlKind.NVarChar, 128));
                // Any argument is ignored. In SQL Server, USER_NAME(id) and SUSER_SNAME(sid) name
                // the principal that is passed.
                case "USER_NAME": case "SUSER_SNAME": case "SUSER_NAME": case "CURRENT_USER": case "SYSTEM_USER":
                    return new Ex("tsql_session('USER')", TType.Of(SqlKind.NVarChar, 128));
                // The name of the machine running this code is returned. SQL Server returns the
                // workstation name that the client supplied.
                case "HOST_NAME": return LitEx(Environment.MachineName, TType.Of(SqlKind.NVarChar, 128));
                case "APP_NAME": return LitEx("", TType.Of(SqlKind.NVarChar, 128));
                case "SCOPE_IDENTITY": return new Ex("tsql_session('SCOPE_IDENTITY')", TType.Of(SqlKind.Numeric, 0, 38, 0));
                case "IDENT_CURRENT": return new Ex($"tsql_session('IDENT_CURRENT:' || {AsString(A(0)).Sql})", TType.Of(SqlKind.Numeric, 0, 38, 0));
                case "ERROR_MESSAGE": return new Ex("tsql_session('ERROR_MESSAGE')", TType.Of(SqlKind.NVarChar, 4000));
                case "ERROR_NUMBER": return new Ex("tsql_session('ERROR_NUMBER')", TType.Int);
                case "ERROR_SEVERITY": return new Ex("tsql_session('ERROR_SEVERITY')", TType.Int);
                case "ERROR_STATE": return new Ex("tsql_session('ERROR_STATE')", TType.Int);
                case "ERROR_LINE": return new Ex("tsql_session('ERROR_LINE')", TType.Int);
                case "ERROR_PROCEDURE": return new Ex("tsql_session('ERROR_PROCEDURE')", TType.Of(SqlKind.NVarChar, 128));
                case "COLUMNPROPERTY": return new Ex($"tsql_colprop({Cast(A(0), TType.Int).Sql}, {AsString(A(1)).Sql}, {AsString(A(2)).Sql})", TType.Int);
                case "COL_LENGTH": return new Ex($"tsql_session('COL_LENGTH:' || {AsString(A(0)).Sql} || '|' || {AsString(A(1)).Sql})", TType.SmallInt);
                default:
                    // An unqualified call to a user function is accepted here. SQL Server requires
                    // a scalar user function to be called with its schema and gives error 195
                    // otherwise.
                    if (S.FindObject(name, "FN") != null) return Udf("dbo", fc.FunctionName.Value, ps, sc);
                    throw Err(195, $"'{fc.FunctionName.Value}' is not a recognized built-in function name.");
            }
        }

        Ex Aggregate(FunctionCall fc, string name, Scope sc)
        {
            bool distinct = fc.UniqueRowFilter == UniqueRowFilter.Distinct;
            string d = distinct ? "DISTINCT " : "";
            string over = fc.OverClause != null ? " " + Over(fc.OverClause, sc) : "";
            if (name == "COUNT" || name == "COUNT_BIG")
            {
                var p = fc.Parameters[0];
                string arg = p is ColumnReferenceExpression c && c.ColumnType == ColumnType.Wildcard ? "*" : X(p, sc).Sql;
                return new Ex($"count({d}{arg}){over}", name == "COUNT" ? TType.Int : TType.BigInt);
            }
            var x = X(fc.Parameters[0], sc);
            switch (name)
            {
                case "SUM":
                    {
                        var t = x.T.IsInteger ? (x.T.Kind == SqlKind.BigInt ? TType.BigInt : TType.Int)
                              : x.T.Kind == SqlKind.Decimal || x.T.Kind == SqlKind.Numeric ? TType.Of(SqlKind.Decimal, 0, 38, x.T.Scale)
                              : x.T.Kind == SqlKind.SmallMoney ? TType.Money : x.T.IsString ? TType.Float : x.T.IsNullType ? TType.Int : x.T;
                        // A string argument is converted to float and summed. SQL Server rejects
                        // SUM and AVG on varchar or nvarchar with error 8117.
                        if (x.T.IsString) x = Cast(x, TType.Float);
                        return new Ex($"sum({d}{x.Sql}){over}", t);
                    }
                case "AVG":
                    {
                        if (x.T.IsString) x = Cast(x, TType.Float);
                        var t = x.T.IsInteger ? (x.T.Kind == SqlKind.BigInt ? TType.BigInt : TType.Int)
                              : x.T.Kind == SqlKind.Decimal || x.T.Kind == SqlKind.Numeric ? TType.Of(SqlKind.Decimal, 0, 38, Math.Max(6, (int)x.T.Scale)) : x.T;
                        string s = $"avg({d}{x.Sql}){over}";
                        return new Ex(x.T.IsInteger ? "CAST(" + s + " AS INTEGER)" : s, t);
                    }
                case "MIN": case "MAX":
                    return new Ex($"{name.ToLowerInvariant()}({d}{x.Sql}{(x.T.IsString ? " COLLATE TSQL" : "")}){over}", x.T);
                case "STRING_AGG":
                    // A WITHIN GROUP ordering is not read, so the order of the pieces is whatever
                    // SQLite's group_concat produces. SQL Server applies that ordering.
                    return new Ex($"group_concat({AsString(x).Sql}, {AsString(X(fc.Parameters[1], sc)).Sql})", TType.Str(x.T.IsUnicode, -1));
                // STDEV, STDEVP, VAR and VARP count as aggregates above but end here with error
                // 195. SQL Server computes them.
                default:
                    throw Err(195, $"'{fc.FunctionName.Value}' is not supported by the stand-in.");
            }
        }

        string Over(OverClause oc, Scope sc)
        {
            var parts = new List<string>();
            if (oc.Partitions != null && oc.Partitions.Count > 0)
                parts.Add("PARTITION BY " + string.Join(", ", oc.Partitions.Select(p => Sortable(X(p, sc)))));
            if (oc.OrderByClause != null)
                parts.Add("ORDER BY " + string.Join(", ", oc.OrderByClause.OrderByElements.Select(o => Sortable(X(o.Expression, sc)) + (o.SortOrder == SortOrder.Descending ? " DESC" : ""))));
            // A ROWS or RANGE frame in the OVER clause is not read. SQL Server applies it.
            return "OVER (" + string.Join(" ", parts) + ")";
        }

        static string Sortable(Ex e) => e.T.IsString ? e.Sql + " COLLATE TSQL" : e.Sql;

        Ex Window(FunctionCall fc, string name, Scope sc)
        {
            string over = Over(fc.OverClause, sc);
            switch (name)
            {
                case "ROW_NUMBER": return new Ex("row_number() " + over, TType.BigInt);
                case "RANK": return new Ex("rank() " + over, TType.BigInt);
                case "DENSE_RANK": return new Ex("dense_rank() " + over, TType.BigInt);
                case "NTILE": return new Ex($"ntile({X(fc.Parameters[0], sc).Sql}) " + over, TType.BigInt);
                // LAG, LEAD, FIRST_VALUE, LAST_VALUE and other window functions end here with
                // error 195. SQL Server supports them.
                default: throw Err(195, $"'{fc.FunctionName.Value}' is not a recognized window function.");
            }
        }

        Ex Udf(string schema, string name, IList<ScalarExpression> ps, Scope sc)
        {
            var fn = S.GetFunction(name);
            if (fn == null) throw Err(4121, $"Cannot find either column \"{schema}\" or the user-defined function or aggregate \"{schema}.{name}\", or the name is ambiguous.");
            if (!(fn.ReturnType is ScalarFunctionReturnType rt)) throw Err(4121, $"'{name}' is not a scalar function.");
            if (ps.Count != fn.Parameters.Count)
                throw Err(ps.Count > fn.Parameters.Count ? 8144 : 313, $"{(ps.Count > fn.Parameters.Count ? "Procedure or function " + name + " has too many arguments specified." : "An insufficient number of arguments were supplied for the procedure or function " + name + ".")}");
            var args = new List<string> { Lit(name) };
            for (int i = 0; i < ps.Count; i++)
            {
                var pt = TType.FromDataType(fn.Parameters[i].DataType, false);
                // DEFAULT passes NULL here. SQL Server uses the default value declared for the
                // parameter.
                args.Add(ps[i] is DefaultLiteral ? "NULL" : Cast(X(ps[i], sc), pt).Sql);
            }
            return new Ex("tsql_udf(" + string.Join(", ", args) + ")", TType.FromDataType(rt.DataType, false));
        }

        // ---------------------------------------------------------------- columns and names

        Ex Column(ColumnReferenceExpression cr, Scope sc)
        {
            if (cr.ColumnType == ColumnType.Wildcard) throw Err(102, "Incorrect syntax near '*'.");
            var ids = cr.MultiPartIdentifier.Identifiers;
            string col = ids[ids.Count - 1].Value;
            string tbl = ids.Count >= 2 ? ids[ids.Count - 2].Value : null;
            if (cr.ColumnType == ColumnType.IdentityCol) col = null;
            for (var s = sc; s != null; s = s.Outer)
            {
                Col found = null;
                foreach (var src in s.Srcs)
                {
                    if (tbl != null && !string.Equals(src.Alias, tbl, StringComparison.OrdinalIgnoreCase)) continue;
                    var c = col == null ? (src.Table?.IdentityColumn is ColumnDef ic ? src.Cols.FirstOrDefault(x => x.Name.Equals(ic.Name, StringComparison.OrdinalIgnoreCase)) : null)
                                        : src.Cols.FirstOrDefault(x => string.Equals(x.Name, col, StringComparison.OrdinalIgnoreCase));
                    if (c == null) continue;
                    if (found != null) throw Err(209, $"Ambiguous column name '{col}'.");
                    found = c;
                }
                if (found != null) return new Ex(found.Sql, found.Type) { Name = col ?? found.Name };
                if (tbl != null && s.Srcs.Any(x => string.Equals(x.Alias, tbl, StringComparison.OrdinalIgnoreCase)))
                    throw Err(207, $"Invalid column name '{col}'.");
            }
            if (tbl != null) throw Err(4104, $"The multi-part identifier \"{string.Join(".", ids.Select(i => i.Value))}\" could not be bound.");
            throw Err(207, $"Invalid column name '{col}'.");
        }

        public static (string Db, string Schema, string Name) Parts(SchemaObjectName n) =>
            (n.DatabaseIdentifier?.Value, n.SchemaIdentifier?.Value, n.BaseIdentifier.Value);

        /// <summary>A table, view, temp table, table variable, CTE or system view named in FROM.</summary>
        public Src Table(SchemaObjectName n, string alias)
        {
            var (db, schema, name) = Parts(n);
            alias = alias ?? name;
            if (schema == null && db == null)
                for (int i = ctes.Count - 1; i >= 0; i--)
                    if (ctes[i].TryGetValue(name, out var cte))
                        return Derived(Q(cte.Alias), alias, cte.Cols.Select(c => (c.Name, c.Type, c.Sql)).ToList(), null);
            if (F.TriggerTable != null && schema == null && (name.Equals("inserted", StringComparison.OrdinalIgnoreCase) || name.Equals("deleted", StringComparison.OrdinalIgnoreCase)))
            {
                var tt = name.Equals("inserted", StringComparison.OrdinalIgnoreCase) ? F.InsertedSql : F.DeletedSql;
                return Derived(tt, alias, F.TriggerTable.Columns.Select(c => (c.Name, c.Type, Q(c.Name))).ToList(), null);
            }
            var sys = SysView(db, schema, name);
            if (sys != null) return Derived("(" + sys.Value.Sql + ")", alias, sys.Value.Cols, null);
            // The schema part of the name is not passed on, so dbo.T and any other schema's T
            // resolve to the same table or view. SQL Server resolves names per schema.
            var t = S.FindTable(name, db);
            if (t != null)
                return Derived(t.SqlName, alias, t.Columns.Select(c => (c.Name, c.Type, Q(c.Name))).ToList(), t);
            var view = S.GetView(name);
            if (view != null)
            {
                var saved = ctes.ToList();
                ctes.Clear();
                var q = Query(view.SelectStatement.QueryExpression, null, view.SelectStatement.WithCtesAndXmlNamespaces);
                ctes.AddRange(saved);
                var names = view.Columns != null && view.Columns.Count > 0 ? view.Columns.Select(c => c.Value).ToList() : q.Cols.Select(c => c.Name).ToList();
                return Derived("(" + q.Sql + ")", alias, q.Cols.Select((c, i) => (names[i], c.Type, Q(c.SqlName))).ToList(), null);
            }
            throw Err(208, $"Invalid object name '{string.Join(".", n.Identifiers.Select(i => i.Value))}'.");
        }

        Src Derived(string sqlSource, string alias, List<(string Name, TType Type, string Sql)> cols, TableDef t)
        {
            var src = new Src { Alias = alias, Table = t };
            string sqlAlias = Q(alias + "#" + (++aliasN));
            src.Cols = cols.Select(c => new Col { Name = c.Name, Type = c.Type, Sql = sqlAlias + "." + c.Sql }).ToList();
            FromSql = sqlSource + " AS " + sqlAlias;
            SqlAlias = sqlAlias;
            return src;
        }

        // The FROM text of the table last resolved by Table()/Derived().
        public string FromSql, SqlAlias;

        (string Sql, List<(string, TType, string)> Cols)? SysView(string db, string schema, string name)
        {
            string s = (schema ?? "").ToLowerInvariant(), n = name.ToLowerInvariant();
            List<(string, TType, string)> C(string spec) => spec.Split(',').Select(x =>
            {
                var kv = x.Split(':'); return (kv[0], TType.FromCode(kv[1]), Q(kv[0]));
            }).ToList();
            string objType = "(CASE WHEN o.type = 'IX' THEN 'IT' ELSE o.type END)";
            if (n == "sysobjects" && (s == "" || s == "dbo" || s == "sys"))
                return ($"SELECT o.name AS name, o.id AS id, {objType} AS xtype, {objType} AS type, 1 AS uid, ifnull((SELECT p.id FROM __objects p WHERE p.name = o.parent AND p.type = 'U'), 0) AS parent_obj, o.crdate AS crdate FROM __objects o WHERE o.type <> 'IX'",
                    C("name:nvarchar(128),id:int,xtype:char(2),type:char(2),uid:smallint,parent_obj:int,crdate:datetime"));
            if (s == "sys" && (n == "objects" || n == "tables" || n == "procedures" || n == "views" || n == "triggers" || n == "all_objects"))
            {
                string filter = n == "tables" ? "o.type = 'U'" : n == "procedures" ? "o.type = 'P'" : n == "views" ? "o.type = 'V'" : n == "triggers" ? "o.type = 'TR'" : "o.type <> 'IX'";
                return ($"SELECT o.name AS name, o.id AS object_id, {objType} AS type, (CASE o.type WHEN 'U' THEN 'USER_TABLE' WHEN 'P' THEN 'SQL_STORED_PROCEDURE' WHEN 'V' THEN 'VIEW' WHEN 'TR' THEN 'SQL_TRIGGER' WHEN 'FN' THEN 'SQL_SCALAR_FUNCTION' WHEN 'PK' THEN 'PRIMARY_KEY_CONSTRAINT' WHEN 'UQ' THEN 'UNIQUE_CONSTRAINT' WHEN 'D' THEN 'DEFAULT_CONSTRAINT' ELSE 'SQL_TABLE_VALUED_FUNCTION' END) AS type_desc, ifnull((SELECT p.id FROM __objects p WHERE p.name = o.parent AND p.type = 'U'), 0) AS parent_object_id, ifnull((SELECT p.id FROM __objects p WHERE p.name = o.parent AND p.type = 'U'), 0) AS parent_id, 1 AS schema_id, o.crdate AS create_date, o.crdate AS modify_date, 0 AS is_ms_shipped FROM __objects o WHERE {filter}",
                    C("name:nvarchar(128),object_id:int,type:char(2),type_desc:nvarchar(60),parent_object_id:int,parent_id:int,schema_id:int,create_date:datetime,modify_date:datetime,is_ms_shipped:bit"));
            }
            // Only these columns of sys.columns exist here, so naming any other column, such as
            // system_type_id or max_length, gives error 207. SQL Server has many more.
            if (s == "sys" && n == "columns" || n == "syscolumns" && s != "information_schema")
                return ("SELECT (SELECT p.id FROM __objects p WHERE p.name = c.tbl AND p.type = 'U') AS object_id, (SELECT p.id FROM __objects p WHERE p.name = c.tbl AND p.type = 'U') AS id, c.name AS name, c.ord + 1 AS column_id, c.ord + 1 AS colid, c.nullable AS is_nullable, c.ident AS is_identity FROM __columns c",
                    C("object_id:int,id:int,name:nvarchar(128),column_id:int,colid:smallint,is_nullable:bit,is_identity:bit"));
            if (s == "sys" && n == "databases" || n == "sysdatabases")
            {
                var dbs = S.Engine.DatabaseNames();
                return (string.Join(" UNION ALL ", dbs.Select(d => $"SELECT {Lit(d.Name)} AS name, {d.Id} AS database_id, {d.Id} AS dbid")),
                    C("name:nvarchar(128),database_id:int,dbid:smallint"));
            }
            // Only dbo is listed here. SQL Server also lists sys, guest, INFORMATION_SCHEMA and
            // the role schemas.
            if (s == "sys" && n == "schemas")
                return ("SELECT 'dbo' AS name, 1 AS schema_id", C("name:nvarchar(128),schema_id:int"));
            if (s == "information_schema")
            {
                string cat = Lit(S.Database);
                if (n == "tables")
                    return ($"SELECT {cat} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, (CASE type WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END) AS TABLE_TYPE FROM __objects WHERE type IN ('U','V')",
                        C("TABLE_CATALOG:nvarchar(128),TABLE_SCHEMA:nvarchar(128),TABLE_NAME:nvarchar(128),TABLE_TYPE:varchar(10)"));
                if (n == "columns")
                    return ($"SELECT {cat} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, tbl AS TABLE_NAME, name AS COLUMN_NAME, ord + 1 AS ORDINAL_POSITION, deflt AS COLUMN_DEFAULT, (CASE nullable WHEN 1 THEN 'YES' ELSE 'NO' END) AS IS_NULLABLE, (CASE WHEN instr(type, '(') > 0 THEN substr(type, 1, instr(type, '(') - 1) ELSE type END) AS DATA_TYPE, (CASE WHEN type LIKE '%char(%' THEN CAST(replace(substr(type, instr(type, '(') + 1), ')', '') AS INTEGER) END) AS CHARACTER_MAXIMUM_LENGTH FROM __columns",
                        C("TABLE_CATALOG:nvarchar(128),TABLE_SCHEMA:nvarchar(128),TABLE_NAME:nvarchar(128),COLUMN_NAME:nvarchar(128),ORDINAL_POSITION:int,COLUMN_DEFAULT:nvarchar(4000),IS_NULLABLE:varchar(3),DATA_TYPE:nvarchar(128),CHARACTER_MAXIMUM_LENGTH:int"));
                if (n == "routines")
                    return ($"SELECT {cat} AS ROUTINE_CATALOG, 'dbo' AS ROUTINE_SCHEMA, name AS ROUTINE_NAME, name AS SPECIFIC_NAME, (CASE type WHEN 'P' THEN 'PROCEDURE' ELSE 'FUNCTION' END) AS ROUTINE_TYPE, definition AS ROUTINE_DEFINITION FROM __objects WHERE type IN ('P','FN','IF','TF')",
                        C("ROUTINE_CATALOG:nvarchar(128),ROUTINE_SCHEMA:nvarchar(128),ROUTINE_NAME:nvarchar(128),SPECIFIC_NAME:nvarchar(128),ROUTINE_TYPE:nvarchar(20),ROUTINE_DEFINITION:nvarchar(4000)"));
                if (n == "views")
                    return ($"SELECT {cat} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, definition AS VIEW_DEFINITION FROM __objects WHERE type = 'V'",
                        C("TABLE_CATALOG:nvarchar(128),TABLE_SCHEMA:nvarchar(128),TABLE_NAME:nvarchar(128),VIEW_DEFINITION:nvarchar(4000)"));
            }
            return null;
        }

        // ---------------------------------------------------------------- FROM

        public string From(FromClause fc, Scope sc)
        {
            if (fc == null) return null;
            return string.Join(", ", fc.TableReferences.Select(t => TableRef(t, sc)));
        }

        string TableRef(TableReference tr, Scope sc)
        {
            switch (tr)
            {
                case NamedTableReference nt:
                    {
                        var src = Table(nt.SchemaObject, nt.Alias?.Value);
                        sc.Srcs.Add(src);
                        return FromSql;
                    }
                case VariableTableReference vt:
                    {
                        var tv = F.FindTableVar(vt.Variable.Name) ?? throw new TsqlError(1087, $"Must declare the table variable \"{vt.Variable.Name}\".", 15, true);
                        var src = Derived(tv.SqlName, vt.Alias?.Value ?? vt.Variable.Name, tv.Columns.Select(c => (c.Name, c.Type, Q(c.Name))).ToList(), tv);
                        sc.Srcs.Add(src);
                        return FromSql;
                    }
                case QueryDerivedTable qd:
                    {
                        var q = Query(qd.QueryExpression, sc.Outer, null);
                        var names = qd.Columns != null && qd.Columns.Count > 0 ? qd.Columns.Select(c => c.Value).ToList() : q.Cols.Select(c => c.Name).ToList();
                        var src = Derived("(" + q.Sql + ")", qd.Alias?.Value ?? "", q.Cols.Select((c, i) => (names[i], c.Type, Q(c.SqlName))).ToList(), null);
                        sc.Srcs.Add(src);
                        return FromSql;
                    }
                case InlineDerivedTable id:
                    {
                        var rows = id.RowValues.Select(r => r.ColumnValues.Select(v => X(v, sc)).ToList()).ToList();
                        var types = Enumerable.Range(0, rows[0].Count).Select(i => rows.Select(r => r[i].T).Aggregate(TType.Higher)).ToList();
                        var names = id.Columns.Select(c => c.Value).ToList();
                        string sql = string.Join(" UNION ALL ", rows.Select(r => "SELECT " + string.Join(", ", r.Select((x, i) => Cast(x, types[i]).Sql + " AS " + Q(names[i])))));
                        var src = Derived("(" + sql + ")", id.Alias.Value, names.Select((nm, i) => (nm, types[i], Q(nm))).ToList(), null);
                        sc.Srcs.Add(src);
                        return FromSql;
                    }
                case QualifiedJoin qj:
                    {
                        string a = TableRef(qj.FirstTableReference, sc);
                        string b = TableRef(qj.SecondTableReference, sc);
                        if (qj.SecondTableReference is JoinTableReference) b = "(" + b + ")";
                        string kind = qj.QualifiedJoinType == QualifiedJoinType.Inner ? "INNER JOIN" : qj.QualifiedJoinType == QualifiedJoinType.LeftOuter ? "LEFT JOIN"
                            : qj.QualifiedJoinType == QualifiedJoinType.RightOuter ? "RIGHT JOIN" : "FULL JOIN";
                        return a + " " + kind + " " + b + " ON " + B(qj.SearchCondition, sc);
                    }
                case UnqualifiedJoin uj:
                    {
                        // SQL Server supports CROSS APPLY and OUTER APPLY; here they raise error
                        // 102.
                        if (uj.UnqualifiedJoinType != UnqualifiedJoinType.CrossJoin) throw Err(102, "CROSS/OUTER APPLY is not supported.");
                        string a = TableRef(uj.FirstTableReference, sc);
                        string b = TableRef(uj.SecondTableReference, sc);
                        if (uj.SecondTableReference is JoinTableReference) b = "(" + b + ")";
                        return a + " CROSS JOIN " + b;
                    }
                case JoinParenthesisTableReference jp:
                    return "(" + TableRef(jp.Join, sc) + ")";
                case SchemaObjectFunctionTableReference ft:
                    {
                        var fn = S.GetFunction(ft.SchemaObject.BaseIdentifier.Value) ?? throw Err(208, $"Invalid object name '{ft.SchemaObject.BaseIdentifier.Value}'.");
                        // SQL Server also allows multi-statement table-valued functions in FROM;
                        // here they raise error 102.
                        if (!(fn.ReturnType is SelectFunctionReturnType sr)) throw Err(102, "Only inline table-valued functions are supported.");
                        var args = ft.Parameters.Select((p, i) => Cast(X(p, sc), TType.FromDataType(fn.Parameters[i].DataType, false))).ToList();
                        var inner = new Translator(S, F.WithArgs(fn.Parameters.Select((p, i) => (p.VariableName.Value, TType.FromDataType(p.DataType, false))).ToList()));
                        var q = inner.Query(sr.SelectStatement.QueryExpression, null, sr.SelectStatement.WithCtesAndXmlNamespaces);
                        string sql = q.Sql;
                        // The function's parameters become the caller's expressions.
                        foreach (var (param, var) in inner.Binds)
                        {
                            int idx = fn.Parameters.ToList().FindIndex(p => p.VariableName.Value.Equals(var, StringComparison.OrdinalIgnoreCase));
                            sql = System.Text.RegularExpressions.Regex.Replace(sql, System.Text.RegularExpressions.Regex.Escape(param) + @"(?![0-9])", "(" + args[idx].Sql.Replace("$", "$$") + ")");
                        }
                        var src = Derived("(" + sql + ")", ft.Alias?.Value ?? ft.SchemaObject.BaseIdentifier.Value, q.Cols.Select(c => (c.Name, c.Type, Q(c.SqlName))).ToList(), null);
                        sc.Srcs.Add(src);
                        return FromSql;
                    }
                default: throw Err(102, "Unsupported table source: " + tr.GetType().Name);
            }
        }

        // ---------------------------------------------------------------- boolean expressions

        public string B(BooleanExpression b, Scope sc)
        {
            switch (b)
            {
                case BooleanComparisonExpression bc:
                    {
                        string op;
                        switch (bc.ComparisonType)
                        {
                            case BooleanComparisonType.Equals: op = "="; break;
                            case BooleanComparisonType.GreaterThan: op = ">"; break;
                            case BooleanComparisonType.LessThan: op = "<"; break;
                            case BooleanComparisonType.GreaterThanOrEqualTo: case BooleanComparisonType.NotLessThan: op = ">="; break;
                            case BooleanComparisonType.LessThanOrEqualTo: case BooleanComparisonType.NotGreaterThan: op = "<="; break;
                            case BooleanComparisonType.NotEqualToBrackets: case BooleanComparisonType.NotEqualToExclamation: op = "<>"; break;
                            default: throw Err(102, "Unsupported comparison " + bc.ComparisonType);
                        }
                        return Cmp(X(bc.FirstExpression, sc), op, X(bc.SecondExpression, sc));
                    }
                case BooleanBinaryExpression bb:
                    return "(" + B(bb.FirstExpression, sc) + (bb.BinaryExpressionType == BooleanBinaryExpressionType.And ? " AND " : " OR ") + B(bb.SecondExpression, sc) + ")";
                case BooleanNotExpression bn: return "(NOT " + B(bn.Expression, sc) + ")";
                case BooleanParenthesisExpression bp: return "(" + B(bp.Expression, sc) + ")";
                case BooleanIsNullExpression bi: return "(" + X(bi.Expression, sc).Sql + (bi.IsNot ? " IS NOT NULL)" : " IS NULL)");
                case BooleanTernaryExpression bt:
                    {
                        var x = X(bt.FirstExpression, sc);
                        string r = "(" + Cmp(x, ">=", X(bt.SecondExpression, sc)) + " AND " + Cmp(x, "<=", X(bt.ThirdExpression, sc)) + ")";
                        return bt.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? "(NOT " + r + ")" : r;
                    }
                case InPredicate ip:
                    {
                        var x = X(ip.Expression, sc);
                        string not = ip.NotDefined ? " NOT IN " : " IN ";
                        if (ip.Subquery != null)
                        {
                            var q = Query(ip.Subquery.QueryExpression, sc, null);
                            var qt = q.Cols[0].Type;
                            if (x.T.IsString && !qt.IsString && !qt.IsNullType) x = Cast(x, qt);
                            string sub = q.Sql;
                            if (!x.T.IsString && qt.IsString || x.T.IsDate && !qt.IsDate)
                                sub = $"SELECT tsql_conv(q.{Q(q.Cols[0].SqlName)}, '{qt.Code}', '{x.T.Code}', 0) FROM ({q.Sql}) AS q";
                            return "(" + (x.T.IsString ? x.Sql + " COLLATE TSQL" : x.Sql) + not + "(" + sub + "))";
                        }
                        var vals = ip.Values.Select(v => X(v, sc)).ToList();
                        var t = vals.Select(v => v.T).Aggregate(x.T, TType.Higher);
                        if (!(x.T.IsString && t.IsString)) x = Cast(x, t);
                        return "(" + (t.IsString ? x.Sql + " COLLATE TSQL" : x.Sql) + not + "(" + string.Join(", ", vals.Select(v => t.IsString && v.T.IsString ? v.Sql : Cast(v, t).Sql)) + "))";
                    }
                case LikePredicate lp:
                    {
                        var x = AsString(X(lp.FirstExpression, sc));
                        var p = AsString(X(lp.SecondExpression, sc));
                        string r = x.Sql + (lp.NotDefined ? " NOT LIKE " : " LIKE ") + p.Sql;
                        if (lp.EscapeExpression != null) r += " ESCAPE " + X(lp.EscapeExpression, sc).Sql;
                        return "(" + r + ")";
                    }
                case ExistsPredicate ep:
                    return "(EXISTS (" + Query(ep.Subquery.QueryExpression, sc, null).Sql + "))";
                case SubqueryComparisonPredicate sp:
                    {
                        var x = X(sp.Expression, sc);
                        var q = Query(sp.Subquery.QueryExpression, sc, null);
                        string op = sp.ComparisonType == BooleanComparisonType.Equals ? "=" : sp.ComparisonType == BooleanComparisonType.GreaterThan ? ">"
                            : sp.ComparisonType == BooleanComparisonType.LessThan ? "<" : sp.ComparisonType == BooleanComparisonType.GreaterThanOrEqualTo ? ">="
                            : sp.ComparisonType == BooleanComparisonType.LessThanOrEqualTo ? "<=" : "<>";
                        string cmp = Cmp(x, op, new Ex("q." + Q(q.Cols[0].SqlName), q.Cols[0].Type));
                        if (sp.SubqueryComparisonPredicateType == SubqueryComparisonPredicateType.All)
                            return $"(NOT EXISTS (SELECT 1 FROM ({q.Sql}) AS q WHERE NOT ifnull({cmp}, 0)))";
                        return $"(EXISTS (SELECT 1 FROM ({q.Sql}) AS q WHERE {cmp}))";
                    }
                case UpdateCall uc:
                    return UpdatedColumns == null ? "0" : UpdatedColumns.Contains(uc.Identifier.Value) ? "1" : "0";
                case DistinctPredicate dp:
                    return "(" + X(dp.FirstExpression, sc).Sql + (dp.IsNot ? " IS " : " IS NOT ") + X(dp.SecondExpression, sc).Sql + ")";
                default: throw Err(102, "Unsupported condition: " + b.GetType().Name);
            }
        }

        // ---------------------------------------------------------------- queries

        Ex Subquery(QueryExpression qe, Scope sc)
        {
            if (qe.ForClause is XmlForClause xf) return ForXml(qe, xf, sc);
            var q = Query(qe, sc, null);
            if (q.Cols.Count != 1) throw Err(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.");
            // More than one row is error 512, as in SQL Server (SQLite would take the first).
            string c = "q." + Q(q.Cols[0].SqlName);
            return new Ex($"(SELECT CASE WHEN count(*) > 1 THEN tsql_err512() ELSE max({c}) END FROM (SELECT * FROM ({q.Sql}) LIMIT 2) AS q)", q.Cols[0].Type);
        }

        Ex ForXml(QueryExpression qe, XmlForClause xf, Scope sc)
        {
            var path = xf.Options.FirstOrDefault(o => o.OptionKind == XmlForClauseOptions.Path);
            // FOR XML RAW, AUTO and EXPLICIT raise error 102 here. The ROOT, ELEMENTS and TYPE
            // options are not read, while SQL Server applies all of them.
            if (path == null) throw Err(102, "Only FOR XML PATH is supported.");
            string row = path.Value == null ? "row" : ((StringLiteral)path.Value).Value;
            var q = Query(qe, sc, null, forXml: true);
            var parts = q.Cols.Select(c =>
            {
                string v = "tsql_xml(q." + Q(c.SqlName) + ")";
                if (!c.Type.IsString) v = $"tsql_xml(tsql_conv(q.{Q(c.SqlName)}, '{c.Type.Code}', 'nvarchar(max)', 126))";
                // Every named column becomes an element here. In SQL Server's FOR XML PATH, a name
                // starting with @ becomes an attribute and a name with / builds nested elements.
                return string.IsNullOrEmpty(c.Name) || c.Name == "*" || c.Name.StartsWith("data()") ? v : $"('<{c.Name}>' || {v} || '</{c.Name}>')";
            }).ToList();
            string item = string.Join(" || ", parts.Select(p => "ifnull(" + p + ", '')"));
            if (row.Length > 0) item = $"('<{row}>' || {item} || '</{row}>')";
            return new Ex($"(SELECT group_concat({item}, '') FROM ({q.Sql}) AS q)", TType.Str(true, -1));
        }

        /// <summary>Translates a query; 'outer' is the scope a correlated subquery sees.</summary>
        public QResult Query(QueryExpression qe, Scope outer, WithCtesAndXmlNamespaces with, bool forXml = false, bool allowAssign = false)
        {
            string withSql = "";
            if (with != null && with.CommonTableExpressions.Count > 0)
            {
                var frame = new Dictionary<string, Src>(StringComparer.OrdinalIgnoreCase);
                ctes.Add(frame);
                var parts = new List<string>();
                foreach (var cte in with.CommonTableExpressions)
                {
                    string cname = cte.ExpressionName.Value;
                    QResult anchor = null;
                    if (cte.QueryExpression is BinaryQueryExpression bq)
                    {
                        var first = bq.FirstQueryExpression;
                        anchor = Query(first, outer, null);
                        var names0 = cte.Columns.Count > 0 ? cte.Columns.Select(c => c.Value).ToList() : anchor.Cols.Select(c => c.Name).ToList();
                        frame[cname] = new Src { Alias = cname, Cols = anchor.Cols.Select((c, i) => new Col { Name = names0[i], Type = c.Type, Sql = Q("c" + i) }).ToList() };
                    }
                    var q = Query(cte.QueryExpression, outer, null);
                    var names = cte.Columns.Count > 0 ? cte.Columns.Select(c => c.Value).ToList() : q.Cols.Select(c => c.Name).ToList();
                    frame[cname] = new Src { Alias = cname, Cols = q.Cols.Select((c, i) => new Col { Name = names[i], Type = c.Type, Sql = Q("c" + i) }).ToList() };
                    parts.Add(Q(cname) + "(" + string.Join(", ", q.Cols.Select((c, i) => Q("c" + i))) + ") AS (" + q.Sql + ")");
                }
                // No recursion limit is imposed here. SQL Server stops a recursive CTE with an
                // error after 100 levels unless a MAXRECURSION option is given.
                withSql = "WITH RECURSIVE " + string.Join(", ", parts) + " ";
            }
            var r = QueryCore(qe, outer, forXml, allowAssign);
            r.Sql = withSql + r.Sql;
            if (with != null && with.CommonTableExpressions.Count > 0) ctes.RemoveAt(ctes.Count - 1);
            return r;
        }

        QResult QueryCore(QueryExpression qe, Scope outer, bool forXml, bool allowAssign)
        {
            switch (qe)
            {
                case QuerySpecification qs: return Spec(qs, outer, forXml, allowAssign);
                case QueryParenthesisExpression qp:
                    {
                        var inner = QueryCore(qp.QueryExpression, outer, forXml, allowAssign);
                        if (qp.OrderByClause == null && qp.OffsetClause == null) return inner;
                        return WrapOrder(inner, qp.OrderByClause, qp.OffsetClause, outer);
                    }
                case BinaryQueryExpression bq:
                    {
                        var a = QueryCore(bq.FirstQueryExpression, outer, false, false);
                        var b = QueryCore(bq.SecondQueryExpression, outer, false, false);
                        if (a.Cols.Count != b.Cols.Count) throw Err(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.");
                        var types = a.Cols.Select((c, i) => TType.Higher(c.Type, b.Cols[i].Type)).ToList();
                        string op = bq.BinaryQueryExpressionType == BinaryQueryExpressionType.Union ? (bq.All ? " UNION ALL " : " UNION ")
                            : bq.BinaryQueryExpressionType == BinaryQueryExpressionType.Except ? " EXCEPT " : " INTERSECT ";
                        var res = new QResult { Cols = a.Cols.Select((c, i) => new OutCol { Name = c.Name, SqlName = c.SqlName, Type = types[i] }).ToList() };
                        res.Sql = Conform(a, types, a.Cols.Select(c => c.SqlName).ToList()) + op + Conform(b, types, a.Cols.Select(c => c.SqlName).ToList());
                        if (bq.OrderByClause != null || bq.OffsetClause != null)
                        {
                            var sc = new Scope { Outer = outer, Out = res.Cols };
                            res.Sql += OrderBy(bq.OrderByClause, sc, res.Cols, true) + Offset(bq.OffsetClause, null, sc);
                        }
                        return res;
                    }
                default: throw Err(102, "Unsupported query: " + qe.GetType().Name);
            }
        }

        QResult WrapOrder(QResult inner, OrderByClause ob, OffsetClause off, Scope outer)
        {
            var sc = new Scope { Outer = outer, Out = inner.Cols };
            return new QResult { Cols = inner.Cols, Sql = "SELECT * FROM (" + inner.Sql + ")" + OrderBy(ob, sc, inner.Cols, true) + Offset(off, null, sc) };
        }

        /// <summary>A query whose columns are converted to the given types (UNION branches, INSERT ... SELECT).</summary>
        public string Conform(QResult q, IList<TType> types, IList<string> names, bool store = false)
        {
            bool need = false;
            for (int i = 0; i < types.Count; i++)
                if (!SameType(q.Cols[i].Type, types[i]) || q.Cols[i].SqlName != names[i]) need = true;
            if (!need) return q.Sql.StartsWith("WITH") || q.Sql.Contains(" UNION ") || q.Sql.Contains(" EXCEPT ") || q.Sql.Contains(" INTERSECT ") || q.Sql.Contains(" ORDER BY ") || q.Sql.Contains(" LIMIT ")
                ? "SELECT * FROM (" + q.Sql + ")" : q.Sql;
            var items = q.Cols.Select((c, i) => (store ? Store(new Ex("q." + Q(c.SqlName), c.Type), types[i]) : Cast(new Ex("q." + Q(c.SqlName), c.Type), types[i])).Sql + " AS " + Q(names[i]));
            return "SELECT " + string.Join(", ", items) + " FROM (" + q.Sql + ") AS q";
        }

        static bool SameType(TType a, TType b) => a.Kind == b.Kind && a.Size == b.Size && a.Scale == b.Scale && a.IsNullType == b.IsNullType;

        QResult Spec(QuerySpecification qs, Scope outer, bool forXml, bool allowAssign)
        {
            var sc = new Scope { Outer = outer };
            string from = From(qs.FromClause, sc);
            if (allowAssign && qs.SelectElements.All(x => x is SelectSetVariable) && qs.GroupByClause == null && qs.HavingClause == null
                && qs.UniqueRowFilter != UniqueRowFilter.Distinct && !AggregateFinder.In(qs.SelectElements))
                return AssignRows(qs, sc, from);
            var res = new QResult();
            var items = new List<string>();
            var used = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            void Add(string name, Ex e)
            {
                string sqlName = !string.IsNullOrEmpty(name) && used.Add(name) ? name : "__c" + items.Count;
                items.Add(e.Sql + " AS " + Q(sqlName));
                res.Cols.Add(new OutCol { Name = name ?? "", SqlName = sqlName, Type = e.T });
            }
            foreach (var el in qs.SelectElements)
            {
                switch (el)
                {
                    case SelectStarExpression star:
                        {
                            string q = star.Qualifier?.Identifiers.Last().Value;
                            var srcs = sc.Srcs.Where(s => q == null || string.Equals(s.Alias, q, StringComparison.OrdinalIgnoreCase)).ToList();
                            if (srcs.Count == 0) throw Err(q == null ? 263 : 4104, q == null ? "Must specify table to select from." : $"The multi-part identifier \"{q}\" could not be bound.");
                            foreach (var s in srcs) foreach (var c in s.Cols) Add(c.Name, new Ex(c.Sql, c.Type));
                            break;
                        }
                    case SelectScalarExpression se:
                        {
                            var e = X(se.Expression, sc);
                            string name = se.ColumnName != null ? (se.ColumnName.Identifier?.Value ?? se.ColumnName.Value) : e.Name;
                            Add(name, e);
                            break;
                        }
                    case SelectSetVariable sv:
                        {
                            if (!allowAssign) throw Err(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.");
                            var v = F.FindVar(sv.Variable.Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".", 15, true);
                            var e = X(sv.Expression, sc);
                            if (sv.AssignmentKind != AssignmentKind.Equals)
                                e = Binary(new BinaryExpression { FirstExpression = sv.Variable, SecondExpression = sv.Expression, BinaryExpressionType = AssignOp(sv.AssignmentKind) }, sc);
                            res.Assigns = res.Assigns ?? new List<(string, AssignmentKind, int)>();
                            res.Assigns.Add((v.Name, sv.AssignmentKind, items.Count));
                            Add(null, Cast(e, v.Type));
                            break;
                        }
                }
            }
            if (res.Assigns != null && res.Assigns.Count != items.Count)
                throw Err(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.");
            var sb = new StringBuilder("SELECT ");
            if (qs.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
            sb.Append(string.Join(", ", items));
            if (from != null) sb.Append(" FROM ").Append(from);
            if (qs.WhereClause != null) sb.Append(" WHERE ").Append(B(qs.WhereClause.SearchCondition, sc));
            if (qs.GroupByClause != null)
                sb.Append(" GROUP BY ").Append(string.Join(", ", qs.GroupByClause.GroupingSpecifications.Select(g =>
                    g is ExpressionGroupingSpecification eg ? Sortable(X(eg.Expression, sc)) : throw Err(102, "Only plain GROUP BY is supported."))));
            if (qs.HavingClause != null)
            {
                if (qs.GroupByClause == null) sb.Append(" GROUP BY NULL");
                sb.Append(" HAVING ").Append(B(qs.HavingClause.SearchCondition, sc));
            }
            sc.Out = res.Cols;
            if (qs.OrderByClause != null) sb.Append(OrderBy(qs.OrderByClause, sc, res.Cols, false));
            sb.Append(Offset(qs.OffsetClause, qs.TopRowFilter, sc));
            res.Sql = sb.ToString();
            return res;
        }

        /// <summary>SELECT @v = expr, ... FROM ...: the variables take their values row by row in the query's order
        /// (so that SELECT @s = @s + col accumulates), as SQL Server does.</summary>
        QResult AssignRows(QuerySpecification qs, Scope sc, string from)
        {
            var inner = new List<string>();
            var rsc = new Scope { Outer = sc.Outer };
            foreach (var src in sc.Srcs)
                rsc.Srcs.Add(new Src
                {
                    Alias = src.Alias, Table = src.Table,
                    Cols = src.Cols.Select(c => { string n = "__r" + inner.Count; inner.Add(c.Sql + " AS " + n); return new Col { Name = c.Name, Type = c.Type, Sql = "__q." + n }; }).ToList()
                });
            var sb = new StringBuilder("SELECT ").Append(inner.Count > 0 ? string.Join(", ", inner) : "1");
            if (from != null) sb.Append(" FROM ").Append(from);
            if (qs.WhereClause != null) sb.Append(" WHERE ").Append(B(qs.WhereClause.SearchCondition, sc));
            sc.Out = new List<OutCol>();
            if (qs.OrderByClause != null) sb.Append(OrderBy(qs.OrderByClause, sc, sc.Out, false));
            string limit = Offset(qs.OffsetClause, qs.TopRowFilter, sc);
            sb.Append(limit.Length > 0 ? limit : " LIMIT -1");
            var res = new QResult { Assigns = new List<(string, AssignmentKind, int)>(), AssignsDone = true };
            var items = new List<string>();
            liveVars = new HashSet<string>(qs.SelectElements.Cast<SelectSetVariable>().Select(v => F.FindVar(v.Variable.Name)?.Name ?? v.Variable.Name), StringComparer.OrdinalIgnoreCase);
            try
            {
                foreach (SelectSetVariable sv in qs.SelectElements)
                {
                    var v = F.FindVar(sv.Variable.Name) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".", 15, true);
                    var e = sv.AssignmentKind != AssignmentKind.Equals
                        ? Binary(new BinaryExpression { FirstExpression = sv.Variable, SecondExpression = sv.Expression, BinaryExpressionType = AssignOp(sv.AssignmentKind) }, rsc)
                        : X(sv.Expression, rsc);
                    res.Assigns.Add((v.Name, sv.AssignmentKind, items.Count));
                    res.Cols.Add(new OutCol { Name = "", SqlName = "__c" + items.Count, Type = v.Type });
                    items.Add($"tsql_setvar({Lit(v.Name)}, {Cast(e, v.Type).Sql}) AS {Q("__c" + items.Count)}");
                }
            }
            finally { liveVars = null; }
            res.Sql = "SELECT " + string.Join(", ", items) + " FROM (" + sb + ") AS __q";
            return res;
        }

        /// <summary>Whether select items hold an aggregate of this query (not one inside a subquery).</summary>
        sealed class AggregateFinder : TSqlFragmentVisitor
        {
            bool found;
            public static bool In(IEnumerable<TSqlFragment> items)
            {
                var f = new AggregateFinder();
                foreach (var i in items) i.Accept(f);
                return f.found;
            }
            public override void ExplicitVisit(FunctionCall n)
            {
                if (n.CallTarget == null && (Aggregates.Contains(n.FunctionName.Value) || n.OverClause != null)) found = true;
                base.ExplicitVisit(n);
            }
            public override void ExplicitVisit(ScalarSubquery n) { }
        }

        static BinaryExpressionType AssignOp(AssignmentKind k)
        {
            switch (k)
            {
                case AssignmentKind.AddEquals: return BinaryExpressionType.Add;
                case AssignmentKind.SubtractEquals: return BinaryExpressionType.Subtract;
                case AssignmentKind.MultiplyEquals: return BinaryExpressionType.Multiply;
                case AssignmentKind.DivideEquals: return BinaryExpressionType.Divide;
                case AssignmentKind.ModEquals: return BinaryExpressionType.Modulo;
                default: return BinaryExpressionType.Add;
            }
        }

        string OrderBy(OrderByClause ob, Scope sc, List<OutCol> outCols, bool onlyOutput)
        {
            if (ob == null) return "";
            var terms = new List<string>();
            foreach (var o in ob.OrderByElements)
            {
                string term = null; TType t = null;
                if (o.Expression is ColumnReferenceExpression cr && cr.MultiPartIdentifier.Count >= 1)
                {
                    string n = cr.MultiPartIdentifier.Identifiers.Last().Value;
                    var oc = outCols.FirstOrDefault(c => string.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase));
                    if (oc != null && (cr.MultiPartIdentifier.Count == 1 || onlyOutput)) { term = Q(oc.SqlName); t = oc.Type; }
                }
                if (term == null && o.Expression is IntegerLiteral il)
                {
                    int k = int.Parse(il.Value);
                    if (k < 1 || k > outCols.Count) throw Err(108, $"The ORDER BY position number {k} is out of range of the number of items in the select list.");
                    term = Q(outCols[k - 1].SqlName); t = outCols[k - 1].Type;
                }
                if (term == null)
                {
                    if (onlyOutput) throw Err(104, "ORDER BY items must appear in the select list if the statement contains a UNION, INTERSECT or EXCEPT operator.");
                    var e = X(o.Expression, sc); term = e.Sql; t = e.T;
                }
                terms.Add(term + (t.IsString ? " COLLATE TSQL" : "") + (o.SortOrder == SortOrder.Descending ? " DESC" : ""));
            }
            return " ORDER BY " + string.Join(", ", terms);
        }

        string Offset(OffsetClause off, TopRowFilter top, Scope sc)
        {
            if (off != null)
                return " LIMIT " + (off.FetchExpression != null ? X(off.FetchExpression, sc).Sql : "-1") + " OFFSET " + X(off.OffsetExpression, sc).Sql;
            if (top != null)
            {
                var n = X(top.Expression, sc);
                // Only a literal of 100 or more is accepted, and it means no limit. SQL Server
                // returns that percentage of the rows for any value.
                if (top.Percent)
                    return n.IsLit && Functions.ToDouble(n.Lit) >= 100 ? "" : throw Err(102, "TOP ... PERCENT is not supported.");
                // WITH TIES is not read, so tied rows past the limit are dropped. SQL Server keeps
                // them.
                return " LIMIT " + n.Sql;
            }
            return "";
        }

        public string TopLimit(TopRowFilter top) => top == null ? "" : " LIMIT " + X(top.Expression, new Scope()).Sql;

        // ---------------------------------------------------------------- helpers for statements

        /// <summary>A scope holding one table (UPDATE/DELETE target without FROM).</summary>
        public Scope TableScope(TableDef t, string alias, out string fromSql, out string sqlAlias)
        {
            var src = Derived(t.SqlName, alias ?? t.Name, t.Columns.Select(c => (c.Name, c.Type, Q(c.Name))).ToList(), t);
            fromSql = FromSql; sqlAlias = SqlAlias;
            var sc = new Scope();
            sc.Srcs.Add(src);
            return sc;
        }

        public Ex Expr(ScalarExpression e) => X(e, new Scope());
        public Ex Expr(ScalarExpression e, Scope sc) => X(e, sc);
        public string Cond(BooleanExpression b) => B(b, new Scope());
    }
}
