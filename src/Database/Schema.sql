-- SMS_SERVICE database: the tables, views and functions the SMS jobs use, and the rows a start needs.
-- Run it once on an empty database (SQL Server 2016 or later).

CREATE TABLE dbo.tbl_SMS (
    SMS_ID bigint IDENTITY(1,1) PRIMARY KEY,
    SMS_Number nvarchar(50),
    SMS_DESC nvarchar(max),
    SMS_Flag int,
    SMS_Date nvarchar(10),
    SMS_SendDate datetime,
    SMS_TryCount int,
    CU_ID bigint,
    EM_ID bigint,
    SMS_Status int,
    SMS_Orginal nvarchar(50),
    SMS_ROWID bigint,
    SMS_TYPE bigint,
    SMS_RefID bigint,
    SMS_RefNO bigint,
    SMS_StatusID bigint,
    SMS_LINE int
)
GO

-- Group 235: the last status codes of the provider in use (rewritten by the Save*ResultInBase methods),
-- 236: message states (SMS_Status), 237: line descriptions (SMS_LINE).
CREATE TABLE dbo.tbl_Base (
    BA_Group int NOT NULL,
    BA_ID int NOT NULL,
    BA_DESC nvarchar(200),
    BA_DescEn nvarchar(200),
    BA_AcCode nvarchar(50),
    PRIMARY KEY (BA_Group, BA_ID)
)
GO

-- Settings read by clsPublics.FillBaseConfig(group, row): a check, a text and a number.
CREATE TABLE dbo.tbl_BaseConfig (
    BC_Group int NOT NULL,
    BC_Row int NOT NULL,
    BC_Check bit,
    BC_Desc nvarchar(max),
    BC_Code int,
    PRIMARY KEY (BC_Group, BC_Row)
)
GO

CREATE TABLE dbo.tbl_City (
    CT_ID int IDENTITY(1,1) PRIMARY KEY,
    CT_Name nvarchar(100),
    CT_AreaCode nvarchar(10)
)
GO

-- CU_TYPE2 = 1 marks an agent.
CREATE TABLE dbo.tbl_Customer (
    CU_ID bigint IDENTITY(1,1) PRIMARY KEY,
    CT_ID int,
    CU_TYPE2 int,
    CU_FName nvarchar(100),
    CU_LName nvarchar(100),
    CU_Mobile nvarchar(50),
    CU_AgentCode nvarchar(50)
)
GO

-- Jobs; CU_ID2 is the agent. Dates are Persian text, the *Eng columns Gregorian.
CREATE TABLE dbo.tbl_Reserv (
    RE_ID bigint IDENTITY(1,1) PRIMARY KEY,
    RE_MID nvarchar(50),
    CU_ID bigint,
    CU_ID2 bigint,
    CU_LastUser bigint,
    SE_ID bigint,
    RE_date nvarchar(10),
    RE_PLACE int,
    RE_Status int,
    RE_PayDate nvarchar(10),
    Re_PayTime nvarchar(5),
    Re_PayDateEng datetime,
    RE_EndDate nvarchar(10),
    Re_EndTime nvarchar(5),
    Re_EndDateEng datetime,
    RE_LastDate nvarchar(10),
    RE_LastTime nvarchar(5)
)
GO

-- Product serials and their warranty; SE_Code4 = 10 marks a claimed serial.
CREATE TABLE dbo.tbl_serialList (
    SE_ID bigint IDENTITY(1,1) PRIMARY KEY,
    PR_Serial nvarchar(50),
    PR_Serial2 nvarchar(50),
    SE_SERIAL1 nvarchar(50),
    CO_ID int,
    CU_ID bigint,
    SE_Code4 int,
    CU_Mobil nvarchar(50),
    SE_StartDate nvarchar(10),
    SE_StartDateEng datetime,
    SE_EndDate nvarchar(10),
    SE_EndDate2 nvarchar(10),
    SE_Time int
)
GO

CREATE TABLE dbo.tbl_UserAccess (
    UA_ID int IDENTITY(1,1) PRIMARY KEY,
    UserId nvarchar(50),
    FormID int,
    ParentID int
)
GO

CREATE TABLE dbo.ERRORFILE (
    ID int PRIMARY KEY,
    Description nvarchar(max)
)
GO

CREATE TABLE dbo.tbl_ErrorLog (
    ERR_ID bigint IDENTITY(1,1) PRIMARY KEY,
    ERR_CODE bigint,
    ERR_CODE_DESC nvarchar(max),
    ERR_DESC nvarchar(max),
    ERR_USER_ID nvarchar(100),
    ERR_TYPE bigint,
    ERR_TYPE_DESC nvarchar(max),
    ERR_IP nvarchar(100),
    ERR_DATE datetime,
    ERR_CODE1 bigint,
    ERR_DESC1 nvarchar(max)
)
GO

CREATE VIEW dbo.vw_SMS
AS
SELECT S.SMS_ID, S.SMS_Number, S.SMS_DESC, S.SMS_Flag, S.SMS_Date, S.SMS_SendDate, S.SMS_TryCount, S.CU_ID, S.EM_ID,
       S.SMS_Status, S.SMS_Orginal, S.SMS_ROWID, S.SMS_TYPE, S.SMS_RefID, S.SMS_RefNO, S.SMS_StatusID, S.SMS_LINE,
       CONCAT(C.CU_FName, N' ', C.CU_LName) AS CustomerName,
       ST.BA_DESC AS StatusDesc,
       FL.BA_DESC AS LastStatus,
       LN.BA_DESC AS LineDesc
