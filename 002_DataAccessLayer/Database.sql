-- The program's own database: the tables and the procedures that LoginDL calls without a database
-- name. Loading it again keeps the rows and replaces the procedures.
CREATE DATABASE IF NOT EXISTS TELDAREXAdmin;
USE TELDAREXAdmin;

CREATE TABLE IF NOT EXISTS UserCategory (LoginID INT PRIMARY KEY, Cat_Id INT NOT NULL);
CREATE TABLE IF NOT EXISTS UserRights (PCUser_Id VARCHAR(50), RightId INT, RightType INT, `Right` INT);
CREATE TABLE IF NOT EXISTS Menus (MenuId INT PRIMARY KEY, MenuName VARCHAR(100), ParentMenuId INT);
CREATE TABLE IF NOT EXISTS MenuRights (Cat_Id INT, MenuId INT);
CREATE TABLE IF NOT EXISTS ConfigDates (ConfigName VARCHAR(50) PRIMARY KEY, ConfigDate DATE);
CREATE TABLE IF NOT EXISTS Licenses (GUID INT PRIMARY KEY, LicenseKey VARCHAR(100), PullMenuStatus INT);

-- A bare name in a procedure is its parameter; the table's columns are qualified.
CREATE OR REPLACE PROCEDURE Sp_CheckUserRights(rightId INT, PCUSer_Id VARCHAR(50), rightType INT, `right` INT)
	SELECT r.* FROM UserRights r WHERE r.RightId = rightId AND r.PCUser_Id = PCUSer_Id AND r.RightType = rightType AND r.`Right` = `right`;
CREATE OR REPLACE PROCEDURE SP_Web_GetMenuDetails(parentMenuId INT)
	SELECT m.* FROM Menus m WHERE m.ParentMenuId = parentMenuId ORDER BY m.MenuId;
CREATE OR REPLACE PROCEDURE Sp_Web_GetUserCategory(LoginID INT)
	SELECT c.Cat_Id FROM UserCategory c WHERE c.LoginID = LoginID;
CREATE OR REPLACE PROCEDURE Sp_Web_GetMenuRights(cat_Id INT)
	SELECT m.* FROM MenuRights r JOIN Menus m ON m.MenuId = r.MenuId WHERE r.Cat_Id = cat_Id ORDER BY m.MenuId;
CREATE OR REPLACE PROCEDURE Sp_web_GetconfigDates()
	SELECT d.* FROM ConfigDates d ORDER BY d.ConfigName;
CREATE OR REPLACE PROCEDURE SP_Web_CheckPullMenuStatus(LicenseKey VARCHAR(100))
	SELECT l.PullMenuStatus FROM Licenses l WHERE l.LicenseKey = LicenseKey;
CREATE OR REPLACE PROCEDURE SP_Web_GetLicenseKeyByGUID(GUID INT)
	SELECT l.LicenseKey FROM Licenses l WHERE l.GUID = GUID;
