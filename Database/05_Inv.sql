-- Inv (005) and Sale (006) distribution screens (frmDist): delivery state of each sale invoice (TypeNo 12).
CREATE TABLE FactDeliveries (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    idFact int NOT NULL,
    STATUS smallint NULL,
    StrDate datetime NULL,
    latitude float NULL,
    longitude float NULL,
    receiver nvarchar(100) NULL,
    visitor int NULL,
    rejectReason nvarchar(200) NULL,
    cashDelivery bit NULL,
    invCode smallint NULL,
    rewardNo int NULL,
    SIGN nvarchar(max) NULL,
    SmsStatus bit NULL,
    TimeSend nvarchar(10) NULL,
    DeliverNumber nvarchar(50) NULL,
    HasReject bit NULL,
    CompeletDeliver bit NULL,
    Descreption nvarchar(400) NULL,
    LocationStatus smallint NULL,
    Sender nvarchar(100) NULL,
    HasAccounting bit NULL,
    PRIMARY KEY (TypeNo, FinancYear, idFact)
)
GO
-- Distribution runs per year and branch; frmDist reads the last number.
CREATE TABLE Distribute (
    id int NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    PRIMARY KEY (id, FinancYear, InvCode)
)
GO
-- Supply sources of goods edited in frmFormula (its grid takes the columns by name; ID is typed by the user).
CREATE TABLE I_GoodSource (
    ID int NOT NULL PRIMARY KEY,
    description nvarchar(200) NULL,
    PreparWeek float NULL,
    AddPreparWeek float NULL,
    cof float NULL,
    PrepareDif float NULL
)
GO
-- Requests (base documents, TypeNo 1805 customer request, 1801 approved request) written by frmGRDBchildGrid and 013's base screens; rows keyed by TypeNo, FinancYear, RDBaseNo.
IF OBJECT_ID('GRDBHeader') IS NULL
CREATE TABLE GRDBHeader (
    idGRDB int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    RDBaseNo int NOT NULL,
    BaseDate int NULL,
    StrDate nvarchar(10) NULL,
    DetailCode1 int NULL,
    DetailCode2 int NULL,
    InvCode smallint NULL,
    UserCode int NULL,
    TGCode smallint NULL,
    SerialNo nvarchar(50) NULL,
    Description nvarchar(500) NULL,
    Margin float NULL,
    CompFlag bit NOT NULL DEFAULT 0,
    BaseNo int NULL,
    UNIQUE (TypeNo, FinancYear, RDBaseNo)
)
GO
IF OBJECT_ID('GoodRDBase') IS NULL
CREATE TABLE GoodRDBase (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    RDBaseNo int NOT NULL,
    ItemRow int NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NULL,
    SecondAmount float NULL,
    Fee float NULL,
    ItemDesc1 nvarchar(200) NULL,
    ItemDesc2 nvarchar(200) NULL,
    ItemDesc5 nvarchar(200) NULL,
    RowDesc nvarchar(500) NULL,
    BatchYear nvarchar(4) NULL,
    BatchNo int NULL
)
GO
-- Name of a base type (BaseType is made by a later script, so views reach it through this function).
CREATE FUNCTION dbo.G_fnBaseTypeDsc (@TypeNo smallint)
RETURNS nvarchar(50)
AS
BEGIN
    RETURN (SELECT TypeDsc FROM BaseType WHERE TypeNo = @TypeNo)
END
GO
-- What receipt/delivery lines (GoodRecDlv, made by a later script) have moved against base row @Id.
CREATE FUNCTION dbo.G_fnBaseItemComp (@Id int)
RETURNS float
AS
BEGIN
    RETURN (SELECT ISNULL(SUM(Amount), 0) FROM GoodRecDlv WHERE BaseItemID = @Id)
END
GO
-- Whether a base type lets receipts/deliveries update the moved amount of its rows (BaseType.CompleteAmountUpdateFlag).
CREATE FUNCTION dbo.G_fnBaseTypeCompUpdate (@TypeNo smallint)
RETURNS bit
AS
BEGIN
    RETURN (SELECT CompleteAmountUpdateFlag FROM BaseType WHERE TypeNo = @TypeNo)
