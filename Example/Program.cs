/*
 * Reads a login id and a licence key from the command line, then prints that login's category, the
 * menus licensed under the key and the result of a licence check, all through LoginDL. It then
 * builds one Task in memory, without touching the database, and prints it.
 */
using System;
using System.Data;
using DataAccessLayer;
using EntityFramework;

namespace Example
{
	/// <summary>
	/// Example LOGIN_ID LICENSE_KEY: calls LoginDL as a caller would, on the database of App.config,
	/// prints what came back, then fills and prints one EntityFramework Task.
	/// </summary>
	internal class Program
	{
		private static void Main(string[] args)
		{
			// Needs two arguments; int.Parse throws when the first one is not a number.
			int intLoginId = int.Parse(args[0]);
			string strKey = args[1];
			LoginDL objLoginDL = new LoginDL();
			Console.WriteLine("Category of login " + intLoginId + ": " + objLoginDL.GetUserCategory(intLoginId));
			DataTable objMenus = objLoginDL.GetAllLicenseMenu(strKey).Tables[0];
			Console.WriteLine("Menus licensed under " + strKey + ": " + objMenus.Rows.Count);
			foreach (DataRow objRow in objMenus.Rows)
				Console.WriteLine("  " + objRow["MenuId"] + " " + objRow["MenuName"] + " (module " + objRow["ModuleID"] + ", level " + objRow["MenuLevel"] + ")");
			// Passes 0 for both numeric arguments and this machine's name, and reads Message from
			// the first row.
			DataRow objCheck = objLoginDL.AuthenticateKey(strKey, 0, Environment.MachineName, 0).Tables[0].Rows[0];
			Console.WriteLine("Licence check: " + objCheck["Message"]);

			Task objTask = new Task { TaskNo = 1, tasknm = "Excavation", Task_Type = (int)Task.TaskTypes.LeafNode, VolOfWork = 120, unit_name = "cum" };
			string strKind = objTask.Task_Type == (int)Task.TaskTypes.LeafNode ? "leaf" : "not a leaf";
			Console.WriteLine("Task " + objTask.TaskNo + " " + objTask.tasknm + " (" + strKind + "): " + objTask.VolOfWork + " " + objTask.unit_name);
		}
	}
}
