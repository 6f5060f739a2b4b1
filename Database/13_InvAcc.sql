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
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (1, N'انبارها')
GO
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (3, N'كاركنان')
GO
-- Kinds the code filters on: customers (011, 006, 007), units that use assets (002's cost centre column), cost centres and activities
-- (P_vwCostCenter through A_vwDetailCostCenter, frmDescSearch), suppliers (011).
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (2, N'مشتريان')
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (4, N'مراكز هزينه اموال')
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (7, N'مراكز هزينه')
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (11, N'تامين كنندگان')
INSERT INTO A_DetailGroupType (ClassType, ClassTypeDesc) VALUES (14, N'فعاليتها')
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
-- The classes the code names; no screen adds a class. 1 and 5: goods 011 orders (1 only with a price); 4: the fixed assets' goods (002_Asset lists their
-- names from the categories of this class); 2, 3, 6: goods the asset screens take in from receipts and deliveries. The pricing screens list the classes but 4.
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (1, N'كالا و محصول')
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (2, N'تجهيزات')
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (3, N'ابزار آلات')
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (4, N'اموال و دارايي ثابت')
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (5, N'ساير كالاها')
INSERT INTO I_GoodCategoryClass (ClassCode, Classname) VALUES (6, N'قطعات و لوازم')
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
-- without price, an earlier delivery not priced yet, or no stock; a day without deliveries there has nothing to price (its update
-- changes no row: the callers take the rows affected, 0, as done, and -1 of a procedure that ran no update as a failure).
CREATE PROCEDURE Ina_spAVGCalculatePriceInv @FinancYear nvarchar(4), @GoodCode nvarchar(30), @RDDate int, @SysCode smallint, @UserCode int,
    @InvCode int, @IdCalculate int
AS
BEGIN
    DECLARE @Qty float, @Val float, @Err nvarchar(250)
    IF NOT EXISTS (SELECT 1 FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND PricingType <> 0 AND RDType = 2
        AND RDDate = @RDDate AND (@InvCode IS NULL OR InvCode = @InvCode))
    BEGIN
        UPDATE GoodRecDlv SET Fee = Fee WHERE 1 = 0
        RETURN 0
    END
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
-- 013 master data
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
-- 013 costing and vouchers
-- Categories for the standard-rate screens' picker, "all" (-1) first (frmUpdateStandardFee).
CREATE VIEW I_vwGoodCatCombo
AS
SELECT -1 AS catCode, N'همه طبقات' AS catName
UNION ALL
SELECT CatCode, CAST(CatCode AS nvarchar(10)) + N':' + CatName FROM GoodCategory
GO
-- Receipts/deliveries priced in full and still without their voucher (EstType 0: priced by the pricing run) (frmDocControl, warehouse vouchers).
CREATE VIEW Ina_vuAdjustDocControl
AS
SELECT h.idRD, h.FinancYear, h.RDType, h.InvCode, i.InvName, h.RDNo, h.TypeNo, t.RecDlvTypeDsc, h.RDDate, h.StrDate, t.momOpCode, b.DocDesc,
    0 AS EstType, N'قيمت گذاري' AS EstDesc, (SELECT MIN(g.CatCode) FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode WHERE d.idRD = h.idRD) AS CatCode
FROM GoodRecDlvH h
JOIN Inventory i ON i.InvCode = h.InvCode
JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
LEFT JOIN BaseDoc b ON b.OpCode = t.momOpCode
WHERE h.idEstDoc IS NULL AND ISNULL(t.PricingType, h.RDType) <> 0
    AND EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = h.idRD)
    AND NOT EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = h.idRD AND d.Price IS NULL)
GO
-- Issues the voucher of one priced receipt/delivery (frmDocControl): per category of its goods, the stock account (GoodCategory.AstCode,
-- with the warehouse's detail account) against the category's counter account (DivAstCode, with the voucher's detail account);
-- a receipt debits stock, a delivery credits it. @DateType 0: date of the last pricing run of its categories (else its own date),
-- 1: its own date, 2: @DocDate. Refuses a voucher already issued, a line not priced, a category without accounts, a date outside the year.
-- Without @UserCode (frmDocControl passes none) the voucher is the user's who entered the receipt/delivery.
CREATE PROCEDURE INA_spDocControlDocGenWithiDRD @FinancYear nvarchar(4), @DateType smallint, @DocDate int, @SysCode smallint, @UserCode int, @idRD int
AS
BEGIN
    DECLARE @RDType smallint, @Date int, @Desc nvarchar(500), @OpCode int, @Temp int, @idAutoDoc int, @Err nvarchar(250), @InvDetail int, @Detail int
    SELECT @RDType = h.RDType, @Date = h.RDDate, @OpCode = t.momOpCode, @InvDetail = i.DetailCode, @Detail = h.DetailCode, @UserCode = ISNULL(@UserCode, h.UserCode),
        @Desc = t.RecDlvTypeDsc + N' شماره ' + CAST(h.RDNo AS nvarchar(10)) + N' ' + i.InvName,
        @Err = CASE WHEN h.idEstDoc IS NOT NULL THEN N'سند اين رسيد/تحويل قبلا صادر شده است' END
    FROM GoodRecDlvH h JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo JOIN Inventory i ON i.InvCode = h.InvCode
    WHERE h.idRD = @idRD AND h.FinancYear = @FinancYear
    IF @RDType IS NULL SET @Err = N'رسيد/تحويل يافت نشد'
    IF @Err IS NULL AND EXISTS (SELECT 1 FROM GoodRecDlv WHERE idRD = @idRD AND Price IS NULL) SET @Err = N'رسيد/تحويل قيمت گذاري نشده است'
    IF @Err IS NULL AND EXISTS (SELECT 1 FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode LEFT JOIN GoodCategory c ON c.CatCode = g.CatCode
        WHERE d.idRD = @idRD AND (c.AstCode IS NULL OR c.DivAstCode IS NULL)) SET @Err = N'حسابهاي طبقه كالا تعريف نشده است'
    IF @DateType = 0 SELECT @Date = ISNULL(MAX(CalculateDate), @Date) FROM INA_CalculateHistory
        WHERE FinancYear = @FinancYear AND CalculateDate >= @Date AND CatCode IN (SELECT g.CatCode FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode WHERE d.idRD = @idRD)
    IF @DateType = 2 SET @Date = @DocDate
    IF @Err IS NULL AND NOT EXISTS (SELECT 1 FROM A_FinancYearInf WHERE FinancYear = @FinancYear AND @Date BETWEEN StartDate AND EndDate)
        SET @Err = N'تاريخ سند در سال مالي نيست'
    IF @Err IS NOT NULL
    BEGIN
        RAISERROR (@Err, 16, 1)
        RETURN -1
    END
    SELECT @Temp = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode, DocOpCode)
    VALUES (@FinancYear, @Temp, @Desc, @Date, dbo.NtoD(@Date), 1, ISNULL(@SysCode, 3), @UserCode, @OpCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) VALUES (@Date, @UserCode, @OpCode, ISNULL(@SysCode, 3), @FinancYear, @Temp)
    SELECT @idAutoDoc = MAX(idAutoDoc) FROM A_AccAutoDocId WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice, InvCode, RDType, RDNo)
    SELECT @FinancYear, @Temp, @idAutoDoc, a.TotalAccCode, c.AstCode, @InvDetail, @Desc + N' - ' + c.CatName,
        CASE WHEN @RDType = 1 THEN ROUND(SUM(d.Price), 0) ELSE 0 END, CASE WHEN @RDType = 1 THEN 0 ELSE ROUND(SUM(d.Price), 0) END, d.InvCode, d.RDType, d.RDNo
    FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode LEFT JOIN A_AstAccIdent a ON a.AstAccCode = c.AstCode
    WHERE d.idRD = @idRD GROUP BY c.CatName, c.AstCode, a.TotalAccCode, d.InvCode, d.RDType, d.RDNo
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice, InvCode, RDType, RDNo)
    SELECT @FinancYear, @Temp, @idAutoDoc, a.TotalAccCode, c.DivAstCode, @Detail, @Desc + N' - ' + c.CatName,
        CASE WHEN @RDType = 1 THEN 0 ELSE ROUND(SUM(d.Price), 0) END, CASE WHEN @RDType = 1 THEN ROUND(SUM(d.Price), 0) ELSE 0 END, d.InvCode, d.RDType, d.RDNo
    FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode LEFT JOIN A_AstAccIdent a ON a.AstAccCode = c.DivAstCode
    WHERE d.idRD = @idRD GROUP BY c.CatName, c.DivAstCode, a.TotalAccCode, d.InvCode, d.RDType, d.RDNo
    UPDATE GoodRecDlvH SET idEstDoc = @idAutoDoc, AutoDocNo = @Temp WHERE idRD = @idRD
    RETURN 0
END
GO
-- Deletes a warehouse voucher by its id and frees the receipts/deliveries it was issued for (frmDocDeleteDev, frmDocDelete).
CREATE PROCEDURE INA_spDeleteDocWithIdRD @idAutoDoc int
AS
BEGIN
    EXEC A_spDeleteDoc NULL, NULL, @idAutoDoc
    UPDATE GoodRecDlvH SET idEstDoc = NULL, AutoDocNo = NULL WHERE idEstDoc = @idAutoDoc
