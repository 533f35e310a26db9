/*
 * Each call opens its own connection from the given string. ExecuteDataSet and ExecuteNonQuery
 * close it before returning, while ExecuteReader hands it to the returned reader. CreateCommand is
 * shared by all three and adds no parameters when the array is null.
 */
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;

namespace DataAccess
{
    /// <summary>Runs a command on a SqlConnection made from the connection string it is given.</summary>
    public static class SqlHelper
    {
        private static SqlCommand CreateCommand(SqlConnection connection, CommandType type, string text, DbParameter[] parameters)
        {
            SqlCommand command = new SqlCommand(text, connection);
            command.CommandType = type;
            if (parameters != null)
                command.Parameters.AddRange(parameters);
            return command;
        }

        /// <summary>The connection closes when the caller disposes the reader.</summary>
        public static IDataReader ExecuteReader(string connectionString, CommandType type, string text, params DbParameter[] parameters)
        {
            SqlConnection connection = new SqlConnection(connectionString);
            connection.Open();
            try
            {
                return CreateCommand(connection, type, text, parameters).ExecuteReader(CommandBehavior.CloseConnection);
            }
            catch
            {
                // Reached if building or running the command throws; no reader exists yet to own
                // the connection, so it is closed here before rethrowing.
                connection.Close();
                throw;
            }
        }

        public static DataSet ExecuteDataSet(string connectionString, CommandType type, string text, params DbParameter[] parameters)
        {
            using (SqlConnection connection = new SqlConnection(connectionString))
            using (SqlCommand command = CreateCommand(connection, type, text, parameters))
            {
                DataSet ds = new DataSet();
                // Fill opens the closed connection itself and closes it again, and each result set
                // becomes a table named Table, Table1 and so on.
                new SqlDataAdapter(command).Fill(ds);
                return ds;
            }
        }

        public static int ExecuteNonQuery(string connectionString, CommandType type, string text, params DbParameter[] parameters)
        {
            using (SqlConnection connection = new SqlConnection(connectionString))
            using (SqlCommand command = CreateCommand(connection, type, text, parameters))
            {
                connection.Open();
                // Returns the affected row count reported by the server, or -1 when none is
                // reported.
                int result = command.ExecuteNonQuery();
                return result;
            }
        }
    }
}
