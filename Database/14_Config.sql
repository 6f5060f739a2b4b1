-- 014_Config: receipt/delivery types, notices, payroll setup tables, salary journal accounts, type groups, code change.
IF OBJECT_ID('I_RDTypeClass') IS NULL
CREATE TABLE I_RDTypeClass (
    ClassCode smallint NOT NULL PRIMARY KEY,
    ClassName nvarchar(100) NOT NULL
)
GO
-- The classes of receipt/delivery types that the code names (no screen adds them): purchase and consumption (the seeded types 101
-- and 201), the stock carried into the next year (frmConvertFinance, I_spBLDGRDlvFin) and stocktaking (frmInvVerify_DelRecDlv).
INSERT INTO I_RDTypeClass (ClassCode, ClassName) VALUES (1, N'خريد')
INSERT INTO I_RDTypeClass (ClassCode, ClassName) VALUES (2, N'مصرف')
INSERT INTO I_RDTypeClass (ClassCode, ClassName) VALUES (6, N'انتقال موجودي به سال آينده')
INSERT INTO I_RDTypeClass (ClassCode, ClassName) VALUES (10, N'انبارگرداني')
GO
IF OBJECT_ID('GoodRDType') IS NULL
CREATE TABLE GoodRDType (
    RDType smallint NOT NULL,
    RecDlvType smallint NOT NULL,
    RecDlvTypeDsc nvarchar(100) NOT NULL,
    BackFlag bit NOT NULL DEFAULT 0,
    RDClassCode smallint NULL,
    DetailNo smallint NULL,
    DetailName nvarchar(50) NULL,
    PrjDetailType smallint NULL,
    PrjDetailName nvarchar(50) NULL,
    SecondUnitFlag bit NOT NULL DEFAULT 0,
    TransFlag bit NOT NULL DEFAULT 0,
    BaseFlag bit NOT NULL DEFAULT 0,
    BaseTypeClass smallint NULL,
    BaseName nvarchar(50) NULL,
    BaseTypeNo smallint NULL,
    BHReterive bit NOT NULL DEFAULT 0,
    BIReterive bit NOT NULL DEFAULT 0,
    DRType smallint NULL,
    DlvRecType smallint NULL,
    DRInvCode int NULL,
    BatchFlag bit NOT NULL DEFAULT 0,
    BatchEdit bit NOT NULL DEFAULT 0,
    CopyTo nvarchar(50) NULL,
    OK1 nvarchar(50) NULL,
    OK2 nvarchar(50) NULL,
    OK3 nvarchar(50) NULL,
    OK4 nvarchar(50) NULL,
    OK5 nvarchar(50) NULL,
    PRIMARY KEY (RDType, RecDlvType)
)
GO
CREATE TABLE Z_Notify (
    NId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SysCode smallint NOT NULL,
    Description nvarchar(1000) NULL,
    TimeShow int NULL,
    FDate int NULL,
    TDate int NULL
)
GO
CREATE VIEW Z_vwUsers
AS
SELECT UserCode, UserName, UserID, DeveloperFlag, Died FROM Z_Users
GO
CREATE VIEW Z_vwUserSys
AS
SELECT us.UserTypeCode, t.UserTypeDesc, us.UserCode, u.UserName, us.SysCode
FROM Z_Usersys us LEFT JOIN Z_UserType t ON t.SysCode = us.SysCode AND t.UserTypeCode = us.UserTypeCode LEFT JOIN Z_Users u ON u.UserCode = us.UserCode
GO
IF OBJECT_ID('P_ActionSetup') IS NULL
CREATE TABLE P_ActionSetup (
    IsYMinText bit NOT NULL DEFAULT 0, HourORMinute smallint NOT NULL DEFAULT 0, Header smallint NOT NULL DEFAULT 0, RecordLen int NOT NULL DEFAULT 0, Delemiter nvarchar(5) NOT NULL DEFAULT '',
    f1L int NOT NULL DEFAULT 0, f2L int NOT NULL DEFAULT 0, f3L int NOT NULL DEFAULT 0, f4L int NOT NULL DEFAULT 0, f5L int NOT NULL DEFAULT 0, f6L int NOT NULL DEFAULT 0, f7L int NOT NULL DEFAULT 0, f8L int NOT NULL DEFAULT 0, f9L int NOT NULL DEFAULT 0, f10L int NOT NULL DEFAULT 0,
    f11L int NOT NULL DEFAULT 0, f12L int NOT NULL DEFAULT 0, f13L int NOT NULL DEFAULT 0, f14L int NOT NULL DEFAULT 0, f15L int NOT NULL DEFAULT 0, f16L int NOT NULL DEFAULT 0, f17L int NOT NULL DEFAULT 0, f18L int NOT NULL DEFAULT 0, f19L int NOT NULL DEFAULT 0, f20L int NOT NULL DEFAULT 0,
    f21L int NOT NULL DEFAULT 0, f22L int NOT NULL DEFAULT 0, f23L int NOT NULL DEFAULT 0, f24L int NOT NULL DEFAULT 0, f25L int NOT NULL DEFAULT 0, f26L int NOT NULL DEFAULT 0, f27L int NOT NULL DEFAULT 0, f28L int NOT NULL DEFAULT 0, f29L int NOT NULL DEFAULT 0, f30L int NOT NULL DEFAULT 0,
    f31L int NOT NULL DEFAULT 0, f32L int NOT NULL DEFAULT 0, f33L int NOT NULL DEFAULT 0, f34L int NOT NULL DEFAULT 0, f35L int NOT NULL DEFAULT 0, f36L int NOT NULL DEFAULT 0, f37L int NOT NULL DEFAULT 0, f38L int NOT NULL DEFAULT 0, f39L int NOT NULL DEFAULT 0, f40L int NOT NULL DEFAULT 0
)
GO
-- DefWash is edited by no screen: its default expression takes no wash allowance from the file.
IF OBJECT_ID('P_ActionSql') IS NULL
CREATE TABLE P_ActionSql (
    Yeeaar nvarchar(200) NOT NULL DEFAULT '', Moonth nvarchar(200) NOT NULL DEFAULT '', Pcode nvarchar(200) NOT NULL DEFAULT '', [Work] nvarchar(200) NOT NULL DEFAULT '', [Over] nvarchar(200) NOT NULL DEFAULT '', Night nvarchar(200) NOT NULL DEFAULT '', DefWork nvarchar(200) NOT NULL DEFAULT '',
    VacWiths nvarchar(200) NOT NULL DEFAULT '', VacNons nvarchar(200) NOT NULL DEFAULT '', Absence nvarchar(200) NOT NULL DEFAULT '', Friday nvarchar(200) NOT NULL DEFAULT '', Disease nvarchar(200) NOT NULL DEFAULT '',
    Trafic nvarchar(200) NOT NULL DEFAULT '', Lunch nvarchar(200) NOT NULL DEFAULT '', DefLunch nvarchar(200) NOT NULL DEFAULT '', Mision nvarchar(200) NOT NULL DEFAULT '', PrePay nvarchar(200) NOT NULL DEFAULT '',
    Shift nvarchar(200) NOT NULL DEFAULT '', Seek nvarchar(200) NOT NULL DEFAULT '', IsCalc nvarchar(200) NOT NULL DEFAULT '', OverHoliday nvarchar(200) NOT NULL DEFAULT '', ShiftTime nvarchar(200) NOT NULL DEFAULT '',
    NCOther1 nvarchar(200) NOT NULL DEFAULT '', NCOther2 nvarchar(200) NOT NULL DEFAULT '', NCOther3 nvarchar(200) NOT NULL DEFAULT '', DefWash nvarchar(200) NOT NULL DEFAULT '0'
)
GO
INSERT INTO P_ActionSetup (IsYMinText) SELECT 0 WHERE NOT EXISTS (SELECT * FROM P_ActionSetup)
GO
INSERT INTO P_ActionSql (Yeeaar) SELECT '' WHERE NOT EXISTS (SELECT * FROM P_ActionSql)
GO
IF OBJECT_ID('P_SalSetup') IS NULL
CREATE TABLE P_SalSetup (
    Keycode int NOT NULL PRIMARY KEY,
    KeyDesc nvarchar(100) NULL,
    sal1 float NOT NULL DEFAULT 0, sal2 float NOT NULL DEFAULT 0, sal3 float NOT NULL DEFAULT 0, sal4 float NOT NULL DEFAULT 0,
    sal5 float NOT NULL DEFAULT 0, sal6 float NOT NULL DEFAULT 0, sal7 float NOT NULL DEFAULT 0, sal8 float NOT NULL DEFAULT 0,
    sal9 float NOT NULL DEFAULT 0, sal10 float NOT NULL DEFAULT 0, sal11 float NOT NULL DEFAULT 0, sal12 float NOT NULL DEFAULT 0
)
GO
-- Salary journal: debit accounts per cost group (1) and credit accounts (2) of each salary field.
CREATE TABLE p_DSalaryAcc1 (
    FName nvarchar(50) NOT NULL,
    AstGroupCode int NOT NULL,
    Ast int NULL,
    DescR nvarchar(200) NULL,
    FNamef nvarchar(100) NULL,
    PRIMARY KEY (FName, AstGroupCode)
)
GO
CREATE TABLE p_DSalaryAcc2 (
    FName nvarchar(50) NOT NULL PRIMARY KEY,
    FNamef nvarchar(100) NULL,
    Ast int NULL,
    DescR nvarchar(200) NULL
)
GO
CREATE VIEW P_vwDSalaryAcc1
AS
SELECT d.FNamef, d.Ast, a.AstAccDesc, d.DescR, d.FName, d.AstGroupCode FROM p_DSalaryAcc1 d LEFT JOIN A_AstAccIdent a ON a.AstAccCode = d.Ast
GO
CREATE VIEW P_vwDSalaryAcc2
AS
SELECT d.FNamef, d.Ast, a.AstAccDesc, d.FName AS FieldName, d.DescR, d.FName FROM p_DSalaryAcc2 d LEFT JOIN A_AstAccIdent a ON a.AstAccCode = d.Ast
GO
CREATE TABLE TypeGroups (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TGCode int NOT NULL,
    TGName nvarchar(100) NULL
)
GO
-- TypeMode 1 base types, 2 receipt types, 3 delivery types, 4 invoice types.
CREATE TABLE TypeGroupsAccess (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TypeMode smallint NOT NULL,
    TypeNo smallint NOT NULL,
    TGCode int NOT NULL
)
GO
-- The types of a mode (all, or one TypeNo) against every group; id is the access row, null where the type is not in the group.
-- @Access 1 keeps the granted pairs only, 0 the others, null all.
CREATE PROCEDURE Z_spTypeGroupsAccess @Mode smallint, @TypeNo smallint, @Access smallint
AS
SELECT a.Id AS id, t.TypeNo, t.TypeName, g.TGCode, g.TGName, CASE WHEN a.Id IS NULL THEN 0 ELSE 1 END AS Access
FROM (SELECT TypeNo, TypeDsc AS TypeName FROM BaseType WHERE @Mode = 1
      UNION ALL SELECT RecDlvType, RecDlvTypeDsc FROM GoodRDType WHERE @Mode = 2 AND RDType = 1
      UNION ALL SELECT RecDlvType, RecDlvTypeDsc FROM GoodRDType WHERE @Mode = 3 AND RDType = 2
      UNION ALL SELECT TypeNo, TypeDsc FROM FactType WHERE @Mode = 4) t
