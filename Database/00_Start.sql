-- Start and login: systems, users, user types and rights, company settings, financial year, inventories.
CREATE TABLE Z_Systems (
    SysCode smallint NOT NULL PRIMARY KEY,
    SysDesc nvarchar(100) NOT NULL,
    SysType smallint NOT NULL DEFAULT 1,
    minorVersion int NULL,
    revision int NULL
)
GO
CREATE TABLE Z_OpSys (
    SysCode smallint NOT NULL,
    OpCode int NOT NULL,
    OpDesc nvarchar(200) NULL,
    WriteFlag bit NOT NULL DEFAULT 1,
    OtherFlag bit NOT NULL DEFAULT 0,
    PRIMARY KEY (SysCode, OpCode)
)
GO
CREATE TABLE Z_Users (
    UserCode int NOT NULL PRIMARY KEY,
    UserName nvarchar(100) NOT NULL,
    UserID nvarchar(50) NOT NULL UNIQUE,
    Password nvarchar(50) NULL,
    DeveloperFlag tinyint NOT NULL DEFAULT 0,
    Died bit NOT NULL DEFAULT 0,
    kos tinyint NULL,
    number nvarchar(20) NULL,
    ReaderAll bit NOT NULL DEFAULT 0,
    iLandPwd nvarchar(50) NULL,
    EMail nvarchar(100) NULL,
    PersonelCode int NULL,
    OTP nvarchar(20) NULL,
    EXPOTP datetime NULL
)
GO
CREATE TABLE Z_UserType (
    SysCode smallint NOT NULL,
    UserTypeCode smallint NOT NULL,
    UserTypeDesc nvarchar(100) NULL,
    PRIMARY KEY (SysCode, UserTypeCode)
)
GO
CREATE VIEW Z_vwUserType
AS
SELECT UserTypeCode, UserTypeDesc, SysCode, 1 AS fromdb FROM Z_UserType
GO
CREATE TABLE Z_Usersys (
    SysCode smallint NOT NULL,
    UserTypeCode smallint NOT NULL,
    UserCode int NOT NULL,
    PRIMARY KEY (SysCode, UserCode)
)
GO
CREATE TABLE Z_UserAccess (
    OpCode int NOT NULL,
    SysCode smallint NOT NULL,
    UserTypeCode smallint NOT NULL,
    IsRead bit NOT NULL DEFAULT 0,
    IsWrite bit NOT NULL DEFAULT 0,
    IsMod bit NOT NULL DEFAULT 0,
    IsDel bit NOT NULL DEFAULT 0,
    IsReadAll bit NOT NULL DEFAULT 0,
    IsWriteAll bit NOT NULL DEFAULT 0,
    PRIMARY KEY (OpCode, SysCode, UserTypeCode)
)
GO
-- Every operation of a system with the rights a user type has on it (UserTypeCode is NULL where none are stored yet).
CREATE FUNCTION dbo.Z_UserAcessTable (@SysCode smallint, @UserTypeCode smallint)
RETURNS TABLE
AS
RETURN (
    SELECT O.OpCode, O.OpDesc, O.SysCode, A.UserTypeCode, A.IsRead, A.IsWrite, A.IsMod, A.IsDel, A.IsReadAll, A.IsWriteAll, O.WriteFlag, O.OtherFlag
    FROM Z_OpSys O
    LEFT JOIN Z_UserAccess A ON A.OpCode = O.OpCode AND A.SysCode = O.SysCode AND A.UserTypeCode = @UserTypeCode
    WHERE O.SysCode = @SysCode
)
GO
-- Password is reversed to its readable form by the caller with dbo.EncodeDecode(Password, 1).
CREATE VIEW Z_PassWord_V1
AS
SELECT U.UserCode, U.UserName, U.UserID, U.DeveloperFlag, S.SysCode, S.UserTypeCode, Y.SysDesc, U.Password
FROM Z_Users U
LEFT JOIN Z_Usersys S ON S.UserCode = U.UserCode
LEFT JOIN Z_Systems Y ON Y.SysCode = S.SysCode
WHERE U.Died = 0
GO
-- Mode 0 encodes a password for storage, mode 1 decodes a stored one: each character is shifted by 3..7 places by its position.
CREATE FUNCTION dbo.EncodeDecode (@Value nvarchar(50), @Mode int)
RETURNS nvarchar(50)
AS
BEGIN
    DECLARE @Result nvarchar(50)
    DECLARE @i int
    DECLARE @Shift int
    IF @Value IS NULL RETURN NULL
    SET @Result = N''
    SET @i = 1
    WHILE @i <= LEN(@Value)
    BEGIN
        SET @Shift = (@i % 5) + 3
        IF @Mode = 1 SET @Shift = -@Shift
        SET @Result = @Result + NCHAR(UNICODE(SUBSTRING(@Value, @i, 1)) + @Shift)
        SET @i = @i + 1
    END
    RETURN @Result
