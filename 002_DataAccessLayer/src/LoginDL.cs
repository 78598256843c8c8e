/*
 * Wraps stored-procedure calls for license, menu and user-right lookups. Each method fills a
 * parameter dictionary keyed by procedure parameter names and passes it by reference to the
 * SQLHelper created in the constructor. It then returns the DataSet, its first table, or a scalar
 * taken from it. Methods share only that helper and need no call order. Some procedures are
 * addressed through the dordezo catalog; others are called by bare name on the helper's
 * connection.
 */
using System.Collections.Generic;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;

namespace DataAccessLayer
{
	public class LoginDL
	{
		//--SQL Helper instance
		private SQLHelper objSqlHelper;

		public LoginDL()
		{
			objSqlHelper = new SQLHelper();
		}
		public DataSet AuthenticateKey(string key, int guid, string userid, int Mode)
		{
			DataSet objDataSet;
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@LicenseKey", key);
			objSqlParameters.Add("@InstallationID", userid);
			objSqlParameters.Add("@GroupID", guid);
			objSqlParameters.Add("@Mode", Mode);

			// ConcatenateObject joins the object-typed catalog name with the suffix, and ToString
			// turns the result back into a string. For example, dordezo plus
			// ..SP_Web_GetSubcriptionFaith gives dordezo..SP_Web_GetSubcriptionFaith.
			objDataSet = objSqlHelper.GetMultipleResultSets(Conversions.ToString(Operators.ConcatenateObject(Catalog.dordezo,"..SP_Web_GetSubcriptionFaith")), ref objSqlParameters, null);

			return objDataSet;
		}
				
		public  DataSet GetMenu(int moduleid,string key,int menulevel)
		{
			DataSet objDataSet;
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@ModuleID",moduleid);
			objSqlParameters.Add("@LicenseKey", key);
			objSqlParameters.Add("@MenuLevel", menulevel);
			objDataSet = objSqlHelper.GetMultipleResultSets(Conversions.ToString(Operators.ConcatenateObject(Catalog.dordezo,"..SP_Web_GetMenuSubcription")), ref objSqlParameters, null);

			return objDataSet;
		}
		public DataSet GetAllLicenseMenu(string key)
		{
			DataSet objDataSet;
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@LicenseKey", key);
			objDataSet = objSqlHelper.GetMultipleResultSets(Conversions.ToString(Operators.ConcatenateObject(Catalog.dordezo, "..SP_Web_GetAllLicenseMenu")), ref objSqlParameters, null);

			return objDataSet;
		}


		public DataTable CheckUserRight(int intRightID, string strPCUserId, int intRightType, int intRight)
		{
			DataSet objDataSet;
			Dictionary<string, object> objSqlParameters;
			string strQuery = "Sp_CheckUserRights";
			objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@rightId", intRightID);
			objSqlParameters.Add("@PCUSer_Id", strPCUserId);
			objSqlParameters.Add("@rightType", intRightType);
			objSqlParameters.Add("@right", intRight);
			objDataSet = objSqlHelper.GetMultipleResultSets(strQuery, ref objSqlParameters, null);
			// A null DataSet or one with zero tables both return null, so callers must test for
			// null before reading rows.
			if (objDataSet is not null)
			{
				if (objDataSet.Tables.Count > 0)
				{
					return objDataSet.Tables[0];
				}
				else
				{
					return null;
				}
			}
			else
			{
				return null;
			}

		}
		public DataTable GetMenuList(int intParentId)
		{
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@parentMenuId", intParentId);
			// Tables[0] is read directly, so a null result or one with no tables throws instead of
			// returning null.
			return objSqlHelper.GetMultipleResultSets("SP_Web_GetMenuDetails", ref objSqlParameters, null).Tables[0];

		}
		public int GetUserCategory(int intUserId)
		{
			DataSet objDataSet;
			DataTable dt;
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@LoginID", intUserId);

			// The result is the first cell of the first row as an int; a cell holding 3 gives 3. A
			// null DataSet or zero rows both give 0.
			objDataSet = objSqlHelper.GetMultipleResultSets("Sp_Web_GetUserCategory", ref objSqlParameters, null);
			if (objDataSet is not null)
			{
				dt = objDataSet.Tables[0];
				if (dt.Rows.Count > 0)
					return Conversions.ToInteger(dt.Rows[0][0]);
			}
			else
			{
				return 0;
			}

			return 0;
		}
		public DataTable GetMenuRights(int CatId)
		{
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@cat_Id", CatId);
			return objSqlHelper.GetMultipleResultSets("Sp_Web_GetMenuRights", ref objSqlParameters, null).Tables[0];
		}
		/// <summary>
		/// Asks the helper for a single table directly rather than a multi-result DataSet.
		/// </summary>
		public DataTable GetConfigDates()
		{
			string strSelectSQL = "Sp_web_GetconfigDates";
			Dictionary<string, object> noParameters = null;
			// null is passed so the procedure runs with no parameters.
			return objSqlHelper.GetSingleTableResultSet(strSelectSQL, ref noParameters, null);
		}
		public DataTable CheckPullMenuStatus(string LicenseKey)
		{
			DataSet objDataSet = new DataSet();
			DataTable dt = new DataTable();
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@LicenseKey", LicenseKey);
			objDataSet = objSqlHelper.GetMultipleResultSets("SP_Web_CheckPullMenuStatus", ref objSqlParameters, null);
			// As in GetMenuList, the first table is read with no null or count check.
			return objDataSet.Tables[0];
		}
		public DataTable GetLicenseKeyByGUID(int GUID)
		{
			DataSet objDataSet = new DataSet();
			DataTable dt = new DataTable();
			Dictionary<string, object> objSqlParameters = new Dictionary<string, object>();
			objSqlParameters.Add("@GUID", GUID);
			objDataSet = objSqlHelper.GetMultipleResultSets("SP_Web_GetLicenseKeyByGUID", ref objSqlParameters, null);
			return objDataSet.Tables[0];
		}
	}
}