END
GO
-- Receipts/deliveries evaluated (lines priced with their material, wage and overhead shares), priced in full and still without their
-- voucher (frmDocControl modes 1 and 3). EstType 0: a standard evaluation (priced at the good's standard rate in force, frmUpdateStandardFee),
-- 4: a process-technology evaluation (a product's lines priced by product costing, frmproductpricing).
CREATE VIEW Ina_vuAdjustEvaluateControl
AS
SELECT h.idRD, h.FinancYear, h.RDType, h.InvCode, i.InvName, h.RDNo, h.TypeNo, t.RecDlvTypeDsc, h.RDDate, h.StrDate, t.momOpCode, b.DocDesc,
    e.EstType, CASE WHEN e.EstType = 0 THEN N'ارزيابي استاندارد' ELSE N'قيمت گذاري محصول' END AS EstDesc, e.CatCode
FROM (SELECT d.idRD, MIN(CASE WHEN s.GoodCode IS NULL THEN 4 ELSE 0 END) AS EstType, MIN(g.CatCode) AS CatCode
      FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode
      LEFT JOIN INA_StandardFee s ON s.FinancYear = d.FinancYear AND s.GoodCode = d.GoodCode AND s.StdMatShare IS NOT NULL
      WHERE d.MatPrice IS NOT NULL GROUP BY d.idRD) e
JOIN GoodRecDlvH h ON h.idRD = e.idRD
JOIN Inventory i ON i.InvCode = h.InvCode
JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
LEFT JOIN BaseDoc b ON b.OpCode = t.momOpCode
WHERE h.idEstDoc IS NULL AND NOT EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = h.idRD AND d.Price IS NULL)
GO
-- Deletes the evaluations of the receipts/deliveries in #idrds (frmDocControl mode 1): their evaluated lines are unpriced again (to be
-- priced anew); one whose voucher is issued keeps its prices and is noted in its row; the others leave #idrds.
CREATE PROCEDURE INA_spDeletePricing
AS
BEGIN
    UPDATE #idrds SET note = N'سند آن صادر شده است' WHERE idrd IN (SELECT idRD FROM GoodRecDlvH WHERE idEstDoc IS NOT NULL)
    UPDATE GoodRecDlv SET Fee = NULL, Price = NULL, MatPrice = NULL, WagePrice = NULL, OverPrice = NULL
    WHERE MatPrice IS NOT NULL AND idRD IN (SELECT idrd FROM #idrds WHERE note IS NULL)
    DELETE FROM #idrds WHERE note IS NULL
END
GO
-- 013 period end
-- Closings of warehouse operations: each up to a day number (frmInvClosing); a later closing may not go back before the last one.
CREATE TABLE C_QueueCreateDate (
    idCalc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    endDate int NOT NULL,
    InsertDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Stock and its value per warehouse and good at a closing (C_CreateInList).
CREATE TABLE C_InList (
    idCalc int NOT NULL,
    InvCode smallint NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NOT NULL,
    Price float NULL,
    PRIMARY KEY (idCalc, InvCode, GoodCode)
)
GO
-- Closes every warehouse up to @EndDate: its open period (INA_LastState.CalcFDate, read by Tools.invaccend and RD_SpControl) starts the day after.
CREATE PROCEDURE C_CreateQueueIds @financYear nvarchar(4), @EndDate int
AS
BEGIN
    UPDATE INA_LastState SET CalcFDate = @EndDate + 1 WHERE CalcFDate <= @EndDate
    INSERT INTO INA_LastState (InvCode, CalcFDate) SELECT InvCode, @EndDate + 1 FROM Inventory WHERE InvCode NOT IN (SELECT InvCode FROM INA_LastState)
END
GO
-- Keeps each warehouse's stock and value per good up to @EndDate under the closing @idCalc (receipts add, deliveries take).
CREATE PROCEDURE C_CreateInList @FinancYear nvarchar(4), @EndDate int, @idCalc int
AS
INSERT INTO C_InList (idCalc, InvCode, GoodCode, Amount, Price)
SELECT @idCalc, InvCode, GoodCode, SUM(CASE RDType WHEN 1 THEN Amount ELSE -Amount END), SUM(CASE RDType WHEN 1 THEN ISNULL(Price, 0) ELSE -ISNULL(Price, 0) END)
FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND RDDate <= @EndDate
GROUP BY InvCode, GoodCode
GO
-- Carries a warehouse's stock at the end of @FinancYear into the next year (frmConvertFinance): a transfer delivery (type of class
-- @RDClassCode) on the year's last day empties it, a transfer receipt on the next year's first day brings it in, per good and batch
-- (and per detail account of the vouchers when @DetailFlag = 1), with its value when @PriceFlag = 1. @NewFlag and @DetailMode are
-- the older caller's (SendFinance) and change nothing. Refuses a second transfer, a missing next year or transfer types.
CREATE PROCEDURE I_spBLDGRDlvFin @FinancYear nvarchar(4), @InvCode int, @NewFlag smallint = 1, @DetailMode smallint = 0, @PriceFlag smallint = 1,
    @DetailFlag smallint = 0, @RDClassCode smallint = 6, @UserCode int = NULL
AS
BEGIN
    DECLARE @Next nvarchar(4), @EndDate int, @StartDate int, @DlvType smallint, @RecType smallint, @D int, @No int, @Id int
    SET @FinancYear = LTRIM(RTRIM(@FinancYear))
    SELECT @EndDate = EndDate FROM A_FinancYearInf WHERE FinancYear = @FinancYear
    SELECT TOP 1 @Next = FinancYear, @StartDate = StartDate FROM A_FinancYearInf WHERE FinancYear > @FinancYear ORDER BY FinancYear
    SELECT @DlvType = MIN(RecDlvType) FROM GoodRDType WHERE RDType = 2 AND RDClassCode = @RDClassCode
    SELECT @RecType = MIN(RecDlvType) FROM GoodRDType WHERE RDType = 1 AND RDClassCode = @RDClassCode
    IF @Next IS NULL
    BEGIN
        RAISERROR (N'سال مالي بعد تعريف نشده است', 16, 1)
        RETURN -2
    END
    IF @DlvType IS NULL OR @RecType IS NULL
    BEGIN
        RAISERROR (N'نوع رسيد و تحويل انتقالي تعريف نشده است', 16, 1)
        RETURN -2
    END
    IF EXISTS (SELECT 1 FROM GoodRecDlvH h JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
        WHERE h.RDType = 2 AND h.FinancYear = @FinancYear AND h.InvCode = @InvCode AND t.RDClassCode = @RDClassCode)
    BEGIN
        RAISERROR (N'رسيد انتقالى قبلا ثبت شده است', 16, 1)
        RETURN -2
    END
    CREATE TABLE #Fin (Id int IDENTITY(1,1), Detail int, GoodCode nvarchar(30), BatchNo int, BatchYear nvarchar(4), Amount float, Price float)
    INSERT INTO #Fin (Detail, GoodCode, BatchNo, BatchYear, Amount, Price)
    SELECT CASE WHEN @DetailFlag = 1 THEN ISNULL(DetailCode, -1) ELSE -1 END, GoodCode, BatchNo, BatchYear,
        SUM(CASE RDType WHEN 1 THEN Amount ELSE -Amount END), SUM(CASE RDType WHEN 1 THEN ISNULL(Price, 0) ELSE -ISNULL(Price, 0) END)
    FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND InvCode = @InvCode
    GROUP BY CASE WHEN @DetailFlag = 1 THEN ISNULL(DetailCode, -1) ELSE -1 END, GoodCode, BatchNo, BatchYear
    HAVING SUM(CASE RDType WHEN 1 THEN Amount ELSE -Amount END) > 0
    ORDER BY GoodCode, BatchNo
    SELECT @D = MIN(Detail) FROM #Fin
    WHILE @D IS NOT NULL
    BEGIN
        SELECT @No = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @InvCode
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description, DetailCode, UserCode)
        VALUES (2, @FinancYear, @InvCode, @No, @DlvType, @EndDate, dbo.NtoD(@EndDate), N'انتقال موجودي به سال مالي ' + @Next, NULLIF(@D, -1), @UserCode)
        SELECT @Id = idRD FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @InvCode AND RDNo = @No
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BatchNo, BatchYear)
        SELECT @Id, 2, @FinancYear, @InvCode, @No, Id - (SELECT MIN(Id) FROM #Fin WHERE Detail = @D) + 1, GoodCode, Amount,
            CASE WHEN @PriceFlag = 1 THEN Price / Amount END, CASE WHEN @PriceFlag = 1 THEN ROUND(Price, 0) END, BatchNo, BatchYear
        FROM #Fin WHERE Detail = @D
        EXEC I_spDRInsert @Id
        SELECT @No = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @Next AND InvCode = @InvCode
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description, DetailCode, UserCode)
        VALUES (1, @Next, @InvCode, @No, @RecType, @StartDate, dbo.NtoD(@StartDate), N'موجودي منتقل شده از سال مالي ' + @FinancYear, NULLIF(@D, -1), @UserCode)
        SELECT @Id = idRD FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @Next AND InvCode = @InvCode AND RDNo = @No
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BatchNo, BatchYear)
        SELECT @Id, 1, @Next, @InvCode, @No, Id - (SELECT MIN(Id) FROM #Fin WHERE Detail = @D) + 1, GoodCode, Amount,
            CASE WHEN @PriceFlag = 1 THEN Price / Amount END, CASE WHEN @PriceFlag = 1 THEN ROUND(Price, 0) END, BatchNo, ISNULL(BatchYear, @FinancYear)
        FROM #Fin WHERE Detail = @D
        EXEC I_spDRInsert @Id
        SELECT @D = MIN(Detail) FROM #Fin WHERE Detail > @D
    END
    DROP TABLE #Fin
    RETURN 0
END
GO
-- Takes a warehouse's stock transfer back (frmConvertFinance): its transfer deliveries of @FinancYear and transfer receipts of the next year go, their stock with them.
CREATE PROCEDURE I_spBLDGRDlvFinDel @FinancYear nvarchar(4), @InvCode int, @RDClassCode smallint = 6
AS
BEGIN
    DECLARE @Y nvarchar(4), @T smallint, @N int
    SET @FinancYear = LTRIM(RTRIM(@FinancYear))
    WHILE EXISTS (SELECT 1 FROM GoodRecDlvH h JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo WHERE h.InvCode = @InvCode AND t.RDClassCode = @RDClassCode
        AND ((h.RDType = 2 AND h.FinancYear = @FinancYear) OR (h.RDType = 1 AND h.FinancYear = (SELECT MIN(FinancYear) FROM A_FinancYearInf WHERE FinancYear > @FinancYear))))
    BEGIN
        SELECT TOP 1 @Y = h.FinancYear, @T = h.RDType, @N = h.RDNo FROM GoodRecDlvH h JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo WHERE h.InvCode = @InvCode AND t.RDClassCode = @RDClassCode
            AND ((h.RDType = 2 AND h.FinancYear = @FinancYear) OR (h.RDType = 1 AND h.FinancYear = (SELECT MIN(FinancYear) FROM A_FinancYearInf WHERE FinancYear > @FinancYear)))
        EXEC I_spDeleteRecDlv @Y, @T, @InvCode, @N
    END
END
GO
-- Lines of the warehouse vouchers (issued for receipts/deliveries: INA_spDocControlDocGenWithiDRD) with their loaded account and
-- description kept beside them (frmUpdateDocument corrects accounts and descriptions).
CREATE VIEW Ina_vuDocItemsBasedRD
AS
SELECT I.FinancYear, I.TempDocNo, I.AstAccCode, I.DetailAccCode, I.ArticleDesc, I.DebtPrice, I.CredPrice, I.InvCode,
    CASE I.RDType WHEN 1 THEN N'رسيد' ELSE N'تحويل' END AS RdTypeDesc, I.RDNo, I.RDType, I.idRow AS IdRow, D.AlDocNo,
    I.AstAccCode AS OldAstAccCode, I.ArticleDesc AS OldArticleDesc
FROM A_AccDocItems I
JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
WHERE I.RDNo IS NOT NULL AND I.idAutoDoc IN (SELECT idEstDoc FROM GoodRecDlvH)
GO
-- Discrepancy-fix vouchers of the warehouses: per run (BucketNo) of C_spAutoBadBucketDocGen its balance (BalanceId) and voucher (frmBucketDoc, frmDeleteFixDoc).
CREATE TABLE C_InvFixDocs (
    FinancYear nvarchar(4) NOT NULL,
    BucketNo int NOT NULL,
    BalanceId int NOT NULL,
    IdAutoDoc int NULL,
    TempDocNo int NULL,
    LastRdDate int NULL,
    PRIMARY KEY (FinancYear, BucketNo, BalanceId)
)
GO
-- A fix taken back takes its voucher with it (frmDeleteFixDoc deletes the rows).
CREATE TRIGGER C_trInvFixDocsDel ON C_InvFixDocs AFTER DELETE
AS
BEGIN
    CREATE TABLE #FixDel (IdAutoDoc int, FinancYear nvarchar(4), TempDocNo int)
    INSERT INTO #FixDel SELECT IdAutoDoc, FinancYear, TempDocNo FROM deleted
    DELETE FROM A_AccDocItems WHERE idAutoDoc IN (SELECT IdAutoDoc FROM #FixDel)
    DELETE FROM A_AccAutoDocId WHERE idAutoDoc IN (SELECT IdAutoDoc FROM #FixDel)
    DELETE FROM A_AccDocuments WHERE EXISTS (SELECT 1 FROM #FixDel d WHERE d.FinancYear = A_AccDocuments.FinancYear AND d.TempDocNo = A_AccDocuments.TempDocNo)
        AND NOT EXISTS (SELECT 1 FROM A_AccDocItems I WHERE I.FinancYear = A_AccDocuments.FinancYear AND I.TempDocNo = A_AccDocuments.TempDocNo)
    DROP TABLE #FixDel
END
GO
-- Posts on @DocDate a voucher for the overall discrepancy, up to @LastRdDate, between the priced stock of each category stock account
-- (GoodCategory.AstCode) and that account's balance in the year's vouchers, where it is within @Tolerence (a larger one is left to be
-- looked into): the stock account against the category's counter account (DivAstCode). Refuses when no discrepancy is within it.
CREATE PROCEDURE C_spAutoBadBucketDocGen @SysCode smallint, @UserCode int, @Finance nvarchar(4), @DocDate int, @LastRdDate int, @Tolerence float
AS
BEGIN
    DECLARE @Temp int, @idAutoDoc int, @Bucket int, @Desc nvarchar(500)
    CREATE TABLE #Diff (AstCode int, DivAstCode int, Diff float)
    INSERT INTO #Diff (AstCode, DivAstCode, Diff)
    SELECT S.AstCode, S.DivAstCode, ROUND(S.Val - ISNULL((SELECT SUM(I.DebtPrice - I.CredPrice) FROM A_AccDocItems I JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
        WHERE I.FinancYear = @Finance AND I.AstAccCode = S.AstCode AND D.DocDate <= @LastRdDate), 0), 0)
    FROM (SELECT c.AstCode, MIN(c.DivAstCode) AS DivAstCode, SUM(CASE v.RDType WHEN 1 THEN v.Price ELSE -v.Price END) AS Val
        FROM GoodRecDlvV v JOIN Good g ON g.GoodCode = v.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode
        WHERE v.FinancYear = @Finance AND v.RDDate <= @LastRdDate AND v.Price IS NOT NULL AND c.AstCode IS NOT NULL AND c.DivAstCode IS NOT NULL
        GROUP BY c.AstCode) S
    DELETE FROM #Diff WHERE Diff = 0 OR ABS(Diff) > @Tolerence
    IF NOT EXISTS (SELECT 1 FROM #Diff)
    BEGIN
        DROP TABLE #Diff
        RAISERROR (N'مغايرتي در محدوده مجاز يافت نشد', 16, 1)
        RETURN -2
    END
    SELECT @Bucket = ISNULL(MAX(BucketNo), 0) + 1 FROM C_InvFixDocs WHERE FinancYear = @Finance
    SET @Desc = N'رفع مغايرت كلي اسناد انبار تا تاريخ ' + dbo.NtoD(@LastRdDate)
    SELECT @Temp = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @Finance
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode)
    VALUES (@Finance, @Temp, @Desc, @DocDate, dbo.NtoD(@DocDate), 1, @SysCode, @UserCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, SysCode, FinancYear, TempDocNo) VALUES (@DocDate, @UserCode, @SysCode, @Finance, @Temp)
    SELECT @idAutoDoc = MAX(idAutoDoc) FROM A_AccAutoDocId WHERE FinancYear = @Finance AND TempDocNo = @Temp
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @Finance, @Temp, @idAutoDoc, a.TotalAccCode, d.AstCode, @Desc, CASE WHEN d.Diff > 0 THEN d.Diff ELSE 0 END, CASE WHEN d.Diff < 0 THEN -d.Diff ELSE 0 END
    FROM #Diff d LEFT JOIN A_AstAccIdent a ON a.AstAccCode = d.AstCode
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @Finance, @Temp, @idAutoDoc, a.TotalAccCode, d.DivAstCode, @Desc, CASE WHEN d.Diff < 0 THEN -d.Diff ELSE 0 END, CASE WHEN d.Diff > 0 THEN d.Diff ELSE 0 END
    FROM #Diff d LEFT JOIN A_AstAccIdent a ON a.AstAccCode = d.DivAstCode
    INSERT INTO C_InvFixDocs (FinancYear, BucketNo, BalanceId, IdAutoDoc, TempDocNo, LastRdDate) VALUES (@Finance, @Bucket, 1, @idAutoDoc, @Temp, @LastRdDate)
    DROP TABLE #Diff
    RETURN 0
END
GO
-- Lines of receipts/deliveries whose warehouse voucher is issued, with the voucher (idAutoDoc, DocNo = TempDocNo) and, for a delivery priced
-- at the average, the pricing run of its category that priced it (CalculateNumber: the first run of the year dated on or after it); GP_UID
-- is not kept here (frmDocDeleteDev, frmDocDelete, frmCalcDelete).
CREATE VIEW INA_vwGoodRDPriceDocDelFilter
AS
SELECT v.FinancYear, v.idRD AS IdRD, v.RD_UID, v.RDType, v.InvCode, i.InvName, v.RDNo, v.TypeNo, v.RecDlvTypeDsc, v.RDDate, v.StrDate, v.ItemRow,
    v.GoodCode, v.GoodName, v.CountUnit, v.Amount, v.Fee, v.Price, g.CatCode,
    CASE WHEN v.RDType = 2 AND v.PricingType = 2 THEN (SELECT c.CalculateNumber FROM INA_CalculateHistory c WHERE c.CatCode = g.CatCode
        AND CAST(c.FinancYear AS nvarchar(4)) = v.FinancYear AND c.CalculateDate >= v.RDDate AND NOT EXISTS (SELECT 1 FROM INA_CalculateHistory e WHERE e.CatCode = c.CatCode
        AND e.FinancYear = c.FinancYear AND e.CalculateDate >= v.RDDate AND (e.CalculateDate < c.CalculateDate OR (e.CalculateDate = c.CalculateDate AND e.IdCalculate < c.IdCalculate)))) END AS CalculateNumber,
    CAST(NULL AS int) AS GP_UID,
    v.idEstDoc AS idAutoDoc, v.AutoDocNo AS DocNo, v.AutoDocNo AS TempDocNo, d.DocOpCode
FROM GoodRecDlvV v
JOIN Inventory i ON i.InvCode = v.InvCode
LEFT JOIN Good g ON g.GoodCode = v.GoodCode
LEFT JOIN A_AccDocuments d ON d.FinancYear = v.FinancYear AND d.TempDocNo = v.AutoDocNo
WHERE v.idEstDoc IS NOT NULL
GO
-- A good's picture as frmGood, 013 frmGoodInOut and 005 frmBatch read it (PicData).
IF COL_LENGTH('GoodPicture', 'PicData') IS NULL ALTER TABLE GoodPicture ADD PicData varbinary(max) NULL
GO
-- Stores a good's picture (frmGood): a new row when UpdateFlag is 0, else the good's row is rewritten.
CREATE PROCEDURE SaveImageGood @GoodCode varchar(20), @Photo image, @UpdateFlag bit
AS
IF @UpdateFlag = 0
    INSERT INTO GoodPicture (GoodCode, PicData) VALUES (@GoodCode, @Photo)
ELSE
    UPDATE GoodPicture SET PicData = @Photo WHERE GoodCode = @GoodCode
GO
-- Renames a good's code in the goods and in the inventory rows that carry it (frmGoodCodeChange); refused when the old code is
-- unknown or the new one is taken.
CREATE PROCEDURE Z_ChangeGoodCode @OldGoodCode nvarchar(30), @NewGoodCode nvarchar(30)
AS
IF NOT EXISTS (SELECT 1 FROM Good WHERE GoodCode = @OldGoodCode)
BEGIN
    RAISERROR (N'كد كالاي قديم تعريف نشده است', 16, 1)
    RETURN
END
IF EXISTS (SELECT 1 FROM Good WHERE GoodCode = @NewGoodCode)
BEGIN
    RAISERROR (N'كد كالاي جديد قبلا تعريف شده است', 16, 1)
    RETURN
END
UPDATE Good SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodCompInfo SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodPicture SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodRecDlv SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodStock SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE G_GoodBatch SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodSubs SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE GoodSubs SET SubsGoodCode = @NewGoodCode WHERE SubsGoodCode = @OldGoodCode
UPDATE GoodRDBase SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE I_InvVerify SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
UPDATE FactItem1 SET GoodCode = @NewGoodCode WHERE GoodCode = @OldGoodCode
GO
-- 013 standard rates
-- A good's standard rate per year (frmStandardFee): the shares entered (MatShare, WageShare, OverShare), the shares in force
-- (Std..., set when the change is applied: frmUpdateStandardFee mode 1) and those in force before the last change (Pre..., mode 3 undo).
CREATE TABLE INA_StandardFee (
    FinancYear nvarchar(4) NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    MatShare float NULL,
    WageShare float NULL,
    OverShare float NULL,
    actDate int NULL,
    userCode int NULL,
    autoUpdate bit NOT NULL DEFAULT 0,
    StdMatShare float NULL,
    StdWageShare float NULL,
    StdOverShare float NULL,
    PreMatShare float NULL,
    PreWageShare float NULL,
    PreOverShare float NULL,
    PRIMARY KEY (FinancYear, GoodCode)
)
GO
-- The price of each priced receipt/delivery line (frmStandardFee: a rate may not change once the year has one for the good).
CREATE VIEW GoodRDPrice
AS
SELECT RD_UID, RD_UID AS GP_UID, Fee, Price FROM GoodRecDlv WHERE Price IS NOT NULL
GO
-- Goods with their standard rate of each year: StandardFee is the rate in force, UpdateControl 1 while the shares entered differ from it
-- (or none is in force yet) (frmStandardFee).
CREATE VIEW INA_StandardFeeName
AS
SELECT g.GoodCode, g.GoodName, g.CatCode, s.FinancYear, s.MatShare, s.WageShare, s.OverShare, s.autoUpdate,
    s.StdMatShare + s.StdWageShare + s.StdOverShare AS StandardFee,
    CAST(CASE WHEN s.GoodCode IS NULL THEN 0 WHEN s.StdMatShare IS NULL OR s.StdMatShare <> s.MatShare OR s.StdWageShare <> s.WageShare
        OR s.StdOverShare <> s.OverShare THEN 1 ELSE 0 END AS bit) AS UpdateControl
FROM Good g LEFT JOIN INA_StandardFee s ON s.GoodCode = g.GoodCode
GO
-- Every good of each year with its standard rate (0: none in force); updateControl 1: no rate in force yet, or one entered and not applied (frmUpdateStandardFee mode 1).
CREATE VIEW INA_vwStandardFee
AS
SELECT y.FinancYear, g.CatCode, g.GoodCode, g.GoodName, g.GoodName AS pGoodName, ISNULL(s.StdMatShare + s.StdWageShare + s.StdOverShare, 0) AS StandardFee,
    s.MatShare, s.WageShare, s.OverShare, ISNULL(s.autoUpdate, 0) AS autoUpdate,
    CASE WHEN s.StdMatShare IS NULL OR s.StdMatShare <> s.MatShare OR s.StdWageShare <> s.WageShare OR s.StdOverShare <> s.OverShare THEN 1 ELSE 0 END AS updateControl
FROM Good g CROSS JOIN A_FinancYearInf y LEFT JOIN INA_StandardFee s ON s.GoodCode = g.GoodCode AND s.FinancYear = y.FinancYear
GO
-- Receipt/delivery lines with the description of their voucher and the standard rate in force for their good (Std: 1 priced at it).
CREATE VIEW INA_vwRecDlvUsingGoodSTD
AS
SELECT d.FinancYear, d.idRD, d.RD_UID, d.InvCode, d.GoodCode, g.GoodName AS pGoodName, g.CatCode, d.Amount, d.Price, h.idEstDoc, t.momOpCode,
    t.RecDlvTypeDsc + N' ' + CAST(h.RDNo AS nvarchar(10)) + N' - ' + h.StrDate + N' - ' + i.InvName AS RecDlvDsc,
    CASE WHEN d.MatPrice IS NULL THEN 0 ELSE 1 END AS Std, ISNULL(t.PricingType, h.RDType) AS PricingType,
    s.StdMatShare + s.StdWageShare + s.StdOverShare AS StandardFee, s.StdMatShare AS MatShare, s.StdWageShare AS WageShare, s.StdOverShare AS OverShare, s.autoUpdate
FROM GoodRecDlv d
JOIN GoodRecDlvH h ON h.idRD = d.idRD
JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
JOIN Inventory i ON i.InvCode = h.InvCode
JOIN Good g ON g.GoodCode = d.GoodCode
JOIN INA_StandardFee s ON s.FinancYear = d.FinancYear AND s.GoodCode = d.GoodCode AND s.StdMatShare IS NOT NULL
GO
-- Goods with a standard rate in force and their receipts/deliveries not priced yet, each under its good (GoodCode Null) (frmUpdateStandardFee mode 2).
CREATE VIEW INA_vwBatchSTDEstimate
AS
SELECT FinancYear, CatCode, CAST(NULL AS int) AS InvNo, GoodCode AS pGoodCode, GoodCode, pGoodName, pGoodName AS GoodName, CAST(NULL AS nvarchar(200)) AS RecDlvDsc,
    CAST(NULL AS int) AS idRD, MAX(StandardFee) AS StandardFee, MAX(MatShare) AS MatShare, MAX(WageShare) AS WageShare, MAX(OverShare) AS OverShare, MAX(CAST(autoUpdate AS int)) AS autoUpdate
FROM INA_vwRecDlvUsingGoodSTD WHERE Price IS NULL AND PricingType <> 0 GROUP BY FinancYear, CatCode, GoodCode, pGoodName
UNION ALL
SELECT DISTINCT FinancYear, CatCode, InvCode, GoodCode, NULL, pGoodName, NULL, RecDlvDsc, idRD, NULL, NULL, NULL, NULL, NULL
FROM INA_vwRecDlvUsingGoodSTD WHERE Price IS NULL AND PricingType <> 0
GO
-- Goods with receipts/deliveries priced at the standard rate and still without their voucher, each under its good (frmUpdateStandardFee mode 3).
CREATE VIEW INA_vwBatchSTDDoc
AS
SELECT FinancYear, CatCode, GoodCode AS pGoodCode, GoodCode, pGoodName, pGoodName AS GoodName, CAST(NULL AS nvarchar(200)) AS RecDlvDsc,
    CAST(NULL AS int) AS idRD, MAX(StandardFee) AS StandardFee, MAX(MatShare) AS MatShare, MAX(WageShare) AS WageShare, MAX(OverShare) AS OverShare, MAX(CAST(autoUpdate AS int)) AS autoUpdate
FROM INA_vwRecDlvUsingGoodSTD WHERE Std = 1 AND idEstDoc IS NULL GROUP BY FinancYear, CatCode, GoodCode, pGoodName
UNION ALL
SELECT DISTINCT FinancYear, CatCode, GoodCode, NULL, pGoodName, NULL, RecDlvDsc, idRD, NULL, NULL, NULL, NULL, NULL
FROM INA_vwRecDlvUsingGoodSTD WHERE Std = 1 AND idEstDoc IS NULL
GO
-- Receipts/deliveries with a line priced at the standard rate, priced in full and without voucher (frmUpdateStandardFee mode 3).
CREATE VIEW INA_vwRDSTDEstimatedNoDocIDRDs
AS
SELECT DISTINCT v.idRD, v.momOpCode, b.DocDesc
FROM INA_vwRecDlvUsingGoodSTD v LEFT JOIN BaseDoc b ON b.OpCode = v.momOpCode
WHERE v.Std = 1 AND v.idEstDoc IS NULL AND NOT EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = v.idRD AND d.Price IS NULL)
GO
-- Prices the lines of a year's goods listed in #Good at the rate in force (Fee, Price and its material, wage and overhead shares):
-- @All 0 the lines not priced yet, 1 also those priced at the standard rate whose voucher is not issued.
CREATE PROCEDURE INA_spSTDPrice @FinancYear nvarchar(4), @All bit
AS
BEGIN
    UPDATE GoodRecDlv SET
        Fee = (SELECT s.StdMatShare + s.StdWageShare + s.StdOverShare FROM INA_StandardFee s WHERE s.FinancYear = GoodRecDlv.FinancYear AND s.GoodCode = GoodRecDlv.GoodCode),
        Price = Amount * (SELECT s.StdMatShare + s.StdWageShare + s.StdOverShare FROM INA_StandardFee s WHERE s.FinancYear = GoodRecDlv.FinancYear AND s.GoodCode = GoodRecDlv.GoodCode),
        MatPrice = Amount * (SELECT s.StdMatShare FROM INA_StandardFee s WHERE s.FinancYear = GoodRecDlv.FinancYear AND s.GoodCode = GoodRecDlv.GoodCode),
        WagePrice = Amount * (SELECT s.StdWageShare FROM INA_StandardFee s WHERE s.FinancYear = GoodRecDlv.FinancYear AND s.GoodCode = GoodRecDlv.GoodCode),
        OverPrice = Amount * (SELECT s.StdOverShare FROM INA_StandardFee s WHERE s.FinancYear = GoodRecDlv.FinancYear AND s.GoodCode = GoodRecDlv.GoodCode)
    WHERE RD_UID IN (SELECT v.RD_UID FROM INA_vwRecDlvUsingGoodSTD v WHERE v.FinancYear = @FinancYear AND v.GoodCode IN (SELECT GoodCode FROM #Good)
        AND v.PricingType <> 0 AND (v.Price IS NULL OR (@All = 1 AND v.Std = 1 AND v.idEstDoc IS NULL)))
END
GO
-- Puts the shares entered for the goods in #Good in force (keeping those before for an undo) and prices again their lines at the
-- standard rate still without voucher (frmUpdateStandardFee mode 1).
CREATE PROCEDURE INA_spSTDChangeCommit @FinancYear nvarchar(4)
AS
BEGIN
    UPDATE INA_StandardFee SET PreMatShare = StdMatShare, PreWageShare = StdWageShare, PreOverShare = StdOverShare,
        StdMatShare = MatShare, StdWageShare = WageShare, StdOverShare = OverShare
    WHERE FinancYear = @FinancYear AND GoodCode IN (SELECT GoodCode FROM #Good)
        AND (StdMatShare IS NULL OR StdMatShare <> MatShare OR StdWageShare <> WageShare OR StdOverShare <> OverShare)
    UPDATE Good SET StandardFee = (SELECT s.StdMatShare + s.StdWageShare + s.StdOverShare FROM INA_StandardFee s WHERE s.FinancYear = @FinancYear AND s.GoodCode = Good.GoodCode)
    WHERE GoodCode IN (SELECT s.GoodCode FROM INA_StandardFee s WHERE s.FinancYear = @FinancYear AND s.StdMatShare IS NOT NULL) AND GoodCode IN (SELECT GoodCode FROM #Good)
    EXEC INA_spSTDPrice @FinancYear, 1
END
GO
-- Drops the shares entered for a good and not applied: back to those in force (none in force: the entry goes) (frmUpdateStandardFee mode 1).
CREATE PROCEDURE INA_spSTDChangeRestore @FinancYear nvarchar(4), @GoodCode nvarchar(30)
AS
BEGIN
    DELETE FROM INA_StandardFee WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode AND StdMatShare IS NULL
    UPDATE INA_StandardFee SET MatShare = StdMatShare, WageShare = StdWageShare, OverShare = StdOverShare WHERE FinancYear = @FinancYear AND GoodCode = @GoodCode
END
GO
-- Takes back the last rate change applied to the goods in #Good (financYear, GoodCode): the shares before it are in force and entered again,
-- and their lines at the standard rate without voucher are priced again at them (frmUpdateStandardFee mode 3).
CREATE PROCEDURE INA_spSTDChangeUndo
AS
BEGIN
    UPDATE INA_StandardFee SET StdMatShare = PreMatShare, StdWageShare = PreWageShare, StdOverShare = PreOverShare,
        MatShare = PreMatShare, WageShare = PreWageShare, OverShare = PreOverShare, PreMatShare = NULL, PreWageShare = NULL, PreOverShare = NULL
    WHERE PreMatShare IS NOT NULL AND EXISTS (SELECT 1 FROM #Good t WHERE t.GoodCode = INA_StandardFee.GoodCode AND LTRIM(RTRIM(t.financYear)) = INA_StandardFee.FinancYear)
    UPDATE Good SET StandardFee = (SELECT MAX(s.StdMatShare + s.StdWageShare + s.StdOverShare) FROM INA_StandardFee s JOIN #Good t ON t.GoodCode = s.GoodCode AND LTRIM(RTRIM(t.financYear)) = s.FinancYear WHERE s.GoodCode = Good.GoodCode)
    WHERE GoodCode IN (SELECT GoodCode FROM #Good)
    DECLARE @Year nvarchar(4)
    SELECT @Year = MIN(LTRIM(RTRIM(financYear))) FROM #Good
    IF @Year IS NOT NULL EXEC INA_spSTDPrice @Year, 1
END
GO
-- Prices at the standard rate in force the lines not priced yet of the goods in #Good (frmUpdateStandardFee mode 2).
CREATE PROCEDURE INA_spSTDSelfUpdate @FinancYear nvarchar(4)
AS
BEGIN
    EXEC INA_spSTDPrice @FinancYear, 0
END
GO
-- Estimates at the moment of saving the fees of a receipt's/delivery's lines when its type asks for it (GoodRDType.momEstimationFlag,
-- frmGoodInOut's save, before the voucher of a momentFlag type), by the estimate of frmGRDEst: each line still without price takes,
-- for a type priced by its voucher (PricingType 1), its good's average fee (Good.AvgFee), otherwise its good's standard rate in force
-- for the year with the material, wage and overhead shares (INA_StandardFee); a good with neither stays unpriced for the pricing run.
CREATE PROCEDURE I_spFillGRDFee @idRD int
AS
BEGIN
    DECLARE @PricingType smallint
    SELECT @PricingType = ISNULL(t.PricingType, h.RDType) FROM GoodRecDlvH h JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo WHERE h.idRD = @idRD
    IF @PricingType = 1
        UPDATE d SET Fee = g.AvgFee, Price = d.Amount * g.AvgFee
        FROM GoodRecDlv d JOIN Good g ON g.GoodCode = d.GoodCode
        WHERE d.idRD = @idRD AND ISNULL(d.Price, 0) = 0 AND g.AvgFee > 0
    ELSE
        UPDATE d SET Fee = s.StdMatShare + s.StdWageShare + s.StdOverShare, Price = d.Amount * (s.StdMatShare + s.StdWageShare + s.StdOverShare),
            MatPrice = d.Amount * s.StdMatShare, WagePrice = d.Amount * s.StdWageShare, OverPrice = d.Amount * s.StdOverShare
        FROM GoodRecDlv d JOIN INA_StandardFee s ON s.FinancYear = d.FinancYear AND s.GoodCode = d.GoodCode
        WHERE d.idRD = @idRD AND ISNULL(d.Price, 0) = 0 AND s.StdMatShare IS NOT NULL
END
GO
-- Issues the voucher of each receipt/delivery in #idrds (INA_spDocControlDocGenWithiDRD): on its own date (@DocDate Null) or on @DocDate;
-- a refused one is noted in its row and its refusal reaches the caller.
CREATE PROCEDURE INA_spDocControlDocGen @FinancYear nvarchar(4), @DocDate int, @SysCode smallint, @UserCode int
AS
BEGIN
    DECLARE @idRD int, @R int, @DateType smallint
    SET @DateType = CASE WHEN @DocDate IS NULL THEN 1 ELSE 2 END
    SELECT @idRD = MIN(idrd) FROM #idrds
    WHILE @idRD IS NOT NULL
    BEGIN
        SET @R = 0
        EXEC @R = INA_spDocControlDocGenWithiDRD @FinancYear, @DateType, @DocDate, @SysCode, @UserCode, @idRD
        IF @R <> 0 UPDATE #idrds SET note = N'صادر نشد' WHERE idrd = @idRD
        SELECT @idRD = MIN(idrd) FROM #idrds WHERE idrd > @idRD
    END
END
GO
-- Issues at the moment of saving the voucher of a receipt/delivery whose type asks for it (GoodRDType.momentFlag, frmGoodInOut's save):
-- the warehouse voucher of frmDocControl (INA_spDocControlDocGenWithiDRD) on the document's own date; a refusal (a line not priced,
-- a category without accounts) reaches the save, which then keeps nothing.
CREATE PROCEDURE GRD_CreateAutoDoc @idRD int, @sysCode smallint, @userCode int
AS
BEGIN
    DECLARE @FinancYear nvarchar(4), @R int
    SELECT @FinancYear = FinancYear FROM GoodRecDlvH WHERE idRD = @idRD
    EXEC @R = INA_spDocControlDocGenWithiDRD @FinancYear, 1, NULL, @sysCode, @userCode, @idRD
    RETURN @R
END
GO
-- A good's state in each warehouse it moved in (frmGoodStock): the year's opening (year-transfer receipts, class 6), receipts, returns
-- from deliveries, deliveries, returns of receipts, the stock they leave, last year's receipts and deliveries, the last stocktaking's
-- count, and the good's unit, placement and order points. Requests, part number, grade, DIN and mark have no column to come from.
CREATE PROCEDURE I_spGoodState @FinancYear nvarchar(4), @GoodCode nvarchar(30) = '%', @GoodName nvarchar(200) = '%'
AS
BEGIN
    DECLARE @PrevYear nvarchar(4)
    SET @PrevYear = CAST(CAST(@FinancYear AS int) - 1 AS nvarchar(4))
    SELECT g.GoodCode, g.GoodName, g.CountUnit, g.PlaceDsc, g.MinStock, g.MinStock3, g.OrderAmount, h.InvCode, i.InvName,
        SUM(CASE WHEN h.FinancYear = @FinancYear AND h.RDType = 1 AND t.RDClassCode = 6 THEN d.Amount ELSE 0 END) AS FirstAmount,
        SUM(CASE WHEN h.FinancYear = @FinancYear AND h.RDType = 1 AND ISNULL(t.RDClassCode, 0) <> 6 AND ISNULL(t.BackFlag, 0) = 0 THEN d.Amount ELSE 0 END) AS InAmount,
        SUM(CASE WHEN h.FinancYear = @FinancYear AND h.RDType = 1 AND t.BackFlag = 1 THEN d.Amount ELSE 0 END) AS BackInAmount,
        SUM(CASE WHEN h.FinancYear = @FinancYear AND h.RDType = 2 AND ISNULL(t.BackFlag, 0) = 0 THEN d.Amount ELSE 0 END) AS OutAmount,
        SUM(CASE WHEN h.FinancYear = @FinancYear AND h.RDType = 2 AND t.BackFlag = 1 THEN d.Amount ELSE 0 END) AS BackOutAmount,
        SUM(CASE WHEN h.FinancYear = @FinancYear THEN (3 - 2 * h.RDType) * d.Amount ELSE 0 END) AS Stock,
        SUM(CASE WHEN h.FinancYear = @PrevYear AND h.RDType = 1 THEN d.Amount ELSE 0 END) AS BFInAmount,
        SUM(CASE WHEN h.FinancYear = @PrevYear AND h.RDType = 2 THEN d.Amount ELSE 0 END) AS BFOutAmount,
        (SELECT TOP 1 COALESCE(v.ThirdAmount, v.SecondAmount, v.FirstAmount) FROM I_InvVerify v
         WHERE v.GoodCode = g.GoodCode AND v.InvCode = h.InvCode ORDER BY v.ToDate DESC) AS InvVerify,
        CAST(NULL AS float) AS BuyReq, CAST(NULL AS float) AS totBuyReq, CAST(NULL AS float) AS UseReq, CAST(NULL AS float) AS TotUseReq,
        CAST(NULL AS nvarchar(50)) AS PartPlanNo, CAST(NULL AS nvarchar(50)) AS grade, CAST(NULL AS nvarchar(50)) AS dinn, CAST(NULL AS nvarchar(50)) AS mark
    FROM Good g
    JOIN GoodRecDlv d ON d.GoodCode = g.GoodCode
    JOIN GoodRecDlvH h ON h.idRD = d.idRD
    JOIN Inventory i ON i.InvCode = h.InvCode
    LEFT JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
    WHERE g.GoodCode LIKE @GoodCode AND g.GoodName LIKE @GoodName AND h.FinancYear IN (@FinancYear, @PrevYear)
    GROUP BY g.GoodCode, g.GoodName, g.CountUnit, g.PlaceDsc, g.MinStock, g.MinStock3, g.OrderAmount, h.InvCode, i.InvName
    ORDER BY g.GoodCode, h.InvCode
END
GO
-- 013 costing: consignment to final, in-transit difference, product costing, material shares, adjustments
-- Suppliers of consignment goods: the groups under group 416 (frmConvertDocAtoG, frmTamin, FrmGRDBLoadFrom), each with its detail account in Capacity.
IF NOT EXISTS (SELECT 1 FROM GoodGroup WHERE GID = 416)
BEGIN
    SET IDENTITY_INSERT GoodGroup ON
    INSERT INTO GoodGroup (GID, GName, PGId, GCode) VALUES (416, N'تامين كنندگان امانی', 0, N'416')
    SET IDENTITY_INSERT GoodGroup OFF
END
GO
-- Value added tax and levy per cent of a financial year (frmConvertDocAtoG reads them for the goods marked Standard).
CREATE TABLE A_MaliatArzeshAfzode (
    FinancYear nvarchar(4) NOT NULL PRIMARY KEY,
    MaliatPer float NOT NULL DEFAULT 0,
    AvarezPer float NOT NULL DEFAULT 0
)
GO
INSERT INTO A_MaliatArzeshAfzode (FinancYear, MaliatPer, AvarezPer) VALUES (N'1405', 9, 1)
GO
-- The monthly draft of a supplier's consignment goods sold, turned into a final purchase (frmConvertDocAtoG); TempDocNo: its voucher.
CREATE TABLE I_AmaniToGhati (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FinancYear nvarchar(4) NOT NULL,
    Month int NOT NULL,
    GID int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    PSaleAmount float NULL, PSaleFee float NULL, PSalePrice float NULL,
    PSaleRedOtherPrice float NULL, PSaleRedGoalPrice float NULL, PSaleRedPrice float NULL,
    PJayezeAmount float NULL, PJayezeFee float NULL, PJayezePrice float NULL,
    PSalePriceTax float NULL, PPricePure float NULL, PPriceGoal float NULL, RedAfter float NULL,
    TempDocNo int NULL,
    EslahiPrice float NULL, EslahiTax float NULL
)
GO
-- The draft of supplier group @GId for month @Month of @FinancYear: its saved rows (SaveState 1, Id), else one new row (Flag ADD) per good
-- of the group delivered in the month, with the amount delivered at the fee of its last receipt up to the month's end (@SaleType 0:
-- consignment) or at its sale fee (1: sell-through), and the goal @Goal.
CREATE PROCEDURE I_spDRAmaniToGhatiViewFinal @GId int, @FinancYear nvarchar(4), @Month int, @SaleType int = 0, @Goal float = 0
AS
BEGIN
    DECLARE @GName nvarchar(200)
    SELECT @GName = ISNULL(D.DetailAccDesc, G.GName) FROM GoodGroup G LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = G.Capacity WHERE G.GID = @GId
    IF EXISTS (SELECT 1 FROM I_AmaniToGhati WHERE GID = @GId AND FinancYear = @FinancYear AND Month = @Month)
        SELECT 1 AS SaveState, A.FinancYear, A.Month, @GName AS GName, A.GoodCode, G.GoodName, ISNULL(A.PSaleAmount, 0) AS PSaleAmount,
            ISNULL(A.PSaleFee, 0) AS PSaleFee, ISNULL(A.PSalePrice, 0) AS PSalePrice, ISNULL(A.PSaleRedGoalPrice, 0) AS PSaleRedGoalPrice,
            ISNULL(A.PSaleRedOtherPrice, 0) AS PSaleRedOtherPrice, ISNULL(A.PSaleRedPrice, 0) AS PSaleRedPrice, ISNULL(A.PJayezeAmount, 0) AS PJayezeAmount,
            ISNULL(A.PJayezeFee, 0) AS PJayezeFee, ISNULL(A.PJayezePrice, 0) AS PJayezePrice,
            ISNULL(A.PSaleRedOtherPrice, 0) + ISNULL(A.PSaleRedGoalPrice, 0) + ISNULL(A.PSaleRedPrice, 0) + ISNULL(A.PJayezePrice, 0) AS PJayezeGoodKol,
            ISNULL(A.RedAfter, 0) AS RedAfter, ISNULL(A.PSalePriceTax, 0) AS PSalePriceTax, ISNULL(A.PPricePure, 0) AS PPricePure, ISNULL(A.PPriceGoal, 0) AS PPriceGoal,
            A.TempDocNo, ISNULL(A.EslahiPrice, 0) AS EslahiPrice,
            CASE WHEN ISNULL(A.PSaleAmount, 0) = 0 THEN 0 ELSE ROUND(ISNULL(A.EslahiPrice, 0) / A.PSaleAmount, 3) END AS EslahiFee,
            ISNULL(A.EslahiPrice, 0) - ISNULL(A.PSalePrice, 0) AS EslahiDiffPrice, ISNULL(A.EslahiTax, 0) AS EslahiTax,
            ISNULL(A.EslahiPrice, 0) + ISNULL(A.EslahiTax, 0) AS EslahiPure, A.GID AS GId, A.Id, N'NOEDIT' AS Flag
        FROM I_AmaniToGhati A JOIN Good G ON G.GoodCode = A.GoodCode
        WHERE A.GID = @GId AND A.FinancYear = @FinancYear AND A.Month = @Month ORDER BY A.GoodCode
    ELSE
        SELECT 0 AS SaveState, @FinancYear AS FinancYear, @Month AS Month, @GName AS GName, S.GoodCode, S.GoodName, S.Amount AS PSaleAmount, S.Fee AS PSaleFee,
            ROUND(S.Amount * S.Fee, 0) AS PSalePrice, 0 AS PSaleRedGoalPrice, 0 AS PSaleRedOtherPrice, 0 AS PSaleRedPrice, 0 AS PJayezeAmount,
            0 AS PJayezeFee, 0 AS PJayezePrice, 0 AS PJayezeGoodKol, 0 AS RedAfter, 0 AS PSalePriceTax, ROUND(S.Amount * S.Fee, 0) AS PPricePure,
            ISNULL(@Goal, 0) AS PPriceGoal, NULL AS TempDocNo, 0 AS EslahiPrice, 0 AS EslahiFee, 0 AS EslahiDiffPrice, 0 AS EslahiTax, 0 AS EslahiPure,
            @GId AS GId, NULL AS Id, N'ADD' AS Flag
        FROM (SELECT V.GoodCode, V.GoodName, SUM(V.Amount) AS Amount,
                CASE WHEN @SaleType = 1 THEN ISNULL(MAX(G.SaleFee), 0)
                    ELSE ISNULL((SELECT TOP 1 R.Fee FROM GoodRecDlvV R WHERE R.RDType = 1 AND R.FinancYear = @FinancYear AND R.GoodCode = V.GoodCode
                        AND R.RDMonth <= @Month AND R.Fee IS NOT NULL ORDER BY R.RDDate DESC, R.RD_UID DESC), 0) END AS Fee
            FROM GoodRecDlvV V JOIN Good G ON G.GoodCode = V.GoodCode
            WHERE V.RDType = 2 AND V.FinancYear = @FinancYear AND V.RDMonth = @Month AND G.GID = @GId
            GROUP BY V.GoodCode, V.GoodName) S
        ORDER BY S.GoodCode
END
GO
-- Issues the voucher of the saved draft of supplier group @GId for the month (frmConvertDocAtoG), dated the month's last day: per category of
-- its goods, the stock account (GoodCategory.AstCode) is debited with the price less reductions and corrections, the value added tax
-- account (Z_Config.TaxAst) with the tax, and the category's counter account (DivAstCode) with the supplier's detail account credited
-- with the whole; @AutoFlag is the voucher's. Refuses a draft not saved, one that has its voucher, missing accounts.
CREATE PROCEDURE I_spDRAmaniToGhatiInsertnew @GId int, @FinancYear nvarchar(4), @Month int, @SysCode smallint, @UserCode int, @AutoFlag smallint = 1
AS
BEGIN
    DECLARE @Err nvarchar(250), @Date int, @Temp int, @idAutoDoc int, @Detail int, @Desc nvarchar(500), @TaxAst int
    SET @FinancYear = LTRIM(RTRIM(@FinancYear))
    SELECT @Detail = G.Capacity, @Desc = N'تبديل امانی به قطعی ' + ISNULL(D.DetailAccDesc, G.GName) + N' ماه ' + CAST(@Month AS nvarchar(2))
    FROM GoodGroup G LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = G.Capacity WHERE G.GID = @GId
    SELECT @TaxAst = NULLIF(TaxAst, 0) FROM Z_Config
    IF NOT EXISTS (SELECT 1 FROM I_AmaniToGhati WHERE GID = @GId AND FinancYear = @FinancYear AND Month = @Month) SET @Err = N'اطلاعات هنوز ثبت موقت نشده است'
    ELSE IF EXISTS (SELECT 1 FROM I_AmaniToGhati WHERE GID = @GId AND FinancYear = @FinancYear AND Month = @Month AND TempDocNo IS NOT NULL) SET @Err = N'سند اين ماه قبلا صادر شده است'
    ELSE IF EXISTS (SELECT 1 FROM I_AmaniToGhati A JOIN Good G ON G.GoodCode = A.GoodCode LEFT JOIN GoodCategory C ON C.CatCode = G.CatCode
        WHERE A.GID = @GId AND A.FinancYear = @FinancYear AND A.Month = @Month AND (C.AstCode IS NULL OR C.DivAstCode IS NULL)) SET @Err = N'حسابهاي طبقه كالا تعريف نشده است'
    ELSE IF @TaxAst IS NULL AND EXISTS (SELECT 1 FROM I_AmaniToGhati WHERE GID = @GId AND FinancYear = @FinancYear AND Month = @Month
        AND ISNULL(PSalePriceTax, 0) + ISNULL(EslahiTax, 0) <> 0) SET @Err = N'حساب ماليات ارزش افزوده تعريف نشده است'
    IF @Err IS NOT NULL
    BEGIN
        RAISERROR (@Err, 16, 1)
        RETURN -1
    END
    IF @Month = 12 SELECT @Date = EndDate FROM A_FinancYearInf WHERE FinancYear = @FinancYear
    ELSE SET @Date = dbo.DtoN(@FinancYear + N'/' + RIGHT(N'0' + CAST(@Month + 1 AS nvarchar(2)), 2) + N'/01') - 1
    SELECT @Temp = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode)
    VALUES (@FinancYear, @Temp, @Desc, @Date, dbo.NtoD(@Date), @AutoFlag, ISNULL(@SysCode, 3), @UserCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, SysCode, FinancYear, TempDocNo) VALUES (@Date, @UserCode, ISNULL(@SysCode, 3), @FinancYear, @Temp)
    SELECT @idAutoDoc = MAX(idAutoDoc) FROM A_AccAutoDocId WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
    CREATE TABLE #Cat (AstCode int, DivAstCode int, CatName nvarchar(200), Net float, Tax float)
    INSERT INTO #Cat (AstCode, DivAstCode, CatName, Net, Tax)
    SELECT C.AstCode, C.DivAstCode, C.CatName, ROUND(SUM(ISNULL(A.PPricePure, 0) - ISNULL(A.PSalePriceTax, 0) + ISNULL(A.EslahiPrice, 0)), 0),
        ROUND(SUM(ISNULL(A.PSalePriceTax, 0) + ISNULL(A.EslahiTax, 0)), 0)
    FROM I_AmaniToGhati A JOIN Good G ON G.GoodCode = A.GoodCode JOIN GoodCategory C ON C.CatCode = G.CatCode
    WHERE A.GID = @GId AND A.FinancYear = @FinancYear AND A.Month = @Month
    GROUP BY C.AstCode, C.DivAstCode, C.CatName
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @idAutoDoc, T.TotalAccCode, C.AstCode, @Desc + N' - ' + C.CatName, C.Net, 0
    FROM #Cat C LEFT JOIN A_AstAccIdent T ON T.AstAccCode = C.AstCode WHERE C.Net <> 0
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @idAutoDoc, T.TotalAccCode, @TaxAst, @Desc, SUM(C.Tax), 0
    FROM #Cat C LEFT JOIN A_AstAccIdent T ON T.AstAccCode = @TaxAst GROUP BY T.TotalAccCode HAVING SUM(C.Tax) <> 0
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @idAutoDoc, T.TotalAccCode, C.DivAstCode, @Detail, @Desc + N' - ' + C.CatName, 0, C.Net + C.Tax
    FROM #Cat C LEFT JOIN A_AstAccIdent T ON T.AstAccCode = C.DivAstCode WHERE C.Net + C.Tax <> 0
    UPDATE I_AmaniToGhati SET TempDocNo = @Temp WHERE GID = @GId AND FinancYear = @FinancYear AND Month = @Month
    RETURN 0
END
GO
-- Lines of deliveries of type @SourceType (Null: of each type a receipt type other than a transfer is based on) of @FinancYear up to @ToDate
-- still in transit: the amount the receipts based on them have not taken.
CREATE FUNCTION dbo.Ina_fnBeineRahi (@FinancYear nvarchar(4), @ToDate int, @SourceType smallint)
RETURNS TABLE
AS
RETURN
SELECT d.RD_UID, d.idRD, d.InvCode, d.GoodCode, d.BatchNo, d.BatchYear, d.Amount - ISNULL((SELECT SUM(c.Amount) FROM GoodRecDlv c WHERE c.idBaseRD = d.RD_UID), 0) AS Remain,
    CASE WHEN d.Amount = 0 THEN 0 ELSE ISNULL(d.Price, 0) / d.Amount END AS Fee
FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
WHERE h.RDType = 2 AND h.FinancYear = @FinancYear AND h.RDDate <= @ToDate AND (h.TypeNo = @SourceType OR @SourceType IS NULL AND h.TypeNo IN
        (SELECT BaseTypeNo FROM GoodRDType WHERE RDType = 1 AND BaseTypeClass = 2 AND ISNULL(RDClassCode, 0) <> 6))
    AND d.Amount - ISNULL((SELECT SUM(c.Amount) FROM GoodRecDlv c WHERE c.idBaseRD = d.RD_UID), 0) > 0
GO
-- Year-end in-transit difference (frmDocBeineRahi): for each warehouse, the lines of deliveries of type @SourceType (class @SourceRDType)
-- still in transit at @ToDate come back by an adjustment receipt of type @RecType based on them (which closes them) and leave again by an
-- adjustment delivery of type @DlvType, both dated @ToDate at the delivered fee; with @DocFlag 1 both get their warehouse vouchers.
-- @Mode and @OpCode are the caller's fixed 0 and 150000 and change nothing. Refuses a date outside the year, missing types, nothing in transit.
CREATE PROCEDURE Ina_spCloseBeineRahi @FinancYear nvarchar(4), @ToDate int, @SysCode smallint, @UserCode int, @Mode smallint, @SourceType smallint,
    @SourceRDType smallint, @RecType smallint, @DlvType smallint, @DocFlag smallint = 1, @OpCode int = NULL
AS
BEGIN
    DECLARE @Err nvarchar(250), @Inv smallint, @No int, @Id int
    IF NOT EXISTS (SELECT 1 FROM A_FinancYearInf WHERE FinancYear = @FinancYear AND @ToDate BETWEEN StartDate AND EndDate) SET @Err = N'تاريخ سند در سال مالي نيست'
    ELSE IF NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 1 AND RecDlvType = @RecType) OR NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 2 AND RecDlvType = @DlvType)
        SET @Err = N'نوع رسيد و حواله تعديل تعريف نشده است'
    ELSE IF NOT EXISTS (SELECT 1 FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, @SourceType)) SET @Err = N'كالاي بين راهي وجود ندارد'
    IF @Err IS NOT NULL
    BEGIN
        RAISERROR (@Err, 16, 1)
        RETURN -1
    END
    CREATE TABLE #T (RD_UID int, InvCode smallint, GoodCode nvarchar(30), BatchNo int, BatchYear nvarchar(4), Remain float, Fee float)
    INSERT INTO #T SELECT RD_UID, InvCode, GoodCode, BatchNo, BatchYear, Remain, Fee FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, @SourceType)
    SELECT @Inv = MIN(InvCode) FROM #T
    WHILE @Inv IS NOT NULL
    BEGIN
        SELECT @No = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @FinancYear AND InvCode = @Inv
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description, UserCode)
        VALUES (1, @FinancYear, @Inv, @No, @RecType, @ToDate, dbo.NtoD(@ToDate), N'رسيد تعديل بين راهي', @UserCode)
        SELECT @Id = idRD FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @FinancYear AND InvCode = @Inv AND RDNo = @No
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price, BatchNo, BatchYear, idBaseRD)
        SELECT @Id, 1, @FinancYear, @Inv, @No, GoodCode, Remain, Fee, ROUND(Remain * Fee, 0), BatchNo, BatchYear, RD_UID FROM #T WHERE InvCode = @Inv ORDER BY RD_UID
        IF @DocFlag = 1 EXEC INA_spDocControlDocGenWithiDRD @FinancYear, 1, NULL, @SysCode, @UserCode, @Id
        SELECT @No = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @Inv
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description, UserCode)
        VALUES (2, @FinancYear, @Inv, @No, @DlvType, @ToDate, dbo.NtoD(@ToDate), N'حواله تعديل بين راهي', @UserCode)
        SELECT @Id = idRD FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @Inv AND RDNo = @No
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price, BatchNo, BatchYear)
        SELECT @Id, 2, @FinancYear, @Inv, @No, GoodCode, Remain, Fee, ROUND(Remain * Fee, 0), BatchNo, BatchYear FROM #T WHERE InvCode = @Inv ORDER BY RD_UID
        IF @DocFlag = 1 EXEC INA_spDocControlDocGenWithiDRD @FinancYear, 1, NULL, @SysCode, @UserCode, @Id
        SELECT @Inv = MIN(InvCode) FROM #T WHERE InvCode > @Inv
    END
    RETURN 0
END
GO
-- The in-transit difference without receipt and delivery (frmDocBeineRahi): one voucher dated @ToDate bringing the value of every line
-- still in transit back to stock, per category its stock account (AstCode) against its counter account (DivAstCode). Refuses as above.
CREATE PROCEDURE Ina_spCloseBeineRahi_NoRecDlv @FinancYear nvarchar(4), @ToDate int, @SysCode smallint, @UserCode int, @Mode smallint = 0, @OpCode int = NULL
AS
BEGIN
    DECLARE @Err nvarchar(250), @Temp int, @idAutoDoc int, @Desc nvarchar(200)
    SET @Desc = N'سند اختلاف بين راهي انبار'
    IF NOT EXISTS (SELECT 1 FROM A_FinancYearInf WHERE FinancYear = @FinancYear AND @ToDate BETWEEN StartDate AND EndDate) SET @Err = N'تاريخ سند در سال مالي نيست'
    ELSE IF NOT EXISTS (SELECT 1 FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, NULL)) SET @Err = N'كالاي بين راهي وجود ندارد'
    ELSE IF EXISTS (SELECT 1 FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, NULL) T JOIN Good g ON g.GoodCode = T.GoodCode LEFT JOIN GoodCategory c ON c.CatCode = g.CatCode
        WHERE c.AstCode IS NULL OR c.DivAstCode IS NULL) SET @Err = N'حسابهاي طبقه كالا تعريف نشده است'
    IF @Err IS NOT NULL
    BEGIN
        RAISERROR (@Err, 16, 1)
        RETURN -1
    END
    SELECT @Temp = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode)
    VALUES (@FinancYear, @Temp, @Desc, @ToDate, dbo.NtoD(@ToDate), 1, ISNULL(@SysCode, 3), @UserCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, SysCode, FinancYear, TempDocNo) VALUES (@ToDate, @UserCode, ISNULL(@SysCode, 3), @FinancYear, @Temp)
    SELECT @idAutoDoc = MAX(idAutoDoc) FROM A_AccAutoDocId WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @idAutoDoc, a.TotalAccCode, c.AstCode, @Desc + N' - ' + c.CatName, ROUND(SUM(T.Remain * T.Fee), 0), 0
    FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, NULL) T JOIN Good g ON g.GoodCode = T.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode
    LEFT JOIN A_AstAccIdent a ON a.AstAccCode = c.AstCode GROUP BY c.CatName, c.AstCode, a.TotalAccCode
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @idAutoDoc, a.TotalAccCode, c.DivAstCode, @Desc + N' - ' + c.CatName, 0, ROUND(SUM(T.Remain * T.Fee), 0)
    FROM dbo.Ina_fnBeineRahi(@FinancYear, @ToDate, NULL) T JOIN Good g ON g.GoodCode = T.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode
    LEFT JOIN A_AstAccIdent a ON a.AstAccCode = c.DivAstCode GROUP BY c.CatName, c.DivAstCode, a.TotalAccCode
    RETURN 0
