-- Mali (012) and the shared voucher screens of RP (007): accounts, vouchers, drafts and the four trial-balance levels.
CREATE TABLE A_TotalAccIdent (
    TotalAccCode int NOT NULL PRIMARY KEY,
    TotalAccDesc nvarchar(200) NOT NULL,
    SubGrpCode int NULL,
    AccNature smallint NOT NULL DEFAULT 0
)
GO
-- AccCondition, AccCondition2, AccCondition3: whether a line on the account needs a detail account 1, 2 (cost centre), 3.
CREATE TABLE A_AstAccIdent (
    AstAccCode int NOT NULL PRIMARY KEY,
    AstAccDesc nvarchar(200) NOT NULL,
    TotalAccCode int NULL,
    AccCondition smallint NOT NULL DEFAULT 0,
    AccCondition2 smallint NOT NULL DEFAULT 0,
    AccCondition3 smallint NOT NULL DEFAULT 0,
    AutoDocflag bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE A_AccDocuments (
    FinancYear nvarchar(4) NOT NULL,
    TempDocNo int NOT NULL,
    DocDesc nvarchar(500) NULL,
    DocDate int NOT NULL,
    strDocDate nvarchar(10) NULL,
    AlDocNo int NOT NULL DEFAULT 0,
    TotalDocNo int NOT NULL DEFAULT 0,
    AutoFlag tinyint NOT NULL DEFAULT 0,
    SystemCode smallint NULL,
    UserCode int NULL,
    OKUserCode int NULL,
    DocStatus smallint NOT NULL DEFAULT 0,
    DocOpCode int NULL,
    PRIMARY KEY (FinancYear, TempDocNo)
)
GO
CREATE TABLE A_AccAutoDocId (
    idAutoDoc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DocDate int NULL,
    UserCode int NULL,
    DocOpCode int NULL,
    SysCode smallint NULL,
    FinancYear nvarchar(4) NOT NULL,
    TempDocNo int NOT NULL
)
GO
CREATE TABLE A_AccDocItems (
    idRow int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FinancYear nvarchar(4) NOT NULL,
    TempDocNo int NOT NULL,
    idAutoDoc int NULL,
    TotalAccCode int NULL,
    AstAccCode int NOT NULL,
    DetailAccCode int NULL,
    DetailAccCode2 int NULL,
    DetailAccCode3 int NULL,
    ArticleDesc nvarchar(500) NULL,
    DebtPrice decimal(18,0) NOT NULL DEFAULT 0,
    CredPrice decimal(18,0) NOT NULL DEFAULT 0,
    Amount decimal(18,3) NULL,
    SecondAmount decimal(18,3) NULL,
    GoodCode int NULL,
    InvCode smallint NULL,
    RDType smallint NULL,
    RDNo int NULL,
    BaseYear nvarchar(4) NULL,
    BaseTypeNo smallint NULL,
    BaseNo int NULL
)
GO
-- Per-user drafts (frmDocumentRecodring draft save, frmPreDocsManager).
CREATE TABLE A_preAccDocItems (
    idRow int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    preUserCode int NOT NULL,
    PTempDocNo int NULL,
    DocDesc nvarchar(500) NULL,
    DocDate int NULL,
    FinancYear nvarchar(4) NULL,
    TempDocNo int NULL,
    AstAccCode int NULL,
    DetailAccCode int NULL,
    DetailAccCode2 int NULL,
    DetailAccCode3 int NULL,
    ArticleDesc nvarchar(500) NULL,
    DebtPrice decimal(18,0) NOT NULL DEFAULT 0,
    CredPrice decimal(18,0) NOT NULL DEFAULT 0,
    Amount decimal(18,3) NULL
)
GO
CREATE TABLE A_ArticleIdent (
    ArticleCode int NOT NULL PRIMARY KEY,
    ArticleDesc nvarchar(500) NOT NULL
)
GO
CREATE TABLE A_AstDetAllow (
    AstAccCode int NOT NULL,
    ClassCode int NOT NULL,
    AllowFlag bit NOT NULL DEFAULT 0,
    PRIMARY KEY (AstAccCode, ClassCode)
)
GO
CREATE TABLE A_AstMap (
    AstCode int NOT NULL,
    DetailClass int NULL,
    Detailcode int NULL,
    Alternate int NULL
)
GO
CREATE VIEW A_AstDsc
AS
SELECT A.AstAccCode, A.AstAccDesc, A.TotalAccCode, T.TotalAccDesc, A.AccCondition, A.AccCondition2, A.AccCondition3, A.AutoDocflag
FROM A_AstAccIdent A LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
GO
-- Voucher lines as the voucher grids load them (by column name), with the account names and the accounts' detail conditions.
CREATE VIEW A_vwAccDocuments
AS
SELECT I.idRow, I.FinancYear, I.TempDocNo, D.AlDocNo, D.DocDate, D.strDocDate, D.DocDesc, I.AstAccCode, A.AstAccDesc, T.TotalAccDesc,
    I.DetailAccCode, D1.DetailAccDesc, I.DetailAccCode2, D2.DetailAccDesc AS DetailAccDesc2, I.DetailAccCode3, D3.DetailAccDesc AS DetailAccDesc3,
    I.ArticleDesc, I.DebtPrice, I.CredPrice, I.Amount, A.AccCondition, A.AccCondition2, A.AccCondition3
FROM A_AccDocItems I INNER JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
    LEFT JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
    LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = I.DetailAccCode LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = I.DetailAccCode2
    LEFT JOIN A_DetailAccIdent D3 ON D3.DetailAccCode = I.DetailAccCode3
GO
-- The same for the current user's draft lines.
CREATE VIEW A_vwpreAccDocItems
AS
SELECT I.idRow, I.preUserCode, I.PTempDocNo, I.DocDesc, I.DocDate, I.FinancYear, I.TempDocNo, I.AstAccCode, A.AstAccDesc, T.TotalAccDesc,
    I.DetailAccCode, D1.DetailAccDesc, I.DetailAccCode2, D2.DetailAccDesc AS DetailAccDesc2, I.DetailAccCode3, D3.DetailAccDesc AS DetailAccDesc3,
    I.ArticleDesc, I.DebtPrice, I.CredPrice, I.Amount, A.AccCondition, A.AccCondition2, A.AccCondition3
FROM A_preAccDocItems I LEFT JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
    LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = I.DetailAccCode LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = I.DetailAccCode2
    LEFT JOIN A_DetailAccIdent D3 ON D3.DetailAccCode = I.DetailAccCode3
GO
-- Highest numbers of each year, for the next voucher number.
CREATE VIEW A_AccDocMaxNo
AS
SELECT FinancYear, MAX(TempDocNo) AS MaxTempDocNo, MAX(AlDocNo) AS MaxAlDocNo, MAX(TotalDocNo) AS MaxTotalDocNo FROM A_AccDocuments GROUP BY FinancYear
GO
-- Voucher lines with their document and general account, as the balances and ledgers read them.
CREATE VIEW A_vwAccItems
AS
SELECT I.FinancYear, I.TempDocNo, D.AlDocNo, D.DocDate, D.DocStatus, D.SystemCode, D.DocOpCode, A.TotalAccCode, I.AstAccCode,
    I.DetailAccCode, I.DetailAccCode2, I.DetailAccCode3, I.ArticleDesc, I.DebtPrice, I.CredPrice
FROM A_AccDocItems I INNER JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
    INNER JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode
GO
-- Trial balance, general level. @DocType 1 keeps permanent vouchers only; -1 for @SystemID or @OpCode means all.
CREATE PROCEDURE A_BalTot @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int,
    @FromCost int, @ToCost int, @FromDetail int, @ToDetail int, @ArticleDesc nvarchar(200), @SystemID int, @OpCode int, @p1 int, @p2 int, @p3 nvarchar(200)
AS
SELECT CAST(0 AS bit) AS Sel, V.TotalAccCode AS AccCode, T.TotalAccDesc AS AccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice) > SUM(V.CredPrice) THEN SUM(V.DebtPrice) - SUM(V.CredPrice) ELSE 0 END AS RemainDebt,
    CASE WHEN SUM(V.CredPrice) > SUM(V.DebtPrice) THEN SUM(V.CredPrice) - SUM(V.DebtPrice) ELSE 0 END AS RemainCred,
    CASE WHEN SUM(V.DebtPrice) >= SUM(V.CredPrice) THEN N'بد' ELSE N'بس' END AS RS