END
GO
-- A user's saved window position per screen (OpCode is the screen's menu code in its Tag).
CREATE TABLE Z_LoadFormByProfile (
    OpCode int NOT NULL,
    SysCode smallint NOT NULL,
    UserCode int NOT NULL,
    xleft int NOT NULL,
    xtop int NOT NULL,
    xwidth int NOT NULL,
    xheight int NOT NULL,
    PRIMARY KEY (OpCode, SysCode, UserCode)
)
GO
CREATE TABLE Z_Config (
    CompanyName nvarchar(200) NULL,
    -- Prefix of a company's own payroll procedures (004 frmIncOrder runs <CompanyShortName>_P_spIncOrder when it is set).
    CompanyShortName nvarchar(20) NULL,
    CompanyShareType nvarchar(50) NULL,
    Version nvarchar(20) NULL,
    majorVersion int NULL,
    CloseAst int NULL,
    TaxAst int NULL,
    DebtAst int NULL,
    CredAst int NULL,
    CredDetail int NULL,
    CostCode int NULL,
    MaxSaleAward float NULL,
    MaxCreditCheq float NULL,
    ShareDays int NULL,
    SharePer float NULL,
    BuyShareDays int NULL,
    BuySharePer float NULL,
    BarghashtDays int NULL,
    BarghashtPer float NULL,
    ChkStockDarkhast bit NULL,
    Runningtimer nvarchar(10) NULL,
    LastStatusFilterPay nvarchar(100) NULL,
    LastStatusFilterRec nvarchar(100) NULL,
    StartTime nvarchar(10) NULL,
    EndTime nvarchar(10) NULL,
    Lictablet nvarchar(100) NULL,
    Chklictablet bit NULL,
    MaxReqActDays int NULL,
    TabletLogicalAmountDateCount int NULL,
    InvMaxSerialCheck bit NULL,
    AutoDocChap bit NULL,
    InvStockFlag bit NULL,
    MyDocChap nvarchar(100) NULL,
    LcnBarcodeSize nvarchar(20) NULL,
    LcnBarcodeClientSize nvarchar(20) NULL,
    Arm1 image NULL,
    Arm2 image NULL
)
GO
CREATE TABLE A_FinancYearInf (
    FinancYear nvarchar(4) NOT NULL PRIMARY KEY,
    StartDocNo int NOT NULL DEFAULT 0,
    EndDocNo int NOT NULL DEFAULT 0,
    CloseDocNo int NOT NULL DEFAULT 0,
    StartDate int NOT NULL,
    EndDate int NOT NULL,
    FinancRow int NOT NULL,
    closeFlag bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE A_DetailAccIdent (
    DetailAccCode int NOT NULL PRIMARY KEY,
    DetailAccDesc nvarchar(200) NOT NULL,
    DetailClass int NULL,
    GroupId int NULL,
    ACode int NULL,
    OkFlag bit NULL
)
GO
CREATE TABLE Inventory (
    InvCode smallint NOT NULL PRIMARY KEY,
    InvName nvarchar(100) NOT NULL,
    Address nvarchar(200) NULL,
    DetailCode int NULL,
    InvType smallint NULL,
    virtualFlag bit NULL,
    InvClass smallint NULL,
    Stockflag bit NULL,
    Tel nvarchar(50) NULL,
    address2 nvarchar(200) NULL,
    SharePer float NULL,
    RegionID int NULL,
    SalesAllow bit NULL,
    VisitorPer float NULL,
    Postalcode nvarchar(20) NULL,
    Econbranch nvarchar(50) NULL,
    Accountbranch nvarchar(50) NULL,
    Cardnobranch nvarchar(50) NULL,
    Shabanumberbranch nvarchar(50) NULL,
    bankname nvarchar(100) NULL,
    Acountnumber nvarchar(50) NULL,
    bankcode nvarchar(20) NULL,
    AccountNumber nvarchar(50) NULL,
    CardNumber nvarchar(50) NULL,
    ManagerName nvarchar(100) NULL,
    GLN nvarchar(20) NULL,
    MESSAGE nvarchar(400) NULL,
    StartTime nvarchar(10) NULL,
    EndTime nvarchar(10) NULL,
    Latitude float NULL,
    Longtitude float NULL,
    RadiusOfRollCall int NULL,
    AllowOfRollCall bit NULL
)
GO
-- Kinds of inventories (Inventory.InvClass): warehouse, branch.
CREATE TABLE I_InvClass (
    invClassCode smallint NOT NULL PRIMARY KEY,
    invClassName nvarchar(50) NOT NULL
)
GO
CREATE TABLE I_UserTypeInvAllow (
    SysCode smallint NOT NULL,
    UserTypeCode smallint NOT NULL,
    InvCode smallint NOT NULL,
    AllowFlag bit NOT NULL DEFAULT 0,
    PRIMARY KEY (SysCode, UserTypeCode, InvCode)
)
GO
CREATE VIEW I_LimitInvUserType
AS
SELECT A.SysCode, A.UserTypeCode, A.AllowFlag, I.InvCode, I.InvName, I.Address, I.InvType, I.DetailCode, I.InvClass
FROM I_UserTypeInvAllow A
INNER JOIN Inventory I ON I.InvCode = A.InvCode
GO
-- The warehouses each user type may use, by name (AllowFlag is updated through it).
CREATE VIEW I_UserTypeInvAllowV
AS
SELECT A.UserTypeCode, T.UserTypeDesc, A.AllowFlag, A.InvCode, I.InvName, A.SysCode
FROM I_UserTypeInvAllow A
INNER JOIN Z_UserType T ON T.SysCode = A.SysCode AND T.UserTypeCode = A.UserTypeCode
INNER JOIN Inventory I ON I.InvCode = A.InvCode
GO
CREATE TABLE Good (
    GoodCode nvarchar(30) NOT NULL PRIMARY KEY,
    GoodName nvarchar(200) NOT NULL,
    LatinName nvarchar(200) NULL,
    CatCode int NULL,
    GID int NULL,
    CountUnit nvarchar(30) NULL,
    SecondUnit nvarchar(30) NULL,
    UnitsRatio float NULL DEFAULT 1,
    LatinCountUnit nvarchar(30) NULL,
    LatinCountUnit2 nvarchar(30) NULL,
    BatchFlag bit NOT NULL DEFAULT 0,
    BatchLife int NULL DEFAULT 0,
    Standard bit NULL,
    StdGoodCode nvarchar(30) NULL,
    StdRate float NULL,
    CalculatePricingType smallint NULL,
    SourceID int NULL,
    DetailCode int NULL,
    MinStock float NULL DEFAULT 0,
    MinStock2 float NULL DEFAULT 0,
    MinStock3 float NULL,
    OrderAmount float NULL,
    LeadTime int NULL,
    StandardFee float NULL DEFAULT 0,
    AvgFee float NULL,
    SaleFee float NULL,
    SaleArz int NULL,
    Fee2 float NULL,
    Fee3 float NULL,
    Fee4 float NULL,
    Arz2 int NULL,
    Arz3 int NULL,
    Arz4 int NULL,
    Dist1 nvarchar(50) NULL,
    Dist2 nvarchar(50) NULL,
    Dist3 nvarchar(50) NULL,
    Dist4 nvarchar(50) NULL,
    PlaceDsc nvarchar(100) NULL,
    RName1 nvarchar(100) NULL,
    RName2 nvarchar(100) NULL,
    RName3 nvarchar(100) NULL,
    T1 nvarchar(100) NULL,
    T2 nvarchar(100) NULL,
    T3 nvarchar(100) NULL,
    C1 float NULL,
    C2 float NULL,
    C3 float NULL
)
GO
CREATE TABLE Z_Dashboards (
    ReportId int NOT NULL PRIMARY KEY,
    DashboardName nvarchar(200) NULL,
    SysCode smallint NULL,
    OrderNo int NULL,
    Query ntext NULL,
    Dashboard ntext NULL
)
GO
-- @QueryOnly = 1 replaces only the stored query of a dashboard; otherwise the row is written whole.
CREATE PROCEDURE dbo.Z_DashboardSave
    @ReportId int, @Dashboard nvarchar(max), @DashboardName nvarchar(200), @SysCode smallint, @OrderNo int, @Query nvarchar(max), @QueryOnly bit
AS
BEGIN
    IF @QueryOnly = 1
        UPDATE Z_Dashboards SET Query = @Query WHERE ReportId = @ReportId
    ELSE IF EXISTS (SELECT 1 FROM Z_Dashboards WHERE ReportId = @ReportId)
        UPDATE Z_Dashboards SET Dashboard = @Dashboard, DashboardName = @DashboardName, OrderNo = @OrderNo, SysCode = @SysCode, Query = @Query
        WHERE ReportId = @ReportId
    ELSE
        INSERT INTO Z_Dashboards (ReportId, Dashboard, DashboardName, OrderNo, SysCode, Query)
        VALUES (@ReportId, @Dashboard, @DashboardName, @OrderNo, @SysCode, @Query)
END
GO