END
GO
-- Products made from @FromDate to @ToDate (goods of @GoodCode, a LIKE pattern) per batch (0/'' without one): the receipts of the product's
-- batch in the period, the materials delivered for it (GoodRecDlv.prodGoodCode/prodBatchNo/prodBatchYear, less those returned) as its
-- material cost, its wage and overhead at its standard shares in force, and what its receipts hold now (frmproductpricing).
CREATE FUNCTION dbo.Ina_fnProductCostingList (@FinancYear nvarchar(4), @FromDate int, @ToDate int, @GoodCode nvarchar(30))
RETURNS TABLE
AS
RETURN
SELECT P.TempDocNo, P.GoodCode, g.GoodName, P.BatchNo, P.BatchYear, P.Amount,
    ROUND(M.MatPrice + P.Amount * ISNULL(s.StdWageShare, 0) + P.Amount * ISNULL(s.StdOverShare, 0), 0) AS Price, ROUND(M.MatPrice, 0) AS MatPrice,
    ROUND(P.Amount * ISNULL(s.StdOverShare, 0), 0) AS OverPrice, ROUND(P.Amount * ISNULL(s.StdWageShare, 0), 0) AS WagePrice, g.CountUnit,
    P.OldMatPrice, P.OldWagePrice, P.OldOverPrice
