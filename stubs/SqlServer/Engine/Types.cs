// Stand-in for SQL Server (not the real product): T-SQL data types of the engine, their conversions and
// the storage form of values. A value is kept as SQLite keeps it: long (integer types, bit), double
// (float, real, decimal, numeric, money), string (character types, date and time as
// 'yyyy-MM-dd HH:mm:ss.fff', uniqueidentifier), byte[] (binary types), or null.
using System;
using System.Collections.Concurrent;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn.Engine
{
    /// <summary>
    /// Maps T-SQL type names, parsed type references and client column metadata to TType
    /// descriptors with kind, size, precision and scale, and picks the result type of two operands
    /// by precedence. FromCode caches each parsed code, and FromName applies the default lengths,
    /// 30 inside a cast and 1 elsewhere. Conv turns storage values into client .NET values, text
    /// and other target types, and raises TsqlError with SQL Server error numbers when a conversion
    /// fails. ParseDate reads date strings in the order set by CONVERT's style or by the per-thread
    /// DateFormat.
    /// </summary>
    public sealed class TType
    {
        public readonly SqlKind Kind;
        public readonly int Size;      // characters or bytes; -1 = max
        public readonly byte Prec, Scale;
        public readonly bool IsNullType;

        TType(SqlKind kind, int size, byte prec, byte scale, bool isNull = false)
        { Kind = kind; Size = size; Prec = prec; Scale = scale; IsNullType = isNull; }

        public static readonly TType Null = new TType(SqlKind.Int, 0, 10, 0, true);
        public static readonly TType Int = new TType(SqlKind.Int, 4, 10, 0);
        public static readonly TType BigInt = new TType(SqlKind.BigInt, 8, 19, 0);
        public static readonly TType SmallInt = new TType(SqlKind.SmallInt, 2, 5, 0);
        public static readonly TType TinyInt = new TType(SqlKind.TinyInt, 1, 3, 0);
        public static readonly TType Bit = new TType(SqlKind.Bit, 1, 1, 0);
        public static readonly TType Float = new TType(SqlKind.Float, 8, 53, 0);
        public static readonly TType Real = new TType(SqlKind.Real, 4, 24, 0);
        public static readonly TType Money = new TType(SqlKind.Money, 8, 19, 4);
        /// <summary>
        /// In this stub, datetime keeps whole milliseconds through the storage format. SQL Server
        /// instead rounds datetime values to increments of .000, .003 or .007 seconds.
        /// </summary>
        public static readonly TType DateTime = new TType(SqlKind.DateTime, 8, 23, 3);
        public static readonly TType UniqueIdentifier = new TType(SqlKind.UniqueIdentifier, 16, 0, 0);

        public static TType Of(SqlKind kind, int size = 0, int prec = 0, int scale = 0)
        {
            switch (kind)
            {
                case SqlKind.Int: return Int;
                case SqlKind.BigInt: return BigInt;
                case SqlKind.SmallInt: return SmallInt;
                case SqlKind.TinyInt: return TinyInt;
                case SqlKind.Bit: return Bit;
                case SqlKind.Float: return Float;
                case SqlKind.Real: return Real;
                case SqlKind.Money: return Money;
                case SqlKind.SmallMoney: return new TType(kind, 4, 10, 4);
                case SqlKind.DateTime: return DateTime;
                case SqlKind.SmallDateTime: return new TType(kind, 4, 16, 0);
                case SqlKind.Date: return new TType(kind, 3, 10, 0);
                case SqlKind.Time: return new TType(kind, 5, 16, 7);
                // datetime2 and time declare scale 7, but storage keeps only milliseconds, so the
                // digits after the third are always zero. SQL Server keeps 100-nanosecond units
                // for these types.
                case SqlKind.DateTime2: return new TType(kind, 8, 27, 7);
                case SqlKind.UniqueIdentifier: return UniqueIdentifier;
                case SqlKind.Decimal: case SqlKind.Numeric:
                    return new TType(kind, 17, (byte)(prec == 0 ? 18 : prec), (byte)scale);
                case SqlKind.Text: case SqlKind.NText: case SqlKind.Image:
                    return new TType(kind, -1, 0, 0);
                default:
                    return new TType(kind, size, 0, 0);
            }
        }

        public static TType Str(bool unicode, int size) =>
            new TType(unicode ? SqlKind.NVarChar : SqlKind.VarChar, size == 0 ? 1 : (size < 0 || size > (unicode ? 4000 : 8000) ? -1 : size), 0, 0);

        public bool IsString => Kind == SqlKind.Char || Kind == SqlKind.VarChar || Kind == SqlKind.NChar ||
                                Kind == SqlKind.NVarChar || Kind == SqlKind.Text || Kind == SqlKind.NText;
        public bool IsUnicode => Kind == SqlKind.NChar || Kind == SqlKind.NVarChar || Kind == SqlKind.NText;
        public bool IsFixedChar => Kind == SqlKind.Char || Kind == SqlKind.NChar;
        public bool IsInteger => !IsNullType && (Kind == SqlKind.Bit || Kind == SqlKind.TinyInt || Kind == SqlKind.SmallInt || Kind == SqlKind.Int || Kind == SqlKind.BigInt);
        public bool IsExact => Kind == SqlKind.Decimal || Kind == SqlKind.Numeric || Kind == SqlKind.Money || Kind == SqlKind.SmallMoney;
        public bool IsApprox => Kind == SqlKind.Float || Kind == SqlKind.Real;
        public bool IsNumeric => IsInteger || IsExact || IsApprox;
        public bool IsDate => Kind == SqlKind.DateTime || Kind == SqlKind.SmallDateTime || Kind == SqlKind.Date || Kind == SqlKind.DateTime2;
        public bool IsBinary => Kind == SqlKind.Binary || Kind == SqlKind.VarBinary || Kind == SqlKind.Image;

        /// <summary>SQL Server's data type precedence: the higher one wins in an expression.</summary>
        public int Precedence
        {
            get
            {
                if (IsNullType) return -1;
                switch (Kind)
                {
                    case SqlKind.DateTime2: return 30;
                    case SqlKind.DateTime: return 29;
                    case SqlKind.SmallDateTime: return 28;
                    case SqlKind.Date: return 27;
                    case SqlKind.Time: return 26;
                    case SqlKind.Float: return 25;
                    case SqlKind.Real: return 24;
                    case SqlKind.Decimal: case SqlKind.Numeric: return 23;
                    case SqlKind.Money: return 22;
                    case SqlKind.SmallMoney: return 21;
                    case SqlKind.BigInt: return 20;
                    case SqlKind.Int: return 19;
                    case SqlKind.SmallInt: return 18;
                    case SqlKind.TinyInt: return 17;
                    case SqlKind.Bit: return 16;
                    case SqlKind.NText: return 15;
                    case SqlKind.Text: return 14;
                    case SqlKind.Image: return 13;
                    case SqlKind.UniqueIdentifier: return 12;
                    case SqlKind.NVarChar: return 11;
                    case SqlKind.NChar: return 10;
                    case SqlKind.VarChar: return 9;
                    case SqlKind.Char: return 8;
                    case SqlKind.VarBinary: return 7;
                    default: return 6;
                }
            }
        }

        public static TType Higher(TType a, TType b)
        {
            if (a.IsNullType) return b;
            if (b.IsNullType) return a;
            if (a.IsString && b.IsString)
            {
                bool uni = a.IsUnicode || b.IsUnicode;
                int size = a.Size < 0 || b.Size < 0 ? -1 : Math.Max(a.Size, b.Size);
                return Of(uni ? SqlKind.NVarChar : SqlKind.VarChar, size);
            }
            if (a.IsExact && b.IsExact && (a.Kind == SqlKind.Decimal || a.Kind == SqlKind.Numeric || b.Kind == SqlKind.Decimal || b.Kind == SqlKind.Numeric))
            {
                int scale = Math.Max(a.Scale, b.Scale);
                int ip = Math.Max(a.Prec - a.Scale, b.Prec - b.Scale);
                return Of(SqlKind.Decimal, 0, Math.Min(38, ip + scale), scale);
            }
            return a.Precedence >= b.Precedence ? a : b;
        }

        public string Code
        {
            get
            {
                string n = Kind.ToString().ToLowerInvariant();
                if (IsNullType) return "int";
                if (Kind == SqlKind.Decimal || Kind == SqlKind.Numeric) return n + "(" + Prec + "," + Scale + ")";
                if (IsString && Kind != SqlKind.Text && Kind != SqlKind.NText || Kind == SqlKind.Binary || Kind == SqlKind.VarBinary)
                    return n + "(" + (Size < 0 ? "max" : Size.ToString(CultureInfo.InvariantCulture)) + ")";
                return n;
            }
        }

        public override string ToString() => Code;

        static readonly ConcurrentDictionary<string, TType> codeCache = new ConcurrentDictionary<string, TType>();

        public static TType FromCode(string code) => codeCache.GetOrAdd(code, c =>
        {
            var m = Regex.Match(c.Trim().ToLowerInvariant(), @"^([a-z0-9_]+)\s*(?:\(\s*(max|\d+)\s*(?:,\s*(\d+)\s*)?\))?$");
            if (!m.Success) throw new TsqlError(2715, "Column, parameter, or variable: Cannot find data type " + c + ".");
            int a = m.Groups[2].Success ? (m.Groups[2].Value == "max" ? -1 : int.Parse(m.Groups[2].Value)) : int.MinValue;
            int b = m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : int.MinValue;
            return FromName(m.Groups[1].Value, a, b, true);
        });

        public static TType FromName(string name, int p1, int p2, bool inCast)
        {
            bool has = p1 != int.MinValue;
            int strDefault = inCast ? 30 : 1;
            switch (name.ToLowerInvariant())
            {
                case "int": case "integer": return Int;
                case "bigint": return BigInt;
                case "smallint": return SmallInt;
                case "tinyint": return TinyInt;
                case "bit": return Bit;
                case "float": return has && p1 <= 24 ? Real : Float;
                case "real": return Real;
                case "money": return Money;
                case "smallmoney": return Of(SqlKind.SmallMoney);
                case "decimal": case "dec": return Of(SqlKind.Decimal, 0, has ? p1 : 18, p2 == int.MinValue ? 0 : p2);
                case "numeric": return Of(SqlKind.Numeric, 0, has ? p1 : 18, p2 == int.MinValue ? 0 : p2);
                case "datetime": return DateTime;
                case "smalldatetime": return Of(SqlKind.SmallDateTime);
                case "date": return Of(SqlKind.Date);
                case "time": return Of(SqlKind.Time);
                // In this stub, datetimeoffset becomes datetime2, which drops the time zone
                // offset. SQL Server keeps datetimeoffset as a distinct type that stores the
                // offset.
                case "datetime2": case "datetimeoffset": return Of(SqlKind.DateTime2);
                case "char": case "character": return Of(SqlKind.Char, has ? p1 : strDefault);
                case "varchar": return Of(SqlKind.VarChar, has ? p1 : strDefault);
                case "nchar": return Of(SqlKind.NChar, has ? p1 : strDefault);
                case "nvarchar": case "sysname": return Of(SqlKind.NVarChar, has ? p1 : (name.ToLowerInvariant() == "sysname" ? 128 : strDefault));
                case "text": return Of(SqlKind.Text);
                // In this stub, xml and sql_variant become ntext. SQL Server treats them as
                // distinct types, each with its own conversion and comparison rules.
                case "ntext": case "xml": case "sql_variant": return Of(SqlKind.NText);
                case "binary": return Of(SqlKind.Binary, has ? p1 : strDefault);
                case "varbinary": return Of(SqlKind.VarBinary, has ? p1 : strDefault);
                case "image": return Of(SqlKind.Image);
                case "timestamp": case "rowversion": return Of(SqlKind.Binary, 8);
                case "uniqueidentifier": return UniqueIdentifier;
                default: throw new TsqlError(2715, "Column, parameter, or variable: Cannot find data type " + name + ".");
            }
        }

        public static TType FromDataType(DataTypeReference d, bool inCast)
        {
            string name = d.Name.BaseIdentifier.Value;
            int p1 = int.MinValue, p2 = int.MinValue;
            if (d is ParameterizedDataTypeReference pd && pd.Parameters.Count > 0)
            {
                p1 = pd.Parameters[0].LiteralType == LiteralType.Max ? -1 : int.Parse(pd.Parameters[0].Value, CultureInfo.InvariantCulture);
                if (pd.Parameters.Count > 1) p2 = int.Parse(pd.Parameters[1].Value, CultureInfo.InvariantCulture);
            }
            if (d is SqlDataTypeReference sd && sd.SqlDataTypeOption == SqlDataTypeOption.Table)
                throw new TsqlError(2715, "Table types are not supported here.");
            return FromName(name, p1, p2, inCast);
        }

        /// <summary>The column or parameter metadata that goes to the client. Character data always goes as
        /// Unicode so that no text is lost to a code page.</summary>
        public ColumnInfo ToColumnInfo(string name)
        {
            var ci = new ColumnInfo { Name = name ?? "", Nullable = true };
            var k = IsNullType ? SqlKind.Int : Kind;
            switch (k)
            {
                case SqlKind.VarChar: k = SqlKind.NVarChar; break;
                case SqlKind.Char: k = SqlKind.NChar; break;
                case SqlKind.Text: k = SqlKind.NText; break;
            }
            ci.Kind = k;
            ci.Size = Size;
            if (k == SqlKind.NVarChar || k == SqlKind.NChar) ci.Size = Size < 0 || Size > 4000 ? (k == SqlKind.NChar ? 4000 : -1) : Size;
            if (k == SqlKind.NText || k == SqlKind.Image) ci.Size = -1;
            ci.Precision = Prec;
            ci.Scale = Scale;
            return ci;
        }

        public static TType FromColumnInfo(ColumnInfo c)
        {
            switch (c.Kind)
            {
                case SqlKind.Char: case SqlKind.VarChar: case SqlKind.NChar: case SqlKind.NVarChar:
                case SqlKind.Binary: case SqlKind.VarBinary:
                    return Of(c.Kind, c.Size == 0 ? 1 : c.Size);
                case SqlKind.Decimal: case SqlKind.Numeric:
                    return Of(c.Kind, 0, c.Precision == 0 ? 18 : c.Precision, c.Scale);
                default: return Of(c.Kind);
            }
        }
    }

    /// <summary>A T-SQL error with SQL Server's number. AbortsBatch: the rest of the batch does not run.</summary>
    public sealed class TsqlError : Exception
    {
        public int Number; public byte Class; public byte State = 1; public bool AbortsBatch;
        public string Procedure; public int Line;
        public TsqlError(int number, string message, byte @class = 16, bool abortsBatch = false) : base(message)
        { Number = number; Class = @class; AbortsBatch = abortsBatch; }
    }

    /// <summary>Conversions between the types, as SQL Server does them (CAST/CONVERT and implicit ones).</summary>
    public static class Conv
    {
        public const string DateFmt = "yyyy-MM-dd HH:mm:ss.fff";
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        [ThreadStatic] public static string DateFormat;   // SET DATEFORMAT of the running session (mdy by default)

        public static string DateToStorage(DateTime d) => d.ToString(DateFmt, Inv);
        public static DateTime StorageToDate(string s)
        {
            if (s.Length == 23 && System.DateTime.TryParseExact(s, DateFmt, Inv, DateTimeStyles.None, out var d)) return d;
            return ParseDate(s, null);
        }

        /// <summary>Turns a .NET value from the client (RPC parameter) into storage form.</summary>
        public static object FromNet(object v)
        {
            switch (v)
            {
                case null: case DBNull _: return null;
                case bool b: return b ? 1L : 0L;
                case byte x: return (long)x;
                case sbyte x: return (long)x;
                case short x: return (long)x;
                case ushort x: return (long)x;
                case int x: return (long)x;
                case uint x: return (long)x;
                case long x: return x;
                case ulong x: return (long)x;
                case float x: return (double)x;
                case double x: return x;
                case decimal x: return (double)x;
                case DateTime x: return DateToStorage(x);
                case DateTimeOffset x: return DateToStorage(x.DateTime);
                case TimeSpan x: return "1900-01-01 " + new System.DateTime(x.Ticks).ToString("HH:mm:ss.fff", Inv);
                case Guid g: return g.ToString().ToUpperInvariant();
                case byte[] bytes: return bytes;
                case char c: return c.ToString();
                default: return System.Convert.ToString(v, Inv);
            }
        }

        /// <summary>The type a storage value has when nothing else is known of it.</summary>
        public static TType TypeOfStorage(object v)
        {
            switch (v)
            {
                case null: return TType.Null;
                case long _: return TType.BigInt;
                case double _: return TType.Float;
                case byte[] b: return TType.Of(SqlKind.VarBinary, Math.Max(1, b.Length));
                default: return TType.Str(true, Math.Max(1, ((string)v).Length));
            }
        }

        /// <summary>Storage value of a column of type t into the .NET value the client gets.</summary>
        public static object ToNet(object v, TType t)
        {
            if (v == null || v is DBNull) return null;
            bool fits = t.IsString ? v is string : t.IsInteger ? v is long : t.IsNumeric ? v is double || v is long : t.IsBinary ? v is byte[] : false;
            if (!fits) v = Convert(v, TypeOfStorage(v), t, 0, true);
            else if (v is long lv && (t.IsApprox || t.IsExact)) v = (double)lv;
            if (v == null) return null;
            switch (t.IsNullType ? SqlKind.Int : t.Kind)
            {
                case SqlKind.Bit: return (long)v != 0;
                case SqlKind.TinyInt: return (byte)(long)v;
                case SqlKind.SmallInt: return (short)(long)v;
                case SqlKind.Int: return (int)(long)v;
                case SqlKind.BigInt: return (long)v;
                case SqlKind.Real: return (float)(double)v;
                case SqlKind.Float: return (double)v;
                case SqlKind.Decimal: case SqlKind.Numeric: case SqlKind.Money: case SqlKind.SmallMoney:
                    {
                        double d = (double)v;
                        if (double.IsNaN(d) || double.IsInfinity(d)) return null;
                        try { return Math.Round((decimal)d, t.Scale, MidpointRounding.AwayFromZero); }
                        catch (OverflowException) { return null; }
                    }
                case SqlKind.DateTime: case SqlKind.SmallDateTime: case SqlKind.Date: case SqlKind.DateTime2:
                    return StorageToDate((string)v);
                case SqlKind.Time: return StorageToDate((string)v).TimeOfDay;
                case SqlKind.UniqueIdentifier: return Guid.Parse((string)v);
                case SqlKind.Binary: case SqlKind.VarBinary: case SqlKind.Image:
                    return v as byte[] ?? Encoding.Unicode.GetBytes(v.ToString());
                default: return v as string ?? System.Convert.ToString(v, Inv);
            }
        }

        static TsqlError ConvFail(object v, TType from, TType to)
        {
            if (to.IsDate) return new TsqlError(241, "Conversion failed when converting date and/or time from character string.", 16, true);
            if (to.IsInteger && from.IsString)
                return new TsqlError(245, $"Conversion failed when converting the {from.Kind.ToString().ToLowerInvariant()} value '{v}' to data type {to.Kind.ToString().ToLowerInvariant()}.", 16, true);
            if (to.Kind == SqlKind.UniqueIdentifier)
                return new TsqlError(8169, "Conversion failed when converting from a character string to uniqueidentifier.", 16, true);
            return new TsqlError(8114, $"Error converting data type {from.Kind.ToString().ToLowerInvariant()} to {to.Kind.ToString().ToLowerInvariant()}.", 16, true);
        }

        /// <summary>Converts a storage value of type 'from' to type 'to' (CONVERT with a style).
        /// lenient: a value that cannot convert gives null instead of an error (used for output).</summary>
        public static object Convert(object v, TType from, TType to, int style, bool lenient = false)
        {
            if (v == null || to.IsNullType) return v;
            try { return ConvertCore(v, from, to, style); }
            catch (TsqlError) when (lenient) { return null; }
        }

        static object ConvertCore(object v, TType from, TType to, int style)
        {
            if (to.IsInteger)
            {
                long r;
                switch (v)
                {
                    case long l: r = l; break;
                    case double d:
                        if (from.IsDate) { r = (long)Math.Floor(d); break; }
                        if (double.IsNaN(d) || Math.Abs(d) > 9.2e18) throw new TsqlError(8115, $"Arithmetic overflow error converting expression to data type {to.Kind.ToString().ToLowerInvariant()}.");
                        r = to.Kind == SqlKind.Bit ? (d != 0 ? 1 : 0) : (long)Math.Truncate(d); break;
                    case string s:
                        if (from.IsDate) { r = (long)Math.Round((StorageToDate(s) - new System.DateTime(1900, 1, 1)).TotalDays); break; }
                        s = s.Trim();
                        if (to.Kind == SqlKind.Bit)
                        {
                            if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return 1L;
                            if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0L;
                        }
                        if (s.Length == 0) { r = 0; break; }
                        if (long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, out r)) break;
                        if (to.Kind == SqlKind.Bit && double.TryParse(s, NumberStyles.Float, Inv, out var bd)) { r = bd != 0 ? 1 : 0; break; }
                        throw ConvFail(v, from, to);
                    case byte[] b:
                        r = 0; foreach (var x in b) r = (r << 8) | x; break;
                    default: throw ConvFail(v, from, to);
                }
                if (to.Kind == SqlKind.Bit) return r != 0 ? 1L : 0L;
                if (to.Kind == SqlKind.TinyInt && (r < 0 || r > 255) || to.Kind == SqlKind.SmallInt && (r < short.MinValue || r > short.MaxValue)
                    || to.Kind == SqlKind.Int && (r < int.MinValue || r > int.MaxValue))
                    throw new TsqlError(220, $"Arithmetic overflow error for data type {to.Kind.ToString().ToLowerInvariant()}, value = {r}.");
                return r;
            }
            if (to.IsApprox || to.IsExact)
            {
                double d;
                switch (v)
                {
                    case long l: d = l; break;
                    case double x: d = x; break;
                    case string s:
                        if (from.IsDate) { d = (StorageToDate(s) - new System.DateTime(1900, 1, 1)).TotalDays; break; }
                        s = s.Trim();
                        if (s.Length == 0 && to.IsApprox) { d = 0; break; }
                        // The leading $ is stripped for decimal and numeric as well as money.
                        // NumberStyles.Number on the next steps also accepts thousands separators,
                        // so '$1,000' converts to decimal here. SQL Server accepts currency
                        // symbols and commas in strings only for money and smallmoney.
                        if (to.IsExact && s.StartsWith("$")) s = s.Substring(1);
                        if (to.Kind == SqlKind.Money || to.Kind == SqlKind.SmallMoney) s = s.Replace(",", "");
                        if (!double.TryParse(s, to.IsApprox ? NumberStyles.Float : NumberStyles.Number, Inv, out d)) throw ConvFail(v, from, to);
                        break;
                    default: throw ConvFail(v, from, to);
                }
                if (to.Kind == SqlKind.Real) return (double)(float)d;
                if (to.IsExact)
                {
                    int scale = to.Scale;
                    if (Math.Abs(d) < 7.9e27) d = (double)Math.Round((decimal)d, scale, MidpointRounding.AwayFromZero);
                    if (to.Kind == SqlKind.Decimal || to.Kind == SqlKind.Numeric)
                        if (Math.Abs(d) >= Math.Pow(10, to.Prec - to.Scale)) throw new TsqlError(8115, "Arithmetic overflow error converting " + from.Kind.ToString().ToLowerInvariant() + " to data type numeric.");
                }
                return d;
            }
            if (to.IsString)
            {
                string s = ToText(v, from, to, style);
                if (to.Size > 0 && s.Length > to.Size)
                {
                    // Decimal and numeric values too long for the target length are cut to that
                    // length here. SQL Server raises an arithmetic overflow error for them
                    // instead.
                    if (from.IsNumeric && !from.IsApprox && !(from.IsExact)) return "*";
                    s = s.Substring(0, to.Size);
                }
                if (to.IsFixedChar && to.Size > 0 && s.Length < to.Size) s = s.PadRight(to.Size);
                return s;
            }
            if (to.IsDate || to.Kind == SqlKind.Time)
            {
                System.DateTime d;
                switch (v)
                {
                    case string s: d = from.IsDate || from.Kind == SqlKind.Time ? StorageToDate(s) : ParseDate(s, StyleOrder(style)); break;
                    case long l: d = new System.DateTime(1900, 1, 1).AddDays(l); break;
                    case double x: d = new System.DateTime(1900, 1, 1).AddDays(x); break;
                    default: throw ConvFail(v, from, to);
                }
                switch (to.Kind)
                {
                    case SqlKind.Date: d = d.Date; break;
                    case SqlKind.SmallDateTime: d = new System.DateTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0).AddMinutes(d.Second >= 30 ? 1 : 0); break;
                    case SqlKind.Time: d = new System.DateTime(1900, 1, 1) + d.TimeOfDay; break;
                }
                // The stub does no range check on the result. Dates before 1753 pass for datetime,
                // and years outside 1900–2079 pass for smalldatetime. SQL Server rejects both as
                // out of range.
                return DateToStorage(d);
            }
            if (to.IsBinary)
            {
                switch (v)
                {
                    case byte[] b: return b;
                    case string s: return from.IsUnicode ? Encoding.Unicode.GetBytes(s) : Encoding.Latin1.GetBytes(s);
                    // In this stub, bit, tinyint, smallint and bigint all give 8 bytes, and only
                    // int is cut to 4. SQL Server gives 1 byte for bit and tinyint and 2 bytes for
                    // smallint.
                    case long l: { var b = BitConverter.GetBytes(l); Array.Reverse(b); return from.Kind == SqlKind.Int ? b[4..] : b; }
                    default: throw ConvFail(v, from, to);
                }
            }
            if (to.Kind == SqlKind.UniqueIdentifier)
            {
                if (v is string s && Guid.TryParse(s.Trim(), out var g)) return g.ToString().ToUpperInvariant();
                if (v is byte[] b && b.Length == 16) return new Guid(b).ToString().ToUpperInvariant();
                throw ConvFail(v, from, to);
            }
            return v;
        }

        static string StyleOrder(int style)
        {
            switch (style % 100)
            {
                case 1: case 10: return "mdy";
                case 3: case 4: case 5: case 6: case 13: return "dmy";
                case 11: case 12: case 20: case 21: case 23: case 26: return "ymd";
                default: return null;
            }
        }

        static readonly string[] Months = { "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec" };

        /// <summary>A value as text, as CAST/CONVERT to a character type writes it.</summary>
        public static string ToText(object v, TType from, TType to, int style)
        {
            switch (v)
            {
                case string s:
                    if (from.IsDate || from.Kind == SqlKind.Time) return FormatDate(StorageToDate(s), style, from.Kind);
                    return s;
                case long l:
                    if (from.IsExact) return FormatExact(l, from, style);
                    if (from.IsApprox) return FormatFloat(l, style);
                    return l.ToString(Inv);
                case double d:
                    if (from.IsExact) return FormatExact(d, from, style);
                    if (from.IsInteger) return ((long)d).ToString(Inv);
                    return FormatFloat(d, style);
                case byte[] b:
                    if (to.IsString && style == 0) return to.IsUnicode ? Encoding.Unicode.GetString(b) : Encoding.Latin1.GetString(b);
                    return (style == 1 ? "0x" : "") + System.Convert.ToHexString(b);
                default: return System.Convert.ToString(v, Inv);
            }
        }

        static string FormatExact(double d, TType from, int style)
        {
            if (from.Kind == SqlKind.Money || from.Kind == SqlKind.SmallMoney)
                return style == 1 ? d.ToString("#,0.00", Inv) : style == 2 ? d.ToString("0.0000", Inv) : Math.Round((decimal)d, 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv);
            return Math.Round((decimal)d, from.Scale, MidpointRounding.AwayFromZero).ToString("F" + from.Scale, Inv);
        }

        public static string FormatFloat(double d, int style)
        {
            if (style == 1) return FixExp(d.ToString("0.0000000E+0", Inv));
            if (style == 2 || style == 3) return FixExp(d.ToString("0.000000000000000E+0", Inv));
            if (d == 0) return "0";
            string s = d.ToString("G6", Inv);
            return FixExp(s);
        }

        static string FixExp(string s)
        {
            int e = s.IndexOf('E');
            if (e < 0) return s;
            string mant = s.Substring(0, e), exp = s.Substring(e + 1);
            char sign = exp[0] == '-' ? '-' : '+';
            exp = exp.TrimStart('+', '-').TrimStart('0');
            return mant + "e" + sign + exp.PadLeft(3, '0');
        }

        public static string FormatDate(System.DateTime d, int style, SqlKind kind = SqlKind.DateTime)
        {
            string mon = Months[d.Month - 1];
            string h12 = (d.Hour % 12 == 0 ? 12 : d.Hour % 12).ToString(Inv);
            string ampm = d.Hour < 12 ? "AM" : "PM";
            switch (style)
            {
                case 1: return d.ToString("MM/dd/yy", Inv);
                case 101: return d.ToString("MM/dd/yyyy", Inv);
                case 2: return d.ToString("yy.MM.dd", Inv);
                case 102: return d.ToString("yyyy.MM.dd", Inv);
                case 3: return d.ToString("dd/MM/yy", Inv);
                case 103: return d.ToString("dd/MM/yyyy", Inv);
                case 4: return d.ToString("dd.MM.yy", Inv);
                case 104: return d.ToString("dd.MM.yyyy", Inv);
                case 5: return d.ToString("dd-MM-yy", Inv);
                case 105: return d.ToString("dd-MM-yyyy", Inv);
                case 6: return d.ToString("dd ", Inv) + mon + d.ToString(" yy", Inv);
                case 106: return d.ToString("dd ", Inv) + mon + d.ToString(" yyyy", Inv);
                case 7: return mon + d.ToString(" dd, yy", Inv);
                case 107: return mon + d.ToString(" dd, yyyy", Inv);
                case 8: case 108: case 24: return d.ToString("HH:mm:ss", Inv);
                case 9: case 109: return mon + " " + d.Day.ToString(Inv).PadLeft(2) + " " + d.ToString("yyyy", Inv) + " " + h12.PadLeft(2) + d.ToString(":mm:ss:fff", Inv) + ampm;
                case 10: return d.ToString("MM-dd-yy", Inv);
                case 110: return d.ToString("MM-dd-yyyy", Inv);
                case 11: return d.ToString("yy/MM/dd", Inv);
                case 111: return d.ToString("yyyy/MM/dd", Inv);
                case 12: return d.ToString("yyMMdd", Inv);
                case 112: return d.ToString("yyyyMMdd", Inv);
                case 13: case 113: return d.ToString("dd ", Inv) + mon + d.ToString(" yyyy HH:mm:ss:fff", Inv);
                case 14: case 114: return d.ToString("HH:mm:ss:fff", Inv);
                case 20: case 120: return d.ToString("yyyy-MM-dd HH:mm:ss", Inv);
                case 21: case 121: case 25: return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
                case 23: return d.ToString("yyyy-MM-dd", Inv);
                case 126: case 127: return d.ToString(d.Millisecond == 0 ? "yyyy-MM-ddTHH:mm:ss" : "yyyy-MM-ddTHH:mm:ss.fff", Inv);
                default:
                    if (kind == SqlKind.Date) return d.ToString("yyyy-MM-dd", Inv);
                    if (kind == SqlKind.Time) return d.ToString("HH:mm:ss.fffffff", Inv);
                    if (kind == SqlKind.DateTime2) return d.ToString("yyyy-MM-dd HH:mm:ss.fffffff", Inv);
                    return mon + " " + d.Day.ToString(Inv).PadLeft(2) + " " + d.ToString("yyyy", Inv) + " " + h12.PadLeft(2) + d.ToString(":mm", Inv) + ampm;
            }
        }

        static readonly Regex TimeRx = new Regex(@"^(\d{1,2})(?::(\d{1,2})(?::(\d{1,2})(?:[.:](\d{1,7}))?)?)?\s*([AaPp][Mm])?$", RegexOptions.Compiled);
        static readonly Regex NumDateRx = new Regex(@"^(\d{1,4})([/\-.])(\d{1,2})\2(\d{1,4})(?:(?:\s+|T)(.+))?$", RegexOptions.Compiled);
        static readonly Regex CompactRx = new Regex(@"^(\d{4})(\d{2})(\d{2})(?:\s+(.+))?$", RegexOptions.Compiled);
        static readonly Regex AlphaRx = new Regex(@"^(?:([A-Za-z]+)\.?\s+(\d{1,2}),?\s+(\d{2,4})|(\d{1,2})\s+([A-Za-z]+)\.?,?\s+(\d{2,4}))(?:\s+(.+))?$", RegexOptions.Compiled);

        /// <summary>Parses a date/time string as SQL Server does under the given DATEFORMAT (mdy by default).</summary>
        public static System.DateTime ParseDate(string s, string order)
        {
            s = s.Trim();
            order = order ?? DateFormat ?? "mdy";
            int y = 1900, m = 1, d = 1;
            string time = null;
            Match mt;
            try
            {
                if (s.Length == 0) return new System.DateTime(1900, 1, 1);
                if ((mt = NumDateRx.Match(s)).Success)
                {
                    string a = mt.Groups[1].Value, b = mt.Groups[3].Value, c = mt.Groups[4].Value;
                    time = mt.Groups[5].Success ? mt.Groups[5].Value : null;
                    if (a.Length == 4) { y = int.Parse(a); m = int.Parse(b); d = int.Parse(c); }
                    else
                    {
                        int x1 = int.Parse(a), x2 = int.Parse(b), x3 = int.Parse(c);
                        switch (order)
                        {
                            case "dmy": d = x1; m = x2; y = x3; break;
                            case "ymd": y = x1; m = x2; d = x3; break;
                            case "ydm": y = x1; d = x2; m = x3; break;
                            case "myd": m = x1; y = x2; d = x3; break;
                            case "dym": d = x1; y = x2; m = x3; break;
                            default: m = x1; d = x2; y = x3; break;
                        }
                        if (c.Length <= 2 && (order == "mdy" || order == "dmy")) y = y < 50 ? 2000 + y : 1900 + y;
                    }
                }
                else if ((mt = CompactRx.Match(s)).Success)
                {
                    y = int.Parse(mt.Groups[1].Value); m = int.Parse(mt.Groups[2].Value); d = int.Parse(mt.Groups[3].Value);
                    time = mt.Groups[4].Success ? mt.Groups[4].Value : null;
                }
                else if ((mt = AlphaRx.Match(s)).Success)
                {
                    string mon = mt.Groups[1].Success ? mt.Groups[1].Value : mt.Groups[5].Value;
                    d = int.Parse(mt.Groups[2].Success ? mt.Groups[2].Value : mt.Groups[4].Value);
                    string ys = mt.Groups[3].Success ? mt.Groups[3].Value : mt.Groups[6].Value;
                    y = int.Parse(ys); if (ys.Length <= 2) y = y < 50 ? 2000 + y : 1900 + y;
                    m = Array.FindIndex(Months, x => mon.StartsWith(x, StringComparison.OrdinalIgnoreCase)) + 1;
                    if (m == 0) throw new FormatException();
                    time = mt.Groups[7].Success ? mt.Groups[7].Value : null;
                }
                else time = s;
                var date = new System.DateTime(y, m, d);
                if (time != null)
                {
                    var tm = TimeRx.Match(time.Trim());
                    if (!tm.Success) throw new FormatException();
                    int hh = int.Parse(tm.Groups[1].Value), mi = tm.Groups[2].Success ? int.Parse(tm.Groups[2].Value) : 0;
                    int ss = tm.Groups[3].Success ? int.Parse(tm.Groups[3].Value) : 0;
                    double frac = tm.Groups[4].Success ? double.Parse("0." + tm.Groups[4].Value, Inv) : 0;
                    if (tm.Groups[5].Success)
                    {
                        bool pm = char.ToUpperInvariant(tm.Groups[5].Value[0]) == 'P';
                        if (hh > 12) throw new FormatException();
                        if (hh == 12) hh = 0;
                        if (pm) hh += 12;
                    }
                    if (!tm.Groups[2].Success && !tm.Groups[5].Success) throw new FormatException();
                    date = date.Add(new TimeSpan(0, hh, mi, ss)).AddMilliseconds(Math.Round(frac * 1000));
                }
                return date;
            }
            catch (Exception e) when (e is FormatException || e is ArgumentException || e is OverflowException)
            {
                throw new TsqlError(241, "Conversion failed when converting date and/or time from character string.", 16, true);
            }
        }

        /// <summary>The collation of the stand-in: case-insensitive, accent-sensitive, trailing spaces ignored.</summary>
        public static int Compare(string a, string b) =>
            string.Compare(a.TrimEnd(' '), b.TrimEnd(' '), CultureInfo.InvariantCulture, CompareOptions.IgnoreCase);
    }
}
