// Stand-in for SQL Server (not the real product): the T-SQL built-in functions, the collation and LIKE,
// registered as SQLite functions on every connection of the engine.
using System;
using System.Collections.Concurrent;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn.Engine
{
    static class Functions
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        public static void Register(SqliteConnection c, Session s)
        {
            c.CreateCollation("TSQL", Conv.Compare);
            c.CreateCollation("TSQL_CS", (a, b) => string.Compare(a.TrimEnd(' '), b.TrimEnd(' '), CultureInfo.InvariantCulture, CompareOptions.None));
            c.CreateFunction("like", (string pat, object v) => Like(v, pat, null), true);
            c.CreateFunction("like", (string pat, object v, string esc) => Like(v, pat, esc), true);
            c.CreateFunction("tsql_conv", (object v, string from, string to, long style) =>
                Wrap(() => Conv.Convert(v, TType.FromCode(from), TType.FromCode(to), (int)style)), true);
            c.CreateFunction("tsql_getdate", () => Conv.DateToStorage(s.Now()));
            c.CreateFunction("tsql_getutcdate", () => Conv.DateToStorage(DateTime.UtcNow));
            c.CreateFunction("tsql_dateadd", (string part, object n, object d) => Wrap(() => DateAdd(part, n, d)), true);
            c.CreateFunction("tsql_datediff", (string part, object a, object b) => Wrap(() => DateDiff(part, a, b)), true);
            c.CreateFunction("tsql_datepart", (string part, object d) => Wrap(() => DatePart(part, d)), true);
            c.CreateFunction("tsql_datename", (string part, object d) => Wrap(() => DateName(part, d)), true);
            c.CreateFunction("tsql_len", (string x) => x == null ? (object)null : (long)x.TrimEnd(' ').Length, true);
            // DATALENGTH here counts two bytes per character for every string and eight bytes for
            // every other non-binary value. SQL Server counts one byte per character for char and
            // varchar, and gives 4 for an int.
            c.CreateFunction("tsql_datalength", (object x) => x == null ? (object)null : x is byte[] b ? b.Length : x is string str ? (long)str.Length * 2 : 8L, true);
            // A negative length is clamped to zero and gives an empty string, both here and in
            // RIGHT below, where SQL Server's LEFT and RIGHT raise an invalid length error.
            c.CreateFunction("tsql_left", (string x, object n) => x == null || n == null ? null : x.Substring(0, (int)Math.Max(0, Math.Min(x.Length, ToLong(n)))), true);
            c.CreateFunction("tsql_right", (string x, object n) =>
            {
                if (x == null || n == null) return null;
                int k = (int)Math.Max(0, Math.Min(x.Length, ToLong(n)));
                return x.Substring(x.Length - k);
            }, true);
            c.CreateFunction("tsql_substring", (string x, object st, object ln) =>
            {
                if (x == null || st == null || ln == null) return null;
                long start = ToLong(st), len = ToLong(ln);
                if (len < 0) throw new TsqlError(537, "Invalid length parameter passed to the LEFT or SUBSTRING function.");
                long end = start + len;
                start = Math.Max(start, 1); end = Math.Min(end, x.Length + 1);
                return end <= start ? "" : x.Substring((int)start - 1, (int)(end - start));
            }, true);
            c.CreateFunction("tsql_charindex", (string f, string x, object st, long cs) =>
            {
                if (f == null || x == null) return (object)null;
                int start = st == null ? 0 : (int)Math.Max(0, ToLong(st) - 1);
                if (start >= x.Length) return 0L;
                return (long)(CultureInfo.InvariantCulture.CompareInfo.IndexOf(x, f, start, cs != 0 ? CompareOptions.None : CompareOptions.IgnoreCase) + 1);
            }, true);
            // SPACE, and REPLICATE below, give an empty string for a negative count here, where
            // SQL Server returns NULL.
            c.CreateFunction("tsql_space", (object n) => n == null ? null : new string(' ', (int)Math.Max(0, ToLong(n))), true);
            // Any integer becomes a character by a plain cast to char, where SQL Server's CHAR
            // returns NULL for values outside 0 to 255.
            c.CreateFunction("tsql_char", (object n) => n == null ? null : ((char)ToLong(n)).ToString(), true);
            c.CreateFunction("tsql_ascii", (string x) => string.IsNullOrEmpty(x) ? (object)null : (long)x[0], true);
            c.CreateFunction("tsql_ltrim", (string x) => x?.TrimStart(' '), true);
            c.CreateFunction("tsql_rtrim", (string x) => x?.TrimEnd(' '), true);
            c.CreateFunction("tsql_upper", (string x) => x?.ToUpperInvariant(), true);
            c.CreateFunction("tsql_lower", (string x) => x?.ToLowerInvariant(), true);
            c.CreateFunction("tsql_replace", (string x, string f, string r, long cs) =>
            {
                if (x == null || f == null || r == null) return null;
                if (f.Length == 0) return x;
                if (cs != 0) return x.Replace(f, r, StringComparison.Ordinal);
                return Regex.Replace(x, Regex.Escape(f), r.Replace("$", "$$"), RegexOptions.IgnoreCase | RegexOptions.CultureInvariant);
            }, true);
            c.CreateFunction("tsql_replicate", (string x, object n) => x == null || n == null ? null : string.Concat(Enumerable.Repeat(x, (int)Math.Max(0, ToLong(n)))), true);
            c.CreateFunction("tsql_reverse", (string x) => x == null ? null : new string(x.Reverse().ToArray()), true);
            c.CreateFunction("tsql_stuff", (string x, object st, object ln, string r) =>
            {
                if (x == null || st == null || ln == null) return null;
                int start = (int)ToLong(st), len = (int)ToLong(ln);
                if (start < 1 || start > x.Length || len < 0) return null;
                return x.Substring(0, start - 1) + (r ?? "") + (start - 1 + len < x.Length ? x.Substring(start - 1 + len) : "");
            }, true);
            c.CreateFunction("tsql_str", (object v, object len, object dec) =>
            {
                if (v == null) return null;
                int l = len == null ? 10 : (int)ToLong(len), dd = dec == null ? 0 : (int)Math.Min(16, ToLong(dec));
                string t = Math.Round(ToDouble(v), dd, MidpointRounding.AwayFromZero).ToString("F" + dd, Inv);
                if (t.Length > l && dd > 0)
                {
                    int keep = Math.Max(0, dd - (t.Length - l));
                    t = Math.Round(ToDouble(v), keep, MidpointRounding.AwayFromZero).ToString("F" + keep, Inv);
                }
                return t.Length > l ? new string('*', l) : t.PadLeft(l);
            }, true);
            c.CreateFunction("tsql_round", (object v, object n, object f) =>
            {
                if (v == null || n == null) return null;
                int digits = (int)ToLong(n);
                bool trunc = f != null && ToLong(f) != 0;
                if (v is long l)
                {
                    if (digits >= 0) return (object)l;
                    long p = (long)Math.Pow(10, -digits);
                    long q = l / p * p;
                    if (!trunc && Math.Abs(l - q) * 2 >= p) q += Math.Sign(l) * p;
                    return q;
                }
                double d = ToDouble(v);
                double m = Math.Pow(10, digits);
                double scaled = d * m;
                if (Math.Abs(scaled) < 1e15) scaled = Math.Round(scaled, 9);
                double r = trunc ? Math.Truncate(scaled) : Math.Round(scaled, MidpointRounding.AwayFromZero);
                return r / m;
            }, true);
            c.CreateFunction("tsql_floor", (object v) => v == null ? null : v is long ? v : Math.Floor(ToDouble(v)), true);
            c.CreateFunction("tsql_ceiling", (object v) => v == null ? null : v is long ? v : Math.Ceiling(ToDouble(v)), true);
            c.CreateFunction("tsql_abs", (object v) => v == null ? null : v is long l ? Math.Abs(l) : (object)Math.Abs(ToDouble(v)), true);
            c.CreateFunction("tsql_sign", (object v) => v == null ? null : v is long l ? Math.Sign(l) : (object)(double)Math.Sign(ToDouble(v)), true);
            // Two integers with a non-negative exponent keep an integer result, but a negative
            // exponent falls through to the float branch. So POWER(2, -1) is 0.5 here, while SQL
            // Server keeps the type of the first argument and returns 0.
            c.CreateFunction("tsql_power", (object v, object p) => v == null || p == null ? null : v is long l && p is long pl && pl >= 0 ? (long)Math.Pow(l, pl) : (object)Math.Pow(ToDouble(v), ToDouble(p)), true);
            // Input outside a function's domain gives NaN or an infinity from Math, for example
            // LOG(0) is negative infinity and SQRT(-1) is NaN, where SQL Server raises an invalid
            // floating point operation error; any name not listed is computed as ATAN.
            c.CreateFunction("tsql_math", (string f, object v) =>
            {
                if (v == null) return (object)null;
                double d = ToDouble(v);
                switch (f)
                {
                    case "SQRT": return Math.Sqrt(d);
                    case "EXP": return Math.Exp(d);
                    case "LOG": return Math.Log(d);
                    case "LOG10": return Math.Log10(d);
                    case "SIN": return Math.Sin(d);
                    case "COS": return Math.Cos(d);
                    case "TAN": return Math.Tan(d);
                    default: return Math.Atan(d);
                }
            }, true);
            c.CreateFunction("tsql_rand", () => Random.Shared.NextDouble());
            c.CreateFunction("tsql_newid", () => Guid.NewGuid().ToString().ToUpperInvariant());
            c.CreateFunction("tsql_isnumeric", (object v) => v == null ? 0L : v is string x ? (double.TryParse(x.Trim(), NumberStyles.Any, Inv, out _) && x.Trim().Length > 0 ? 1L : 0L) : 1L, true);
            c.CreateFunction("tsql_isdate", (object v) =>
            {
                if (!(v is string x)) return 0L;
                try { Conv.ParseDate(x, null); return 1L; } catch (TsqlError) { return 0L; }
            }, true);
            c.CreateFunction("tsql_xml", (object v) => v == null ? null : System.Security.SecurityElement.Escape(v is string x ? x : Convert.ToString(v, Inv)), true);
            c.CreateFunction("tsql_object_id", (string name, string type) => s.ObjectId(name, type));
            c.CreateFunction("tsql_db_id", (string name) => s.Engine.DbId(name));
            c.CreateFunction("tsql_session", (string what) => s.SessionValue(what));
            c.CreateFunction("tsql_var", (string name) => s.VarValue(name));
            c.CreateFunction("tsql_setvar", (string name, object v) => Wrap(() => s.SetVarValue(name, v)));
            c.CreateFunction("tsql_colprop", (object id, string col, string prop) => s.ColumnProperty(id, col, prop));
            c.CreateFunction("tsql_ident", (string key) => Wrap(() => s.NextIdentity(key)));
            c.CreateFunction("tsql_udf", (object[] args) => s.CallFunction((string)args[0], args.Skip(1).ToArray()));
            c.CreateFunction("tsql_fit", (object v, long size) => Wrap(() => Fit(v, (int)size)), true);
            c.CreateFunction("tsql_err512", () => Wrap<object>(() => throw new TsqlError(512, "Subquery returned more than 1 value. This is not permitted when the subquery follows =, !=, <, <= , >, >= or when the subquery is used as an expression.")));
            c.CreateFunction("tsql_div0", () => Wrap<object>(() => throw new TsqlError(8134, "Divide by zero error encountered.")));
        }

        /// <summary>An engine error thrown inside a SQLite function travels in the message and is rebuilt by the session.</summary>
        public static T Wrap<T>(Func<T> f)
        {
            try { return f(); }
            catch (TsqlError e) { throw new Exception("TSQLERR|" + e.Number + "|" + (e.AbortsBatch ? 1 : 0) + "|" + e.Message); }
        }

        /// <summary>A string or binary value for a column of that size; longer is error 8152 (trailing spaces are dropped).</summary>
        public static object Fit(object v, int size)
        {
            if (v is string s && s.Length > size)
            {
                if (s.TrimEnd(' ').Length > size) throw new TsqlError(8152, "String or binary data would be truncated.");
                return s.Substring(0, size);
            }
            if (v is byte[] b && b.Length > size) throw new TsqlError(8152, "String or binary data would be truncated.");
            return v;
        }

        public static long ToLong(object v) => v is long l ? l : v is double d ? (long)d : long.Parse(v.ToString().Trim(), Inv);
        public static double ToDouble(object v) => v is long l ? l : v is double d ? d : double.Parse(v.ToString().Trim(), Inv);

        static readonly ConcurrentDictionary<string, Regex> likeCache = new ConcurrentDictionary<string, Regex>();

        static object Like(object v, string pat, string esc)
        {
            if (v == null || pat == null) return null;
            string text = v is string s ? s : Convert.ToString(v, Inv);
            var rx = likeCache.GetOrAdd(pat + "\u0001" + esc, _ =>
            {
                var sb = new StringBuilder("^");
                for (int i = 0; i < pat.Length; i++)
                {
                    char ch = pat[i];
                    if (esc != null && esc.Length > 0 && ch == esc[0] && i + 1 < pat.Length) { sb.Append(Regex.Escape(pat[++i].ToString())); continue; }
                    if (ch == '%') sb.Append(".*");
                    else if (ch == '_') sb.Append('.');
                    else if (ch == '[')
                    {
                        int close = pat.IndexOf(']', i + 1);
                        if (close < 0) { sb.Append("\\["); continue; }
                        string body = pat.Substring(i + 1, close - i - 1);
                        bool neg = body.StartsWith("^");
                        if (neg) body = body.Substring(1);
                        var cls = new StringBuilder();
                        foreach (char bc in body) cls.Append(bc == '-' ? "-" : Regex.Escape(bc.ToString()).Replace("]", "\\]"));
                        sb.Append('[').Append(neg ? "^" : "").Append(cls).Append(']');
                        i = close;
                    }
                    else sb.Append(Regex.Escape(ch.ToString()));
                }
                sb.Append('$');
                return new Regex(sb.ToString(), RegexOptions.IgnoreCase | RegexOptions.Singleline | RegexOptions.CultureInvariant);
            });
            return rx.IsMatch(text) ? 1L : 0L;
        }

        static DateTime D(object d) => d is string s ? Conv.StorageToDate(s) : new DateTime(1900, 1, 1).AddDays(ToDouble(d));

        public static string Part(string p)
        {
            switch (p.ToLowerInvariant())
            {
                case "year": case "yy": case "yyyy": return "year";
                case "quarter": case "qq": case "q": return "quarter";
                case "month": case "mm": case "m": return "month";
                case "dayofyear": case "dy": case "y": return "dayofyear";
                case "day": case "dd": case "d": return "day";
                case "week": case "wk": case "ww": return "week";
                case "weekday": case "dw": case "w": return "weekday";
                case "hour": case "hh": return "hour";
                case "minute": case "mi": case "n": return "minute";
                case "second": case "ss": case "s": return "second";
                case "millisecond": case "ms": return "millisecond";
                default: throw new TsqlError(155, $"'{p}' is not a recognized datepart option.", 15, true);
            }
        }

        static object DateAdd(string part, object n, object d)
        {
            if (n == null || d == null) return null;
            var t = D(d);
            long k = (long)Math.Truncate(ToDouble(n));
            try
            {
                switch (part)
                {
                    case "year": t = t.AddYears((int)k); break;
                    case "quarter": t = t.AddMonths((int)k * 3); break;
                    case "month": t = t.AddMonths((int)k); break;
                    case "dayofyear": case "day": case "weekday": t = t.AddDays(k); break;
                    case "week": t = t.AddDays(7 * k); break;
                    case "hour": t = t.AddHours(k); break;
                    case "minute": t = t.AddMinutes(k); break;
                    case "second": t = t.AddSeconds(k); break;
                    default: t = t.AddMilliseconds(k); break;
                }
            }
            catch (ArgumentOutOfRangeException) { throw new TsqlError(517, "Adding a value to a 'datetime' column caused an overflow."); }
            return Conv.DateToStorage(t);
        }

        static object DateDiff(string part, object a, object b)
        {
            if (a == null || b == null) return null;
            DateTime x = D(a), y = D(b);
            switch (part)
            {
                case "year": return (long)(y.Year - x.Year);
                case "quarter": return (long)((y.Year * 4 + (y.Month - 1) / 3) - (x.Year * 4 + (x.Month - 1) / 3));
                case "month": return (long)((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month));
                case "dayofyear": case "day": case "weekday": return (long)(y.Date - x.Date).TotalDays;
                case "week": return (long)((y.Date.AddDays(-(int)y.DayOfWeek) - x.Date.AddDays(-(int)x.DayOfWeek)).TotalDays / 7);
                case "hour": return (long)Math.Floor((Trunc(y, TimeSpan.TicksPerHour) - Trunc(x, TimeSpan.TicksPerHour)).TotalHours);
                case "minute": return (long)Math.Floor((Trunc(y, TimeSpan.TicksPerMinute) - Trunc(x, TimeSpan.TicksPerMinute)).TotalMinutes);
                case "second": return (long)Math.Floor((Trunc(y, TimeSpan.TicksPerSecond) - Trunc(x, TimeSpan.TicksPerSecond)).TotalSeconds);
                // DATEDIFF returns a 64-bit count here, so large millisecond or second spans still
                // fit, where SQL Server's int result raises an overflow error.
                default: return (long)(y - x).TotalMilliseconds;
            }
        }

        static DateTime Trunc(DateTime d, long ticks) => new DateTime(d.Ticks / ticks * ticks);

        static object DatePart(string part, object d)
        {
            if (d == null) return null;
            var t = D(d);
            switch (part)
            {
                case "year": return (long)t.Year;
                case "quarter": return (long)((t.Month - 1) / 3 + 1);
                case "month": return (long)t.Month;
                case "dayofyear": return (long)t.DayOfYear;
                case "day": return (long)t.Day;
                case "week": return (long)((t.DayOfYear - 1 + (int)new DateTime(t.Year, 1, 1).DayOfWeek) / 7 + 1);
                // Weekday numbering is fixed with Sunday as 1, the us_english default. SQL Server
                // follows SET DATEFIRST, which the session's SET handling does not apply.
                case "weekday": return (long)t.DayOfWeek + 1;
                case "hour": return (long)t.Hour;
                case "minute": return (long)t.Minute;
                case "second": return (long)t.Second;
                default: return (long)t.Millisecond;
            }
        }

        static object DateName(string part, object d)
        {
            if (d == null) return null;
            var t = D(d);
            if (part == "month") return t.ToString("MMMM", Inv);
            if (part == "weekday") return t.DayOfWeek.ToString();
            return Convert.ToString(DatePart(part, d), Inv);
        }
    }
}
