-- Sale (006): customer sets, unit price lists per detail group, receipt/payment photos.
-- S_CompanySets: grids take its columns in order (SetID, SetDesc, IntroductionDate).
CREATE TABLE S_CompanySets (
    SetID int NOT NULL PRIMARY KEY,
    SetDesc nvarchar(200) NULL,
    IntroductionDate nvarchar(10) NULL
)
GO
-- Groups of detail accounts (customers), a tree by parentId; A_DetailAccIdent.GroupId points here.
IF OBJECT_ID('A_detailGroup') IS NULL
CREATE TABLE A_detailGroup (
    groupId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    groupCode int NOT NULL,
    groupName nvarchar(200) NULL,
    parentId int NULL
)
GO
-- Fee of a good for a detail group (A_detailGroup.GroupId) from an executive date on.
CREATE TABLE G_DetailGroupGoodFee (
    groupId int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    ExecutivDate int NOT NULL DEFAULT 0,
    strExecutivDate nvarchar(10) NULL,
    Fee float NULL,
    PRIMARY KEY (groupId, GoodCode, ExecutivDate)
)
GO
-- The goods of a category (0 = all) for the detail group with code @GroupCode, each with its latest fee
-- (Good.SaleFee when none); oldFee lets frmUnitPricing save only the fees the user changed.
CREATE PROCEDURE dbo.Sal_spUnitPricing @GroupCode int, @CatCode int
AS
SELECT DG.GroupId, DG.groupname, G.GoodCode, G.GoodName, ISNULL(F.Fee, G.SaleFee) AS Fee, F.strExecutivDate, F.ExecutivDate,
       G.CatCode, ISNULL(F.Fee, G.SaleFee) AS oldFee
FROM A_detailGroup DG
CROSS JOIN Good G
LEFT JOIN G_DetailGroupGoodFee F ON F.groupId = DG.GroupId AND F.GoodCode = G.GoodCode
     AND F.ExecutivDate = (SELECT MAX(X.ExecutivDate) FROM G_DetailGroupGoodFee X WHERE X.groupId = DG.GroupId AND X.GoodCode = G.GoodCode)
WHERE DG.groupCode = @GroupCode AND (@CatCode = 0 OR G.CatCode = @CatCode)
ORDER BY G.CatCode, G.GoodCode
GO
-- The price list already saved for the detail group with code @GroupCode on date @StrDate (none: a new list may be saved).
CREATE PROCEDURE dbo.sal_spLetInsert @GroupCode int, @StrDate nvarchar(10)
AS
SELECT F.groupId, F.GoodCode, F.Fee
FROM G_DetailGroupGoodFee F
JOIN A_detailGroup DG ON DG.GroupId = F.groupId
WHERE DG.groupCode = @GroupCode AND F.strExecutivDate = @StrDate
GO
-- The saved price lists: one row per detail group and executive date.
CREATE PROCEDURE dbo.sal_vuUnitPricingDetail
AS
SELECT DISTINCT DG.groupCode AS GCode, DG.groupname AS GName, F.strExecutivDate AS StrDate, F.groupId AS idCode, F.ExecutivDate
FROM G_DetailGroupGoodFee F
JOIN A_detailGroup DG ON DG.GroupId = F.groupId
ORDER BY F.ExecutivDate DESC, DG.groupCode
GO
-- One saved price list (group @GroupId, date @StrDate) in the shape of Sal_spUnitPricing.
CREATE PROCEDURE dbo.Sal_spUnitPricingfromDetail @GroupId int, @GroupName nvarchar(200), @StrDate nvarchar(10)
AS
SELECT F.groupId AS GroupId, @GroupName AS groupname, F.GoodCode, G.GoodName, F.Fee, F.strExecutivDate, F.ExecutivDate, G.CatCode, F.Fee AS oldFee
FROM G_DetailGroupGoodFee F
JOIN Good G ON G.GoodCode = F.GoodCode
WHERE F.groupId = @GroupId AND F.strExecutivDate = @StrDate
ORDER BY G.CatCode, F.GoodCode
GO
-- Scanned or loaded picture of a receipt/payment (RecPay.idRP).
CREATE TABLE R_RPPhoto (
    idRP int NOT NULL PRIMARY KEY,
    Photo image NULL
)
GO
-- Stores a picture for row @PCode of @TableName: @UpdateFlag = 1 replaces the existing one, 0 inserts it.
CREATE PROCEDURE dbo.SaveImageBarcode @PCode int, @Photo image, @UpdateFlag bit, @TableName varchar(5000)
AS
BEGIN
    IF @TableName = 'R_RPPhoto'
    BEGIN
        IF @UpdateFlag = 1
            UPDATE R_RPPhoto SET Photo = @Photo WHERE idRP = @PCode
        ELSE
            INSERT INTO R_RPPhoto (idRP, Photo) VALUES (@PCode, @Photo)
    END