CROSS JOIN (SELECT DISTINCT TGCode, TGName FROM TypeGroups) g
LEFT JOIN TypeGroupsAccess a ON a.TypeMode = @Mode AND a.TypeNo = t.TypeNo AND a.TGCode = g.TGCode
WHERE (@TypeNo = 0 OR t.TypeNo = @TypeNo)
  AND (@Access IS NULL OR (@Access = 1 AND a.Id IS NOT NULL) OR (@Access = 0 AND a.Id IS NULL))
ORDER BY t.TypeNo, g.TGCode
GO
-- Replaces a code everywhere it is kept: @Mode 1 a detail-account code (columns DetailCode), 2 a good code (columns GoodCode).
CREATE PROCEDURE dbo.CodeChange @Old nvarchar(30), @New nvarchar(30), @Mode smallint
AS
BEGIN
    DECLARE @Col sysname, @Tab sysname, @Sql nvarchar(1000)
    SET @Col = CASE WHEN @Mode = 1 THEN 'DetailCode' ELSE 'GoodCode' END
    IF @Mode = 2 AND EXISTS (SELECT * FROM Good WHERE GoodCode = @New)
    BEGIN
        RAISERROR (N'كد جديد قبلا تعريف شده است', 16, 1)
        RETURN
    END
    -- A detail account is also kept as DetailAccCode (its own row and the voucher lines), DetailAccCode2/3 and DetailCode1/2.
    SELECT c.TABLE_NAME, c.COLUMN_NAME INTO #CodeTables FROM INFORMATION_SCHEMA.COLUMNS c JOIN INFORMATION_SCHEMA.TABLES t ON t.TABLE_NAME = c.TABLE_NAME
    WHERE (c.COLUMN_NAME = @Col OR (@Mode = 1 AND c.COLUMN_NAME IN ('DetailAccCode', 'DetailAccCode2', 'DetailAccCode3', 'DetailCode1', 'DetailCode2'))) AND t.TABLE_TYPE = 'BASE TABLE'
    WHILE EXISTS (SELECT * FROM #CodeTables)
    BEGIN
        SELECT TOP 1 @Tab = TABLE_NAME, @Col = COLUMN_NAME FROM #CodeTables
        SET @Sql = 'UPDATE [' + @Tab + '] SET [' + @Col + '] = @N WHERE [' + @Col + '] = @O'
        EXEC sp_executesql @Sql, N'@N nvarchar(30), @O nvarchar(30)', @New, @Old
        DELETE FROM #CodeTables WHERE TABLE_NAME = @Tab AND COLUMN_NAME = @Col
    END
    DROP TABLE #CodeTables
END
GO
-- For 002_Asset, on a table that 13_Reports.sql makes (it runs after 02): asset names are goods of the categories of class 4.
IF COL_LENGTH('GoodCategory', 'CatclassCode') IS NULL ALTER TABLE GoodCategory ADD CatclassCode smallint NULL
GO
-- frmConfig shows every system constant: the company row starts with zeros and empty texts where it has none (the display times and tablet key are saved as numbers).
UPDATE Z_Config SET TaxAst = ISNULL(TaxAst, 0), MaxSaleAward = ISNULL(MaxSaleAward, 0), MaxCreditCheq = ISNULL(MaxCreditCheq, 0), ShareDays = ISNULL(ShareDays, 0),
    SharePer = ISNULL(SharePer, 0), BuyShareDays = ISNULL(BuyShareDays, 0), BuySharePer = ISNULL(BuySharePer, 0), BarghashtDays = ISNULL(BarghashtDays, 0),
    BarghashtPer = ISNULL(BarghashtPer, 0), ChkStockDarkhast = ISNULL(ChkStockDarkhast, 0), Runningtimer = ISNULL(Runningtimer, ''), LastStatusFilterPay = ISNULL(LastStatusFilterPay, ''),
    LastStatusFilterRec = ISNULL(LastStatusFilterRec, ''), StartTime = ISNULL(NULLIF(StartTime, ''), '0'), EndTime = ISNULL(NULLIF(EndTime, ''), '0'), Lictablet = ISNULL(NULLIF(Lictablet, ''), '0'),
    Chklictablet = ISNULL(Chklictablet, 0), MaxReqActDays = ISNULL(MaxReqActDays, 0), MyDocChap = ISNULL(MyDocChap, '')
GO
-- Renewal of the receive/pay status-change vouchers (frmRenewRecpaysStatusDocs): for each status change (a status of a header, R_RPStatusHeader) dated
-- @FDate..@TDate of the devices listed in @Devices ("1, 2"), in the order they were made, its voucher is deleted and made again by
-- R_spCreateAutoDoc_stChng with what the status change screen gave it: the operation, system and user of the old voucher, the source/use
-- (RPID) and its name, the detail account of the status (else the cheque's).
CREATE PROCEDURE R_RenewStatusChangeDocs @FDate int, @TDate int, @Devices nvarchar(1000)
AS
BEGIN
    DECLARE @id int, @Auto int, @Op int, @Sys smallint, @User int, @Ast int, @Det int, @Art nvarchar(200)
    SELECT S.idStatus INTO #Renew FROM R_RPStatus S
    WHERE S.idRPS IS NOT NULL AND S.StatusDate BETWEEN @FDate AND @TDate AND S.DevID IN (SELECT Part FROM dbo.fnSplitString(@Devices, ','))
    WHILE EXISTS (SELECT * FROM #Renew)
    BEGIN
        SELECT TOP 1 @id = idStatus FROM #Renew ORDER BY idStatus
        SELECT @Auto = S.idAutoDoc, @Op = T.DocOpCode, @Sys = 4, @User = H.UserCode, @Ast = ISNULL(S.RPID, 0), @Det = ISNULL(NULLIF(S.DetailCode, 0), R.DetailCode2),
            @Art = ISNULL(N' ' + P.RPDsc + N' ', N'')
        FROM R_RPStatus S INNER JOIN RecPay R ON R.idRP = S.idRP LEFT JOIN R_RPStatusHeader H ON H.idRPS = S.idRPS
            LEFT JOIN R_StatusType T ON T.DevID = S.DevID AND T.StatusCode = S.StatusCode LEFT JOIN RecPayType P ON P.RPID = S.RPID
        WHERE S.idStatus = @id
        SELECT @Op = ISNULL(D.DocOpCode, @Op), @Sys = ISNULL(D.SystemCode, @Sys), @User = ISNULL(D.UserCode, @User)
        FROM A_AccAutoDocId A INNER JOIN A_AccDocuments D ON D.FinancYear = A.FinancYear AND D.TempDocNo = A.TempDocNo WHERE A.idAutoDoc = @Auto
        IF @Auto IS NOT NULL EXEC A_spDeleteDoc @idAutoDoc = @Auto
        EXEC R_spCreateAutoDoc_stChng @id, @Op, @Sys, @Ast, @Det, @Art, @User
        DELETE FROM #Renew WHERE idStatus = @id
    END
    DROP TABLE #Renew
END
GO
-- A user type added is given a row of I_UserTypeInvAllow for each warehouse/branch, not allowed: frmUsersTypeInvAllow only ticks the rows there are.
CREATE TRIGGER Z_trUserTypeInvAllow ON Z_UserType AFTER INSERT
AS
INSERT INTO I_UserTypeInvAllow (SysCode, UserTypeCode, InvCode, AllowFlag)
SELECT i.SysCode, i.UserTypeCode, v.InvCode, 0 FROM inserted i CROSS JOIN Inventory v
WHERE NOT EXISTS (SELECT 1 FROM I_UserTypeInvAllow a WHERE a.SysCode = i.SysCode AND a.UserTypeCode = i.UserTypeCode AND a.InvCode = v.InvCode)
GO
-- Likewise a warehouse/branch added (frmInv) gets a row, not allowed, for each user type.
CREATE TRIGGER I_trInventoryUserTypeInvAllow ON Inventory AFTER INSERT
AS
INSERT INTO I_UserTypeInvAllow (SysCode, UserTypeCode, InvCode, AllowFlag)
SELECT t.SysCode, t.UserTypeCode, i.InvCode, 0 FROM inserted i CROSS JOIN Z_UserType t
WHERE NOT EXISTS (SELECT 1 FROM I_UserTypeInvAllow a WHERE a.SysCode = t.SysCode AND a.UserTypeCode = t.UserTypeCode AND a.InvCode = i.InvCode)
GO
-- Each user type against each detail-account class (frmUserTypeDetailClassAllow): OldExists is set where the pair has its row (updated), else it is inserted.
CREATE VIEW I_vwUserTypeDetailClassAllow
AS
SELECT a.ClassCode AS OldExists, T.SysCode, T.UserTypeCode, T.UserTypeDesc, C.ClassCode, C.ClassDesc, ISNULL(a.AllowFlag, 0) AS AllowFlag
FROM Z_UserType T CROSS JOIN A_DetailClass C
LEFT JOIN I_UserTypeDetailClassAllow a ON a.SysCode = T.SysCode AND a.UserTypeCode = T.UserTypeCode AND a.ClassCode = C.ClassCode
GO
-- What each user type of a system may use, as the access lists of 014 save it (frmUserTypeBaseTypeAllow, frmUserTypeGoodCategoryAllow,
-- frmUserTypeFactTypeAllow, frmUserTypeRecDlvTypeAllow); the lists pair each type with each item (views here and, for the base and invoice
-- types of 17_Managment.sql, at its end): OldExists/RecordExists are set where the pair has its row (updated), else it is inserted.
CREATE TABLE I_UserTypeBaseTypeAllow (SysCode smallint NOT NULL, UserTypeCode smallint NOT NULL, TypeNo smallint NOT NULL, AllowFlag bit NOT NULL DEFAULT 0, PRIMARY KEY (SysCode, UserTypeCode, TypeNo))
GO
CREATE TABLE I_UserTypeGoodCategoryAllow (SysCode smallint NOT NULL, UserTypeCode smallint NOT NULL, CatCode int NOT NULL, AllowFlag bit NOT NULL DEFAULT 0, PRIMARY KEY (SysCode, UserTypeCode, CatCode))
GO
CREATE TABLE I_UserTypeFactTypeAllow (SysCode smallint NOT NULL, UserTypeCode smallint NOT NULL, TypeNo smallint NOT NULL, Allow bit NOT NULL DEFAULT 0, PRIMARY KEY (SysCode, UserTypeCode, TypeNo))
GO
CREATE TABLE I_UserTypeRecDlvTypeAllow (SysCode smallint NOT NULL, UserTypeCode smallint NOT NULL, RDType smallint NOT NULL, RecDlvType smallint NOT NULL, Allow bit NOT NULL DEFAULT 0,
    PRIMARY KEY (SysCode, UserTypeCode, RDType, RecDlvType))
GO
CREATE VIEW I_vwUserTypeGoodCategoryAllow
AS
SELECT a.CatCode AS OldExists, T.SysCode, T.UserTypeCode, T.UserTypeDesc, C.CatCode, C.CatName, ISNULL(a.AllowFlag, 0) AS AllowFlag
FROM Z_UserType T CROSS JOIN GoodCategory C
LEFT JOIN I_UserTypeGoodCategoryAllow a ON a.SysCode = T.SysCode AND a.UserTypeCode = T.UserTypeCode AND a.CatCode = C.CatCode
GO
-- The same list under the name that 013 frmGood (recalling a good), frmGoodOptional and 005 FrmGoodGen read.
CREATE VIEW I_vuUserTypeGoodCategoryAllow
AS
SELECT * FROM I_vwUserTypeGoodCategoryAllow
GO
CREATE VIEW I_vwUserTypeRecDlvTypeAllow
AS
SELECT a.RecDlvType AS Id, T.SysCode, T.UserTypeCode, T.UserTypeDesc, R.RDType, R.RecDlvType, R.RecDlvTypeDsc, ISNULL(a.Allow, 0) AS Allow, a.RecDlvType AS RecordExists
FROM Z_UserType T CROSS JOIN GoodRDType R
LEFT JOIN I_UserTypeRecDlvTypeAllow a ON a.SysCode = T.SysCode AND a.UserTypeCode = T.UserTypeCode AND a.RDType = R.RDType AND a.RecDlvType = R.RecDlvType
GO
-- The detail classes each subsidiary account takes (frmAstIdentDetailAllow ticks the pairs there are), with their names.
CREATE VIEW A_vwAstDetAllow
AS
SELECT D.AstAccCode, A.AstAccDesc, D.ClassCode, C.ClassDesc, D.AllowFlag
FROM A_AstDetAllow D INNER JOIN A_AstAccIdent A ON A.AstAccCode = D.AstAccCode INNER JOIN A_DetailClass C ON C.ClassCode = D.ClassCode
GO
-- A subsidiary account or a detail class added is given a row of A_AstDetAllow with each class / account, not allowed: frmAstIdentDetailAllow only ticks the rows there are.
CREATE TRIGGER A_trAstAccIdentDetAllow ON A_AstAccIdent AFTER INSERT
AS
INSERT INTO A_AstDetAllow (AstAccCode, ClassCode, AllowFlag) SELECT i.AstAccCode, C.ClassCode, 0 FROM inserted i CROSS JOIN A_DetailClass C
WHERE NOT EXISTS (SELECT 1 FROM A_AstDetAllow D WHERE D.AstAccCode = i.AstAccCode AND D.ClassCode = C.ClassCode)
GO
CREATE TRIGGER A_trDetailClassAstDetAllow ON A_DetailClass AFTER INSERT
AS
INSERT INTO A_AstDetAllow (AstAccCode, ClassCode, AllowFlag) SELECT A.AstAccCode, i.ClassCode, 0 FROM inserted i CROSS JOIN A_AstAccIdent A
WHERE NOT EXISTS (SELECT 1 FROM A_AstDetAllow D WHERE D.AstAccCode = A.AstAccCode AND D.ClassCode = i.ClassCode)
GO
INSERT INTO A_AstDetAllow (AstAccCode, ClassCode, AllowFlag) SELECT A.AstAccCode, C.ClassCode, 0 FROM A_AstAccIdent A CROSS JOIN A_DetailClass C
GO
