-- 008_Buy: reference lists, sales and purchase circulars (quantity award, rial award, credit days), price circulars and drafts.
-- BaseType 1 currencies, 2 payment terms, 3 countries, 4 transport, 5 customs agents.
CREATE TABLE G_Base (
    BaseType smallint NOT NULL,
    BaseCode int NOT NULL,
    BaseDesc nvarchar(200) NULL,
    PRIMARY KEY (BaseType, BaseCode)
)
GO
IF OBJECT_ID('GoodGroup') IS NULL
CREATE TABLE GoodGroup (
    GID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    GName nvarchar(200) NOT NULL,
    Capacity float NULL,
    -- 013 frmGrpGoodTree/frmGoodGrpEdit: the group's code, its goods' category type, active and holding flags, logo
    GCode nvarchar(20) NULL, CatType smallint NULL, AState bit NULL, IsHolding bit NULL, Logo nvarchar(200) NULL
)
GO
IF OBJECT_ID('GoodPicture') IS NULL
CREATE TABLE GoodPicture (
    GoodCode nvarchar(30) NOT NULL PRIMARY KEY,
    Pictures varbinary(max) NULL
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
-- Class of a goods category (GoodCategory is made by a later script).
CREATE FUNCTION dbo.G_fnCatClass (@CatCode int)
RETURNS int
AS
BEGIN
    RETURN (SELECT CatclassCode FROM GoodCategory WHERE CatCode = @CatCode)
END
GO
-- Name of a goods category (GoodCategory is made by a later script).
CREATE FUNCTION dbo.G_fnCatName (@CatCode int)
RETURNS nvarchar(200)
AS
BEGIN
    RETURN (SELECT CatName FROM GoodCategory WHERE CatCode = @CatCode)
END
GO
-- A good with its group, category, detail account and feature values (GoodCompInfo), as frmGood reads them: the numbers and
-- texts it shows without a null check come as 0 or '' where the good has none (goods imported from a sheet leave them empty;
-- a good without a group has no group name, which 008's three-price screen copies without a check).
CREATE VIEW GoodV
AS
SELECT g.GoodCode, g.GoodName, g.LatinName, g.CatCode, dbo.G_fnCatName(g.CatCode) AS CatName, g.GID, ISNULL(gg.GName, N'') AS GName, g.CountUnit, g.SecondUnit, g.UnitsRatio, g.DetailCode,
    ISNULL(g.Standard, 0) AS Standard, dbo.G_fnCatClass(g.CatCode) AS catClassCode,
    gg.GCode, g.BatchFlag, ISNULL(g.BatchLife, 0) AS BatchLife, g.LatinCountUnit, g.LatinCountUnit2, g.SourceID, ISNULL(g.StandardFee, 0) AS StandardFee,
    ISNULL(g.MinStock, 0) AS MinStock, ISNULL(g.MinStock2, 0) AS MinStock2, ISNULL(g.MinStock3, 0) AS MinStock3, ISNULL(g.OrderAmount, 0) AS OrderAmount, ISNULL(g.LeadTime, 0) AS LeadTime,
    ISNULL(g.AvgFee, 0) AS AvgFee, ISNULL(g.SaleFee, 0) AS SaleFee, ISNULL(g.Fee2, 0) AS Fee2, ISNULL(g.Fee3, 0) AS Fee3, ISNULL(g.Fee4, 0) AS Fee4,
    ISNULL(g.SaleArz, 0) AS SaleArz, ISNULL(g.Arz2, 0) AS Arz2, ISNULL(g.Arz3, 0) AS Arz3, ISNULL(g.Arz4, 0) AS Arz4, g.Dist1, g.Dist2, g.Dist3, g.Dist4,
    ISNULL(g.PlaceDsc, N'') AS PlaceDsc, g.RName1, g.RName2, g.RName3, ISNULL(g.T1, N'') AS T1, ISNULL(g.T2, N'') AS T2, ISNULL(g.T3, N'') AS T3,
    ISNULL(g.C1, 0) AS C1, ISNULL(g.C2, 0) AS C2, ISNULL(g.C3, 0) AS C3, g.StdGoodCode, ISNULL(g.StdRate, 1) AS StdRate, d.DetailAccDesc,
    ci.Spec1, ci.Spec2, ci.Spec3, ci.Spec4, ci.Spec5, ci.Spec6, ci.Spec7, ISNULL(ci.Spec8, N'0') AS Spec8, ci.Spec9, ci.Spec10,
    ci.Spec11, ci.Spec12, ci.Spec13, ci.Spec14, ci.Spec15, ci.OtherN1, ci.OtherN2, ci.OtherD1,
    ci.OtherT1, ci.OtherT2, ci.OtherT3, ci.OtherT4, ci.OtherT5, ci.OtherT6, ci.OtherT7, ci.OtherT8
FROM Good g LEFT JOIN GoodGroup gg ON gg.GID = g.GID LEFT JOIN A_DetailAccIdent d ON d.DetailAccCode = g.DetailCode LEFT JOIN GoodCompInfo ci ON ci.GoodCode = g.GoodCode
GO
-- The parts of a delimited list, one row each.
CREATE FUNCTION fnSplitString (@List nvarchar(max), @Delimiter nvarchar(5))
RETURNS @Parts TABLE (Part nvarchar(4000))
AS
BEGIN
    DECLARE @i int
    SET @i = CHARINDEX(@Delimiter, @List)
    WHILE @i > 0
    BEGIN
        INSERT INTO @Parts (Part) VALUES (LTRIM(RTRIM(LEFT(@List, @i - 1))))
        SET @List = SUBSTRING(@List, @i + LEN(@Delimiter), LEN(@List))
        SET @i = CHARINDEX(@Delimiter, @List)
    END
    IF LTRIM(RTRIM(@List)) <> '' INSERT INTO @Parts (Part) VALUES (LTRIM(RTRIM(@List)))
    RETURN
END
GO
-- Sales circulars per branch class (InvClass); the credit-days pair GoodCreditH/GoodCredit is in 11_ZenriRia.sql.
CREATE TABLE GoodAwardH (AId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NOT NULL, InvClass smallint NULL, Aref nvarchar(100) NULL)
GO
CREATE TABLE GoodAward (AId int NOT NULL, GoodCode nvarchar(30) NOT NULL, gcount float NULL, gaward float NULL, PRIMARY KEY (AId, GoodCode))
GO
CREATE TABLE GoodAwardRH (AId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NOT NULL, InvClass smallint NULL, Aref nvarchar(100) NULL)
GO
CREATE TABLE GoodAwardR (AId int NOT NULL, GoodCode nvarchar(30) NOT NULL, gcount float NULL, gaward float NULL, PRIMARY KEY (AId, GoodCode))
GO
-- Purchase circulars; the credit-days pair BGoodCreditH/BGoodCredit is in 11_ZenriRia.sql.
CREATE TABLE BGoodAwardH (AId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NOT NULL, Aref nvarchar(100) NULL)
GO
CREATE TABLE BGoodAward (AId int NOT NULL, GoodCode nvarchar(30) NOT NULL, gcount float NULL, gaward float NULL, PRIMARY KEY (AId, GoodCode))
GO
CREATE TABLE BGoodAwardRH (AId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NOT NULL, Aref nvarchar(100) NULL)
GO
CREATE TABLE BGoodAwardR (AId int NOT NULL, GoodCode nvarchar(30) NOT NULL, gcount float NULL, gaward float NULL, PRIMARY KEY (AId, GoodCode))
GO
-- Price circulars: purchase (Pf), sale (Ps) and consumer (Pu) prices; the drafts (HT/T) are approved into them (State 1).
CREATE TABLE GoodPriceTypeH (PId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NULL, Pref nvarchar(100) NULL)
GO
CREATE TABLE GoodPriceType (PId int NOT NULL, GoodCode nvarchar(30) NOT NULL, Pfprice float NULL, Psprice float NULL, Puprice float NULL, PRIMARY KEY (PId, GoodCode))
GO
CREATE TABLE GoodPriceTypeHT (
    PId int NOT NULL PRIMARY KEY, InDate int NULL, FromDate int NOT NULL, ToDate int NULL, Pref nvarchar(100) NULL,
    UserCodeS int NULL, UserNameS nvarchar(100) NULL, State smallint NULL, UserCodeA int NULL, UserNameA nvarchar(100) NULL
)
GO
CREATE TABLE GoodPriceTypeT (PId int NOT NULL, GoodCode nvarchar(30) NOT NULL, Pfprice float NULL, Psprice float NULL, Puprice float NULL, PRIMARY KEY (PId, GoodCode))
GO
