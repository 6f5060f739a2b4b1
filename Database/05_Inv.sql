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