END
GO
-- Chart of accounts edited by frmAccDefinition/frmAccTree and the frmMod* dialogs: group (GrpType 1..3) > subgroup > total > assistant.
-- 13_Reports.sql makes shorter versions of the last three only when none exist.
CREATE TABLE A_AccGroup (
    GrpCode int NOT NULL PRIMARY KEY,
    GrpDesc nvarchar(200) NOT NULL,
    GrpType smallint NOT NULL,
    TarazId smallint NULL,
    SumDesc nvarchar(200) NULL,
    SumFlag bit NULL
)
GO
CREATE TABLE A_AccSubGroup (
    SubGrpCode int NOT NULL PRIMARY KEY,
    SubGrpDesc nvarchar(200) NOT NULL,
    GrpCode int NULL
)
GO
-- AccNature: 0, 1 or 2 as the three nature buttons of frmModTotalAcc.
IF OBJECT_ID('A_TotalAccIdent') IS NULL
CREATE TABLE A_TotalAccIdent (
    TotalAccCode int NOT NULL PRIMARY KEY,
    TotalAccDesc nvarchar(200) NOT NULL,
    SubGrpCode int NULL,
    AccNature smallint NULL DEFAULT 0
)
GO
-- AccCondition 0..3: 0 = a detail account is required at that level (stored inverted by frmModAstAcc).
IF OBJECT_ID('A_AstAccIdent') IS NULL
CREATE TABLE A_AstAccIdent (
    AstAccCode int NOT NULL PRIMARY KEY,
    AstAccDesc nvarchar(200) NOT NULL,
    TotalAccCode int NULL,
    GovCoBudgetMap int NULL,
    AccCondition smallint NULL DEFAULT 0,
    AutoDocFlag bit NULL DEFAULT 0,
    AccCondition2 smallint NULL DEFAULT 0,
    AccCondition3 smallint NULL DEFAULT 0
)
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'A_AstAccIdent' AND COLUMN_NAME = 'GovCoBudgetMap')
ALTER TABLE A_AstAccIdent ADD GovCoBudgetMap int NULL
GO
-- A first chart of accounts: frmAccTree loads only when every level has a row.
INSERT INTO A_AccGroup (GrpCode, GrpDesc, GrpType) SELECT 1, N'دارايي هاي جاري', 1 WHERE NOT EXISTS (SELECT 1 FROM A_AccGroup WHERE GrpCode = 1)
INSERT INTO A_AccGroup (GrpCode, GrpDesc, GrpType) SELECT 6, N'درآمدها', 2 WHERE NOT EXISTS (SELECT 1 FROM A_AccGroup WHERE GrpCode = 6)
INSERT INTO A_AccSubGroup (SubGrpCode, SubGrpDesc, GrpCode) SELECT 11, N'دارايي هاي جاري', 1 WHERE NOT EXISTS (SELECT 1 FROM A_AccSubGroup WHERE SubGrpCode = 11)
INSERT INTO A_AccSubGroup (SubGrpCode, SubGrpDesc, GrpCode) SELECT 61, N'درآمد عملياتي', 6 WHERE NOT EXISTS (SELECT 1 FROM A_AccSubGroup WHERE SubGrpCode = 61)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 111, N'موجودي نقد', 11, 0 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 111)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 113, N'حسابهاي دريافتني', 11, 0 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 113)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 611, N'فروش', 61, 1 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 611)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) SELECT 11101, N'صندوق', 111 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 11101)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) SELECT 11301, N'حسابهاي دريافتني تجاري', 113 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 11301)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) SELECT 61101, N'فروش كالا', 611 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 61101)
GO
-- Grids take these columns by name (fgAccTotal, fgAccDetails).
CREATE VIEW A_vwTotalAccIdent
AS
SELECT TotalAccCode, TotalAccDesc, AccNature, SubGrpCode FROM A_TotalAccIdent
GO
CREATE VIEW A_vwAstAccIdent
AS
SELECT AstAccCode, AstAccDesc, AccCondition, AccCondition2, AccCondition3, AutoDocFlag, TotalAccCode, GovCoBudgetMap FROM A_AstAccIdent
GO
-- The four levels that 005 frmAccSrch walks down: each row's Code is the Parent of the next level.
CREATE VIEW Z_AccSrch_v1
AS
SELECT GrpCode AS Code, GrpDesc AS Dsc, GrpType AS Parent FROM A_AccGroup
GO
CREATE VIEW Z_AccSrch_v2
AS
SELECT SubGrpCode AS Code, SubGrpDesc AS Dsc, GrpCode AS Parent FROM A_AccSubGroup
GO
CREATE VIEW Z_AccSrch_v3
AS
SELECT TotalAccCode AS Code, TotalAccDesc AS Dsc, SubGrpCode AS Parent FROM A_TotalAccIdent
GO
CREATE VIEW Z_AccSrch_v4
AS
SELECT AstAccCode AS Code, AstAccDesc AS Dsc, TotalAccCode AS Parent FROM A_AstAccIdent
GO
-- Invoices (TypeNo 12 sale, 13 sale return) and their rows; Fact_ref ties an invoice to the request it was issued from.
IF OBJECT_ID('Fact') IS NULL
CREATE TABLE Fact (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    FactNo int NOT NULL,
    FactDate int NULL,
    StrDate nvarchar(10) NULL,
    DetailCode1 int NULL,
    DetailCode2 int NULL,
    InvCode smallint NULL,
    FactPrice float NOT NULL DEFAULT 0,
    MainCredit float NULL,
    creditDays int NULL,
    FactSign smallint NOT NULL DEFAULT 1,
    Margin float NULL,
    InDelayFact nvarchar(50) NULL,
    AwardFlag bit NOT NULL DEFAULT 0,
    Description nvarchar(500) NULL,
    UserCode int NULL,
    SysCode smallint NULL,
    PrintCount int NOT NULL DEFAULT 0,
    idGRDB int NULL,
    PaidPrice float NOT NULL DEFAULT 0,
    idFact int IDENTITY(1,1) NOT NULL,
    PRIMARY KEY (TypeNo, FinancYear, FactNo)
)
GO
IF OBJECT_ID('FactItem1') IS NULL
CREATE TABLE FactItem1 (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    FactNo int NOT NULL,
    FactRowId int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NULL,
    SecondAmount float NULL,
    Fee float NULL,
    Price float NULL,
    TotPrice float NULL,
    RowDesc nvarchar(500) NULL,
    creditDays int NULL,
    PRIMARY KEY (TypeNo, FinancYear, FactNo, FactRowId)
)
GO
IF OBJECT_ID('Fact_ref') IS NULL
CREATE TABLE Fact_ref (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    FactNo int NOT NULL,
    idGRDB int NOT NULL,
    PRIMARY KEY (TypeNo, FinancYear, FactNo)
)
GO
-- Issues the sale invoice (TypeNo 12) of approved request @idGRDB (frmFactAuto, one call per row): header from the request, one row per request row
-- priced at the customer's detail-group fee (G_DetailGroupGoodFee, latest on or before @CurDate), else the request row's fee, else the good's sale fee, plus @Margin percent.
-- @FNo 0 takes the next number of the year. A request already issued raises an error (the caller shows it on the row).
CREATE PROCEDURE dbo.I_spDRFactInsert @idGRDB int, @SysCode smallint, @UserCode int, @InDelayFact nvarchar(50), @CurDate int, @Margin float, @Award bit, @FNo int, @RNo int, @JNo int
AS
BEGIN
    DECLARE @FinancYear nvarchar(4), @FactNo int
    SELECT @FinancYear = FinancYear FROM GRDBHeader WHERE idGRDB = @idGRDB
    IF @FinancYear IS NULL
    BEGIN
        RAISERROR('درخواست يافت نشد', 16, 1)
        RETURN -2
    END
    IF EXISTS (SELECT 1 FROM Fact_ref WHERE idGRDB = @idGRDB)
    BEGIN
        RAISERROR('براي اين درخواست قبلا فاکتور صادر شده است', 16, 1)
        RETURN -2
    END
    SET @FactNo = @FNo
    IF ISNULL(@FactNo, 0) = 0
        SELECT @FactNo = ISNULL(MAX(FactNo), 0) + 1 FROM Fact WHERE TypeNo = 12 AND FinancYear = @FinancYear
    INSERT INTO FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, SecondAmount, Fee, Price, TotPrice, RowDesc)
    SELECT 12, @FinancYear, @FactNo, ISNULL(B.ItemRow, B.Id), B.GoodCode, B.Amount, B.SecondAmount,
           ISNULL((SELECT F.Fee FROM G_DetailGroupGoodFee F JOIN A_DetailAccIdent D ON D.GroupId = F.groupId
                   WHERE D.DetailAccCode = H.DetailCode1 AND F.GoodCode = B.GoodCode
                     AND F.ExecutivDate = (SELECT MAX(X.ExecutivDate) FROM G_DetailGroupGoodFee X WHERE X.groupId = F.groupId AND X.GoodCode = F.GoodCode AND X.ExecutivDate <= @CurDate)),
                  ISNULL(B.Fee, ISNULL(G.SaleFee, 0))) * (1 + ISNULL(@Margin, 0) / 100.0),
           NULL, NULL, B.RowDesc
    FROM GoodRDBase B
    JOIN GRDBHeader H ON H.TypeNo = B.TypeNo AND H.FinancYear = B.FinancYear AND H.RDBaseNo = B.RDBaseNo
    LEFT JOIN Good G ON G.GoodCode = B.GoodCode
    WHERE H.idGRDB = @idGRDB
    UPDATE FactItem1 SET Price = ISNULL(Amount, 0) * ISNULL(Fee, 0), TotPrice = ISNULL(Amount, 0) * ISNULL(Fee, 0)
    WHERE TypeNo = 12 AND FinancYear = @FinancYear AND FactNo = @FactNo
    INSERT INTO Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, DetailCode2, InvCode, FactPrice, FactSign, Margin, InDelayFact, AwardFlag, Description, UserCode, SysCode, idGRDB)
    SELECT 12, @FinancYear, @FactNo, @CurDate, dbo.NtoD(@CurDate), H.DetailCode1, H.DetailCode2, H.InvCode,
           ISNULL((SELECT SUM(TotPrice) FROM FactItem1 WHERE TypeNo = 12 AND FinancYear = @FinancYear AND FactNo = @FactNo), 0), 1, @Margin, @InDelayFact, @Award, H.Description, @UserCode, @SysCode, @idGRDB
    FROM GRDBHeader H WHERE H.idGRDB = @idGRDB
    INSERT INTO Fact_ref (TypeNo, FinancYear, FactNo, idGRDB) VALUES (12, @FinancYear, @FactNo, @idGRDB)
    UPDATE GRDBHeader SET CompFlag = 1 WHERE idGRDB = @idGRDB
    RETURN 0
