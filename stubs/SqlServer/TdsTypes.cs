// Stand-in for SQL Server (not the real product): TDS data types. Maps the engine's ColumnInfo to the
// TYPE_INFO and values of COLMETADATA/ROW/RETURNVALUE, and reads the typed values of RPC parameters.
using System;
using System.Globalization;
using System.IO;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    static class TdsType
    {
        public const byte Image = 0x22, Text = 0x23, Guid = 0x24, IntN = 0x26, DateN = 0x28, TimeN = 0x29, DateTime2N = 0x2A,
            DateTimeOffsetN = 0x2B, Int1 = 0x30, Bit = 0x32, Int2 = 0x34, Int4 = 0x38, DateTim4 = 0x3A, Flt4 = 0x3B, Money = 0x3C,
            DateTime = 0x3D, Flt8 = 0x3E, Variant = 0x62, NText = 0x63, BitN = 0x68, DecimalN = 0x6A, NumericN = 0x6C, FltN = 0x6D,
            MoneyN = 0x6E, DateTimN = 0x6F, Money4 = 0x7A, Int8 = 0x7F, BigVarBinary = 0xA5, BigVarChar = 0xA7, BigBinary = 0xAD,
            BigChar = 0xAF, NVarChar = 0xE7, NChar = 0xEF, Xml = 0xF1;

        /// <summary>SQL_Latin1_General_CP1_CI_AS.</summary>
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        static readonly DateTime SqlEpoch = new DateTime(1900, 1, 1);

        /// <summary>How one column or parameter travels: its TDS type byte and length.</summary>
        public sealed class Wire
        {
            public byte Type;
            public int Length;          // fixed length (INTN...), max length in bytes (var types), -1 for PLP (max)
            public byte Precision, Scale;
            public SqlKind Kind;
            public Encoding Encoding = System.Text.Encoding.Unicode;
            public bool Fixed;          // RPC parameter of a fixed-length type: its value has no length prefix
            public bool IsPlp => Length == -1;
        }

        /// <summary>The wire form of a column. Char types go as Unicode so that any text reaches the client intact.</summary>
        public static Wire ForColumn(ColumnInfo c)
        {
            var w = new Wire { Kind = c.Kind, Precision = c.Precision, Scale = c.Scale };
            int size = c.Size;
            switch (c.Kind)
            {
                case SqlKind.Bit: w.Type = BitN; w.Length = 1; break;
                case SqlKind.TinyInt: w.Type = IntN; w.Length = 1; break;
                case SqlKind.SmallInt: w.Type = IntN; w.Length = 2; break;
                case SqlKind.Int: w.Type = IntN; w.Length = 4; break;
                case SqlKind.BigInt: w.Type = IntN; w.Length = 8; break;
                case SqlKind.Real: w.Type = FltN; w.Length = 4; break;
                case SqlKind.Float: w.Type = FltN; w.Length = 8; break;
                case SqlKind.Money: w.Type = MoneyN; w.Length = 8; break;
                case SqlKind.SmallMoney: w.Type = MoneyN; w.Length = 4; break;
                case SqlKind.DateTime: w.Type = DateTimN; w.Length = 8; break;
                case SqlKind.SmallDateTime: w.Type = DateTimN; w.Length = 4; break;
                case SqlKind.Date: w.Type = DateN; w.Length = 3; break;
                // Real SQL Server sends time and datetime2 with the column's declared scale, so
                // the time part takes 3 to 5 bytes. This stub always uses scale 7, whatever
                // ColumnInfo.Scale holds: 5 bytes for time, and 8 for datetime2 (5 for the time, 3
                // for the date).
                case SqlKind.Time: w.Type = TimeN; w.Length = 5; w.Scale = 7; break;
                case SqlKind.DateTime2: w.Type = DateTime2N; w.Length = 8; w.Scale = 7; break;
                case SqlKind.UniqueIdentifier: w.Type = Guid; w.Length = 16; break;
                case SqlKind.Decimal:
                case SqlKind.Numeric:
                    w.Type = c.Kind == SqlKind.Decimal ? DecimalN : NumericN;
                    if (w.Precision < 1 || w.Precision > 38) w.Precision = 18;
                    if (w.Scale > w.Precision) w.Scale = w.Precision;
                    w.Length = DecimalLength(w.Precision);
                    break;
                // Real SQL Server sends char and varchar columns as BigChar/BigVarChar with the
                // column's own collation. Here all four char kinds become NChar/NVarChar, with the
                // declared size doubled into a byte length, e.g. varchar(10) goes as nvarchar with
                // Length 20.
                case SqlKind.Char: case SqlKind.NChar:
                    w.Type = NChar; w.Length = size > 0 && size <= 4000 ? size * 2 : -1;
                    if (w.IsPlp) w.Type = NVarChar;
                    break;
                case SqlKind.VarChar: case SqlKind.NVarChar:
                    w.Type = NVarChar; w.Length = size > 0 && size <= 4000 ? size * 2 : size == 0 ? 8000 : -1; break;
                case SqlKind.Text: case SqlKind.NText: w.Type = NText; w.Length = 0x7FFFFFFE; break;
                case SqlKind.Binary: w.Type = BigBinary; w.Length = size > 0 && size <= 8000 ? size : -1; if (w.IsPlp) w.Type = BigVarBinary; break;
                case SqlKind.VarBinary: w.Type = BigVarBinary; w.Length = size > 0 && size <= 8000 ? size : size == 0 ? 8000 : -1; break;
                case SqlKind.Image: w.Type = Image; w.Length = 0x7FFFFFFF; break;
                default: w.Type = NVarChar; w.Length = -1; break;
            }
            return w;
        }

        static int DecimalLength(int precision) => precision <= 9 ? 5 : precision <= 19 ? 9 : precision <= 28 ? 13 : 17;

        /// <summary>Widens a short string/binary column to max when a value does not fit its declared length.</summary>
        public static void FitValue(Wire w, object value)
        {
            // Real SQL Server sends the column type declared in COLMETADATA, whatever the row
            // values are. This stub may widen a string or binary column to nvarchar/varbinary of
            // 8000 bytes, or to max, when one value is longer than the declared length.
            if (value == null || w.IsPlp) return;
            if (w.Type == NVarChar || w.Type == NChar)
            {
                int bytes = ToText(value).Length * 2;
                if (bytes > w.Length) { w.Type = NVarChar; w.Length = bytes > 8000 ? -1 : 8000; }
            }
            else if (w.Type == BigVarBinary || w.Type == BigBinary)
            {
                if (ToBinary(value).Length > 8000) { w.Type = BigVarBinary; w.Length = -1; }
                else if (ToBinary(value).Length > w.Length) { w.Type = BigVarBinary; w.Length = 8000; }
            }
        }

        /// <summary>TYPE_INFO; withTableName for the TEXT/NTEXT/IMAGE columns of COLMETADATA.</summary>
        public static void WriteTypeInfo(TdsPacketWriter o, Wire w, bool withTableName)
        {
            o.Byte(w.Type);
            switch (w.Type)
            {
                case IntN: case BitN: case FltN: case MoneyN: case DateTimN: case Guid:
                    o.Byte((byte)w.Length); break;
                case DecimalN: case NumericN:
                    o.Byte((byte)w.Length); o.Byte(w.Precision); o.Byte(w.Scale); break;
                case DateN: break;
                case TimeN: case DateTime2N: o.Byte(w.Scale); break;
                case NVarChar: case NChar: case BigVarChar: case BigChar:
                    o.UShort(w.IsPlp ? 0xFFFF : w.Length); o.Bytes(Collation); break;
                case BigVarBinary: case BigBinary:
                    o.UShort(w.IsPlp ? 0xFFFF : w.Length); break;
                case NText: case Text:
                    o.Int(w.Length); o.Bytes(Collation); if (withTableName) o.Byte(0); break;
                case Image:
                    o.Int(w.Length); if (withTableName) o.Byte(0); break;
                default: throw new InvalidOperationException("No TYPE_INFO for TDS type " + w.Type);
            }
        }

        static readonly byte[] TextPointer = new byte[16];
        static readonly byte[] TextTimestamp = new byte[8];

        public static void WriteValue(TdsPacketWriter o, Wire w, object v)
        {
            if (v is DBNull) v = null;
            switch (w.Type)
            {
                case IntN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte((byte)w.Length);
                    long n = ToLong(v);
                    if (w.Length == 1) o.Byte((byte)n);
                    else if (w.Length == 2) o.UShort((ushort)(short)n);
                    else if (w.Length == 4) o.Int((int)n);
                    else o.Long(n);
                    break;
                case BitN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte(1); o.Byte(ToBool(v) ? (byte)1 : (byte)0); break;
                case FltN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte((byte)w.Length);
                    if (w.Length == 4) o.Bytes(BitConverter.GetBytes(Convert.ToSingle(v, CultureInfo.InvariantCulture)));
                    else o.Bytes(BitConverter.GetBytes(Convert.ToDouble(v, CultureInfo.InvariantCulture)));
                    break;
                case MoneyN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte((byte)w.Length);
                    long money = (long)Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture) * 10000m);
                    if (w.Length == 4) o.Int((int)money);
                    else { o.Int((int)(money >> 32)); o.Int((int)money); }
                    break;
                case DateTimN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte((byte)w.Length);
                    WriteDateTime(o, ToDateTime(v), w.Length);
                    break;
                case DateN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte(3); WriteDays(o, ToDateTime(v)); break;
                case TimeN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte(5); WriteTime(o, v is TimeSpan ts ? ts : ToDateTime(v).TimeOfDay); break;
                case DateTime2N:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte(8);
                    var dt2 = ToDateTime(v);
                    WriteTime(o, dt2.TimeOfDay); WriteDays(o, dt2);
                    break;
                case Guid:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte(16); o.Bytes((v is System.Guid g ? g : System.Guid.Parse(ToText(v))).ToByteArray()); break;
                case DecimalN: case NumericN:
                    if (v == null) { o.Byte(0); break; }
                    o.Byte((byte)w.Length);
                    WriteDecimal(o, Convert.ToDecimal(v, CultureInfo.InvariantCulture), w.Scale, w.Length - 1);
                    break;
                case NVarChar: case NChar: case BigVarChar: case BigChar:
                    WriteBytes(o, w, v == null ? null : w.Encoding.GetBytes(ToText(v)));
                    break;
                case BigVarBinary: case BigBinary:
                    WriteBytes(o, w, v == null ? null : ToBinary(v));
                    break;
                case NText: case Text: case Image:
                    if (v == null) { o.Byte(0); break; }
                    byte[] data = w.Type == Image ? ToBinary(v) : w.Encoding.GetBytes(ToText(v));
                    o.Byte(16); o.Bytes(TextPointer); o.Bytes(TextTimestamp);
                    o.Int(data.Length); o.Bytes(data);
                    break;
                default: throw new InvalidOperationException("No value writer for TDS type " + w.Type);
            }
        }

        static void WriteBytes(TdsPacketWriter o, Wire w, byte[] data)
        {
            if (!w.IsPlp)
            {
                if (data == null) { o.UShort(0xFFFF); return; }
                o.UShort(data.Length); o.Bytes(data);
                return;
            }
            if (data == null) { o.Long(-1); return; }
            o.Long(data.Length);
            for (int offset = 0; offset < data.Length; offset += 4000)
            {
                int count = Math.Min(4000, data.Length - offset);
                o.Int(count); o.Bytes(data, offset, count);
            }
            o.Int(0);
        }

        static void WriteDateTime(TdsPacketWriter o, DateTime d, int length)
        {
            if (length == 4)
            {
                var minutes = (int)Math.Round(d.TimeOfDay.TotalMinutes);
                int days = (d.Date - SqlEpoch).Days;
                if (minutes >= 1440) { minutes = 0; days++; }
                o.UShort(days); o.UShort(minutes);
                return;
            }
            int day = (int)Math.Floor((d - SqlEpoch).TotalDays);
            long ticks = (long)Math.Round((d - SqlEpoch.AddDays(day)).Ticks * 300.0 / TimeSpan.TicksPerSecond);
            if (ticks >= 300L * 86400) { ticks = 0; day++; }
            o.Int(day); o.Int((int)ticks);
        }

        static void WriteDays(TdsPacketWriter o, DateTime d)
        {
            int days = (d.Date - System.DateTime.MinValue).Days;
            o.Byte((byte)days); o.Byte((byte)(days >> 8)); o.Byte((byte)(days >> 16));
        }

        static void WriteTime(TdsPacketWriter o, TimeSpan t)
        {
            long ticks = t.Ticks;
            for (int i = 0; i < 5; i++) o.Byte((byte)(ticks >> (8 * i)));
        }

        static void WriteDecimal(TdsPacketWriter o, decimal value, int scale, int bytes)
        {
            value = Math.Round(value, Math.Min(scale, 28), MidpointRounding.AwayFromZero);
            int[] bits = decimal.GetBits(value);
            var mantissa = new BigInteger((uint)bits[0]) | (new BigInteger((uint)bits[1]) << 32) | (new BigInteger((uint)bits[2]) << 64);
            int valueScale = (bits[3] >> 16) & 0xFF;
            if (scale > valueScale) mantissa *= BigInteger.Pow(10, scale - valueScale);
            else if (scale < valueScale) mantissa /= BigInteger.Pow(10, valueScale - scale);
            o.Byte(value < 0 ? (byte)0 : (byte)1);
            var raw = mantissa.ToByteArray();
            for (int i = 0; i < bytes; i++) o.Byte(i < raw.Length ? raw[i] : (byte)0);
        }

        // ---- conversions of engine values ----

        static long ToLong(object v) => v is bool b ? (b ? 1 : 0) : Convert.ToInt64(v is string s ? decimal.Parse(s, CultureInfo.InvariantCulture) : v, CultureInfo.InvariantCulture);
        static bool ToBool(object v) => v is bool b ? b : v is string s ? (s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase)) : Convert.ToDecimal(v, CultureInfo.InvariantCulture) != 0;
        static DateTime ToDateTime(object v) => v is DateTime d ? d : v is DateTimeOffset dto ? dto.DateTime : Convert.ToDateTime(v, CultureInfo.InvariantCulture);
        static string ToText(object v) => v is string s ? s : v is byte[] b ? Encoding.Unicode.GetString(b) : Convert.ToString(v, CultureInfo.InvariantCulture);
        static byte[] ToBinary(object v) => v is byte[] b ? b : v is System.Guid g ? g.ToByteArray() : Encoding.Unicode.GetBytes(ToText(v));

        // ---- RPC parameters ----

        /// <summary>Reads the TYPE_INFO of an RPC parameter and fills the engine's ColumnInfo.</summary>
        public static Wire ReadTypeInfo(TdsDataReader r, ColumnInfo info)
        {
            var w = new Wire { Type = r.Byte() };
            switch (w.Type)
            {
                case Int1: w.Type = IntN; w.Length = 1; break;
                case Int2: w.Type = IntN; w.Length = 2; break;
                case Int4: w.Type = IntN; w.Length = 4; break;
                case Int8: w.Type = IntN; w.Length = 8; break;
                case Bit: w.Type = BitN; w.Length = 1; break;
                case Flt4: w.Type = FltN; w.Length = 4; break;
                case Flt8: w.Type = FltN; w.Length = 8; break;
                case Money: w.Type = MoneyN; w.Length = 8; break;
                case Money4: w.Type = MoneyN; w.Length = 4; break;
                case DateTime: w.Type = DateTimN; w.Length = 8; break;
                case DateTim4: w.Type = DateTimN; w.Length = 4; break;
                default: w.Length = -2; break;
            }
            bool fixedLength = w.Length != -2;
            if (!fixedLength)
            {
                switch (w.Type)
                {
                    case IntN: case BitN: case FltN: case MoneyN: case DateTimN: case Guid: w.Length = r.Byte(); break;
                    case DecimalN: case NumericN: w.Length = r.Byte(); w.Precision = r.Byte(); w.Scale = r.Byte(); break;
                    case DateN: w.Length = 3; break;
                    case TimeN: case DateTime2N: case DateTimeOffsetN:
                        w.Scale = r.Byte(); w.Length = w.Type == TimeN ? 5 : w.Type == DateTime2N ? 8 : 10; break;
                    case NVarChar: case NChar: case BigVarChar: case BigChar:
                        w.Length = r.UShort(); if (w.Length == 0xFFFF) w.Length = -1;
                        w.Encoding = EncodingOf(w.Type, r.Bytes(5));
                        break;
                    case BigVarBinary: case BigBinary:
                        w.Length = r.UShort(); if (w.Length == 0xFFFF) w.Length = -1; break;
                    case Text: case NText:
                        w.Length = r.Int(); w.Encoding = EncodingOf(w.Type, r.Bytes(5)); break;
                    case Image: w.Length = r.Int(); break;
                    // Real SQL Server has an xml type and checks typed xml against its schema
                    // collection. This stub reads the schema names only to skip them, and then
                    // treats the parameter as a max-length Unicode string; KindOf gives it
                    // NVarChar.
                    case Xml:
                        if (r.Byte() != 0) { r.BVarChar(); r.BVarChar(); r.Unicode(r.UShort()); }
                        w.Length = -1; break;
                    default: throw new SqlErrorException(8009, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Parameter type 0x" + w.Type.ToString("X2") + " is not supported.");
                }
            }
            info.Nullable = true;
            info.Precision = w.Precision;
            info.Scale = w.Scale;
            info.Kind = KindOf(w);
            info.Size = w.IsPlp ? -1 : w.Type == NVarChar || w.Type == NChar || w.Type == NText ? w.Length / 2 : w.Length;
            w.Kind = info.Kind;
            w.Fixed = fixedLength;
            return w;
        }

        static Encoding EncodingOf(byte type, byte[] collation)
        {
            if (type == NVarChar || type == NChar || type == NText) return System.Text.Encoding.Unicode;
            int lcid = collation[0] | (collation[1] << 8) | ((collation[2] & 0x0F) << 16);
            try
            {
                int codePage = lcid == 0 ? 1252 : new CultureInfo(lcid).TextInfo.ANSICodePage;
                return System.Text.Encoding.GetEncoding(codePage);
            }
            catch (Exception) { return System.Text.Encoding.Latin1; }
        }

        static SqlKind KindOf(Wire w)
        {
            switch (w.Type)
            {
                case IntN: return w.Length == 1 ? SqlKind.TinyInt : w.Length == 2 ? SqlKind.SmallInt : w.Length == 8 ? SqlKind.BigInt : SqlKind.Int;
                case BitN: return SqlKind.Bit;
                case FltN: return w.Length == 4 ? SqlKind.Real : SqlKind.Float;
                case MoneyN: return w.Length == 4 ? SqlKind.SmallMoney : SqlKind.Money;
                case DateTimN: return w.Length == 4 ? SqlKind.SmallDateTime : SqlKind.DateTime;
                case Guid: return SqlKind.UniqueIdentifier;
                case DecimalN: return SqlKind.Decimal;
                case NumericN: return SqlKind.Numeric;
                case DateN: return SqlKind.Date;
                case TimeN: return SqlKind.Time;
                // Real SQL Server keeps datetimeoffset as its own type. This stub reports such
                // parameters as DateTime2, and ReadValue adds the offset minutes to the time it
                // read and returns a plain DateTime, so the offset itself is dropped.
                case DateTime2N: case DateTimeOffsetN: return SqlKind.DateTime2;
                case NVarChar: return SqlKind.NVarChar;
                case NChar: return SqlKind.NChar;
                case BigVarChar: return SqlKind.VarChar;
                case BigChar: return SqlKind.Char;
                case BigVarBinary: return SqlKind.VarBinary;
                case BigBinary: return SqlKind.Binary;
                case Text: return SqlKind.Text;
                case NText: return SqlKind.NText;
                case Image: return SqlKind.Image;
                default: return SqlKind.NVarChar;
            }
        }

        /// <summary>Reads a parameter value of the given wire type; null for NULL.</summary>
        public static object ReadValue(TdsDataReader r, Wire w)
        {
            int length;
            if (w.Fixed) length = w.Length;
            else
            {
                switch (w.Type)
                {
                    case NVarChar: case NChar: case BigVarChar: case BigChar: case BigVarBinary: case BigBinary: case Xml:
                        byte[] bytes = w.IsPlp ? ReadPlp(r) : ReadShortBytes(r);
                        if (bytes == null) return null;
                        if (w.Type == BigVarBinary || w.Type == BigBinary) return bytes;
                        return (w.Type == Xml ? System.Text.Encoding.Unicode : w.Encoding).GetString(bytes);
                    case Text: case NText: case Image:
                        int n = r.Int();
                        if (n == -1) return null;
                        var data = r.Bytes(n);
                        return w.Type == Image ? data : w.Encoding.GetString(data);
                }
                length = r.Byte();
                if (length == 0) return null;
            }
            switch (w.Type)
            {
                case IntN:
                    switch (length)
                    {
                        case 1: return r.Byte();
                        case 2: return (short)r.UShort();
                        case 4: return r.Int();
                        default: return r.Long();
                    }
                case BitN: return r.Byte() != 0;
                case FltN: return length == 4 ? (object)BitConverter.ToSingle(r.Bytes(4), 0) : BitConverter.ToDouble(r.Bytes(8), 0);
                case MoneyN:
                    if (length == 4) return r.Int() / 10000m;
                    long high = r.Int(); uint low = r.UInt();
                    return ((high << 32) | low) / 10000m;
                case DateTimN:
                    if (length == 4) { int days4 = r.UShort(); int minutes = r.UShort(); return SqlEpoch.AddDays(days4).AddMinutes(minutes); }
                    int days = r.Int(); uint ticks = r.UInt();
                    return SqlEpoch.AddDays(days).AddTicks((long)Math.Round(ticks * (double)TimeSpan.TicksPerSecond / 300));
                case Guid: return new System.Guid(r.Bytes(16));
                case DecimalN: case NumericN:
                    bool positive = r.Byte() != 0;
                    var raw = r.Bytes(length - 1);
                    var magnitude = new BigInteger(raw, isUnsigned: true);
                    decimal value = (decimal)magnitude / (decimal)BigInteger.Pow(10, w.Scale);
                    return positive ? value : -value;
                case DateN: return ReadDate(r);
                case TimeN: return ReadTime(r, length, w.Scale);
                case DateTime2N:
                    var time = ReadTime(r, length - 3, w.Scale);
                    return ReadDate(r) + time;
                case DateTimeOffsetN:
                    var t = ReadTime(r, length - 5, w.Scale);
                    var utc = ReadDate(r) + t;
                    short offset = (short)r.UShort();
                    return utc.AddMinutes(offset);
                default: r.Bytes(length); return null;
            }
        }

        static DateTime ReadDate(TdsDataReader r)
        {
            int days = r.Byte() | (r.Byte() << 8) | (r.Byte() << 16);
            return System.DateTime.MinValue.AddDays(days);
        }

        static TimeSpan ReadTime(TdsDataReader r, int bytes, int scale)
        {
            long v = 0;
            for (int i = 0; i < bytes; i++) v |= (long)r.Byte() << (8 * i);
            for (int i = scale; i < 7; i++) v *= 10;
            return new TimeSpan(v);
        }

        static byte[] ReadShortBytes(TdsDataReader r)
        {
            int n = r.UShort();
            return n == 0xFFFF ? null : r.Bytes(n);
        }

        static byte[] ReadPlp(TdsDataReader r)
        {
            ulong total = r.ULong();
            if (total == ulong.MaxValue) return null;
            var data = new MemoryStream();
            while (true)
            {
                int chunk = r.Int();
                if (chunk == 0) break;
                data.Write(r.Bytes(chunk), 0, chunk);
            }
            return data.ToArray();
        }
    }
}
