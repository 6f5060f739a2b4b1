-- InvAcc (013): kinds of automatic vouchers (the archive viewer frmDataView and the voucher screens name a voucher's DocOpCode by them).
CREATE TABLE BaseDoc (
    OpCode int NOT NULL PRIMARY KEY,
    DocDesc nvarchar(200) NOT NULL,
    sysId smallint NULL,
    DocFlag bit NOT NULL DEFAULT 0
)
GO
-- Kinds of detail accounts (A_DetailClass.ClassType) with their default detail group (frmDetailClass, frmDetailAcc, Dsc_Srch).
CREATE TABLE A_DetailGroupType (
    ClassType smallint NOT NULL PRIMARY KEY,
    ClassTypeDesc nvarchar(100) NOT NULL,
    GIDDef int NULL
)
GO
-- Captions of the category feature columns 1..15 (frmCategory, frmSearchCatSpecKalaha).
CREATE TABLE GoodCatFeature (
    SpecDesc1 nvarchar(50) NULL, SpecDesc2 nvarchar(50) NULL, SpecDesc3 nvarchar(50) NULL, SpecDesc4 nvarchar(50) NULL, SpecDesc5 nvarchar(50) NULL,
    SpecDesc6 nvarchar(50) NULL, SpecDesc7 nvarchar(50) NULL, SpecDesc8 nvarchar(50) NULL, SpecDesc9 nvarchar(50) NULL, SpecDesc10 nvarchar(50) NULL,
    SpecDesc11 nvarchar(50) NULL, SpecDesc12 nvarchar(50) NULL, SpecDesc13 nvarchar(50) NULL, SpecDesc14 nvarchar(50) NULL, SpecDesc15 nvarchar(50) NULL
)
GO
-- One row per pricing run of a category (frmCalculatePricing, frmCalcDelete).
CREATE TABLE INA_CalculateHistory (
    IdCalculate int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CalculateDate int NULL,
    CalculateNumber int NOT NULL,
    strCalculateDate nvarchar(10) NULL,
    CalculateTime nvarchar(10) NULL,
    HostName nvarchar(100) NULL,
    UserCode int NULL,
    SysCode smallint NULL,
    CatCode int NULL,
    FinancYear smallint NULL,
    CalcDesc nvarchar(200) NULL
)
GO
-- Inventories offered in the inventory pickers (frmDeltag, frmInvVerify_*, frmTadilDocClosing).
CREATE VIEW InventoryI
AS
SELECT * FROM Inventory
GO
IF COL_LENGTH('GoodGroup', 'PGId') IS NULL ALTER TABLE GoodGroup ADD PGId int NULL
GO
IF COL_LENGTH('Good', 'StdRate') IS NULL ALTER TABLE Good ADD StdRate float NULL
GO
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (1, N'انبارها')
GO
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (3, N'كاركنان')
GO
-- Classes of goods categories (GoodCategory.CatclassCode; frmCategory).
CREATE TABLE I_GoodCategoryClass (
    ClassCode smallint NOT NULL PRIMARY KEY,
    Classname nvarchar(100) NOT NULL
)
GO
-- A good's feature values (Spec1..15 by its category's SpecDesc flags) and its extra numbers, date and texts (frmGood).
CREATE TABLE GoodCompInfo (
    GoodCode nvarchar(30) NOT NULL PRIMARY KEY,
    Spec1 nvarchar(100) NULL, Spec2 nvarchar(100) NULL, Spec3 nvarchar(100) NULL, Spec4 nvarchar(100) NULL, Spec5 nvarchar(100) NULL,
    Spec6 nvarchar(100) NULL, Spec7 nvarchar(100) NULL, Spec8 nvarchar(100) NULL, Spec9 nvarchar(100) NULL, Spec10 nvarchar(100) NULL,
    Spec11 nvarchar(100) NULL, Spec12 nvarchar(100) NULL, Spec13 nvarchar(100) NULL, Spec14 nvarchar(100) NULL, Spec15 nvarchar(100) NULL,
    OtherN1 float NULL, OtherN2 float NULL, OtherD1 nvarchar(10) NULL,
    OtherT1 nvarchar(100) NULL, OtherT2 nvarchar(100) NULL, OtherT3 nvarchar(100) NULL, OtherT4 nvarchar(100) NULL,
    OtherT5 nvarchar(100) NULL, OtherT6 nvarchar(100) NULL, OtherT7 nvarchar(100) NULL, OtherT8 nvarchar(100) NULL
)
GO
-- Goods import mapping (frmGood): row 0 holds Good field names, row 1 their captions, column by column of the imported sheet.
CREATE TABLE GoodImport (
    RowNo int NOT NULL PRIMARY KEY,
    C1 nvarchar(100) NULL, C2 nvarchar(100) NULL, C3 nvarchar(100) NULL, C4 nvarchar(100) NULL, C5 nvarchar(100) NULL,
    C6 nvarchar(100) NULL, C7 nvarchar(100) NULL, C8 nvarchar(100) NULL, C9 nvarchar(100) NULL, C10 nvarchar(100) NULL
)
GO
-- Detail accounts listed per class (frmDetailAccIdent).
CREATE VIEW A_detailAccIdentsV
AS
SELECT * FROM A_DetailAccIdent
GO
-- A description in one spelling: Arabic yeh and kaf as the Persian letters, no outer spaces (duplicate checks of frmDetailAcc, 006 frmCompanyLimit).
CREATE FUNCTION dbo.MapStr (@Value nvarchar(200))
RETURNS nvarchar(200)
AS
BEGIN
    RETURN LTRIM(RTRIM(REPLACE(REPLACE(@Value, NCHAR(1610), NCHAR(1740)), NCHAR(1603), NCHAR(1705))))
END
GO
IF COL_LENGTH('A_DetailAccIdent', 'Map_DetailAccDesc') IS NULL ALTER TABLE A_DetailAccIdent ADD Map_DetailAccDesc AS LTRIM(RTRIM(REPLACE(REPLACE(DetailAccDesc, NCHAR(1610), NCHAR(1740)), NCHAR(1603), NCHAR(1705))))
GO
-- Storage locations of an inventory, a tree by LcnPID (frmLocationTree, frmModLcn).
CREATE TABLE I_Location (
    LcnID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LcnCode nvarchar(50) NOT NULL,
    LcnName nvarchar(200) NULL,
    InvCode smallint NULL,
    LcnType smallint NULL,
    LcnLength float NULL,
    LcnWidth float NULL,
    LcnHeight float NULL,
    LcnBarCode nvarchar(50) NULL,
    LcnPID int NULL,
    LcnActive bit NOT NULL DEFAULT 1
)
GO