END
GO
-- Request rows of year @FinancYear in branch @InvCode (0 = all), one per good, in the columns of the search grid; Price/Pfprice at the customer's
-- detail-group fee on @CurDate (else the request row's fee, else the good's sale fee). The caller filters on BaseType, dates, details and CompFlag.
CREATE FUNCTION dbo.SRCH_CustomBaseSearch_nested (@FinancYear nvarchar(4), @CurDate int, @InvCode int)
RETURNS TABLE
AS
RETURN (
SELECT H.idGRDB AS IdGRDB, H.TypeNo AS BaseType, H.FinancYear AS BaseYear, H.RDBaseNo AS BaseNo, H.InvCode, H.SerialNo, H.BaseDate, H.StrDate AS strBaseDate,
       H.DetailCode1, D1.DetailAccDesc AS DetailDesc1, H.DetailCode2, D2.DetailAccDesc AS DetailDesc2, H.Margin, H.UserCode, H.Description, H.CompFlag,
       NULL AS BBaseYear, NULL AS BBaseNo, NULL AS Desc3, NULL AS FBDetailCode1, NULL AS FBDetailCode2, NULL AS SBDetailCode1, NULL AS SBDetailCode2,
       B.Id AS BaseItemID, B.ItemRow, B.GoodCode, G.GoodName, G.CountUnit, G.SecondUnit, G.UnitsRatio, B.Amount, B.SecondAmount, B.RowDesc,
       NULL AS BatchYear, NULL AS BatchNo, NULL AS Stock, ISNULL(P.Fee, ISNULL(B.Fee, G.SaleFee)) AS Fee, ISNULL(B.Amount, 0) * ISNULL(P.Fee, ISNULL(B.Fee, ISNULL(G.SaleFee, 0))) AS Price, ISNULL(B.Amount, 0) * ISNULL(P.Fee, ISNULL(B.Fee, ISNULL(G.SaleFee, 0))) AS RemPrice,
       ISNULL(B.Amount, 0) * ISNULL(P.Fee, ISNULL(B.Fee, ISNULL(G.SaleFee, 0))) AS Pfprice, NULL AS GCCount, NULL AS GACount, NULL AS GARPrice
FROM GRDBHeader H
JOIN GoodRDBase B ON B.TypeNo = H.TypeNo AND B.FinancYear = H.FinancYear AND B.RDBaseNo = H.RDBaseNo
LEFT JOIN Good G ON G.GoodCode = B.GoodCode
LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = H.DetailCode1
LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = H.DetailCode2
LEFT JOIN (SELECT D.DetailAccCode, F.GoodCode, F.Fee FROM G_DetailGroupGoodFee F JOIN A_DetailAccIdent D ON D.GroupId = F.groupId
           WHERE F.ExecutivDate = (SELECT MAX(X.ExecutivDate) FROM G_DetailGroupGoodFee X WHERE X.groupId = F.groupId AND X.GoodCode = F.GoodCode AND X.ExecutivDate <= @CurDate)) P
       ON P.DetailAccCode = H.DetailCode1 AND P.GoodCode = B.GoodCode
WHERE H.FinancYear = @FinancYear AND (ISNULL(@InvCode, 0) = 0 OR H.InvCode = @InvCode)
)
GO
-- Invoices with the request type they were issued from (BTypeNo) and their price less returns (FactpriceB, none recorded here) for frmFactCreditDays.
CREATE VIEW F_vwFactPriceRem
AS
SELECT F.TypeNo, F.FinancYear, F.FactNo, F.FactDate, F.StrDate, F.DetailCode1, F.DetailCode2, F.InvCode, F.FactPrice, 0 AS FactpriceB, F.FactPrice AS RemPrice,
       ISNULL(F.MainCredit, 0) AS MainCredit, F.creditDays, F.idGRDB, H.TypeNo AS BTypeNo, H.FinancYear AS BaseYear, H.RDBaseNo AS BaseNo