FROM (SELECT GoodCode, ISNULL(BatchNo, 0) AS BatchNo, ISNULL(BatchYear, '') AS BatchYear, SUM(Amount) AS Amount, MAX(AutoDocNo) AS TempDocNo,
        SUM(ISNULL(MatPrice, 0)) AS OldMatPrice, SUM(ISNULL(WagePrice, 0)) AS OldWagePrice, SUM(ISNULL(OverPrice, 0)) AS OldOverPrice
    FROM GoodRecDlvV WHERE RDType = 1 AND FinancYear = @FinancYear AND RDDate BETWEEN @FromDate AND @ToDate AND GoodCode LIKE @GoodCode AND prodGoodCode IS NULL
    GROUP BY GoodCode, ISNULL(BatchNo, 0), ISNULL(BatchYear, '')) P
JOIN (SELECT ProdGoodCode, ISNULL(ProdBatchNo, 0) AS ProdBatchNo, ISNULL(ProdBatchYear, '') AS ProdBatchYear,
        SUM(CASE RDType WHEN 2 THEN ISNULL(Price, 0) ELSE -ISNULL(Price, 0) END) AS MatPrice
    FROM GoodRecDlvV WHERE FinancYear = @FinancYear AND RDDate BETWEEN @FromDate AND @ToDate AND ProdGoodCode IS NOT NULL
    GROUP BY ProdGoodCode, ISNULL(ProdBatchNo, 0), ISNULL(ProdBatchYear, '')) M
    ON M.ProdGoodCode = P.GoodCode AND M.ProdBatchNo = P.BatchNo AND M.ProdBatchYear = P.BatchYear