FROM dbo.tbl_SMS S
LEFT JOIN dbo.tbl_Customer C ON C.CU_ID = S.CU_ID
LEFT JOIN dbo.tbl_Base ST ON ST.BA_Group = 236 AND ST.BA_ID = S.SMS_Status
LEFT JOIN dbo.tbl_Base FL ON FL.BA_Group = 235 AND FL.BA_ID = S.SMS_Flag
LEFT JOIN dbo.tbl_Base LN ON LN.BA_Group = 237 AND LN.BA_ID = S.SMS_LINE
GO

CREATE VIEW dbo.vw_UserAccess
AS
SELECT UA_ID, UserId, FormID, ParentID FROM dbo.tbl_UserAccess
GO

CREATE VIEW dbo.vw_SerialList
AS
SELECT L.SE_ID, L.PR_Serial, L.PR_Serial2, L.SE_SERIAL1, L.CO_ID, L.CU_ID, L.SE_Code4, L.CU_Mobil, L.SE_StartDate,
       L.SE_StartDateEng, L.SE_EndDate, L.SE_EndDate2, L.SE_Time, C.CU_FName, C.CU_LName
FROM dbo.tbl_serialList L
LEFT JOIN dbo.tbl_Customer C ON C.CU_ID = L.CU_ID
GO

CREATE VIEW dbo.vw_rptReserv
AS
SELECT R.RE_ID, R.RE_MID, R.CU_ID, R.CU_ID2, R.SE_ID, R.RE_date, R.RE_PLACE, R.RE_Status, R.RE_PayDate, R.Re_PayTime,
       R.RE_EndDate, R.Re_EndTime, R.RE_LastDate, R.RE_LastTime, C.CU_FName, C.CU_LName, C.CU_Mobile,
       L.PR_Serial, L.SE_Code4, L.SE_EndDate
FROM dbo.tbl_Reserv R
LEFT JOIN dbo.tbl_Customer C ON C.CU_ID = R.CU_ID
LEFT JOIN dbo.tbl_serialList L ON L.SE_ID = R.SE_ID
GO

CREATE VIEW dbo.vw_rptReservAgent
AS
SELECT R.RE_ID, R.RE_date, R.RE_PLACE, R.RE_Status, R.RE_EndDate, R.CU_ID2, A.CU_FName, A.CU_LName, A.CU_Mobile, A.CU_AgentCode
FROM dbo.tbl_Reserv R
LEFT JOIN dbo.tbl_Customer A ON A.CU_ID = R.CU_ID2
GO

CREATE VIEW dbo.vw_Result
AS
SELECT R.RE_ID, R.RE_MID, R.RE_date, R.RE_Status, R.RE_EndDate, R.RE_PayDate, C.CU_FName, C.CU_LName
FROM dbo.tbl_Reserv R
LEFT JOIN dbo.tbl_Customer C ON C.CU_ID = R.CU_ID
GO

-- Gregorian date -> Persian 'yyyy/MM/dd'.
CREATE FUNCTION dbo.fn_DateShamsi (@Date datetime)
RETURNS nvarchar(10)
AS
BEGIN
    RETURN FORMAT(@Date, 'yyyy/MM/dd', 'fa-IR')
END
GO

-- Persian 'yyyy/MM/dd' (or 'yy/MM/dd') -> Gregorian date: an estimate, then corrected day by day.
CREATE FUNCTION dbo.fn_DatePersianToGregorian (@Date nvarchar(10))
RETURNS datetime
AS
BEGIN
    DECLARE @y int = PARSENAME(REPLACE(@Date, '/', '.'), 3)
    DECLARE @m int = PARSENAME(REPLACE(@Date, '/', '.'), 2)
    DECLARE @d int = PARSENAME(REPLACE(@Date, '/', '.'), 1)
    IF @y < 100 SET @y = @y + 1300
    DECLARE @Text nvarchar(10) = CONCAT(@y, '/', RIGHT(CONCAT('0', @m), 2), '/', RIGHT(CONCAT('0', @d), 2))
    DECLARE @Result datetime = DATEADD(day, (@y - 1400) * 365 + (@y - 1400) / 4
        + CASE WHEN @m <= 6 THEN (@m - 1) * 31 ELSE 186 + (@m - 7) * 30 END + @d - 1, '20210321')
    WHILE dbo.fn_DateShamsi(@Result) < @Text SET @Result = DATEADD(day, 1, @Result)
    WHILE dbo.fn_DateShamsi(@Result) > @Text SET @Result = DATEADD(day, -1, @Result)
    RETURN @Result
END
GO

INSERT INTO dbo.tbl_UserAccess (UserId, FormID, ParentID) VALUES (N'1', 147, 0);
INSERT INTO dbo.tbl_UserAccess (UserId, FormID, ParentID) VALUES (N'1', 148, 0);
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 0, N'Draft');
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 1, N'Sent');
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 2, N'Failed');
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 3, N'Removed');
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 11, N'Received');
INSERT INTO dbo.tbl_Base (BA_Group, BA_ID, BA_DESC) VALUES (236, 20, N'Received');
GO
