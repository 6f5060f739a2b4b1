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
-- Banks (007 RP: the bank of a paid cheque, cheque books, bank reconciliation).
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (26, N'بانكها')
GO
-- Classes of goods categories (GoodCategory.CatclassCode; frmCategory).
CREATE TABLE I_GoodCategoryClass (
    ClassCode smallint NOT NULL PRIMARY KEY,
    Classname nvarchar(100) NOT NULL
)
GO
-- Class 4: the fixed assets' goods (002_Asset lists their names from the categories of this class); no screen adds a class.
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (4, N'اموال و دارايي ثابت')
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
-- 013 pricing
-- Goods of a category (all of it: '%', else a list "code1, code2") that moved up to a date, with the dates pricing starts from (frmCalculatePricing).
-- MinActDate/MaxActDate: first/last move taking part in pricing; AdjustmentDate: first delivery not priced yet (0: all priced).
CREATE FUNCTION dbo.Ina_fnCalculatePriceListInv (@FinancYear nvarchar(4), @ToDate int, @CatCode int, @GoodCode nvarchar(4000), @InvList nvarchar(4000))
RETURNS TABLE
AS
RETURN
SELECT g.GoodCode, g.GoodName, g.CatCode, a.strMinActDate, a.strMaxActDate, a.MinActDate, a.MaxActDate, ISNULL(a.AdjustmentDate, 0) AS AdjustmentDate,
    CASE WHEN a.AdjustmentDate IS NULL THEN 0 ELSE 1 END AS PricingType,
    CASE WHEN a.AdjustmentDate IS NULL THEN N'قيمت گذاري شده' ELSE N'قيمت گذاري نشده' END AS PricingTypeDesc,
    ISNULL(g.CalculatePricingType, 0) AS CalculatePricingType,
    CASE ISNULL(g.CalculatePricingType, 0) WHEN 0 THEN 'AVG' WHEN 1 THEN 'FIFO' WHEN 2 THEN 'LIFO' END AS CalculatePricingTypeDesc
FROM (SELECT GoodCode, MIN(RDDate) AS MinActDate, MAX(RDDate) AS MaxActDate, MIN(StrDate) AS strMinActDate, MAX(StrDate) AS strMaxActDate,
        MIN(CASE WHEN RDType = 2 AND Price IS NULL THEN RDDate END) AS AdjustmentDate
    FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND RDDate <= @ToDate AND PricingType <> 0
        AND (ISNULL(@InvList, '') = '' OR ',' + REPLACE(@InvList, ' ', '') + ',' LIKE '%,' + CAST(InvCode AS nvarchar(10)) + ',%')
    GROUP BY GoodCode) a
JOIN Good g ON g.GoodCode = a.GoodCode
WHERE (@CatCode IS NULL OR g.CatCode = @CatCode)
    AND (g.GoodCode LIKE @GoodCode OR ',' + REPLACE(@GoodCode, ' ', '') + ',' LIKE '%,' + g.GoodCode + ',%')