JOIN Good g ON g.GoodCode = P.GoodCode
LEFT JOIN INA_StandardFee s ON s.FinancYear = @FinancYear AND s.GoodCode = P.GoodCode
GO
-- Prices the receipts of product @GoodCode's batch made from @FromDate to @ToDate (frmproductpricing) at the costs given: each line takes
-- its share (by amount) of the material, wage and overhead cost, its price being their sum. @CurDate, @SysCode, @UserCode and the pricing
-- run @IdCalculate are the caller's.
CREATE PROCEDURE Ina_spProductCosting @FromDate int, @ToDate int, @GoodCode nvarchar(30), @BatchNo int, @BatchYear nvarchar(4), @MatPrice float,
    @WagePrice float, @OverPrice float, @CurDate int = NULL, @SysCode smallint = NULL, @UserCode int = NULL, @IdCalculate int = NULL
AS
BEGIN
    DECLARE @Amount float
    SELECT @Amount = SUM(Amount) FROM GoodRecDlvV WHERE RDType = 1 AND RDDate BETWEEN @FromDate AND @ToDate AND GoodCode = @GoodCode
        AND ISNULL(BatchNo, 0) = @BatchNo AND ISNULL(BatchYear, '') = ISNULL(@BatchYear, '') AND prodGoodCode IS NULL
    IF ISNULL(@Amount, 0) = 0
    BEGIN
        RAISERROR (N'رسيد محصول در اين دوره يافت نشد', 16, 1)
        RETURN -2
    END
    UPDATE GoodRecDlv SET MatPrice = ROUND(@MatPrice * Amount / @Amount, 0), WagePrice = ROUND(@WagePrice * Amount / @Amount, 0),
        OverPrice = ROUND(@OverPrice * Amount / @Amount, 0)
    WHERE RD_UID IN (SELECT RD_UID FROM GoodRecDlvV WHERE RDType = 1 AND RDDate BETWEEN @FromDate AND @ToDate AND GoodCode = @GoodCode
        AND ISNULL(BatchNo, 0) = @BatchNo AND ISNULL(BatchYear, '') = ISNULL(@BatchYear, '') AND prodGoodCode IS NULL)
    UPDATE GoodRecDlv SET Price = MatPrice + WagePrice + OverPrice, Fee = CASE WHEN Amount = 0 THEN 0 ELSE (MatPrice + WagePrice + OverPrice) / Amount END
    WHERE RD_UID IN (SELECT RD_UID FROM GoodRecDlvV WHERE RDType = 1 AND RDDate BETWEEN @FromDate AND @ToDate AND GoodCode = @GoodCode
        AND ISNULL(BatchNo, 0) = @BatchNo AND ISNULL(BatchYear, '') = ISNULL(@BatchYear, '') AND prodGoodCode IS NULL)
    RETURN 0
