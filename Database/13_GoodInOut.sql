-- InvAcc (013) warehouse receipts (RDType 1) and deliveries (RDType 2): types, vouchers, batches, stock, and what frmGoodInOut's save path calls.
-- GoodRDType is defined here (14_Config.sql keeps a guarded copy that is then skipped).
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
    SerialName nvarchar(50) NULL,
    RowDescFlag bit NOT NULL DEFAULT 0,
    ProdInfoFlag bit NOT NULL DEFAULT 0,
    RecCount int NOT NULL DEFAULT 0,
    TypeGroupsDesc nvarchar(50) NULL,
    TypeGroupBaseRetrieve bit NOT NULL DEFAULT 0,
    momentFlag bit NOT NULL DEFAULT 0,
    momEstimationFlag bit NOT NULL DEFAULT 0,
    momOpCode int NULL,
    PricingType smallint NULL, -- 0: takes no part in pricing, 1: priced by its voucher, 2: at the average (NULL: by RDType)
    ActiveFlag bit NOT NULL DEFAULT 1,
    estimate bit NOT NULL DEFAULT 0, -- its vouchers are listed for a price estimate (005 frmEstRep)
    PRIMARY KEY (RDType, RecDlvType)
)
GO
INSERT INTO GoodRDType (RDType, RecDlvType, RecDlvTypeDsc, BackFlag, RDClassCode, estimate) VALUES (1, 101, N'رسيد خريد', 0, 1, 1)
INSERT INTO GoodRDType (RDType, RecDlvType, RecDlvTypeDsc, BackFlag, RDClassCode) VALUES (2, 201, N'حواله مصرف', 0, 2)
GO
-- Sub-types of a receipt/delivery type (the combo dcmSubType; hidden when a type has none).
CREATE TABLE goodSubRDType (
    RDType smallint NOT NULL,
    RDTypeNo smallint NOT NULL,
    SubRDTypeNo smallint NOT NULL,
    SubRDTypeDsc nvarchar(100) NOT NULL,
    PRIMARY KEY (RDType, RDTypeNo, SubRDTypeNo)
)
GO
-- Voucher headers; one per RDType + FinancYear + InvCode + RDNo.
CREATE TABLE GoodRecDlvH (
    idRD int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    RDType smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    RDNo int NOT NULL,
    TypeNo smallint NOT NULL,
    SubRDTypeNo smallint NULL,
    RDDate int NOT NULL,
    StrDate nvarchar(10) NULL,
    Description nvarchar(500) NULL,
    SerialNo nvarchar(50) NULL,
    DetailCode int NULL,
    PrjDetCode int NULL,
    RecDeliver nvarchar(100) NULL,
    TGCode int NULL,
    UserCode int NULL,
    Driver nvarchar(100) NULL,
    Machine nvarchar(100) NULL,
    Plak nvarchar(50) NULL,
    BarNo nvarchar(50) NULL,
    Distance int NULL,
    Cost float NULL,
    idEstDoc int NULL,
    AutoDocNo int NULL,
    InsertDate datetime NOT NULL DEFAULT GETDATE(),
    FactType smallint NULL, FactYear nvarchar(4) NULL, FactNo int NULL, -- 011: the invoice a delivery (1803, 1806) or return receipt (1810, 1811) goes with
    BaseTypeNo smallint NULL, BaseYear nvarchar(4) NULL, BaseNo int NULL, -- and the approved request it was made from
    UNIQUE (RDType, FinancYear, InvCode, RDNo)
)
GO
-- Voucher lines (RD_UID is a line's id; IdBaseRD points at the line of the base voucher it completes).
CREATE TABLE GoodRecDlv (
    RD_UID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idRD int NOT NULL,
    RDType smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    RDNo int NOT NULL,
    ItemRow int NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NOT NULL DEFAULT 0,
    SecondAmount float NULL,
    Fee float NULL,
    Price float NULL,
    RowDesc nvarchar(200) NULL,
    BaseType smallint NULL,
    BaseInv smallint NULL,
    BaseTypeNo smallint NULL,
    BaseYear nvarchar(4) NULL,
    BaseNo int NULL,
    BaseItemID int NULL,
    BaseItemRow int NULL,
    idBaseRD int NULL,
    BatchNo int NULL,
    BatchYear nvarchar(4) NULL,
    prodGoodCode nvarchar(30) NULL,
    prodBatchNo int NULL,
    prodBatchYear nvarchar(4) NULL,
    LcnCodeS nvarchar(50) NULL,
    LcnID int NULL,
    MatPrice float NULL,
    OverPrice float NULL,
    WagePrice float NULL
)
GO
-- Batches (serials) of a good per financial year.
CREATE TABLE G_GoodBatch (
    FinancYear nvarchar(4) NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    BatchNo int NOT NULL,
    batchDsc nvarchar(100) NULL,
    Description nvarchar(200) NULL,
    ExpireDate int NULL,
    strExpireDate nvarchar(10) NULL,
    ExpireType smallint NOT NULL DEFAULT 0,
    closed bit NOT NULL DEFAULT 0,
    InvPlace nvarchar(50) NULL,
    -- the batch's identity codes, maker and count, and its test and contract dates (005 frmBatch)
    UID nvarchar(50) NULL, IRC nvarchar(50) NULL, GTIN nvarchar(50) NULL, Country nvarchar(100) NULL, Company nvarchar(100) NULL,
    BCount float NULL, StrCompExp nvarchar(50) NULL, TestDate int NULL, TestDateStr nvarchar(10) NULL, UK_strExpireDate nvarchar(10) NULL, ConstractDate int NULL,
    -- the lot number and making date 003 sends to TTAC
    idBatch int IDENTITY(1,1) NOT NULL, insertDate datetime NULL DEFAULT GETDATE(),
    PRIMARY KEY (FinancYear, GoodCode, BatchNo)
)
GO
-- Stock per warehouse, good and batch (batch 0 of the year when the good has no batches); kept by I_spDRInsert / I_spDeleteRecDlv.
CREATE TABLE GoodStock (
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    BatchNo int NOT NULL DEFAULT 0,
    BatchYear nvarchar(4) NOT NULL,
    Stock float NOT NULL DEFAULT 0,
    SecondStock float NOT NULL DEFAULT 0,
    PRIMARY KEY (FinancYear, InvCode, GoodCode, BatchNo, BatchYear)
)
GO
-- Categories a type may not move (no row: allowed).
CREATE TABLE I_CatRDTypeAllow (
    CatCode int NOT NULL,
    RDType smallint NOT NULL,
    RecDlvType smallint NOT NULL,
    AllowFlag bit NOT NULL DEFAULT 1,
    PRIMARY KEY (CatCode, RDType, RecDlvType)
)
GO
-- Substitutes of a good and their share.
CREATE TABLE GoodSubs (
    GoodCode nvarchar(30) NOT NULL,
    SubsGoodCode nvarchar(30) NOT NULL,
    SubsPercent float NOT NULL DEFAULT 100,
    PRIMARY KEY (GoodCode, SubsGoodCode)
)
GO
CREATE VIEW GoodSubsV
AS
SELECT s.GoodCode, s.SubsGoodCode, g.GoodName AS SubsGoodName, s.SubsPercent FROM GoodSubs s JOIN Good g ON g.GoodCode = s.SubsGoodCode
GO
-- The types each warehouse kind offers (CodeType = Inventory.InvType = the screen's call type), with the flags the screen reads.
CREATE VIEW GoodRDType_V
AS
SELECT t.RDType, t.RecDlvType, t.RecDlvTypeDsc, t.BackFlag, ISNULL(t.RDClassCode, 0) AS RDClassCode, t.DetailNo, t.DetailName,
    CAST(CASE WHEN ISNULL(t.DetailNo, 0) > 0 THEN 1 ELSE 0 END AS bit) AS DetailFlag, t.PrjDetailType, t.PrjDetailName,
    t.SecondUnitFlag, t.TransFlag, t.BaseFlag, ISNULL(t.BaseTypeClass, 0) AS BaseTypeClass, t.BaseName, ISNULL(t.BaseTypeNo, 0) AS BaseTypeNo,
    t.BaseName AS BaseDesc, t.BaseName AS BaseSysName, t.BHReterive, t.BIReterive, t.DRType, t.DlvRecType, t.DRInvCode, t.BatchFlag, t.BatchEdit,
    t.SerialName, t.RowDescFlag, t.ProdInfoFlag, t.RecCount, t.TypeGroupsDesc, t.TypeGroupBaseRetrieve, t.momentFlag, t.momEstimationFlag, t.momOpCode,
    i.InvCode, i.InvType AS CodeType
FROM GoodRDType t CROSS JOIN Inventory i
GO
-- The type of a goods category (GoodCategory is made by 13_Reports.sql, after this file; a function resolves it when it runs).
CREATE FUNCTION dbo.I_fnCatType (@CatCode int)
RETURNS smallint
AS
BEGIN
    RETURN (SELECT CatType FROM GoodCategory WHERE CatCode = @CatCode)
END
GO
-- Goods with the flag that their category may be moved by a type.
CREATE VIEW I_vwCatRDTypeAllowV
AS
SELECT g.GoodCode, g.GoodName, g.CountUnit, g.SecondUnit, ISNULL(g.UnitsRatio, 1) AS UnitsRatio, g.CatCode, ISNULL(dbo.I_fnCatType(g.CatCode), 1) AS CatType,
    t.RDType, t.RecDlvType, CAST(ISNULL(a.AllowFlag, 1) AS bit) AS AllowFlag
FROM Good g CROSS JOIN GoodRDType t
LEFT JOIN I_CatRDTypeAllow a ON a.CatCode = g.CatCode AND a.RDType = t.RDType AND a.RecDlvType = t.RecDlvType
GO
-- Voucher lines with their header, type and good.
CREATE VIEW GoodRecDlvV
AS
SELECT h.idRD, d.RD_UID, h.RDType, h.FinancYear, h.InvCode, h.RDNo, h.TypeNo, t.RecDlvTypeDsc, h.SubRDTypeNo, h.RDDate, h.StrDate, h.Description,
    h.SerialNo, h.DetailCode, h.PrjDetCode, h.RecDeliver, h.TGCode, h.UserCode, h.AutoDocNo, h.idEstDoc, d.ItemRow, d.GoodCode, g.GoodName,
    g.CountUnit, g.SecondUnit, ISNULL(g.UnitsRatio, 1) AS UnitsRatio, g.GID AS GGId, d.Amount, d.SecondAmount, d.Fee, d.Price, d.RowDesc,
    d.BaseType, d.BaseInv, d.BaseTypeNo, d.BaseYear, d.BaseNo, d.BaseItemID, d.BaseItemRow, d.idBaseRD AS IdBaseRD, d.BatchNo, d.BatchYear,
    d.prodGoodCode AS ProdGoodCode, d.prodBatchNo AS ProdBatchNo, d.prodBatchYear AS ProdBatchYear, d.LcnCodeS, d.LcnID,
    t.BackFlag, ISNULL((SELECT SUM(c.Amount) FROM GoodRecDlv c WHERE c.idBaseRD = d.RD_UID), 0) AS CompeletedAmount, d.MatPrice, d.OverPrice, d.WagePrice,
    ISNULL(t.PricingType, h.RDType) AS PricingType, h.FactType, h.FactYear, h.FactNo, g.CatCode, t.RDClassCode, CAST(SUBSTRING(h.StrDate, 6, 2) AS int) AS RDMonth
FROM GoodRecDlvH h
JOIN GoodRecDlv d ON d.idRD = h.idRD
LEFT JOIN GoodRDType t ON t.RDType = h.RDType AND t.RecDlvType = h.TypeNo
LEFT JOIN Good g ON g.GoodCode = d.GoodCode
GO
-- Lines of receipts/deliveries as bases of other vouchers (returns), with what later vouchers already took of them.
CREATE VIEW G_GRD_vwBaseRD
AS
SELECT v.RD_UID, v.idRD, v.RDType, v.InvCode, v.TypeNo, v.FinancYear, v.RDNo AS RDBaseNo, v.RDDate, v.StrDate, v.DetailCode AS DetailCode1,
    v.PrjDetCode AS DetailCode2, v.ItemRow, v.ItemRow AS BaseItemRow, v.GoodCode, v.GoodName, v.CountUnit, v.Amount, v.SecondAmount, v.RowDesc,
    v.BatchNo, v.BatchYear, v.ProdGoodCode, v.ProdBatchNo, v.ProdBatchYear,
    ISNULL((SELECT SUM(c.Amount) FROM GoodRecDlv c WHERE c.idBaseRD = v.RD_UID), 0) AS compeletedAmount
FROM GoodRecDlvV v
GO
-- The lines of one voucher as frmGoodInOut's grid shows them (columns named as its grid columns).
CREATE VIEW I_vwGRDRet
AS
SELECT v.RD_UID, v.idRD, v.RDType, v.FinancYear, v.InvCode, v.RDNo, v.BaseTypeNo, v.BaseYear, v.BaseNo, v.BaseItemRow, v.GoodCode, v.GoodName,
    v.BatchNo, v.BatchYear, b.batchDsc AS BatchDsc, s.Stock, v.SecondAmount, v.SecondUnit, v.Amount, v.CountUnit, v.Fee, v.Price, v.UnitsRatio,
    v.ProdGoodCode, v.ProdBatchNo, v.ProdBatchYear, v.LcnCodeS, v.LcnCodeS AS LcnCodeChap, v.RowDesc, v.BaseItemID, v.ItemRow,
    v.IdBaseRD, v.GoodCode AS MainGoodCode, v.LcnID
FROM GoodRecDlvV v
LEFT JOIN G_GoodBatch b ON b.FinancYear = v.BatchYear AND b.GoodCode = v.GoodCode AND b.BatchNo = v.BatchNo
LEFT JOIN GoodStock s ON s.FinancYear = v.FinancYear AND s.InvCode = v.InvCode AND s.GoodCode = v.GoodCode
    AND s.BatchNo = ISNULL(v.BatchNo, 0) AND s.BatchYear = ISNULL(v.BatchYear, v.FinancYear)
GO
-- Stock of a good in a warehouse for the year (one batch when a batch is given, else all of them).
CREATE FUNCTION dbo.INV_fnCalcSotck (@FinancYear nvarchar(4), @InvCode int, @GoodCode nvarchar(30), @BatchYear nvarchar(4), @BatchNo int)
RETURNS float
AS
BEGIN
    RETURN (SELECT ISNULL(SUM(Stock), 0) FROM GoodStock WHERE FinancYear = @FinancYear AND InvCode = @InvCode AND GoodCode = @GoodCode
        AND (@BatchNo IS NULL OR (BatchNo = @BatchNo AND BatchYear = @BatchYear)))
END
GO
-- The batches of a good with their stock in the warehouse (all warehouses: TotalStock).
CREATE PROCEDURE INV_SpBatchList @FinancYear nvarchar(4), @InvCode int, @GoodCode nvarchar(30), @BatchYear nvarchar(4)
AS
SELECT b.BatchNo, b.FinancYear AS batchyear, ISNULL(b.batchDsc, '') AS BatchDsc, b.strExpireDate,
    ISNULL((SELECT SUM(s.Stock) FROM GoodStock s WHERE s.FinancYear = @FinancYear AND s.InvCode = @InvCode AND s.GoodCode = b.GoodCode AND s.BatchNo = b.BatchNo AND s.BatchYear = b.FinancYear), 0) AS stock,
    ISNULL((SELECT SUM(s.Stock) FROM GoodStock s WHERE s.FinancYear = @FinancYear AND s.GoodCode = b.GoodCode AND s.BatchNo = b.BatchNo AND s.BatchYear = b.FinancYear), 0) AS TotalStock
FROM G_GoodBatch b
WHERE b.GoodCode = @GoodCode AND b.closed = 0 AND (@BatchYear IS NULL OR b.FinancYear = @BatchYear)
ORDER BY b.FinancYear, b.BatchNo
GO
-- Before a voucher is posted: a delivery may not take more than the warehouse holds (when the warehouse keeps stock control).
CREATE PROCEDURE RD_SpControlStock @idRD int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM GoodRecDlvH h JOIN Inventory i ON i.InvCode = h.InvCode
               WHERE h.idRD = @idRD AND h.RDType = 2 AND ISNULL(i.Stockflag, 0) = 1
                 AND EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = h.idRD GROUP BY d.GoodCode, d.BatchNo, d.BatchYear
                             HAVING SUM(d.Amount) > ISNULL((SELECT SUM(s.Stock) FROM GoodStock s WHERE s.FinancYear = h.FinancYear AND s.InvCode = h.InvCode
                                 AND s.GoodCode = d.GoodCode AND s.BatchNo = ISNULL(d.BatchNo, 0) AND s.BatchYear = ISNULL(d.BatchYear, h.FinancYear)), 0)))
    BEGIN
        RAISERROR (N'موجودي كالا براي اين تحويل كافي نيست', 16, 1)
        RETURN -2
    END
    RETURN 0