GO
CREATE PROCEDURE Ina_spCalculatePriceList @FinancYear nvarchar(4), @ToDate int, @CatCode int, @GoodList nvarchar(4000)
AS
SELECT * FROM dbo.Ina_fnCalculatePriceListInv(@FinancYear, @ToDate, @CatCode, @GoodList, '') ORDER BY GoodCode
GO
-- Prices a good's deliveries of one day (in one warehouse, or all: NULL) at the weighted average of the stock before them:
-- the receipts up to that day and the deliveries before it. Fails (and notes why in #GoodList when the caller made it) on a receipt
-- without price, an earlier delivery not priced yet, or no stock; a day without deliveries there has nothing to price.
CREATE PROCEDURE Ina_spAVGCalculatePriceInv @FinancYear nvarchar(4), @GoodCode nvarchar(30), @RDDate int, @SysCode smallint, @UserCode int,
    @InvCode int, @IdCalculate int
AS
BEGIN
    DECLARE @Qty float, @Val float, @Err nvarchar(250)
    IF NOT EXISTS (SELECT 1 FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND PricingType <> 0 AND RDType = 2
        AND RDDate = @RDDate AND (@InvCode IS NULL OR InvCode = @InvCode)) RETURN 0
    SELECT @Qty = SUM(CASE RDType WHEN 1 THEN Amount ELSE -Amount END), @Val = SUM(CASE RDType WHEN 1 THEN Price ELSE -Price END),
        @Err = MAX(CASE WHEN RDType = 1 AND Price IS NULL THEN N'رسيد بدون مبلغ' WHEN RDType = 2 AND Price IS NULL THEN N'حواله قبلي قيمت گذاري نشده' END)
    FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND PricingType <> 0 AND (@InvCode IS NULL OR InvCode = @InvCode)
        AND (RDDate < @RDDate OR (RDDate = @RDDate AND RDType = 1))
    IF @Err IS NULL AND ISNULL(@Qty, 0) < (SELECT SUM(Amount) FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND PricingType <> 0
        AND RDType = 2 AND RDDate = @RDDate AND (@InvCode IS NULL OR InvCode = @InvCode)) SET @Err = N'موجودي كافي نيست'
    IF @Err IS NOT NULL
    BEGIN
        IF OBJECT_ID('tempdb..#GoodList') IS NOT NULL UPDATE #GoodList SET ErrDesc = @Err WHERE GoodCode = @GoodCode AND RDDate = @RDDate
        RAISERROR (@Err, 16, 1)
        RETURN -1
    END
    UPDATE GoodRecDlv SET Fee = @Val / @Qty, Price = ROUND(Amount * @Val / @Qty, 0)
    WHERE RD_UID IN (SELECT RD_UID FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND PricingType <> 0 AND RDType = 2
        AND RDDate = @RDDate AND (@InvCode IS NULL OR InvCode = @InvCode))
    IF OBJECT_ID('tempdb..#GoodList') IS NOT NULL UPDATE #GoodList SET PricingType = 0, strPricingType = N'قيمت گذاري شده' WHERE GoodCode = @GoodCode
    RETURN 0
END
GO
CREATE PROCEDURE Ina_spAVGCalculatePrice @FinancYear nvarchar(4), @GoodCode nvarchar(30), @RDDate int, @SysCode smallint, @UserCode int, @IdCalculate int
AS
BEGIN
    DECLARE @R int
    EXEC @R = Ina_spAVGCalculatePriceInv @FinancYear, @GoodCode, @RDDate, @SysCode, @UserCode, NULL, @IdCalculate
    RETURN @R
END
GO
-- 013 stocktaking
-- Count tags of a warehouse and month: the goods counted, their stock, the 1st-3rd counts, and the receipt/delivery a count made (VfyRDType/VfyRDNo).
CREATE TABLE I_InvVerify (
    FinancYear nvarchar(4) NOT NULL,
    [Month] int NOT NULL,
    InvCode smallint NOT NULL,
    TagNo int NOT NULL,
    GoodCode nvarchar(30) NULL,
    BatchNo int NULL,
    BatchYear nvarchar(4) NULL,
    AttenFlag bit NOT NULL DEFAULT 0,
    SerialNoBatch int NULL,
    Stock float NULL,
    CountFlag bit NULL DEFAULT 1,
    ToDate int NULL,
    strToDate nvarchar(10) NULL,
    FirstAmount float NULL,
    SecondAmount float NULL,
    ThirdAmount float NULL,
    FirstFaulty float NULL,
    SecondFaulty float NULL,
    ThirdFaulty float NULL,
    VfyRDType smallint NULL,
    VfyRDNo int NULL,
    PRIMARY KEY (FinancYear, [Month], InvCode, TagNo)
)
GO
-- Goods in stock of a warehouse with the tag each already has for the month (frmInvVerify_Generate).
CREATE FUNCTION dbo.Inv_fnINVVerify (@FinancYear nvarchar(4), @Month int, @InvCode smallint, @GoodCode nvarchar(30))
RETURNS TABLE
AS
RETURN (
    SELECT S.FinancYear, S.InvCode, S.GoodCode, G.GoodName, G.CountUnit, B.batchDsc AS batchdesc, S.BatchNo, CASE WHEN G.BatchFlag = 1 THEN S.BatchYear ELSE N'-1' END AS BatchYear, S.Stock,
        CASE WHEN V.TagNo IS NULL THEN 0 ELSE 1 END AS CountFlag, G.StandardFee, G.SaleFee, G.AvgFee, G.Fee2, G.Fee3,
        S.Stock * G.StandardFee AS StockStandardFee, S.Stock * G.SaleFee AS StockSaleFee, S.Stock * G.AvgFee AS StockAvgFee,
        S.Stock * G.Fee2 AS StockFee2, S.Stock * G.Fee3 AS StockFee3, V.VfyRDType AS RDUse, V.TagNo, V.AttenFlag, V.SerialNoBatch
    FROM GoodStock S
    INNER JOIN Good G ON G.GoodCode = S.GoodCode
    LEFT JOIN G_GoodBatch B ON B.FinancYear = S.BatchYear AND B.GoodCode = S.GoodCode AND B.BatchNo = S.BatchNo
    LEFT JOIN I_InvVerify V ON V.FinancYear = S.FinancYear AND V.[Month] = @Month AND V.InvCode = S.InvCode AND V.GoodCode = S.GoodCode
        AND ISNULL(V.BatchNo, 0) = S.BatchNo
    WHERE S.FinancYear = @FinancYear AND S.InvCode = @InvCode AND S.GoodCode LIKE @GoodCode
)
GO
-- Tags of a warehouse and month with the count open for entry (AmountMode 1-3: the next count while the last one differs from stock and from the one before) (frmInvVerify_Ins2).
CREATE FUNCTION dbo.Inv_fnAmountMode (@FinancYear nvarchar(4), @Month int, @InvCode smallint)
RETURNS TABLE
AS
RETURN (
    SELECT V.*, G.GoodName, B.batchDsc AS BatchDesc,
        CASE WHEN V.FirstAmount IS NULL OR V.FirstAmount = V.Stock THEN 1
             WHEN V.SecondAmount IS NULL OR V.SecondAmount = V.Stock OR V.SecondAmount = V.FirstAmount THEN 2
             ELSE 3 END AS AmountMode
    FROM I_InvVerify V
    INNER JOIN Good G ON G.GoodCode = V.GoodCode
    LEFT JOIN G_GoodBatch B ON B.FinancYear = V.BatchYear AND B.GoodCode = V.GoodCode AND B.BatchNo = V.BatchNo
    WHERE V.FinancYear = @FinancYear AND V.[Month] = @Month AND V.InvCode = @InvCode
)
GO
-- Deletes the receipts/deliveries the count of a warehouse and month made (their stock taken back) and frees its tags (frmInvVerify_DelRecDlv).
CREATE PROCEDURE I_spInvVerifyRDDelete @FinancYear nvarchar(4), @Month int, @InvCode smallint
AS
BEGIN
    DECLARE @T smallint, @N int
    SET @FinancYear = LTRIM(RTRIM(@FinancYear))
    WHILE EXISTS (SELECT 1 FROM I_InvVerify WHERE FinancYear = @FinancYear AND [Month] = @Month AND InvCode = @InvCode AND VfyRDNo IS NOT NULL)
    BEGIN
        SELECT TOP 1 @T = VfyRDType, @N = VfyRDNo FROM I_InvVerify WHERE FinancYear = @FinancYear AND [Month] = @Month AND InvCode = @InvCode AND VfyRDNo IS NOT NULL
        EXEC I_spDeleteRecDlv @FinancYear, @T, @InvCode, @N
        UPDATE I_InvVerify SET VfyRDType = NULL, VfyRDNo = NULL WHERE FinancYear = @FinancYear AND [Month] = @Month AND InvCode = @InvCode AND VfyRDType = @T AND VfyRDNo = @N
    END
END
GO
-- Count tags with their good's name, unit and category (frmInvVerify_Ins_single).
CREATE VIEW I_vwInvVerify
AS
SELECT V.*, G.GoodName, G.CountUnit, G.CatCode
FROM I_InvVerify V
INNER JOIN Good G ON G.GoodCode = V.GoodCode
GO
-- Stock per warehouse and good from the vouchers of a year up to a day number (receipts add, deliveries take).
CREATE FUNCTION dbo.I_toDateStock (@FinancYear nvarchar(4), @ToDate int)
RETURNS TABLE
AS
RETURN (
    SELECT H.InvCode, D.GoodCode, SUM(CASE WHEN H.RDType = 1 THEN D.Amount ELSE -D.Amount END) AS Stock
    FROM GoodRecDlvH H
    INNER JOIN GoodRecDlv D ON D.idRD = H.idRD
    WHERE H.FinancYear = @FinancYear AND H.RDDate <= @ToDate
    GROUP BY H.InvCode, D.GoodCode
)
GO
-- 013 master data (issue 13)
-- Goods categories with their inventory account (frmCatAcc: the account code is edited in column 2, its description shows in column 3).
CREATE VIEW INA_vwGoodCat
AS
SELECT C.CatCode, C.CatName, C.AstCode, A.AstAccDesc
FROM GoodCategory C
LEFT JOIN A_AstAccIdent A ON A.AstAccCode = C.AstCode
GO
-- Orders known to the follow-up screen (frmOrder.InitForm reads them).
CREATE TABLE B_orderIdent (
    OrderCode int NOT NULL PRIMARY KEY,
    OrderDesc nvarchar(200) NULL
)
GO
-- Follow-up of a purchase order (base document idGRDB): proforma (P..), transport (t..) and up to ten licences (l..); dates as day numbers (frmOrder).
CREATE TABLE B_OrderInfo (
    idGRDB int NOT NULL PRIMARY KEY, orderDatail int NULL, pNumber nvarchar(50) NULL, PDocumentNumber nvarchar(50) NULL, pDate int NULL,
    PRequestType nvarchar(100) NULL, PExpireDate int NULL, PTransactionType nvarchar(100) NULL, PInssuranceExpireDate int NULL,
    PRegisterNumber nvarchar(50) NULL, PCountry nvarchar(100) NULL, PLicenceNumber nvarchar(50) NULL, PCompanyCode int NULL, PShortCutCompanyCode int NULL,
    POpenBankCode int NULL, PContractType nvarchar(100) NULL, PRegisterType nvarchar(100) NULL, PConditionType nvarchar(100) NULL,
    PInssuranceNumber nvarchar(50) NULL, PInssuranceDate int NULL, PInssuranceCondition nvarchar(100) NULL, PArzType int NULL,
    PArz float NULL, PConvertNumber float NULL, PRial float NULL, tNumber nvarchar(50) NULL, tDate int NULL, tExpireDate int NULL,
    tRegisterNumber nvarchar(50) NULL, tCompanyCode int NULL, tConditionType nvarchar(100) NULL, tArzType int NULL, tArz float NULL,
    tConvertNumber float NULL, tRial float NULL, tDestCustom nvarchar(100) NULL, tLeaveCompany int NULL, transVic nvarchar(100) NULL,
    tLeaveCustom nvarchar(100) NULL, tCountry nvarchar(100) NULL, tPackingType nvarchar(100) NULL,
    lNumber1 nvarchar(50) NULL, lDate1 int NULL, lExpireDate1 int NULL, lNumber2 nvarchar(50) NULL, lDate2 int NULL, lExpireDate2 int NULL, lNumber3 nvarchar(50) NULL, lDate3 int NULL, lExpireDate3 int NULL, lNumber4 nvarchar(50) NULL, lDate4 int NULL, lExpireDate4 int NULL, lNumber5 nvarchar(50) NULL, lDate5 int NULL, lExpireDate5 int NULL,
    lNumber6 nvarchar(50) NULL, lDate6 int NULL, lExpireDate6 int NULL, lNumber7 nvarchar(50) NULL, lDate7 int NULL, lExpireDate7 int NULL, lNumber8 nvarchar(50) NULL, lDate8 int NULL, lExpireDate8 int NULL, lNumber9 nvarchar(50) NULL, lDate9 int NULL, lExpireDate9 int NULL, lNumber10 nvarchar(50) NULL, lDate10 int NULL, lExpireDate10 int NULL
)
GO
-- Receipt/delivery types a warehouse allows (AllowFlag 1); 014 frmSetGoodRDType offers them as the follow-up type of a type.
CREATE TABLE I_RDTypeInvAllow (
    InvCode int NOT NULL,
    RDType smallint NOT NULL,
    RecDlvType smallint NOT NULL,
    AllowFlag bit NOT NULL DEFAULT 1,
    PRIMARY KEY (InvCode, RDType, RecDlvType)
)
GO
-- The goods with their category and feature values (012's frmDetSpecSearch searches them by category and Spec1..15).
CREATE VIEW I_vwGoodSpec
AS
SELECT G.GoodCode, G.GoodName, G.CountUnit, G.CatCode, C.Spec1, C.Spec2, C.Spec3, C.Spec4, C.Spec5, C.Spec6, C.Spec7, C.Spec8, C.Spec9, C.Spec10,
    C.Spec11, C.Spec12, C.Spec13, C.Spec14, C.Spec15
FROM Good G INNER JOIN GoodCompInfo C ON C.GoodCode = G.GoodCode
GO
