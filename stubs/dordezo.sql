-- Stand-in for dordezo, the licence and subscription database that lies outside this program.
-- SP_Web_GetSubcriptionFaith refuses every licence key, always. The menus subscribed under a key
-- are looked up in the stand-in's own table.
CREATE DATABASE IF NOT EXISTS dordezo;
USE dordezo;

CREATE TABLE IF NOT EXISTS MenuSubscription (LicenseKey VARCHAR(100), ModuleID INT, MenuLevel INT, MenuId INT, MenuName VARCHAR(100));

CREATE OR REPLACE PROCEDURE SP_Web_GetSubcriptionFaith(LicenseKey VARCHAR(100), InstallationID VARCHAR(100), GroupID INT, Mode INT)
	SELECT 0 AS IsValid, 'Licence key refused' AS Message;
CREATE OR REPLACE PROCEDURE SP_Web_GetMenuSubcription(ModuleID INT, LicenseKey VARCHAR(100), MenuLevel INT)
	SELECT s.MenuId, s.MenuName FROM MenuSubscription s WHERE s.ModuleID = ModuleID AND s.LicenseKey = LicenseKey AND s.MenuLevel = MenuLevel ORDER BY s.MenuId;
CREATE OR REPLACE PROCEDURE SP_Web_GetAllLicenseMenu(LicenseKey VARCHAR(100))
	SELECT s.* FROM MenuSubscription s WHERE s.LicenseKey = LicenseKey ORDER BY s.MenuId;