END
GO
-- Posts a saved voucher to the stock: receipts add, deliveries take.
CREATE PROCEDURE I_spDRInsert @idRD int, @SysCode smallint = NULL
AS
BEGIN
    DECLARE @Sign int
    SELECT @Sign = CASE WHEN RDType = 1 THEN 1 ELSE -1 END FROM GoodRecDlvH WHERE idRD = @idRD
    IF @Sign IS NULL
    BEGIN
        RAISERROR (N'سند پيدا نشد', 16, 1)
        RETURN -2
    END
    INSERT INTO GoodStock (FinancYear, InvCode, GoodCode, BatchNo, BatchYear, Stock, SecondStock)
    SELECT DISTINCT h.FinancYear, h.InvCode, d.GoodCode, ISNULL(d.BatchNo, 0), ISNULL(d.BatchYear, h.FinancYear), 0, 0
    FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
    WHERE d.idRD = @idRD AND NOT EXISTS (SELECT 1 FROM GoodStock s WHERE s.FinancYear = h.FinancYear AND s.InvCode = h.InvCode AND s.GoodCode = d.GoodCode
        AND s.BatchNo = ISNULL(d.BatchNo, 0) AND s.BatchYear = ISNULL(d.BatchYear, h.FinancYear))
    UPDATE GoodStock SET
        Stock = Stock + @Sign * (SELECT SUM(d.Amount) FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.GoodCode = GoodStock.GoodCode
            AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear),
        SecondStock = SecondStock + @Sign * (SELECT ISNULL(SUM(d.SecondAmount), 0) FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.GoodCode = GoodStock.GoodCode
            AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear)
    WHERE EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.FinancYear = GoodStock.FinancYear AND d.InvCode = GoodStock.InvCode
        AND d.GoodCode = GoodStock.GoodCode AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear)
    RETURN 0