FROM Fact F
LEFT JOIN GRDBHeader H ON H.idGRDB = F.idGRDB
GO
-- The detail-account classes each user type may see per system (customer lists of frmFactCreditDays, frmVisPorsant).
IF OBJECT_ID('I_UserTypeDetailClassAllow') IS NULL
CREATE TABLE I_UserTypeDetailClassAllow (
    SysCode smallint NOT NULL,
    UserTypeCode smallint NOT NULL,
    ClassCode int NOT NULL,
    AllowFlag bit NOT NULL DEFAULT 0,
    PRIMARY KEY (SysCode, UserTypeCode, ClassCode)
)
GO
-- People of a customer company (013 frmCompanyPersonels; Credit is its 0/1 flag) and the customer set they belong to (frmPersonelSets).
IF OBJECT_ID('CompanyPersonels') IS NULL
CREATE TABLE CompanyPersonels (
    PersonID int NOT NULL PRIMARY KEY,
    CompanyCode int NULL,
    LName nvarchar(200) NULL,
    Position nvarchar(100) NULL,
    [Date] nvarchar(10) NULL,
    Credit float NULL,
    SetID int NULL
)
GO
CREATE VIEW vwCompanyPersonels
AS
SELECT PersonID, CompanyCode, LName, Position, Credit AS CaseCredit, [Date], SetID FROM CompanyPersonels
GO
-- 013 archive viewer
-- Additions and deductions of an invoice (the archive viewer joins them to the invoice).
CREATE TABLE FactItem2 (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    FactNo int NOT NULL,
    FactRowId int NOT NULL,
    Price float NOT NULL DEFAULT 0,
    PRIMARY KEY (TypeNo, FinancYear, FactNo, FactRowId)
)
GO
-- 006 distribution
-- frmDistitems (opened from Inv and Sale frmDist): the general-level trial balance of a year between two day numbers (DebtPrice, CredPrice per account).
CREATE PROCEDURE A_BalTot2 @FinancYear nvarchar(4), @FDate int, @TDate int
AS
EXEC A_BalTot @FinancYear, @FDate, @TDate
GO
-- Visitors' commission rules (frmVisPorsant lists them by SopType; the commission function applies them).
CREATE TABLE B_BuzPardakhteVisSop (
    SopType smallint NOT NULL PRIMARY KEY,
    SopName nvarchar(100) NULL,
    SopTypeName nvarchar(100) NULL,
    SopAmount float NULL,
    SopAmountType smallint NULL,
    SopMaxAmount float NULL,
    SopMinAmount float NULL
)
GO
-- Visitors' commission of a year and base number as frmVisPorsant saves it (one row per visitor); TempDocNo is its accounting voucher.
CREATE TABLE B_BuzPardakhteVis (
    FinancYear nvarchar(4) NOT NULL, RDBaseNo int NOT NULL, GType nvarchar(50) NULL, PCode int NULL, InvCode int NULL, DepId int NULL,
    AVPrice float NULL, GoalSalePrice float NULL, SaleAAmount float NULL, SalePrice float NULL, GoalSaleCare float NULL, PSalePrice float NULL,
    GoalRecPrice float NULL, RecAAmount float NULL, RPrice float NULL, PRecPrice float NULL, PaPrice float NULL,
    CustNumer float NULL, CustCareNumber float NULL, CustAAmount float NULL, PCustCarePrice float NULL, CustIncCount float NULL, CustIncPrice float NULL,
    GoodNumer float NULL, GoodCareNumber float NULL, GoodAAmount float NULL, PGoodCarePrice float NULL, GoodIncCount float NULL, GoodIncPrice float NULL,
    NimAAmount float NULL, NimPrice float NULL, PNimPrice float NULL, TkAAmount float NULL, TkPrice float NULL, PTkPrice float NULL,
    TJAAmount float NULL, TJPrice float NULL, PTJPrice float NULL, WAAmount float NULL, WSPrice float NULL, PWSPrice float NULL,
    RetSaleAAmount float NULL, RetSalePrice float NULL, PRetSalePrice float NULL, TakidPrice float NULL, TakidAAmount float NULL, PTakidPrice float NULL, VjPrice float NULL,
    AlPrice float NULL, PSumPrice float NULL, PTotalPrice float NULL, Description nvarchar(500) NULL, TempDocNo int NULL
)
GO
-- Customers' details with their detail class (frmCompanyLimit offers the values already kept for a class).
CREATE VIEW A_vwFillSpec
AS
SELECT C.*, A.DetailClass FROM CompanyPersonIdent C JOIN A_DetailAccIdent A ON A.DetailAccCode = C.CompanyCode
GO
-- How the base-search dialogs (006 frmCustomBaseSearchNested, 013 frmBaseSearchNested) label a base type: its details, its base (FB) and the base's base (SB).
CREATE VIEW SRCH_BaseSearch_NestedType
AS
SELECT B.TypeNo, B.TypeDsc, B.DescName3, B.BaseFlag, B.BaseName, B.DetailFlag1, B.DetailName1, B.DetailFlag2, B.DetailName2, CAST(0 AS bit) AS batchFlag,
       FB.TypeDsc AS FBTypeDsc, FB.BaseFlag AS FBBaseFlag, FB.DetailFlag1 AS FBDetailFlag1, FB.DetailName1 AS FBDetailName1, FB.DetailFlag2 AS FBDetailFlag2, FB.DetailName2 AS FBDetailName2,
       SB.TypeDsc AS SBTypeDsc, SB.DetailFlag1 AS SBDetailFlag1, SB.DetailName1 AS SBDetailName1, SB.DetailFlag2 AS SBDetailFlag2, SB.DetailName2 AS SBDetailName2
FROM BaseType B
LEFT JOIN BaseType FB ON FB.TypeNo = B.BaseTypeNo
LEFT JOIN BaseType SB ON SB.TypeNo = FB.BaseTypeNo
GO