END
GO
-- Request rows with their header and good (frmFactAuto shows them per idGRDB); CompAmount: what receipts/deliveries have already moved against the row.
CREATE VIEW GoodRDBaseV
AS
SELECT B.Id AS BaseId, B.Id, H.idGRDB, H.idGRDB AS BaseIdGRDB, B.TypeNo, dbo.G_fnBaseTypeDsc(B.TypeNo) AS TypeDsc, B.FinancYear, B.RDBaseNo, H.InvCode, H.DetailCode1, H.DetailCode2,
       H.BaseDate, H.StrDate, H.CompFlag, dbo.G_fnBaseItemComp(B.Id) AS CompAmount,
       B.ItemRow, B.GoodCode, G.GoodName, B.Amount, B.SecondAmount, B.Fee, B.ItemDesc1, B.ItemDesc2, B.ItemDesc5, B.RowDesc,
       H.Description, H.TGCode, H.BaseNo, B.BatchYear, B.BatchNo, dbo.G_fnBaseItemComp(B.Id) AS CompeletedAmount,
       CASE WHEN dbo.G_fnBaseItemComp(B.Id) > ISNULL(B.Amount, 0) THEN dbo.G_fnBaseItemComp(B.Id) - ISNULL(B.Amount, 0) ELSE 0 END AS CompOverAmount,
       ISNULL(dbo.G_fnBaseTypeCompUpdate(B.TypeNo), 0) AS CompleteAmountUpdateFlag
FROM GoodRDBase B
JOIN GRDBHeader H ON H.TypeNo = B.TypeNo AND H.FinancYear = B.FinancYear AND H.RDBaseNo = B.RDBaseNo
LEFT JOIN Good G ON G.GoodCode = B.GoodCode
GO
-- Effect of a base type on the logical stock (BaseType.LogicStock: +1 expected in, -1 promised out, 0 none).
CREATE FUNCTION dbo.G_fnBaseTypeLogic (@TypeNo smallint)
RETURNS smallint
AS
BEGIN
    RETURN (SELECT ISNULL(LogicStock, 0) FROM BaseType WHERE TypeNo = @TypeNo)
END
GO
-- frmLogicalStock: per good (code like @GoodCode), the stock of the year holding @TillDate beside the logical stock, which adds the open
-- (not completed) base rows dated before @TillDate by their type's LogicStock sign; @OnlyDiff = 1 keeps the goods where the two differ.
CREATE PROCEDURE dbo.I_SpLogicalStock @TillDate int, @GoodCode nvarchar(30), @OnlyDiff int
AS
SELECT GoodCode, GoodName, Stock, AddAmount, SubAmount, Stock + AddAmount - SubAmount AS LogicalStock
FROM (SELECT G.GoodCode, G.GoodName,
             ISNULL((SELECT SUM(S.Stock) FROM GoodStock S JOIN A_FinancYearInf Y ON Y.FinancYear = S.FinancYear
                     WHERE S.GoodCode = G.GoodCode AND @TillDate BETWEEN Y.StartDate AND Y.EndDate), 0) AS Stock,
             ISNULL((SELECT SUM(V.Amount - V.CompAmount) FROM GoodRDBaseV V WHERE V.GoodCode = G.GoodCode AND V.CompFlag = 0 AND V.BaseDate < @TillDate
                     AND dbo.G_fnBaseTypeLogic(V.TypeNo) = 1), 0) AS AddAmount,
             ISNULL((SELECT SUM(V.Amount - V.CompAmount) FROM GoodRDBaseV V WHERE V.GoodCode = G.GoodCode AND V.CompFlag = 0 AND V.BaseDate < @TillDate
                     AND dbo.G_fnBaseTypeLogic(V.TypeNo) = -1), 0) AS SubAmount
      FROM Good G
      WHERE G.GoodCode LIKE ISNULL(@GoodCode, '') + '%') X
WHERE @OnlyDiff = 0 OR AddAmount <> SubAmount
ORDER BY GoodCode
GO
-- frmStockMod: rebuilds the stock of year @FinancYear (one warehouse when @InvCode is given) from its receipt (RDType 1) and delivery lines.
CREATE PROCEDURE dbo.imu_spUpdateGoodStock @FinancYear nvarchar(4), @InvCode int = NULL
AS
BEGIN
    DELETE FROM GoodStock WHERE FinancYear = @FinancYear AND (@InvCode IS NULL OR InvCode = @InvCode)
    INSERT INTO GoodStock (FinancYear, InvCode, GoodCode, BatchNo, BatchYear, Stock, SecondStock)
    SELECT h.FinancYear, h.InvCode, d.GoodCode, ISNULL(d.BatchNo, 0), ISNULL(d.BatchYear, h.FinancYear),
           SUM(CASE WHEN h.RDType = 1 THEN d.Amount ELSE -d.Amount END), SUM(CASE WHEN h.RDType = 1 THEN ISNULL(d.SecondAmount, 0) ELSE -ISNULL(d.SecondAmount, 0) END)
    FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
    WHERE h.FinancYear = @FinancYear AND (@InvCode IS NULL OR h.InvCode = @InvCode)
    GROUP BY h.FinancYear, h.InvCode, d.GoodCode, ISNULL(d.BatchNo, 0), ISNULL(d.BatchYear, h.FinancYear)