END
GO
-- After posting: a voucher holds at least one line and no line without a positive amount, and lies in its warehouse's open period.
CREATE PROCEDURE RD_SpControl @idRD int
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM GoodRecDlv WHERE idRD = @idRD) OR EXISTS (SELECT 1 FROM GoodRecDlv WHERE idRD = @idRD AND Amount <= 0)
    BEGIN
        RAISERROR (N'اقلام سند ناقص است', 16, 1)
        RETURN -2
    END
    -- A voucher dated before its warehouse's open period lies in a closed period (frmInvClosing).
    IF EXISTS (SELECT 1 FROM GoodRecDlvH h JOIN INA_LastState s ON s.InvCode = h.InvCode WHERE h.idRD = @idRD AND h.RDDate < s.CalcFDate)
    BEGIN
        RAISERROR (N'عمليات انبار تا اين تاريخ بسته شده است', 16, 1)
        RETURN -2
    END
    RETURN 0
END
GO
-- Deletes a voucher (before it is saved again, or for good): its stock is taken back, then its lines and header go.
CREATE PROCEDURE I_spDeleteRecDlv @FinancYear nvarchar(4), @RDType smallint, @InvCode int, @RDNo int
AS
BEGIN
    DECLARE @idRD int, @Sign int
    SELECT @idRD = idRD, @Sign = CASE WHEN RDType = 1 THEN -1 ELSE 1 END FROM GoodRecDlvH
    WHERE FinancYear = @FinancYear AND RDType = @RDType AND InvCode = @InvCode AND RDNo = @RDNo
    IF @idRD IS NULL RETURN 0
    UPDATE GoodStock SET
        Stock = Stock + @Sign * (SELECT SUM(d.Amount) FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.GoodCode = GoodStock.GoodCode
            AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear),
        SecondStock = SecondStock + @Sign * (SELECT ISNULL(SUM(d.SecondAmount), 0) FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.GoodCode = GoodStock.GoodCode
            AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear)
    WHERE EXISTS (SELECT 1 FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.FinancYear = GoodStock.FinancYear AND d.InvCode = GoodStock.InvCode
        AND d.GoodCode = GoodStock.GoodCode AND ISNULL(d.BatchNo, 0) = GoodStock.BatchNo AND ISNULL(d.BatchYear, d.FinancYear) = GoodStock.BatchYear)
    DELETE FROM GoodRecDlv WHERE idRD = @idRD
    DELETE FROM GoodRecDlvH WHERE idRD = @idRD
    RETURN 0