END
GO
-- Bills of materials: the amount of each material (MatCode) in one unit of a product (ProdCode); kept by the production system, which
-- this repository does not hold (frmProductMaterialFix reads it).
CREATE TABLE BOM (
    ProdCode nvarchar(30) NOT NULL,
    MatCode nvarchar(30) NOT NULL,
    Amount float NOT NULL,
    PRIMARY KEY (ProdCode, MatCode)
)
GO
-- Fills the caller's #inaStandardGoods (frmProductMaterialFix) with the products of @FinancYear that have a standard rate and a bill of
-- materials: their material share against the one computed from the bill (each material at its average receipt fee of the year), the
-- difference and its per cent. @Mode is the caller's 0.
CREATE PROCEDURE C_FixMatsharesInit @FinancYear nvarchar(4), @Mode smallint = 0
AS
BEGIN
    DELETE FROM #inaStandardGoods
    INSERT INTO #inaStandardGoods (Checked, ProdCode, ProdName, MatShare, MatShareCompute, Diff, PerMatDiff, FinancYear, StandardFee, WageShare, OverShare, CatCode, CatName)
    SELECT 0, s.GoodCode, g.GoodName, ISNULL(s.MatShare, 0), b.MatShare, ISNULL(s.MatShare, 0) - b.MatShare,
        CASE WHEN ISNULL(s.MatShare, 0) = 0 THEN 100 ELSE ROUND((ISNULL(s.MatShare, 0) - b.MatShare) * 100 / s.MatShare, 2) END, @FinancYear,
        ISNULL(s.MatShare, 0) + ISNULL(s.WageShare, 0) + ISNULL(s.OverShare, 0), s.WageShare, s.OverShare, g.CatCode, c.CatName
    FROM INA_StandardFee s
    JOIN (SELECT o.ProdCode, ROUND(SUM(o.Amount * ISNULL(f.Fee, 0)), 2) AS MatShare FROM BOM o
        LEFT JOIN (SELECT GoodCode, SUM(Price) / SUM(Amount) AS Fee FROM GoodRecDlv WHERE RDType = 1 AND FinancYear = @FinancYear AND Price IS NOT NULL AND Amount <> 0
            GROUP BY GoodCode) f ON f.GoodCode = o.MatCode
        GROUP BY o.ProdCode) b ON b.ProdCode = s.GoodCode
    JOIN Good g ON g.GoodCode = s.GoodCode LEFT JOIN GoodCategory c ON c.CatCode = g.CatCode
    WHERE s.FinancYear = @FinancYear
    ORDER BY s.GoodCode
END
GO
-- Corrects the material share of the products ticked in #inaStandardGoods whose difference passes @Tolerence (frmProductMaterialFix): the
-- share computed from the bill becomes the one entered, dated @EstDate by @userCode (applied as any entered rate: frmUpdateStandardFee mode 1).
CREATE PROCEDURE C_FixMatShares @FinancYear nvarchar(4), @Tolerence float = 0.1, @EstDate int = NULL, @userCode int = NULL
AS
UPDATE INA_StandardFee SET MatShare = (SELECT t.MatShareCompute FROM #inaStandardGoods t WHERE t.ProdCode = INA_StandardFee.GoodCode),
    actDate = @EstDate, userCode = @userCode
WHERE FinancYear = @FinancYear AND GoodCode IN (SELECT ProdCode FROM #inaStandardGoods WHERE Checked = 1 AND ABS(Diff) > @Tolerence)
GO
-- Price circulars (008 frmCircularPrice): DocFlag 1 once the circular's adjustments are posted (frmTadilDoc).
IF COL_LENGTH('GoodPriceTypeH', 'DocFlag') IS NULL ALTER TABLE GoodPriceTypeH ADD DocFlag smallint NOT NULL DEFAULT 0
GO
-- The digits of a text as a number (frmTadilDoc reads the circular's number from an adjustment's description); Null without any.
CREATE FUNCTION dbo.ExtractInteger (@Text nvarchar(4000))
RETURNS bigint
AS
BEGIN
    DECLARE @i int, @Digits nvarchar(4000), @c nchar(1)
    SET @i = 1
    SET @Digits = N''
    WHILE @i <= LEN(@Text)
    BEGIN
        SET @c = SUBSTRING(@Text, @i, 1)
        IF @c BETWEEN N'0' AND N'9' SET @Digits = @Digits + @c
        SET @i = @i + 1
    END
    IF @Digits = N'' RETURN NULL
    RETURN CAST(@Digits AS bigint)
END
GO
-- Deletes the adjustment receipts/deliveries (types 1118, 1611) of price circular @PId with their vouchers (frmTadilDoc, frmTadilDocClosing).
CREATE PROCEDURE I_spDRTadilDel @PId int
AS
BEGIN
    DECLARE @Id int, @Doc int, @Year nvarchar(4), @RDType smallint, @Inv int, @No int
    SELECT @Id = MIN(idRD) FROM GoodRecDlvH WHERE TypeNo IN (1118, 1611) AND Description LIKE N'%' + N' بخشنامه شماره ' + CAST(@PId AS nvarchar(7)) + N' به%'
    WHILE @Id IS NOT NULL
    BEGIN
        SELECT @Doc = idEstDoc, @Year = FinancYear, @RDType = RDType, @Inv = InvCode, @No = RDNo FROM GoodRecDlvH WHERE idRD = @Id
        IF @Doc IS NOT NULL EXEC INA_spDeleteDocWithIdRD @Doc
        EXEC I_spDeleteRecDlv @Year, @RDType, @Inv, @No
        SELECT @Id = MIN(idRD) FROM GoodRecDlvH WHERE TypeNo IN (1118, 1611) AND Description LIKE N'%' + N' بخشنامه شماره ' + CAST(@PId AS nvarchar(7)) + N' به%'
    END
    RETURN 0
END
GO
-- Rial adjustments of one warehouse at @Date (#Tadil: its goods with the value they should have): a receipt of type 1118 raises the
-- goods whose value is short, a delivery of type 1611 lowers the others, lines without amount; with their warehouse vouchers.
CREATE PROCEDURE I_spDRTadilPost @FinancYear nvarchar(4), @Inv int, @Date int, @Desc nvarchar(200), @SysCode smallint, @UserCode int
AS
BEGIN
    DECLARE @RDType smallint, @Type smallint, @No int, @Id int
    SET @RDType = 1
    WHILE @RDType <= 2
    BEGIN
        SET @Type = CASE @RDType WHEN 1 THEN 1118 ELSE 1611 END
        IF EXISTS (SELECT 1 FROM #Tadil WHERE InvCode = @Inv AND ROUND(CASE @RDType WHEN 1 THEN NewPrice - Price ELSE Price - NewPrice END, 0) > 0)
        BEGIN
            SELECT @No = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = @RDType AND FinancYear = @FinancYear AND InvCode = @Inv
            INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description, UserCode)
            VALUES (@RDType, @FinancYear, @Inv, @No, @Type, @Date, dbo.NtoD(@Date), @Desc, @UserCode)
            SELECT @Id = idRD FROM GoodRecDlvH WHERE RDType = @RDType AND FinancYear = @FinancYear AND InvCode = @Inv AND RDNo = @No
            INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price)
            SELECT @Id, @RDType, @FinancYear, @Inv, @No, GoodCode, 0, 0, ROUND(CASE @RDType WHEN 1 THEN NewPrice - Price ELSE Price - NewPrice END, 0)
            FROM #Tadil WHERE InvCode = @Inv AND ROUND(CASE @RDType WHEN 1 THEN NewPrice - Price ELSE Price - NewPrice END, 0) > 0 ORDER BY GoodCode
            EXEC INA_spDocControlDocGenWithiDRD @FinancYear, 1, NULL, @SysCode, @UserCode, @Id
        END
        SET @RDType = @RDType + 1
    END
END
GO
-- Posts the adjustments of price circular @PId (frmTadilDoc): in each warehouse of @InvList ("1,2"; empty or Null: each), the stock of
-- each good of the circular on the day before it comes in force is valued again at its new buying fee (Pfprice), the difference posted
-- on that day as a rial adjustment (I_spDRTadilPost) whose description names the circular; an earlier posting of it is replaced.
-- @AllFlag: the screen sends 0 (consignment goods only) unless a developer unticks it; consignment batches are not told apart in this
-- database (INA_fnAmani is not written), so each good of the circular is adjusted. Refuses an unknown circular or adjustment types not defined.
CREATE PROCEDURE I_spDRTadilInsert @PId int, @SysCode smallint, @UserCode int, @AllFlag smallint = 1, @InvList nvarchar(4000) = NULL
AS
BEGIN
    DECLARE @From int, @Year nvarchar(4), @Desc nvarchar(200), @Inv int
    SELECT @From = h.FromDate, @Desc = N'تعديل' + N' بخشنامه شماره ' + CAST(@PId AS nvarchar(7)) + N' به تاریخ ' + ISNULL(dbo.NtoD(h.InDate), N'') + N' ' + ISNULL(h.Pref, N'')
    FROM GoodPriceTypeH h WHERE h.PId = @PId
    SELECT @Year = FinancYear FROM A_FinancYearInf WHERE @From BETWEEN StartDate AND EndDate
    IF @From IS NULL OR @Year IS NULL
    BEGIN
        RAISERROR (N'بخشنامه در سال مالي يافت نشد', 16, 1)
        RETURN -1
    END
    IF NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 1 AND RecDlvType = 1118) OR NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 2 AND RecDlvType = 1611)
    BEGIN
        RAISERROR (N'نوع رسيد و تحويل تعديل بخشنامه تعريف نشده است', 16, 1)
        RETURN -1
    END
    EXEC I_spDRTadilDel @PId
    CREATE TABLE #Tadil (InvCode int, GoodCode nvarchar(30), Price float, NewPrice float)
    INSERT INTO #Tadil (InvCode, GoodCode, Price, NewPrice)
    SELECT v.InvCode, v.GoodCode, SUM(CASE v.RDType WHEN 1 THEN ISNULL(v.Price, 0) ELSE -ISNULL(v.Price, 0) END),
        SUM(CASE v.RDType WHEN 1 THEN v.Amount ELSE -v.Amount END) * MAX(p.Pfprice)
    FROM GoodRecDlvV v JOIN GoodPriceType p ON p.PId = @PId AND p.GoodCode = v.GoodCode AND p.Pfprice IS NOT NULL
    WHERE v.FinancYear = @Year AND v.RDDate < @From
        AND (ISNULL(@InvList, '') = '' OR ',' + REPLACE(@InvList, ' ', '') + ',' LIKE '%,' + CAST(v.InvCode AS nvarchar(10)) + ',%')
    GROUP BY v.InvCode, v.GoodCode
    HAVING SUM(CASE v.RDType WHEN 1 THEN v.Amount ELSE -v.Amount END) > 0
    SELECT @Inv = MIN(InvCode) FROM #Tadil
    WHILE @Inv IS NOT NULL
    BEGIN
        EXEC I_spDRTadilPost @Year, @Inv, @From, @Desc, @SysCode, @UserCode
        SELECT @Inv = MIN(InvCode) FROM #Tadil WHERE InvCode > @Inv
    END
    RETURN 0
END
GO
-- Year-end rial adjustments (frmTadilDoc): in each warehouse of @InvList, a good with no stock left at @ToDate but a value left over from
-- its pricing is brought to nothing by a rial adjustment on that day (I_spDRTadilPost). Refuses adjustment types not defined.
CREATE PROCEDURE I_spDRTadilEndYearInsert @ToDate int, @SysCode smallint, @UserCode int, @InvList nvarchar(4000) = NULL
AS
BEGIN
    DECLARE @Year nvarchar(4), @Inv int
    SELECT @Year = FinancYear FROM A_FinancYearInf WHERE @ToDate BETWEEN StartDate AND EndDate
    IF @Year IS NULL OR NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 1 AND RecDlvType = 1118) OR NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 2 AND RecDlvType = 1611)
    BEGIN
        RAISERROR (N'نوع رسيد و تحويل تعديل بخشنامه تعريف نشده است', 16, 1)
        RETURN -1
    END
    CREATE TABLE #Tadil (InvCode int, GoodCode nvarchar(30), Price float, NewPrice float)
    INSERT INTO #Tadil (InvCode, GoodCode, Price, NewPrice)
    SELECT InvCode, GoodCode, SUM(CASE RDType WHEN 1 THEN ISNULL(Price, 0) ELSE -ISNULL(Price, 0) END), 0
    FROM GoodRecDlvV
    WHERE FinancYear = @Year AND RDDate <= @ToDate
        AND (ISNULL(@InvList, '') = '' OR ',' + REPLACE(@InvList, ' ', '') + ',' LIKE '%,' + CAST(InvCode AS nvarchar(10)) + ',%')
    GROUP BY InvCode, GoodCode
    HAVING SUM(CASE RDType WHEN 1 THEN Amount ELSE -Amount END) = 0 AND ROUND(SUM(CASE RDType WHEN 1 THEN ISNULL(Price, 0) ELSE -ISNULL(Price, 0) END), 0) <> 0
    SELECT @Inv = MIN(InvCode) FROM #Tadil
    WHILE @Inv IS NOT NULL
    BEGIN
        EXEC I_spDRTadilPost @Year, @Inv, @ToDate, N'تعديل ريالي پايان سال', @SysCode, @UserCode
        SELECT @Inv = MIN(InvCode) FROM #Tadil WHERE InvCode > @Inv
    END
    RETURN 0
