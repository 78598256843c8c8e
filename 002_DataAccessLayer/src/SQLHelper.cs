using System.Collections.Generic;
using System.Configuration;
using System.Data;
using MySqlConnector;

namespace DataAccessLayer
{
	/// <summary>
	/// Runs stored procedures on the database of the "DataAccessLayer" connection string in the
	/// calling program's configuration file. A SQL Server name "db..proc" runs as MariaDB's "db.proc".
	/// </summary>
	public class SQLHelper
	{
		public DataSet GetMultipleResultSets(string strProcedure, ref Dictionary<string, object> objSqlParameters, MySqlTransaction objTransaction)
		{
			DataSet objDataSet = new DataSet();
			MySqlConnection objConnection = objTransaction?.Connection ?? new MySqlConnection(ConfigurationManager.ConnectionStrings["DataAccessLayer"].ConnectionString);
			try
			{
				MySqlCommand objCommand = new MySqlCommand(strProcedure.Replace("..", "."), objConnection, objTransaction);
				objCommand.CommandType = CommandType.StoredProcedure;
				if (objSqlParameters != null)
				{
					foreach (KeyValuePair<string, object> objParameter in objSqlParameters)
						objCommand.Parameters.AddWithValue(objParameter.Key, objParameter.Value);
				}
				new MySqlDataAdapter(objCommand).Fill(objDataSet);
			}
			finally
			{
				if (objTransaction == null)
					objConnection.Dispose();
			}
			return objDataSet;
		}

		public DataTable GetSingleTableResultSet(string strProcedure, ref Dictionary<string, object> objSqlParameters, MySqlTransaction objTransaction)
		{
			return GetMultipleResultSets(strProcedure, ref objSqlParameters, objTransaction).Tables[0];
		}
	}
}
