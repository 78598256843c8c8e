/*
 * Seeds rows straight into the tables with plain SQL through Execute, then calls LoginDL and
 * checks the rows or values it returns. Each test first deletes or replaces rows under its own
 * keys and ids, so a rerun against the same database starts from the same data. The tests share
 * only the database, since xUnit makes a new class instance, and so a new objLoginDL, for every
 * test.
 */
using System;
using System.Configuration;
using System.Data;
using MySqlConnector;
using Xunit;

namespace DataAccessLayer.Tests
{
	/// <summary>
	/// Each test puts its own rows, under keys of its own, in the local MariaDB that start-db.sh loads.
	/// </summary>
	public class LoginDLTests
	{
		private LoginDL objLoginDL = new LoginDL();

		private static void Execute(string strSql, params object[] arrValues)
		{
			using (MySqlConnection objConnection = new MySqlConnection(ConfigurationManager.ConnectionStrings["DataAccessLayer"].ConnectionString))
			{
				objConnection.Open();
				MySqlCommand objCommand = new MySqlCommand(strSql, objConnection);
				for (int i = 0; i < arrValues.Length; i++)
					objCommand.Parameters.AddWithValue("@p" + i, arrValues[i]);
				objCommand.ExecuteNonQuery();
			}
		}

		[Fact]
		public void AuthenticateKeyIsRefused()
		{
			// No test here seeds KEY-AUTH, so the first row's IsValid is expected to be 0.
			DataSet objDataSet = objLoginDL.AuthenticateKey("KEY-AUTH", 9001, "PC-9001", 1);
			Assert.Equal(0, Convert.ToInt32(objDataSet.Tables[0].Rows[0]["IsValid"]));
		}

		private static void SubscribeMenus(string strKey)
		{
			// Both callers insert the shared KEY-OTHER row, so it is deleted too; otherwise the
			// second call would add it again.
			Execute("DELETE FROM dordezo.MenuSubscription WHERE LicenseKey IN (@p0, 'KEY-OTHER')", strKey);
			Execute("INSERT INTO dordezo.MenuSubscription VALUES (@p0, 5, 1, 101, 'Stores'), (@p0, 5, 2, 102, 'GRN'), (@p0, 6, 1, 103, 'Labour'), ('KEY-OTHER', 5, 1, 104, 'Tender')", strKey);
		}

		[Fact]
		public void GetMenuGivesTheModulesMenusAtTheLevel()
		{
			SubscribeMenus("KEY-MENU");
			// Of the four seeded rows only 101 has key KEY-MENU, module 5 and level 1: 102 is
			// level 2, 103 is module 6 and 104 belongs to KEY-OTHER.
			DataTable objMenus = objLoginDL.GetMenu(5, "KEY-MENU", 1).Tables[0];
			Assert.Equal(101, (int)Assert.Single(objMenus.Select())["MenuId"]);
		}

		[Fact]
		public void GetAllLicenseMenuGivesEveryMenuOfTheKey()
		{
			SubscribeMenus("KEY-ALL");
			DataTable objMenus = objLoginDL.GetAllLicenseMenu("KEY-ALL").Tables[0];
			// Expects all three KEY-ALL menus in insertion order, and no Tender row from
			// KEY-OTHER.
			Assert.Equal(new[] { "Stores", "GRN", "Labour" }, Array.ConvertAll(objMenus.Select(), objRow => (string)objRow["MenuName"]));
		}

		[Fact]
		public void CheckUserRightFindsOnlyAHeldRight()
		{
			Execute("DELETE FROM UserRights WHERE PCUser_Id = 'PC-RIGHT'");
			Execute("INSERT INTO UserRights VALUES ('PC-RIGHT', @p0, @p1, @p2)", 31, 2, 1);
			// A row is expected only when all four arguments match the seeded row; changing the
			// last value or the user gives none.
			Assert.Single(objLoginDL.CheckUserRight(31, "PC-RIGHT", 2, 1).Rows);
			Assert.Empty(objLoginDL.CheckUserRight(31, "PC-RIGHT", 2, 0).Rows);
			Assert.Empty(objLoginDL.CheckUserRight(31, "PC-OTHER", 2, 1).Rows);
		}

		[Fact]
		public void GetMenuListGivesTheChildMenus()
		{
			Execute("DELETE FROM Menus WHERE MenuId BETWEEN 9100 AND 9199");
			// 9103 hangs under 9101, not 9100, so only the direct children 9101 and 9102 are
			// expected.
			Execute("INSERT INTO Menus VALUES (9100, 'Purchase', 0), (9101, 'Orders', 9100), (9102, 'Bills', 9100), (9103, 'Rates', 9101)");
			DataTable objMenus = objLoginDL.GetMenuList(9100);
			Assert.Equal(new[] { 9101, 9102 }, Array.ConvertAll(objMenus.Select(), objRow => (int)objRow["MenuId"]));
		}

		[Fact]
		public void GetUserCategoryGivesTheLoginsCategoryOrZero()
		{
			Execute("DELETE FROM UserCategory WHERE LoginID IN (9201, 9202)");
			Execute("INSERT INTO UserCategory VALUES (9201, @p0)", 7);
			Assert.Equal(7, objLoginDL.GetUserCategory(9201));
			// 9202 is deleted and never inserted, so the missing category is expected as 0.
			Assert.Equal(0, objLoginDL.GetUserCategory(9202));
		}

		[Fact]
		public void GetMenuRightsGivesTheCategorysMenus()
		{
			Execute("DELETE FROM Menus WHERE MenuId BETWEEN 9300 AND 9399");
			Execute("DELETE FROM MenuRights WHERE Cat_Id IN (93, 94)");
			Execute("INSERT INTO Menus VALUES (9301, 'Stores', 0), (9302, 'Accounts', 0)");
			// Category 94's menu 9302 is seeded so the test can check that category 93 gets only
			// its own menu.
			Execute("INSERT INTO MenuRights VALUES (93, 9301), (94, 9302)");
			Assert.Equal("Stores", (string)Assert.Single(objLoginDL.GetMenuRights(93).Select())["MenuName"]);
		}

		[Fact]
		public void GetConfigDatesGivesTheConfiguredDates()
		{
			// REPLACE overwrites an earlier row with this name, so no delete is needed first.
			Execute("REPLACE INTO ConfigDates VALUES ('TEST-YEAR-START', @p0)", new DateTime(2026, 4, 1));
			DataRow[] arrRows = objLoginDL.GetConfigDates().Select("ConfigName = 'TEST-YEAR-START'");
			Assert.Equal(new DateTime(2026, 4, 1), (DateTime)Assert.Single(arrRows)["ConfigDate"]);
		}

		[Fact]
		public void CheckPullMenuStatusGivesTheKeysStatus()
		{
			// This test and the next replace the same two licence rows, so either can run first.
			Execute("REPLACE INTO Licenses VALUES (9401, 'KEY-9401', 1), (9402, 'KEY-9402', 0)");
			Assert.Equal(1, (int)Assert.Single(objLoginDL.CheckPullMenuStatus("KEY-9401").Select())["PullMenuStatus"]);
		}

		[Fact]
		public void GetLicenseKeyByGUIDGivesTheGUIDsKey()
		{
			Execute("REPLACE INTO Licenses VALUES (9401, 'KEY-9401', 1), (9402, 'KEY-9402', 0)");
			Assert.Equal("KEY-9402", (string)Assert.Single(objLoginDL.GetLicenseKeyByGUID(9402).Select())["LicenseKey"]);
		}
	}
}