END
GO
-- 013 errors before pricing (frmCalcRemErrs)
-- The first delivery of each good of a category (all: '%', else a list "code1, code2") and warehouse, up to a date, that leaves its stock
-- negative (pricing cannot price it), with the later receipts of the good proposed to be dated back to it until they cover the shortfall:
-- @Mode 1 the largest receipts first (fewest changes), 2 the nearest dates first. TypeID 2: the delivery, 1: a receipt with its new date
-- (RDDatePos); Related names the delivery both belong to (frmCalcRemErrs).
CREATE PROCEDURE Ina_SpCalcBeforErrorList @FinancYear nvarchar(4), @ToDate int, @CatCode int, @Mode smallint, @GoodList nvarchar(4000)
AS
BEGIN
    CREATE TABLE #Mov (RD_UID int, RDType smallint, InvCode smallint, GoodCode nvarchar(30), RDDate int, Amount float, Stock float)
    INSERT INTO #Mov (RD_UID, RDType, InvCode, GoodCode, RDDate, Amount, Stock)
    SELECT v.RD_UID, v.RDType, v.InvCode, v.GoodCode, v.RDDate, v.Amount,
        (SELECT SUM(CASE WHEN m.RDType = 1 THEN m.Amount ELSE -m.Amount END) FROM GoodRecDlvV m WHERE m.FinancYear = v.FinancYear AND m.InvCode = v.InvCode
            AND m.GoodCode = v.GoodCode AND (m.RDDate < v.RDDate OR (m.RDDate = v.RDDate AND (m.RDType < v.RDType OR (m.RDType = v.RDType AND m.RD_UID <= v.RD_UID)))))
    FROM GoodRecDlvV v JOIN Good g ON g.GoodCode = v.GoodCode
    WHERE v.FinancYear = @FinancYear AND g.CatCode = @CatCode
        AND (v.GoodCode LIKE @GoodList OR ',' + REPLACE(@GoodList, ' ', '') + ',' LIKE '%,' + v.GoodCode + ',%')
    CREATE TABLE #Err (RD_UID int, InvCode smallint, GoodCode nvarchar(30), RDDate int, Short float)
    INSERT INTO #Err (RD_UID, InvCode, GoodCode, RDDate, Short)
    SELECT e.RD_UID, e.InvCode, e.GoodCode, e.RDDate, -e.Stock FROM #Mov e WHERE e.RDType = 2 AND e.Stock < 0 AND e.RDDate <= @ToDate
        AND NOT EXISTS (SELECT 1 FROM #Mov f WHERE f.InvCode = e.InvCode AND f.GoodCode = e.GoodCode AND f.RDType = 2 AND f.Stock < 0
            AND (f.RDDate < e.RDDate OR (f.RDDate = e.RDDate AND f.RD_UID < e.RD_UID)))
    CREATE TABLE #Rec (Err int, RD_UID int, RDDate int)
    INSERT INTO #Rec (Err, RD_UID, RDDate)
    SELECT e.RD_UID, r.RD_UID, e.RDDate FROM #Err e JOIN #Mov r ON r.InvCode = e.InvCode AND r.GoodCode = e.GoodCode AND r.RDType = 1 AND r.RDDate > e.RDDate
    WHERE ISNULL((SELECT SUM(p.Amount) FROM #Mov p WHERE p.InvCode = e.InvCode AND p.GoodCode = e.GoodCode AND p.RDType = 1 AND p.RDDate > e.RDDate
        AND CASE WHEN @Mode = 1 THEN CASE WHEN p.Amount > r.Amount OR (p.Amount = r.Amount AND p.RD_UID < r.RD_UID) THEN 1 ELSE 0 END
                 ELSE CASE WHEN p.RDDate < r.RDDate OR (p.RDDate = r.RDDate AND p.RD_UID < r.RD_UID) THEN 1 ELSE 0 END END = 1), 0) < e.Short
    SELECT CAST(0 AS bit) AS Sel, v.GoodCode, v.GoodName, v.InvCode, y.Related, x.ErrDesc, v.Amount, v.StrDate AS RDDate, dbo.NtoD(x.NewDate) AS RDDatePos,
        v.RDNo, v.TypeNo, CASE v.PricingType WHEN 0 THEN N'بدون قيمت گذاري' WHEN 1 THEN N'به مبلغ سند' ELSE N'ميانگين' END AS PricingTypeDesc,
        v.Fee, CAST(NULL AS float) AS FeeMod, v.idRD AS IdRD, x.TypeID
    FROM (SELECT e.RD_UID AS Err, e.RD_UID, 2 AS TypeID, e.RDDate AS NewDate, N'كاردكس منفي: كسري ' + CAST(e.Short AS nvarchar(20)) AS ErrDesc FROM #Err e
          UNION ALL
          SELECT r.Err, r.RD_UID, 1, r.RDDate, N'انتقال رسيد به تاريخ تحويل' FROM #Rec r) x
    JOIN (SELECT e.RD_UID AS Err, d.GoodCode + N' - ' + d.RecDlvTypeDsc + N' ' + CAST(d.RDNo AS nvarchar(10)) + N' - ' + d.StrDate AS Related
          FROM #Err e JOIN GoodRecDlvV d ON d.RD_UID = e.RD_UID) y ON y.Err = x.Err
    JOIN GoodRecDlvV v ON v.RD_UID = x.RD_UID
    ORDER BY v.GoodCode, v.InvCode, y.Related, x.TypeID DESC, v.RDDate
END
GO
-- Issues again the warehouse voucher of a receipt/delivery whose voucher is issued (its date or lines changed): the old one is deleted and
-- a new one made on its own date by the same user (frmCalcRemErrs, frmBatchUpdate); one without voucher is left alone.
CREATE PROCEDURE INA_RenewInvDocuments @idRD int
AS
BEGIN
    DECLARE @idAutoDoc int, @FinancYear nvarchar(4), @SysCode smallint, @UserCode int, @R int
    SELECT @idAutoDoc = h.idEstDoc, @FinancYear = h.FinancYear FROM GoodRecDlvH h WHERE h.idRD = @idRD
    IF @idAutoDoc IS NULL RETURN 0
    SELECT @SysCode = SysCode, @UserCode = UserCode FROM A_AccAutoDocId WHERE idAutoDoc = @idAutoDoc
    EXEC INA_spDeleteDocWithIdRD @idAutoDoc
    SET @R = 0
    EXEC @R = INA_spDocControlDocGenWithiDRD @FinancYear, 1, NULL, @SysCode, @UserCode, @idRD
    RETURN @R
END
GO
-- A receipt/delivery may not be dated back before a stocktaking of its warehouse in the year (I_InvVerify.ToDate after its new date), as
-- I_AllowChangeGLVH tells the voucher screen; frmCalcRemErrs disables it while it dates receipts back.
CREATE TRIGGER Trg_CheckInvVerify ON GoodRecDlvH AFTER UPDATE
AS
IF EXISTS (SELECT 1 FROM inserted i JOIN deleted d ON d.idRD = i.idRD JOIN I_InvVerify v ON v.InvCode = i.InvCode AND v.FinancYear = i.FinancYear
    WHERE i.RDDate <> d.RDDate AND v.ToDate > i.RDDate)
BEGIN
    RAISERROR (N'تاريخ رسيد/تحويل قبل از انبارگرداني انبار است', 16, 1)
    ROLLBACK TRANSACTION
END
GO
-- 013 purchase cost evaluation (frmEvaluateGoodRdPricd)
-- Invoice types (17_Managment.sql keeps a guarded copy that is then skipped). PricingMask: what of a purchase invoice line's price its receipt
-- line takes when the purchase cost is evaluated: 1 the line's price, 2 its share of the invoice's additions, 4 less its share of the reductions (0: none).
IF OBJECT_ID('FactType') IS NULL
CREATE TABLE FactType (
    TypeNo smallint NOT NULL PRIMARY KEY,
    TypeDsc nvarchar(50) NOT NULL,
    CopyTo nvarchar(50) NULL,
    OK1 nvarchar(50) NULL,
    OK2 nvarchar(50) NULL,
    OK3 nvarchar(50) NULL,
    OK4 nvarchar(50) NULL,
    OK5 nvarchar(50) NULL,
    PricingMask smallint NOT NULL DEFAULT 0
)
GO
-- Lines of purchase invoices (types with a PricingMask) that carry a receipt line (FactItem1.RD_UID), with the line's finished price by its
-- type's mask (shares in proportion to the line's price) and the receipt line's current price; FactNo is filled once the receipt line
-- carries the finished price (frmEvaluateGoodRdPricd).
CREATE VIEW ina_vuEvaluatePrice
AS
SELECT '0' AS Selected, f.idFact AS IdFact, N'فاكتور ' + CAST(f.FactNo AS nvarchar(10)) AS FactNoDesc, t.TypeDsc, f.StrDate AS FactDateDesc,
    a.DetailAccDesc, i.InvName AS Inv, r.RecDlvTypeDsc + N' ' + CAST(r.RDNo AS nvarchar(10)) AS RDType, r.GoodCode, r.GoodName, p.FinishedPrice,
    r.Price AS CurrentPrice, CASE WHEN ROUND(r.Price, 0) = p.FinishedPrice THEN f.FactNo END AS FactNo, f.FactDate, f.FinancYear, f.TypeNo, r.RD_UID
FROM (SELECT x.TypeNo, x.FinancYear, x.FactNo, x.RD_UID, ROUND(CASE WHEN t.PricingMask & 1 = 1 THEN ISNULL(x.Price, 0) ELSE 0 END
        + CASE WHEN t.PricingMask & 2 = 2 AND s.Total <> 0 THEN ISNULL(f.AddTotal, 0) * ISNULL(x.Price, 0) / s.Total ELSE 0 END
        - CASE WHEN t.PricingMask & 4 = 4 AND s.Total <> 0 THEN ISNULL(f.RedTotal, 0) * ISNULL(x.Price, 0) / s.Total ELSE 0 END, 0) AS FinishedPrice
      FROM FactItem1 x JOIN Fact f ON f.TypeNo = x.TypeNo AND f.FinancYear = x.FinancYear AND f.FactNo = x.FactNo JOIN FactType t ON t.TypeNo = x.TypeNo
      JOIN (SELECT TypeNo, FinancYear, FactNo, SUM(ISNULL(Price, 0)) AS Total FROM FactItem1 GROUP BY TypeNo, FinancYear, FactNo) s
        ON s.TypeNo = x.TypeNo AND s.FinancYear = x.FinancYear AND s.FactNo = x.FactNo
      WHERE t.PricingMask > 0 AND x.RD_UID IS NOT NULL) p
JOIN Fact f ON f.TypeNo = p.TypeNo AND f.FinancYear = p.FinancYear AND f.FactNo = p.FactNo
JOIN FactType t ON t.TypeNo = f.TypeNo
JOIN GoodRecDlvV r ON r.RD_UID = p.RD_UID
JOIN Inventory i ON i.InvCode = r.InvCode
LEFT JOIN A_DetailAccIdent a ON a.DetailAccCode = f.DetailCode1
GO
-- Prices the receipt lines of the invoices in #Fact (IdFact) at the invoice's finished price (ina_vuEvaluatePrice) and issues again the
-- voucher of a receipt already issued (INA_RenewInvDocuments) (frmEvaluateGoodRdPricd).
CREATE PROCEDURE Fact_GoodRecDlvUpdateBatch @SysCode smallint, @UserCode int
AS
BEGIN
    DECLARE @idRD int, @R int
    UPDATE GoodRecDlv SET
        Price = (SELECT MAX(e.FinishedPrice) FROM ina_vuEvaluatePrice e WHERE e.RD_UID = GoodRecDlv.RD_UID AND e.IdFact IN (SELECT IdFact FROM #Fact)),
        Fee = (SELECT MAX(e.FinishedPrice) FROM ina_vuEvaluatePrice e WHERE e.RD_UID = GoodRecDlv.RD_UID AND e.IdFact IN (SELECT IdFact FROM #Fact)) / NULLIF(Amount, 0)
    WHERE RD_UID IN (SELECT e.RD_UID FROM ina_vuEvaluatePrice e WHERE e.IdFact IN (SELECT IdFact FROM #Fact))
    SELECT @idRD = MIN(d.idRD) FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
    WHERE h.idEstDoc IS NOT NULL AND d.RD_UID IN (SELECT e.RD_UID FROM ina_vuEvaluatePrice e WHERE e.IdFact IN (SELECT IdFact FROM #Fact))
    WHILE @idRD IS NOT NULL
    BEGIN
        EXEC @R = INA_RenewInvDocuments @idRD
        IF @R <> 0 RETURN @R
        SELECT @idRD = MIN(d.idRD) FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
        WHERE h.idEstDoc IS NOT NULL AND d.idRD > @idRD AND d.RD_UID IN (SELECT e.RD_UID FROM ina_vuEvaluatePrice e WHERE e.IdFact IN (SELECT IdFact FROM #Fact))
    END
    RETURN 0
END
GO
-- A pricing run deleted (frmCalcDelete) takes back what it priced: the deliveries priced at the average of its category in the year, dated after
-- the category's last run left and up to its date, still without voucher, are unpriced.
CREATE TRIGGER INA_trCalculateHistoryDel ON INA_CalculateHistory AFTER DELETE
AS
BEGIN
CREATE TABLE #RunDel (CatCode int, FinancYear smallint, CalculateDate int)
INSERT INTO #RunDel (CatCode, FinancYear, CalculateDate) SELECT CatCode, FinancYear, CalculateDate FROM deleted
UPDATE GoodRecDlv SET Fee = NULL, Price = NULL
WHERE RD_UID IN (SELECT v.RD_UID FROM GoodRecDlvV v JOIN #RunDel d ON d.CatCode = v.CatCode AND CAST(d.FinancYear AS nvarchar(4)) = v.FinancYear
    WHERE v.RDType = 2 AND v.PricingType = 2 AND v.idEstDoc IS NULL AND v.RDDate <= d.CalculateDate
        AND v.RDDate > ISNULL((SELECT MAX(c.CalculateDate) FROM INA_CalculateHistory c WHERE c.CatCode = d.CatCode AND c.FinancYear = d.FinancYear), 0))
DROP TABLE #RunDel
END
GO
-- 013 quantity correction (frmAmountUpdate)
-- The lines of a receipt/delivery with its type and detail account; Allow tells why a line may not be corrected (empty: it may): its
-- voucher is issued, it is invoiced, or later lines were taken from it (frmAmountUpdate).
CREATE PROCEDURE INA_SelectGRD @FinancYear nvarchar(4), @InvCode int, @RDType smallint, @RDNo int
AS
SELECT v.idRD, v.RD_UID, v.TypeNo AS typeNo, v.RecDlvTypeDsc, ISNULL(v.DetailCode, 0) AS DetailCode, a.DetailAccDesc, v.GoodCode, v.GoodName, v.Amount AS amount,
    CASE WHEN v.idEstDoc IS NOT NULL THEN N'سند حسابداري اين رسيد/تحويل صادر شده است'
         WHEN EXISTS (SELECT 1 FROM factBilled f WHERE f.RD_UID = v.RD_UID) THEN N'اين قلم فاكتور شده است'
         WHEN v.CompeletedAmount > 0 THEN N'از اين قلم برداشت شده است'
         ELSE N'' END AS Allow
FROM GoodRecDlvV v LEFT JOIN A_DetailAccIdent a ON a.DetailAccCode = v.DetailCode
WHERE v.FinancYear = @FinancYear AND v.InvCode = @InvCode AND v.RDType = @RDType AND v.RDNo = @RDNo
ORDER BY v.ItemRow, v.RD_UID
GO
-- A line's quantity corrected in place (frmAmountUpdate) moves its warehouse's stock by the difference.
CREATE TRIGGER I_trGoodRecDlvAmount ON GoodRecDlv AFTER UPDATE
AS
    UPDATE GoodStock SET Stock = Stock + (SELECT SUM((i.Amount - d.Amount) * CASE WHEN i.RDType = 1 THEN 1 ELSE -1 END) FROM inserted i JOIN deleted d ON d.RD_UID = i.RD_UID
        WHERE i.FinancYear = GoodStock.FinancYear AND i.InvCode = GoodStock.InvCode AND i.GoodCode = GoodStock.GoodCode
            AND ISNULL(i.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(i.BatchYear, i.FinancYear) = GoodStock.BatchYear)
    WHERE EXISTS (SELECT 1 FROM inserted i JOIN deleted d ON d.RD_UID = i.RD_UID WHERE i.Amount <> d.Amount AND i.FinancYear = GoodStock.FinancYear
        AND i.InvCode = GoodStock.InvCode AND i.GoodCode = GoodStock.GoodCode AND ISNULL(i.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(i.BatchYear, i.FinancYear) = GoodStock.BatchYear)
GO
-- 013 consignment and final purchases (frmModifyBuyType, frmRenewInvAccDocs, frmBatchUpdate). A purchase receipt of type 1107 brings
-- consignment goods, one of type 1207 goods bought outright (frmModifyBuyType looks for a receipt of 1207 to turn final into consignment,
-- of 1107 for consignment into final).
-- Consignment state of a good's batch from the purchase receipts that brought it: 1 consignment, 2 final, 3 both, Null neither (frmBatchUpdate
-- shows 3 and Null as final).
CREATE FUNCTION dbo.INA_fnAmani (@GoodCode nvarchar(30), @BatchNo int, @BatchYear nvarchar(4))
RETURNS int
AS
BEGIN
    DECLARE @A int, @G int
    SELECT @A = SUM(CASE WHEN h.TypeNo = 1107 THEN 1 ELSE 0 END), @G = SUM(CASE WHEN h.TypeNo = 1207 THEN 1 ELSE 0 END)
    FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
    WHERE d.RDType = 1 AND h.TypeNo IN (1107, 1207) AND d.GoodCode = @GoodCode AND d.BatchNo = @BatchNo AND d.BatchYear = @BatchYear
    IF @A > 0 AND @G > 0 RETURN 3
    IF @A > 0 RETURN 1
    IF @G > 0 RETURN 2
    RETURN NULL
END
GO
-- Turns supplier @DetailCode's purchase receipts dated @FDate..@TDate from final (1207) into consignment (1107) (@DirMode 1) or back (2),
-- only receipt @RDNo, or only those holding batch @BatchNo/@BatchYear of @GoodCode, where given; their issued vouchers are issued again.
-- @OnlyUpdateDateRange 0: the vouchers of the range's deliveries of the batches they brought are issued again too. @UpdateManualDoc: manual
-- vouchers are tied to no receipt in this database, so there is none to correct. Refuses a direction whose receipt type is not defined.
CREATE PROCEDURE Inv_ChangeAmaniToGhatiProcess @FDate int, @TDate int, @DetailCode int, @DirMode smallint, @OnlyUpdateDateRange smallint = 1,
    @UpdateManualDoc smallint = 0, @RDNo int = NULL, @GoodCode nvarchar(30) = NULL, @BatchNo int = NULL, @BatchYear nvarchar(4) = NULL
AS
BEGIN
    DECLARE @From smallint, @To smallint, @idRD int, @R int
    SET @From = CASE WHEN @DirMode = 1 THEN 1207 ELSE 1107 END
    SET @To = CASE WHEN @DirMode = 1 THEN 1107 ELSE 1207 END
    IF NOT EXISTS (SELECT 1 FROM GoodRDType WHERE RDType = 1 AND RecDlvType = @To)
    BEGIN
        RAISERROR (N'نوع رسيد خريد امانی/قطعی تعريف نشده است', 16, 1)
        RETURN -1
    END
    CREATE TABLE #RD (idRD int)
    INSERT INTO #RD (idRD) SELECT h.idRD FROM GoodRecDlvH h
    WHERE h.RDType = 1 AND h.TypeNo = @From AND h.DetailCode = @DetailCode AND h.RDDate BETWEEN @FDate AND @TDate AND (@RDNo IS NULL OR h.RDNo = @RDNo)
        AND (@GoodCode IS NULL OR EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = h.idRD AND d.GoodCode = @GoodCode AND d.BatchNo = @BatchNo AND d.BatchYear = @BatchYear))
    UPDATE GoodRecDlvH SET TypeNo = @To WHERE idRD IN (SELECT idRD FROM #RD)
    IF @OnlyUpdateDateRange = 0
        INSERT INTO #RD (idRD) SELECT DISTINCT d.idRD FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
        WHERE d.RDType = 2 AND h.RDDate BETWEEN @FDate AND @TDate AND EXISTS (SELECT 1 FROM GoodRecDlv r JOIN #RD x ON x.idRD = r.idRD
            WHERE r.GoodCode = d.GoodCode AND r.BatchNo = d.BatchNo AND r.BatchYear = d.BatchYear)
    SELECT @idRD = MIN(idRD) FROM #RD
    WHILE @idRD IS NOT NULL
    BEGIN
        EXEC @R = INA_RenewInvDocuments @idRD
        IF @R < 0 RETURN -1
        SELECT @idRD = MIN(idRD) FROM #RD WHERE idRD > @idRD
    END
    RETURN 0
END
GO
-- Issues again each warehouse voucher of the receipts/deliveries dated @FromDate..@ToDate (frmRenewInvAccDocs), its stock side posted to
-- @GatiAstCode for goods bought outright and to @AmaniAstCode for consignment batches (INA_fnAmani 1); refuses accounts not defined.
CREATE PROCEDURE INA_RenewAllInvDocuments @FromDate int, @ToDate int, @GatiAstCode int, @AmaniAstCode int
AS
BEGIN
    DECLARE @idRD int, @R int, @idAutoDoc int, @Temp int, @FinancYear nvarchar(4), @Desc nvarchar(500)
    IF (SELECT COUNT(*) FROM A_AstAccIdent WHERE AstAccCode IN (@GatiAstCode, @AmaniAstCode)) < CASE WHEN @GatiAstCode = @AmaniAstCode THEN 1 ELSE 2 END
    BEGIN
        RAISERROR (N'معين موجودي كالا تعريف نشده است', 16, 1)
        RETURN -1
    END
    CREATE TABLE #RD (idRD int)
    INSERT INTO #RD (idRD) SELECT idRD FROM GoodRecDlvH WHERE idEstDoc IS NOT NULL AND RDDate BETWEEN @FromDate AND @ToDate
    SELECT @idRD = MIN(idRD) FROM #RD
    WHILE @idRD IS NOT NULL
    BEGIN
        EXEC @R = INA_RenewInvDocuments @idRD
        IF @R < 0 RETURN -1
        SELECT @idAutoDoc = idEstDoc FROM GoodRecDlvH WHERE idRD = @idRD
        SELECT @Temp = TempDocNo, @FinancYear = FinancYear FROM A_AccAutoDocId WHERE idAutoDoc = @idAutoDoc
        SELECT @Desc = DocDesc FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
        DELETE FROM A_AccDocItems WHERE idAutoDoc = @idAutoDoc AND ((RDType = 1 AND DebtPrice <> 0) OR (RDType = 2 AND CredPrice <> 0))
        INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice, InvCode, RDType, RDNo)
        SELECT @FinancYear, @Temp, @idAutoDoc, a.TotalAccCode, d.Ast, i.DetailCode, @Desc + N' - ' + c.CatName,
            CASE WHEN d.RDType = 1 THEN ROUND(SUM(d.Price), 0) ELSE 0 END, CASE WHEN d.RDType = 1 THEN 0 ELSE ROUND(SUM(d.Price), 0) END, d.InvCode, d.RDType, d.RDNo
        FROM (SELECT r.GoodCode, r.Price, r.InvCode, r.RDType, r.RDNo,
                CASE WHEN dbo.INA_fnAmani(r.GoodCode, r.BatchNo, r.BatchYear) = 1 THEN @AmaniAstCode ELSE @GatiAstCode END AS Ast
            FROM GoodRecDlv r WHERE r.idRD = @idRD) d
        JOIN Good g ON g.GoodCode = d.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode JOIN Inventory i ON i.InvCode = d.InvCode
        LEFT JOIN A_AstAccIdent a ON a.AstAccCode = d.Ast
        GROUP BY d.Ast, a.TotalAccCode, i.DetailCode, c.CatName, d.InvCode, d.RDType, d.RDNo
        SELECT @idRD = MIN(idRD) FROM #RD WHERE idRD > @idRD
    END
    RETURN 0
END
GO
-- Lines of receipts/deliveries of @FinancYear whose batches frmBatchUpdate corrects: of type @RDType (1, 2; -1 both), warehouse @InvCode
-- (-1 each), number @RDNo (-1 each), goods like @GoodCode, dated @FDate..@TDate where they are dates; RDType is the label the screen
-- reads ("رسيد" a receipt, "حواله" a delivery), StockLine its running stock (the screen sums it). @BatchSel is the screen's choice of
-- batches listed beside the lines, which the lines do not depend on; batchDscDest is the description of a batch they are moved to (none yet).
CREATE FUNCTION dbo.inv_fnRDGoodBatch (@FinancYear nvarchar(4), @RDType smallint, @BatchSel smallint, @InvCode int, @RDNo int, @GoodCode nvarchar(30),
    @FDate int, @TDate int)
RETURNS TABLE
AS
RETURN
SELECT CASE WHEN v.RDType = 1 THEN N'رسيد' ELSE N'حواله' END AS RDType, v.TypeNo, v.RecDlvTypeDsc, v.StrDate AS strDate, v.InvCode, i.InvName,
    v.RDNo, v.idRD AS IdRD, v.RD_UID, v.GoodCode, v.GoodName, v.BatchYear, v.BatchNo, b.batchDsc, v.Amount, 0 AS StockLine, CAST(NULL AS nvarchar(100)) AS batchDscDest
FROM GoodRecDlvV v JOIN Inventory i ON i.InvCode = v.InvCode
LEFT JOIN G_GoodBatch b ON b.FinancYear = v.BatchYear AND b.GoodCode = v.GoodCode AND b.BatchNo = v.BatchNo
WHERE v.FinancYear = @FinancYear AND (@RDType = -1 OR v.RDType = @RDType) AND (@InvCode = -1 OR v.InvCode = @InvCode) AND (@RDNo = -1 OR v.RDNo = @RDNo)
    AND v.GoodCode LIKE @GoodCode AND (@FDate < 0 OR v.RDDate >= @FDate) AND (@TDate < 0 OR v.RDDate <= @TDate)
GO
-- 013 supplier repayment (frmTamin): a month's repayment of consignment supplier group GId (under 416), one row a good, as the screen saves
-- it; TempDocNo: its voucher (the screen's voucher buttons check rights only, so nothing issues one here).
CREATE TABLE B_BuzPardakht (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    GId int NOT NULL, FinancYear nvarchar(4) NOT NULL, Month int NOT NULL, GoodCode nvarchar(30) NOT NULL,
    SaleAmount float NULL, JAmount float NULL, AwardStatus nvarchar(20) NULL, BuyFee float NULL, SaleFee float NULL, SalePrice float NULL,
    TakhEzaAmount float NULL, PriceTakhType nvarchar(20) NULL, TakhPrice float NULL, MoshPer float NULL, PriceMoshType nvarchar(20) NULL,
    MoshPrice float NULL, GhabelPrice float NULL, CreditDays float NULL, CreditDaysSale float NULL, BarzPrice float NULL, JPrice float NULL,
    EstemhalPrice float NULL, SaleAmountNo float NULL, SalePriceNo float NULL, JAmountNo float NULL, JPriceNo float NULL, TaxPrice float NULL,
    BuyStatusName nvarchar(20) NULL, FromDate nvarchar(10) NULL, ToDate nvarchar(10) NULL, TempDocNo int NULL
)
GO
-- Its archive, which the screen's archive button reads (nothing in the code writes it).
CREATE TABLE z_Arch_B_BuzPardakht (
    Id int NOT NULL, GId int NOT NULL, FinancYear nvarchar(4) NOT NULL, Month int NOT NULL, GoodCode nvarchar(30) NOT NULL,
    SaleAmount float NULL, JAmount float NULL, AwardStatus nvarchar(20) NULL, BuyFee float NULL, SaleFee float NULL, SalePrice float NULL,
    TakhEzaAmount float NULL, PriceTakhType nvarchar(20) NULL, TakhPrice float NULL, MoshPer float NULL, PriceMoshType nvarchar(20) NULL,
    MoshPrice float NULL, GhabelPrice float NULL, CreditDays float NULL, CreditDaysSale float NULL, BarzPrice float NULL, JPrice float NULL,
    EstemhalPrice float NULL, SaleAmountNo float NULL, SalePriceNo float NULL, JAmountNo float NULL, JPriceNo float NULL, TaxPrice float NULL,
    BuyStatusName nvarchar(20) NULL, FromDate nvarchar(10) NULL, ToDate nvarchar(10) NULL, TempDocNo int NULL
)
GO
-- The repayment draft of supplier group @GId for @FromDate..@ToDate (frmTamin): per good of the group delivered in the range, the amount
-- delivered (SaleAmountNo; SaleAmount the same), its last receipt fee up to @ToDate (BuyFee) and its sale fee, the price at the fee of
-- @FeeType (1 buying, 2 sale), its value added tax and levy (TaxPer of the year, A_MaliatArzeshAfzode) and the whole payable, as the screen
-- computes them again on an edit; BuyStatusName: consignment when that receipt is of type 1107, else final; @Award (1 has, 2 has not) is
-- AwardStatus. The code says nothing of how award amounts (JAmount), discounts (TakhEzaAmount, MoshPer) or credit days are found: they
-- come as 0, for the user to type.
CREATE PROCEDURE Sansp102316 @FinancYear nvarchar(4), @FromDate int, @ToDate int, @Month int, @GId int, @FeeType smallint = 1, @Award smallint = 1
AS
BEGIN
    DECLARE @TaxPer float
    SELECT @TaxPer = (ISNULL(MaliatPer, 0) + ISNULL(AvarezPer, 0)) / 100.0 FROM A_MaliatArzeshAfzode WHERE FinancYear = @FinancYear
    SET @TaxPer = ISNULL(@TaxPer, 0)
    SELECT S.GoodCode, S.GoodName, S.GName, S.CountUnit, S.Amount AS SaleAmount, 0 AS JAmount, CASE WHEN @Award = 1 THEN N'دارد' ELSE N'ندارد' END AS AwardStatus,
        S.BuyFee, S.SaleFee, ROUND(S.Amount * S.Fee, 0) AS SalePrice, 0 AS TakhEzaAmount, S.FeeName AS PriceTakhType, 0 AS TakhPrice, 0 AS MoshPer,
        S.FeeName AS PriceMoshType, 0 AS MoshPrice, ROUND(S.Amount * S.Fee, 0) + ROUND(ROUND(S.Amount * S.Fee, 0) * @TaxPer, 0) AS GhabelPrice,
        0 AS CreditDays, 0 AS CreditDaysSale, ROUND(S.Amount * S.Fee, 0) AS BarzPrice, 0 AS JPrice, 0 AS EstemhalPrice, S.Amount AS SaleAmountNo,
        ROUND(S.Amount * S.Fee, 0) AS SalePriceNo, 0 AS JAmountNo, 0 AS JPriceNo, ROUND(ROUND(S.Amount * S.Fee, 0) * @TaxPer, 0) AS TaxPrice, @TaxPer AS TaxPer,
        CASE WHEN S.BuyType = 1107 THEN N'امانی' ELSE N'قطعی' END AS BuyStatusName, dbo.NtoD(@FromDate) AS FromDate, dbo.NtoD(@ToDate) AS ToDate
    FROM (SELECT T.*, CASE WHEN @FeeType = 2 THEN T.SaleFee ELSE T.BuyFee END AS Fee, CASE WHEN @FeeType = 2 THEN N'فی فروش' ELSE N'فی خرید' END AS FeeName
        FROM (SELECT V.GoodCode, G.GoodName, G.GName, G.CountUnit, SUM(V.Amount) AS Amount, ISNULL(MAX(G0.SaleFee), 0) AS SaleFee,
                ISNULL((SELECT TOP 1 R.Fee FROM GoodRecDlvV R WHERE R.RDType = 1 AND R.FinancYear = @FinancYear AND R.GoodCode = V.GoodCode
                    AND R.RDDate <= @ToDate AND R.Fee IS NOT NULL ORDER BY R.RDDate DESC, R.RD_UID DESC), 0) AS BuyFee,
                (SELECT TOP 1 R.TypeNo FROM GoodRecDlvV R WHERE R.RDType = 1 AND R.FinancYear = @FinancYear AND R.GoodCode = V.GoodCode
                    AND R.RDDate <= @ToDate ORDER BY R.RDDate DESC, R.RD_UID DESC) AS BuyType
            FROM GoodRecDlvV V JOIN GoodV G ON G.GoodCode = V.GoodCode JOIN Good G0 ON G0.GoodCode = V.GoodCode
            WHERE V.RDType = 2 AND V.FinancYear = @FinancYear AND V.RDDate BETWEEN @FromDate AND @ToDate AND G.GID = @GId
            GROUP BY V.GoodCode, G.GoodName, G.GName, G.CountUnit) T) S
    ORDER BY S.GoodCode
END
GO
-- 013 invoice vouchers (frmUpdateFactDocument; report 307 filters it): the lines of the voucher each invoice is posted to (Fact.TempDocNo of its
-- year) with their loaded account and description kept beside them. No code of the suite sets Fact.TempDocNo, so it lists what is posted there.
CREATE VIEW Ina_vuDocItemsBasedFact
AS
SELECT I.TempDocNo, I.AstAccCode, I.DetailAccCode, I.ArticleDesc, I.DebtPrice, I.CredPrice, F.TypeNo, F.FactNo, F.TGCode, I.idRow AS IdRow, D.AlDocNo,
    I.AstAccCode AS OldAstAccCode, I.ArticleDesc AS OldArticleDesc, I.FinancYear
FROM Fact F
JOIN A_AccDocItems I ON I.FinancYear = F.FinancYear AND I.TempDocNo = F.TempDocNo
JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
WHERE ISNULL(F.TempDocNo, 0) <> 0
GO