END
GO
-- Voucher lines of the types that take a price estimate (frmEstRep: filtered by RDDate, RDType, RDNo, InvCode, TypeNo, Fee; Estimated once an estimate voucher is linked).
CREATE VIEW INA_vwEstimatableRec
AS
SELECT T.RecDlvTypeDsc, I.InvName, H.RDNo, H.StrDate, CAST(CASE WHEN H.idEstDoc IS NULL THEN 0 ELSE 1 END AS bit) AS Estimated,
       G.GoodName, D.Amount, H.InvCode, D.Fee, H.RDType, H.TypeNo, H.RDDate, D.GoodCode, H.FinancYear
FROM GoodRecDlvH H
JOIN GoodRecDlv D ON D.idRD = H.idRD
JOIN GoodRDType T ON T.RDType = H.RDType AND T.RecDlvType = H.TypeNo AND T.estimate = 1
LEFT JOIN Inventory I ON I.InvCode = H.InvCode
LEFT JOIN Good G ON G.GoodCode = D.GoodCode
GO
-- Sales circulars in force on @Date for each branch of their branch class (none: every branch): the credit terms (days*count),
-- the rial awards and the count awards of each good, one row per circular; a request's terms pair them by the circular's Aref.
CREATE FUNCTION dbo.GetLastGCredit (@Date int)
RETURNS TABLE
AS
RETURN (SELECT H.AId, H.Aref, I.InvCode, D.GoodCode, D.gaward, D.gcount FROM GoodCreditH H JOIN GoodCredit D ON D.AId = H.AId
        JOIN Inventory I ON H.InvClass IS NULL OR I.InvClass = H.InvClass WHERE @Date BETWEEN H.FromDate AND H.ToDate)
GO
CREATE FUNCTION dbo.GetLastGAwardR (@Date int)
RETURNS TABLE
AS
RETURN (SELECT H.AId, H.Aref, I.InvCode, D.GoodCode, D.gaward, D.gcount FROM GoodAwardRH H JOIN GoodAwardR D ON D.AId = H.AId
        JOIN Inventory I ON H.InvClass IS NULL OR I.InvClass = H.InvClass WHERE @Date BETWEEN H.FromDate AND H.ToDate)
GO
CREATE FUNCTION dbo.GetLastGAward (@Date int)
RETURNS TABLE
AS
RETURN (SELECT H.AId, H.Aref, I.InvCode, D.GoodCode, D.gaward, D.gcount FROM GoodAwardH H JOIN GoodAward D ON D.AId = H.AId
        JOIN Inventory I ON H.InvClass IS NULL OR I.InvClass = H.InvClass WHERE @Date BETWEEN H.FromDate AND H.ToDate)
GO
-- The credit terms a sales request (frmGRDBchildGrid) offers for each good of branch @InvCode on @Date: ItemDesc1 the credit
-- (days*count), ItemDesc2 the rial award and ItemDesc5 the count award of the same circular (Aref), latest circular first.
CREATE PROCEDURE dbo.Darkhastdata @Date int, @InvCode int
AS
SELECT GC.GoodCode, CAST(GC.gaward AS varchar(8)) + '*' + CAST(GC.gcount AS varchar(5)) AS ItemDesc1,
       CAST(GA.gaward AS varchar(8)) + '*' + CAST(GA.gcount AS varchar(5)) AS ItemDesc2,
       CAST(GAN.gaward AS varchar(8)) + '*' + CAST(GAN.gcount AS varchar(5)) AS ItemDesc5, GC.GoodCode AS BGoodCode