FROM A_vwAccItems V LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = V.TotalAccCode
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType <> 1 OR V.AlDocNo > 0)
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
GROUP BY V.TotalAccCode, T.TotalAccDesc
ORDER BY V.TotalAccCode
GO
-- Trial balance, subsidiary level (same parameters).
CREATE PROCEDURE A_BalAstShow @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int,
    @FromCost int, @ToCost int, @FromDetail int, @ToDetail int, @ArticleDesc nvarchar(200), @SystemID int, @OpCode int, @p1 int, @p2 int, @p3 nvarchar(200)
AS
SELECT CAST(0 AS bit) AS Sel, V.AstAccCode AS AccCode, A.AstAccDesc AS AccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice) > SUM(V.CredPrice) THEN SUM(V.DebtPrice) - SUM(V.CredPrice) ELSE 0 END AS RemainDebt,
    CASE WHEN SUM(V.CredPrice) > SUM(V.DebtPrice) THEN SUM(V.CredPrice) - SUM(V.DebtPrice) ELSE 0 END AS RemainCred,
    CASE WHEN SUM(V.DebtPrice) >= SUM(V.CredPrice) THEN N'بد' ELSE N'بس' END AS RS
FROM A_vwAccItems V LEFT JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType <> 1 OR V.AlDocNo > 0)
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
GROUP BY V.AstAccCode, A.AstAccDesc
ORDER BY V.AstAccCode
GO
-- Trial balance, detail level (same parameters; lines without a detail account are left out).
CREATE PROCEDURE AF25_P1 @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int,
    @FromCost int, @ToCost int, @FromDetail int, @ToDetail int, @ArticleDesc nvarchar(200), @SystemID int, @OpCode int, @p1 int, @p2 int, @p3 nvarchar(200)
