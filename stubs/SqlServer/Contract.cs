// Stand-in for SQL Server (not the real product): the contract between the TDS front end
// (Tds*.cs, Program.cs) and the T-SQL engine (Engine/*.cs). The front end turns TDS packets into
// calls of ISession and the events it yields back into TDS tokens.
using System;
using System.Collections.Generic;

namespace SqlServerStandIn
{
    /// <summary>SQL Server data types as they travel in TDS column metadata and RPC parameters.</summary>
    public enum SqlKind
    {
        Bit, TinyInt, SmallInt, Int, BigInt, Real, Float, Decimal, Numeric, Money, SmallMoney,
        DateTime, SmallDateTime, Date, Time, DateTime2, Char, VarChar, NChar, NVarChar, Text, NText,
        Binary, VarBinary, Image, UniqueIdentifier
    }

    public sealed class ColumnInfo
    {
        public string Name = "";
        public SqlKind Kind = SqlKind.NVarChar;
        /// <summary>Characters (char types) or bytes (binary types); -1 = max.</summary>
        public int Size = 4000;
        public byte Precision = 18;
        public byte Scale = 0;
        public bool Nullable = true;
    }

    public abstract class EngineEvent { }

    /// <summary>One result set. Row values: null for NULL, else bool, byte, short, int, long, float, double,
    /// decimal, DateTime, TimeSpan, string, byte[] or Guid, matching the column's Kind.</summary>
    public sealed class ResultSetEvent : EngineEvent
    {
        public List<ColumnInfo> Columns = new List<ColumnInfo>();
        public List<object[]> Rows = new List<object[]>();
    }

    /// <summary>End of one statement; RowCount set when the statement counts rows (DONE_COUNT).</summary>
    public sealed class DoneEvent : EngineEvent { public long? RowCount; }

    /// <summary>A message; Class 11 or more is an error (SqlException on the client), below is PRINT/info.</summary>
    public sealed class MessageEvent : EngineEvent
    {
        public int Number = 50000;
        public byte Class = 16;
        public byte State = 1;
        public string Message = "";
        public string Procedure = "";
        public int Line = 1;
    }

    /// <summary>RETURN value of a procedure called by RPC.</summary>
    public sealed class ReturnStatusEvent : EngineEvent { public int Value; }

    /// <summary>Final value of an OUTPUT parameter of an RPC call, in the order the parameters were given.</summary>
    public sealed class ReturnValueEvent : EngineEvent
    {
        public string Name = "";
        public ColumnInfo Type = new ColumnInfo();
        public object Value;
    }

    public sealed class RpcParameter
    {
        /// <summary>With the leading '@'; empty for a positional parameter.</summary>
        public string Name = "";
        public ColumnInfo Type = new ColumnInfo();
        public object Value;
        public bool IsOutput;
        /// <summary>Sent with the default-value flag (SqlClient does so for a parameter whose Value is null):
        /// the procedure's default applies.</summary>
        public bool IsDefault;
    }

    public interface IEngine
    {
        bool DatabaseExists(string name);
        /// <summary>Opens a session on a database (null or empty: master). Throws SqlErrorException
        /// (number 4060) when the database does not exist.</summary>
        ISession Open(string database, string user);
    }

    public interface ISession : IDisposable
    {
        string Database { get; }
        /// <summary>Runs a SQL batch; errors come back as MessageEvent (the batch goes on or stops as SQL Server would).</summary>
        IEnumerable<EngineEvent> ExecuteBatch(string sql);
        /// <summary>Runs a procedure by RPC; sp_executesql included (parameters @stmt, @params, then the values).</summary>
        IEnumerable<EngineEvent> ExecuteRpc(string procName, IReadOnlyList<RpcParameter> parameters);
        void Cancel();
    }

    public sealed class SqlErrorException : Exception
    {
        public int Number { get; }
        public byte Class { get; }
        public SqlErrorException(int number, string message, byte @class = 16) : base(message) { Number = number; Class = @class; }
    }
}