FROM GetLastGCredit(@Date) GC
LEFT OUTER JOIN GetLastGAwardR(@Date) GA ON GC.Aref = GA.Aref AND GC.GoodCode = GA.GoodCode AND GA.InvCode = GC.InvCode
LEFT OUTER JOIN GetLastGAward(@Date) GAN ON GC.Aref = GAN.Aref AND GC.GoodCode = GAN.GoodCode AND GAN.InvCode = GC.InvCode
WHERE GC.InvCode = @InvCode
ORDER BY GC.AId DESC
GO
-- Header of a base document (frmGRDBchildGrid: TypeNo 1805): @Cols/@Vals are the caller's column and value lists; number @RDBaseNo,
-- or (0) the next number of the type and year. The caller reads the row back through @@IDENTITY.
CREATE PROCEDURE dbo.G_spInsertHeader @TypeNo smallint, @FinancYear nvarchar(4), @Cols nvarchar(4000), @Vals nvarchar(4000), @RDBaseNo int
AS
BEGIN
    IF ISNULL(@RDBaseNo, 0) = 0
        SELECT @RDBaseNo = ISNULL(MAX(RDBaseNo), 0) + 1 FROM GRDBHeader WHERE TypeNo = @TypeNo AND FinancYear = @FinancYear
    DECLARE @sql nvarchar(4000)
    SET @sql = N'INSERT INTO GRDBHeader (' + @Cols + N', RDBaseNo) VALUES (' + @Vals + N', ' + CAST(@RDBaseNo AS nvarchar(20)) + N')'
    EXEC (@sql)
END
GO
-- Before a base document is deleted (frmGRDBchildGrid): refused once an invoice was issued on it.
CREATE PROCEDURE dbo.G_spDeleteUseProg @FinancYear nvarchar(4), @RDBaseNo int, @TypeNo smallint
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Fact_ref R JOIN GRDBHeader H ON H.idGRDB = R.idGRDB WHERE H.TypeNo = @TypeNo AND H.FinancYear = @FinancYear AND H.RDBaseNo = @RDBaseNo)
    BEGIN
        RAISERROR(N'براي اين درخواست فاکتور صادر شده است', 16, 1)
        RETURN -2
    END