AS
SELECT CAST(0 AS bit) AS Sel, V.DetailAccCode AS AccCode, D.DetailAccDesc AS AccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice) > SUM(V.CredPrice) THEN SUM(V.DebtPrice) - SUM(V.CredPrice) ELSE 0 END AS RemainDebt,
    CASE WHEN SUM(V.CredPrice) > SUM(V.DebtPrice) THEN SUM(V.CredPrice) - SUM(V.DebtPrice) ELSE 0 END AS RemainCred,
    CASE WHEN SUM(V.DebtPrice) >= SUM(V.CredPrice) THEN N'بد' ELSE N'بس' END AS RS
FROM A_vwAccItems V LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = V.DetailAccCode
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType <> 1 OR V.AlDocNo > 0) AND ISNULL(V.DetailAccCode, 0) > 0
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND V.DetailAccCode BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
GROUP BY V.DetailAccCode, D.DetailAccDesc
ORDER BY V.DetailAccCode
GO
-- Trial balance, cost-centre level (the second detail account of a line; same parameters).
CREATE PROCEDURE AF26_P1 @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int,
    @FromCost int, @ToCost int, @FromDetail int, @ToDetail int, @ArticleDesc nvarchar(200), @SystemID int, @OpCode int, @p1 int, @p2 int, @p3 nvarchar(200)
AS
SELECT CAST(0 AS bit) AS Sel, V.DetailAccCode2 AS AccCode, D.DetailAccDesc AS AccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice) > SUM(V.CredPrice) THEN SUM(V.DebtPrice) - SUM(V.CredPrice) ELSE 0 END AS RemainDebt,
    CASE WHEN SUM(V.CredPrice) > SUM(V.DebtPrice) THEN SUM(V.CredPrice) - SUM(V.DebtPrice) ELSE 0 END AS RemainCred,
    CASE WHEN SUM(V.DebtPrice) >= SUM(V.CredPrice) THEN N'بد' ELSE N'بس' END AS RS
FROM A_vwAccItems V LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = V.DetailAccCode2
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType <> 1 OR V.AlDocNo > 0) AND ISNULL(V.DetailAccCode2, 0) > 0
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND V.DetailAccCode2 BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
GROUP BY V.DetailAccCode2, D.DetailAccDesc
ORDER BY V.DetailAccCode2
GO
-- Ledger lines (frmAccObservView) for a date range and account ranges; @Update -1 takes every voucher, 0 the permanent ones only.
-- @Level (1 general .. 4 cost centre) names the book; the ranges already hold it to its accounts.
CREATE PROCEDURE AF15_P1 @SDate int, @EDate int, @Update int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int, @FromCost int, @ToCost int,
    @FromDetail int, @ToDetail int, @DetailDesc nvarchar(200), @SystemID int, @OpCode int, @FirstDoc int, @EndDoc int, @SodZian int, @Remain int,
    @ArticleDesc nvarchar(200), @Level int
AS
SELECT V.FinancYear, V.TempDocNo, CASE WHEN V.AlDocNo > 0 THEN V.AlDocNo ELSE V.TempDocNo END AS DocNo, D.strDocDate AS StrDocDate, V.DocDate,
    V.TotalAccCode, V.AstAccCode, V.DetailAccCode, V.DetailAccCode2, V.ArticleDesc, V.DebtPrice, V.CredPrice
FROM A_vwAccItems V INNER JOIN A_AccDocuments D ON D.FinancYear = V.FinancYear AND D.TempDocNo = V.TempDocNo
WHERE V.DocDate BETWEEN @SDate AND @EDate AND (@Update = -1 OR V.AlDocNo > 0)
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
ORDER BY V.DocDate, V.TempDocNo
GO
