/*
 * The program's start must set ConnectionString before any data call. Every helper and data class
 * reads it on each call, so changing it later affects only later calls. CreateParameter builds SQL
 * Server parameters, adding '@' when absent and sending null as DBNull. The list helpers pair
 * names[i] with values[i] before handing off to SqlHelper.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;

namespace DataAccess
{
    /// <summary>
    /// The connection string of the data classes, set by the program's start from the same setting
    /// as the VB part's CnnKetoan, and the helpers that the VB screens call with lists of parameter
    /// names (without '@') and values.
    /// </summary>
    public static class Data
    {
        public static string ConnectionString { get; set; }

        internal static string connectionString { get { return ConnectionString; } }

        public static DbParameter CreateParameter(string name, object value)
        {
            // For example "RefNo" and "@RefNo" both give @RefNo, and a null value reaches the
            // procedure as SQL NULL.
            return new SqlParameter(name.StartsWith("@") ? name : "@" + name, value ?? DBNull.Value);
        }

        public static DbParameter CreateParameter(string name, object value, DbType type)
        {
            DbParameter p = CreateParameter(name, value);
            p.DbType = type;
            return p;
        }

        public static DbParameter CreateParameter(string name, object value, ParameterDirection direction)
        {
            DbParameter p = CreateParameter(name, value);
            p.Direction = direction;
            return p;
        }

        private static DbParameter[] CreateParameters(List<string> names, List<object> values)
        {
            List<DbParameter> list = new List<DbParameter>();
            // A null names list gives no parameters. values must have at least as many items as
            // names, or indexing throws, and any extra values are ignored.
            for (int i = 0; names != null && i < names.Count; i++)
                list.Add(CreateParameter(names[i], values[i]));
            return list.ToArray();
        }

        public static DataSet GetDataset(string text, CommandType type, List<string> names, List<object> values)
        {
            return SqlHelper.ExecuteDataSet(ConnectionString, type, text, CreateParameters(names, values));
        }

        public static int ExecuteNonQuery(string text, CommandType type, List<string> names, List<object> values)
        {
            return SqlHelper.ExecuteNonQuery(ConnectionString, type, text, CreateParameters(names, values));
        }

        public static int ExecuteNonQuery(string text, CommandType type, List<string> names, List<object> values,
                                          string outParamName, ref int outValue)
        {
            List<DbParameter> parameters = new List<DbParameter>(CreateParameters(names, values));
            DbParameter output = CreateParameter(outParamName, outValue, ParameterDirection.Output);
            output.DbType = DbType.Int32;
            parameters.Add(output);
            int result = SqlHelper.ExecuteNonQuery(ConnectionString, type, text, parameters.ToArray());
            // If the procedure leaves the output NULL, outValue keeps the value the caller passed
            // in.
            if (output.Value != DBNull.Value)
                outValue = Convert.ToInt32(output.Value);
            return result;
        }
    }
}