END
GO
-- Goods with the type of their category (frmServices looks a code up here: catType 3 are services).
CREATE VIEW GoodCat
AS
SELECT G.*, C.CatName, C.CatType FROM Good G JOIN GoodCategory C ON C.CatCode = G.CatCode
GO
-- Services: the goods of the categories of type 3 (frmServices' list, the services search).
CREATE VIEW GoodS
AS
SELECT G.*, C.CatName FROM Good G JOIN GoodCategory C ON C.CatCode = G.CatCode WHERE C.CatType = 3
GO
-- frmDiffrenceStock: per good of warehouse @InvCode in year @FinancYear, the stock the program keeps (GoodStock) beside the sum of its
-- receipts less deliveries, where the two differ.
CREATE PROCEDURE dbo.Z_diffrenceStock_Amount @FinancYear nvarchar(4), @InvCode int
AS
SELECT X.GoodCode, X.Stock, X.InOut, X.Stock - X.InOut AS Diff, G.GoodName, G.CountUnit
FROM (SELECT GoodCode, SUM(Stock) AS Stock, SUM(InOut) AS InOut
      FROM (SELECT S.GoodCode, S.Stock, 0 AS InOut FROM GoodStock S WHERE S.FinancYear = @FinancYear AND S.InvCode = @InvCode
            UNION ALL
            SELECT D.GoodCode, 0, CASE WHEN H.RDType = 1 THEN D.Amount ELSE -D.Amount END FROM GoodRecDlv D JOIN GoodRecDlvH H ON H.idRD = D.idRD
            WHERE H.FinancYear = @FinancYear AND H.InvCode = @InvCode) U
      GROUP BY GoodCode) X
LEFT JOIN Good G ON G.GoodCode = X.GoodCode
WHERE X.Stock <> X.InOut
ORDER BY X.GoodCode
GO
-- A batch of a good with the good's name and unit (frmBatch looks a batch up by good, year and number).
CREATE VIEW G_vwGoodBatchV
AS
SELECT B.*, G.GoodName, G.CountUnit
FROM G_GoodBatch B
LEFT JOIN Good G ON G.GoodCode = B.GoodCode
GO
-- Stock of each good at each location (frmLocationUpdate): receipt lines (RDType 1) less delivery lines placed at the location, the date of the
-- last line; a location that holds nothing is listed once with no year, good or stock.
CREATE VIEW GoodStock_Lcn
AS
SELECT S.FinancYear, ISNULL(S.InvCode, L.InvCode) AS InvCode, S.GoodCode, G.GoodName, L.LcnID, L.LcnCode, L.LcnName, L.LcnHeight, L.LcnWidth, L.LcnLength,
       CAST(NULL AS float) AS GHeight, CAST(NULL AS float) AS GWidth, CAST(NULL AS float) AS GLength, S.Stock, dbo.NtoD(S.LastDate) AS LastDate
FROM I_Location L
LEFT JOIN (SELECT D.FinancYear, D.InvCode, D.GoodCode, D.LcnID, SUM(CASE WHEN D.RDType = 1 THEN D.Amount ELSE -D.Amount END) AS Stock, MAX(H.RDDate) AS LastDate
           FROM GoodRecDlv D JOIN GoodRecDlvH H ON H.idRD = D.idRD
           WHERE D.LcnID IS NOT NULL
           GROUP BY D.FinancYear, D.InvCode, D.GoodCode, D.LcnID) S ON S.LcnID = L.LcnID
LEFT JOIN Good G ON G.GoodCode = S.GoodCode
GO
-- Receipt/delivery lines of year @FinancYear with their location (frmLocationUpdate): of one document (@RDType, @InvCode, @RDNo) or of the goods
-- like @GoodCode in @InvCode; -1 takes every type, store or number; dates @FDate..@TDate (0 or less: open). StockLine is left for the screen's running stock.
-- @BatchSel (the screen's per good / per batch choice) only changes which of the columns the screen shows.
CREATE FUNCTION dbo.inv_fnRDGoodLocation (@FinancYear nvarchar(4), @RDType int, @BatchSel int, @InvCode int, @RDNo int, @GoodCode nvarchar(30), @FDate int, @TDate int)
RETURNS TABLE
AS
RETURN (
SELECT H.RDType, H.TypeNo, CASE WHEN H.RDType = 1 THEN N'رسيد' ELSE N'حواله' END AS RecDlvTypeDsc, H.StrDate AS strDate, D.InvCode, I.InvName, D.RDNo,
       D.idRD AS IdRD, D.RD_UID, D.GoodCode, G.GoodName, D.BatchYear, D.BatchNo, L.LcnCode, D.LcnID, B.batchDsc, D.Amount, 0 AS StockLine,
       B.Description AS batchDscDest, B.strExpireDate, G.GID AS Gid, GG.GName
FROM GoodRecDlv D
JOIN GoodRecDlvH H ON H.idRD = D.idRD
LEFT JOIN Inventory I ON I.InvCode = D.InvCode
LEFT JOIN Good G ON G.GoodCode = D.GoodCode
LEFT JOIN GoodGroup GG ON GG.GID = G.GID
LEFT JOIN I_Location L ON L.LcnID = D.LcnID
LEFT JOIN G_GoodBatch B ON B.FinancYear = D.BatchYear AND B.GoodCode = D.GoodCode AND B.BatchNo = D.BatchNo
WHERE D.FinancYear = @FinancYear AND (@RDType = -1 OR D.RDType = @RDType) AND (@InvCode = -1 OR D.InvCode = @InvCode)
  AND (@RDNo = -1 OR D.RDNo = @RDNo) AND D.GoodCode LIKE @GoodCode
  AND (ISNULL(@FDate, 0) <= 0 OR H.RDDate >= @FDate) AND (ISNULL(@TDate, 0) <= 0 OR H.RDDate <= @TDate)
)
GO
-- A good's code from its feature values (FrmGoodGen "تولید کد کالا براساس ویژگی ها", frmGood's new code): nothing in the suite keeps a code per
-- feature value, so the code is the values themselves side by side, in the order passed; the callers check its length (18) and its duplicates.
CREATE FUNCTION dbo.GoodCodeGen (@Spec1 nvarchar(100), @OtherT8 nvarchar(100), @Spec6 nvarchar(100), @Spec7 nvarchar(100), @Spec8 nvarchar(100),
    @Spec9 nvarchar(100), @Spec10 nvarchar(100), @Spec15 nvarchar(100), @Spec14 nvarchar(100))
RETURNS nvarchar(900)
AS
BEGIN
    RETURN ISNULL(@Spec1, N'') + ISNULL(@OtherT8, N'') + ISNULL(@Spec6, N'') + ISNULL(@Spec7, N'') + ISNULL(@Spec8, N'') + ISNULL(@Spec9, N'') + ISNULL(@Spec10, N'')
        + ISNULL(@Spec15, N'') + ISNULL(@Spec14, N'')
END
GO