END
GO
-- Transport details of a delivery (frmTransInfo); the caller names the voucher by number, year and warehouse.
CREATE PROCEDURE I_spDRTransInfo @Driver nvarchar(100), @BarNo nvarchar(50), @Cost float, @Distance int, @Machine nvarchar(100), @Plak nvarchar(50),
    @RDNo int, @FinancYear nvarchar(4), @InvCode int, @RDType smallint = 2
AS
UPDATE GoodRecDlvH SET Driver = @Driver, BarNo = @BarNo, Cost = @Cost, Distance = @Distance, Machine = @Machine, Plak = @Plak
WHERE RDType = @RDType AND RDNo = @RDNo AND FinancYear = @FinancYear AND InvCode = @InvCode
GO
-- Vouchers made on the lines of another voucher (its lines' IdBaseRD): such a base voucher may not be changed or deleted.
CREATE VIEW I_vwDlvRecCheck
AS
SELECT DISTINCT b.RDType, b.FinancYear, b.RDNo, b.InvCode, c.RDType AS DRType, c.FinancYear AS DRFinancYear, c.RDNo AS DRNo, c.InvCode AS DRInvCode, i.InvName AS DRInvName
FROM GoodRecDlv b
JOIN GoodRecDlv c ON c.idBaseRD = b.RD_UID AND c.idRD <> b.idRD
LEFT JOIN Inventory i ON i.InvCode = c.InvCode
GO
-- 013 archive viewer
-- Every cheque with its last status change up to @Date (frmDataView mode 5 filters on StatusDate, ReceiveNo and StatusCode).
CREATE FUNCTION dbo.rcp_grPayCheqLastStatus (@Date int)
RETURNS TABLE
AS
RETURN (
SELECT D.DevName, R.FinancYear, R.CheqNo, R.strCheqDate AS StrCheqDate, R.Account, R.Price, R.ReceiveNo, R.DetailCode2 AS DetailCode, DB.DetailAccDesc,
       (SELECT TOP 1 I.DetailCode1 FROM RecPayItem I WHERE I.idRP = R.idRP ORDER BY I.idRow) AS DetailCode1,
       (SELECT TOP 1 DP.DetailAccDesc FROM RecPayItem I JOIN A_DetailAccIdent DP ON DP.DetailAccCode = I.DetailCode1 WHERE I.idRP = R.idRP ORDER BY I.idRow) AS DetailAccDesc1,
       S.Description, S.SerialNo, T.StatusName, S.StrStatusDate, NULL AS StatusTime, S.TempDocNo AS docNo, U.UserName, R.BankName, S.StatusDate, S.StatusCode
FROM RecPay R
JOIN R_Device D ON D.DevID = R.DevID AND D.DevType = 1
JOIN R_RPStatus S ON S.idStatus = (SELECT TOP 1 S2.idStatus FROM R_RPStatus S2 WHERE S2.idRP = R.idRP AND ISNULL(S2.StatusDate, 0) <= @Date ORDER BY S2.StatusDate DESC, S2.idStatus DESC)
LEFT JOIN R_StatusType T ON T.DevID = S.DevID AND T.StatusCode = S.StatusCode
LEFT JOIN A_DetailAccIdent DB ON DB.DetailAccCode = R.DetailCode2
LEFT JOIN R_RPStatusHeader SH ON SH.idRPS = S.idRPS
LEFT JOIN Z_Users U ON U.UserCode = SH.UserCode
)
GO
-- Lines of base documents (GoodRDBase, base class 3) as bases of receipts/deliveries and as frmGRDB's grid, with what vouchers already took of them.
CREATE VIEW G_GRD_vwBase
AS
SELECT v.BaseId AS Id, v.idGRDB, v.TypeNo, v.TypeDsc, v.FinancYear, v.RDBaseNo, v.InvCode, v.BaseDate, v.StrDate, v.DetailCode1, v.DetailCode2,
    v.ItemRow, v.ItemRow AS BaseItemRow, v.GoodCode, v.GoodName, g.CountUnit, v.Amount, v.SecondAmount, v.Fee, v.RowDesc, v.BatchNo, v.BatchYear,
    v.CompAmount AS compeletedAmount
FROM GoodRDBaseV v
LEFT JOIN Good g ON g.GoodCode = v.GoodCode
GO
-- Change logs that frmGoodInOut and frmDocumentRecodring show through frmDataView: a header row per insert (Ins), update (Up) or delete (Del); the lines as they were written.
-- No identity columns here: the screens read a saved row's id back with @@identity, which would return a trigger-kept row's.
CREATE TABLE Z_ArchGoodRecDlvH (
    actionDate datetime NOT NULL DEFAULT GETDATE(),
    UserCode int NULL,
    hostName nvarchar(128) NULL,
    appName nvarchar(128) NULL,
    SAction nvarchar(3) NOT NULL,
    RDType smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    RDNo int NOT NULL,
    StrDate nvarchar(10) NULL,
    TypeNo smallint NULL,
    Description nvarchar(500) NULL,
    SerialNo nvarchar(50) NULL,
    BaseTypeNo smallint NULL,
    BaseYear nvarchar(4) NULL,
    BaseNo int NULL,
    DetailCode int NULL,
    PrjDetCode int NULL,
    RecDeliver nvarchar(100) NULL,
    Driver nvarchar(100) NULL,
    BarNo nvarchar(50) NULL,
    Cost float NULL,
    Distance int NULL,
    Machine nvarchar(100) NULL,
    Plak nvarchar(50) NULL,
    InsertDate datetime NULL
)
GO
CREATE TABLE Z_ArchGoodRecDlv (
    actionDate datetime NOT NULL DEFAULT GETDATE(),
    RDType smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    RDNo int NOT NULL,
    ItemRow int NULL,
    GoodCode nvarchar(30) NULL,
    Amount float NULL,
    SecondAmount float NULL,
    Price float NULL,
    BaseTypeNo smallint NULL,
    BaseYear nvarchar(4) NULL,
    BaseNo int NULL
)
GO
CREATE TABLE Z_ArchA_AccDocuments (
    actionDate datetime NOT NULL DEFAULT GETDATE(),
    userId nvarchar(50) NULL,
    hostName nvarchar(128) NULL,
    appName nvarchar(128) NULL,
    SAction nvarchar(3) NOT NULL,
    AutoFlag tinyint NULL,
    DocStatus smallint NULL,
    FinancYear nvarchar(4) NOT NULL,
    TempDocNo int NOT NULL,
    AlDocNo int NULL,
    TotalDocNo int NULL,
    StrDocDate nvarchar(10) NULL,
    InsertDate datetime NULL,
    SystemCode smallint NULL,
    UserCode int NULL,
    DocOpCode int NULL,
    DocDesc nvarchar(500) NULL
)
GO
CREATE TRIGGER Z_trArchGoodRecDlvH ON GoodRecDlvH AFTER INSERT, UPDATE, DELETE
AS
BEGIN
    INSERT INTO Z_ArchGoodRecDlvH (UserCode, hostName, appName, SAction, RDType, FinancYear, InvCode, RDNo, StrDate, TypeNo, Description, SerialNo, DetailCode, PrjDetCode, RecDeliver, Driver, BarNo, Cost, Distance, Machine, Plak, InsertDate)
    SELECT UserCode, HOST_NAME(), APP_NAME(), CASE WHEN EXISTS (SELECT 1 FROM deleted) THEN 'Up' ELSE 'Ins' END, RDType, FinancYear, InvCode, RDNo, StrDate, TypeNo, Description, SerialNo, DetailCode, PrjDetCode, RecDeliver, Driver, BarNo, Cost, Distance, Machine, Plak, InsertDate FROM inserted
    INSERT INTO Z_ArchGoodRecDlvH (UserCode, hostName, appName, SAction, RDType, FinancYear, InvCode, RDNo, StrDate, TypeNo, Description, SerialNo, DetailCode, PrjDetCode, RecDeliver, Driver, BarNo, Cost, Distance, Machine, Plak, InsertDate)
    SELECT UserCode, HOST_NAME(), APP_NAME(), 'Del', RDType, FinancYear, InvCode, RDNo, StrDate, TypeNo, Description, SerialNo, DetailCode, PrjDetCode, RecDeliver, Driver, BarNo, Cost, Distance, Machine, Plak, InsertDate FROM deleted WHERE NOT EXISTS (SELECT 1 FROM inserted)
END
GO
CREATE TRIGGER Z_trArchGoodRecDlv ON GoodRecDlv AFTER INSERT, UPDATE, DELETE
AS
BEGIN
    INSERT INTO Z_ArchGoodRecDlv (RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, SecondAmount, Price, BaseTypeNo, BaseYear, BaseNo)
    SELECT RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, SecondAmount, Price, BaseTypeNo, BaseYear, BaseNo FROM inserted
END
GO
CREATE TRIGGER Z_trArchA_AccDocuments ON A_AccDocuments AFTER INSERT, UPDATE, DELETE
AS
BEGIN
    INSERT INTO Z_ArchA_AccDocuments (userId, hostName, appName, SAction, AutoFlag, DocStatus, FinancYear, TempDocNo, AlDocNo, TotalDocNo, StrDocDate, InsertDate, SystemCode, UserCode, DocOpCode, DocDesc)
    SELECT U.UserID, HOST_NAME(), APP_NAME(), CASE WHEN EXISTS (SELECT 1 FROM deleted) THEN 'Up' ELSE 'Ins' END, i.AutoFlag, i.DocStatus, i.FinancYear, i.TempDocNo, i.AlDocNo, i.TotalDocNo, i.strDocDate, i.InsertDate, i.SystemCode, i.UserCode, i.DocOpCode, i.DocDesc
    FROM inserted i LEFT JOIN Z_Users U ON U.UserCode = i.UserCode
    INSERT INTO Z_ArchA_AccDocuments (userId, hostName, appName, SAction, AutoFlag, DocStatus, FinancYear, TempDocNo, AlDocNo, TotalDocNo, StrDocDate, InsertDate, SystemCode, UserCode, DocOpCode, DocDesc)
    SELECT U.UserID, HOST_NAME(), APP_NAME(), 'Del', d.AutoFlag, d.DocStatus, d.FinancYear, d.TempDocNo, d.AlDocNo, d.TotalDocNo, d.strDocDate, d.InsertDate, d.SystemCode, d.UserCode, d.DocOpCode, d.DocDesc
    FROM deleted d LEFT JOIN Z_Users U ON U.UserCode = d.UserCode WHERE NOT EXISTS (SELECT 1 FROM inserted)
END
GO
-- 013 warehouse receipt
-- Where each warehouse's inventory accounting stands: vouchers dated before CalcFDate lie in a closed period (Tools.invaccend, BackPeriodEnd).
CREATE TABLE INA_LastState (
    InvCode smallint NOT NULL PRIMARY KEY,
    CalcFDate int NOT NULL DEFAULT 0
)
GO
-- Voucher lines an invoice was issued on (FactItem1.RD_UID) and its number; only these two, as callers join it to GoodRecDlv and filter by its columns.
CREATE VIEW factBilled
AS
SELECT RD_UID, FactNo FROM FactItem1 WHERE RD_UID IS NOT NULL
GO
-- May a voucher of the warehouse in the year still change: Mode 11 (12) when a later year holds a receipt (delivery) of the warehouse carrying this year's lines (BaseYear),
-- 21 when a stocktaking of the warehouse in the year is dated after the voucher's date (@Date, yyyy/mm/dd), else 0.
CREATE PROCEDURE I_AllowChangeGLVH @FinancYear nvarchar(4), @InvCode int, @Date nvarchar(10)
AS
SELECT CASE WHEN EXISTS (SELECT 1 FROM GoodRecDlv WHERE InvCode = @InvCode AND RDType = 1 AND FinancYear > @FinancYear AND BaseYear = @FinancYear) THEN 11
            WHEN EXISTS (SELECT 1 FROM GoodRecDlv WHERE InvCode = @InvCode AND RDType = 2 AND FinancYear > @FinancYear AND BaseYear = @FinancYear) THEN 12
            WHEN EXISTS (SELECT 1 FROM I_InvVerify WHERE InvCode = @InvCode AND FinancYear = @FinancYear AND ToDate > dbo.DtoN(@Date)) THEN 21
            ELSE 0 END AS Mode
GO
-- 011's order entry: stock of each good in each warehouse and year by its batches' expiry band (G_GoodBatch.ExpireType; 0 none), from the vouchers' rows.
CREATE VIEW GoodStock_TypeExp
AS
SELECT h.FinancYear, h.InvCode, d.GoodCode, CAST(ISNULL(b.ExpireType, 0) AS int) AS TypeExp,
       CAST(SUM((-2 * h.RDType + 3) * d.Amount) AS decimal(18, 3)) AS Stock, CAST(0 AS decimal(18, 3)) AS secondUnitStock,
       CAST(SUM((-2 * h.RDType + 3) * ISNULL(d.Price, 0)) AS decimal(18, 2)) AS Price
FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
LEFT JOIN G_GoodBatch b ON b.FinancYear = ISNULL(d.BatchYear, h.FinancYear) AND b.GoodCode = d.GoodCode AND b.BatchNo = d.BatchNo
GROUP BY h.FinancYear, h.InvCode, d.GoodCode, ISNULL(b.ExpireType, 0)
GO
-- 003 TTAC (here, after the vouchers' tables): each warehouse voucher with its send log (none yet, or sent and not answered: ResponseResult null) and its warehouse's name.
CREATE VIEW v_idm_supplychain_goodRecDelvH
AS
SELECT h.idRD, CAST(h.FinancYear AS int) AS FinancYear, h.TypeNo, h.RDNo, l.DateTimeCreated, l.DateTimeModified, l.ResponseMessage, l.ResponseResult, h.InvCode, v.InvName
FROM GoodRecDlvH h
LEFT JOIN Idm_SupplyChain_TTAC_Receiving_Logs l ON l.idRD = h.idRD
LEFT JOIN Inventory v ON v.InvCode = h.InvCode
GO
-- 003 TTAC: a warehouse voucher's lines with their header.
CREATE VIEW Inv_grCompleteRecDlv3
AS
SELECT h.idRD, h.RDType, h.FinancYear, h.InvCode, h.RDNo, h.TypeNo, h.RDDate, h.StrDate, h.DetailCode, d.ItemRow, d.GoodCode, d.Amount, d.BatchNo, d.BatchYear
FROM GoodRecDlvH h
JOIN GoodRecDlv d ON d.idRD = h.idRD
GO
