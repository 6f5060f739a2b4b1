-- Mali (012) and the shared voucher screens of RP (007): accounts, vouchers, drafts and the four trial-balance levels.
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
    InsertDate datetime NOT NULL DEFAULT GETDATE(),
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
    Amount decimal(18,3) NULL,
    AccCondition smallint NULL,
    TotalAccDesc nvarchar(200) NULL,
    AstAccDesc nvarchar(200) NULL,
    DetailAccDesc nvarchar(200) NULL
)
GO
CREATE TABLE A_ArticleIdent (
    ArticleCode int IDENTITY(1,1) NOT NULL PRIMARY KEY,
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
SELECT A.AstAccCode, A.AstAccDesc, A.TotalAccCode, T.TotalAccDesc, ISNULL(A.AccCondition, 1) AS AccCondition, ISNULL(A.AccCondition2, 1) AS AccCondition2,
    ISNULL(A.AccCondition3, 1) AS AccCondition3, ISNULL(A.AutoDocFlag, 0) AS AutoDocflag
FROM A_AstAccIdent A LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
GO
-- Voucher lines as the voucher grids load them (by column name), with the account names and the accounts' detail conditions.
CREATE VIEW A_vwAccDocuments
AS
SELECT I.idRow, I.FinancYear, I.TempDocNo, D.AlDocNo, D.DocDate, D.strDocDate, D.DocDesc, I.AstAccCode, A.AstAccDesc, T.TotalAccDesc,
    I.DetailAccCode, D1.DetailAccDesc, I.DetailAccCode2, D2.DetailAccDesc AS DetailAccDesc2, I.DetailAccCode3, D3.DetailAccDesc AS DetailAccDesc3,
    I.ArticleDesc, I.DebtPrice, I.CredPrice, I.Amount, ISNULL(A.AccCondition, 1) AS AccCondition, ISNULL(A.AccCondition2, 1) AS AccCondition2, ISNULL(A.AccCondition3, 1) AS AccCondition3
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
    I.ArticleDesc, I.DebtPrice, I.CredPrice, I.Amount, ISNULL(A.AccCondition, 1) AS AccCondition, ISNULL(A.AccCondition2, 1) AS AccCondition2, ISNULL(A.AccCondition3, 1) AS AccCondition3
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
-- The four trial-balance levels (general, subsidiary, detail, cost centre) over one set of filters.
-- @DocType -1 takes every voucher, any other the permanent ones only; -1 for @SystemID or @OpCode means all; @Parent (when not NULL) keeps the lines of one account
-- of the level above (the general account for the subsidiary level, the subsidiary account for the detail level).
CREATE PROCEDURE A_spBalance @Level int, @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int,
    @FromCost int, @ToCost int, @FromDetail int, @ToDetail int, @ArticleDesc nvarchar(200), @SystemID int, @OpCode int, @Parent int
AS
SELECT CAST(0 AS bit) AS Sel, B.AccCode, B.AccDesc, B.DebtPrice, B.CredPrice,
    CASE WHEN B.DebtPrice > B.CredPrice THEN B.DebtPrice - B.CredPrice ELSE 0 END AS RemainDebt,
    CASE WHEN B.CredPrice > B.DebtPrice THEN B.CredPrice - B.DebtPrice ELSE 0 END AS RemainCred,
    CASE WHEN B.DebtPrice >= B.CredPrice THEN N'بد' ELSE N'بس' END AS RS
FROM (SELECT CASE @Level WHEN 1 THEN V.TotalAccCode WHEN 2 THEN V.AstAccCode WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END AS AccCode,
        CASE @Level WHEN 1 THEN T.TotalAccDesc WHEN 2 THEN A.AstAccDesc WHEN 3 THEN D1.DetailAccDesc ELSE D2.DetailAccDesc END AS AccDesc,
        SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice
    FROM A_vwAccItems V LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = V.TotalAccCode LEFT JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
        LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = V.DetailAccCode LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = V.DetailAccCode2
    WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType = -1 OR V.AlDocNo > 0)
        AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
        AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
        AND (@Level < 3 OR ISNULL(CASE @Level WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END, 0) > 0)
        AND (@Parent IS NULL OR (@Level = 2 AND V.TotalAccCode = @Parent) OR (@Level = 3 AND V.AstAccCode = @Parent))
        AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
    GROUP BY CASE @Level WHEN 1 THEN V.TotalAccCode WHEN 2 THEN V.AstAccCode WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END,
        CASE @Level WHEN 1 THEN T.TotalAccDesc WHEN 2 THEN A.AstAccDesc WHEN 3 THEN D1.DetailAccDesc ELSE D2.DetailAccDesc END) B
ORDER BY B.AccCode
GO
-- Trial balance, general level. Its callers send three shapes: (year, from date, to date, doc type, 8 range bounds, description, system,
-- op code, 2 flags, article) from RP; (from date, to date, doc type, 8 range bounds, detail description, system, op code, 3 flags, article)
-- from Mali's balance screen; (year, from date, to date, account of the level above) from Mali's drill-downs. Empty bounds are open.
CREATE PROCEDURE A_BalTot @a1 nvarchar(200), @a2 nvarchar(200), @a3 nvarchar(200), @a4 nvarchar(200) = NULL, @a5 nvarchar(200) = NULL, @a6 nvarchar(200) = NULL,
    @a7 nvarchar(200) = NULL, @a8 nvarchar(200) = NULL, @a9 nvarchar(200) = NULL, @a10 nvarchar(200) = NULL, @a11 nvarchar(200) = NULL, @a12 nvarchar(200) = NULL,
    @a13 nvarchar(200) = NULL, @a14 nvarchar(200) = NULL, @a15 nvarchar(200) = NULL, @a16 nvarchar(200) = NULL, @a17 nvarchar(200) = NULL, @a18 nvarchar(200) = NULL
AS
DECLARE @Y nvarchar(4), @FD int, @TD int, @DT int, @FT int, @TT int, @FA int, @TA int, @FC int, @TC int, @FDe int, @TDe int, @Art nvarchar(200), @Sys int, @Op int, @Parent int
IF @a5 IS NULL
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = -1, @Parent = CAST(@a4 AS int), @Art = '', @Sys = -1, @Op = -1
END
ELSE IF LEN(LTRIM(@a1)) > 4
BEGIN
    SELECT @FD = CAST(@a1 AS int), @TD = CAST(@a2 AS int), @DT = CAST(@a3 AS int), @FT = CAST(NULLIF(@a4, '') AS int), @TT = CAST(NULLIF(@a5, '') AS int),
        @FA = CAST(NULLIF(@a6, '') AS int), @TA = CAST(NULLIF(@a7, '') AS int), @FC = CAST(NULLIF(@a8, '') AS int), @TC = CAST(NULLIF(@a9, '') AS int),
        @FDe = CAST(NULLIF(@a10, '') AS int), @TDe = CAST(NULLIF(@a11, '') AS int), @Sys = CAST(NULLIF(@a13, '') AS int), @Op = CAST(NULLIF(@a14, '') AS int), @Art = ISNULL(@a18, '')
    SELECT @Y = FinancYear FROM A_FinancYearInf WHERE @FD BETWEEN StartDate AND EndDate
END
ELSE
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = CAST(@a4 AS int), @FT = CAST(NULLIF(@a5, '') AS int), @TT = CAST(NULLIF(@a6, '') AS int),
        @FA = CAST(NULLIF(@a7, '') AS int), @TA = CAST(NULLIF(@a8, '') AS int), @FC = CAST(NULLIF(@a9, '') AS int), @TC = CAST(NULLIF(@a10, '') AS int),
        @FDe = CAST(NULLIF(@a11, '') AS int), @TDe = CAST(NULLIF(@a12, '') AS int), @Art = ISNULL(@a13, ''), @Sys = CAST(NULLIF(@a14, '') AS int), @Op = CAST(NULLIF(@a15, '') AS int)
END
EXEC A_spBalance 1, @Y, @FD, @TD, @DT, ISNULL(@FT, 0), ISNULL(@TT, 2147483647), ISNULL(@FA, 0), ISNULL(@TA, 2147483647), ISNULL(@FC, 0), ISNULL(@TC, 2147483647),
    ISNULL(@FDe, 0), ISNULL(@TDe, 2147483647), @Art, ISNULL(@Sys, -1), ISNULL(@Op, -1), @Parent
GO
-- Trial balance, subsidiary level. Its callers send three shapes: (year, from date, to date, doc type, 8 range bounds, description, system,
-- op code, 2 flags, article) from RP; (from date, to date, doc type, 8 range bounds, detail description, system, op code, 3 flags, article)
-- from Mali's balance screen; (year, from date, to date, account of the level above) from Mali's drill-downs. Empty bounds are open.
CREATE PROCEDURE A_BalAstShow @a1 nvarchar(200), @a2 nvarchar(200), @a3 nvarchar(200), @a4 nvarchar(200) = NULL, @a5 nvarchar(200) = NULL, @a6 nvarchar(200) = NULL,
    @a7 nvarchar(200) = NULL, @a8 nvarchar(200) = NULL, @a9 nvarchar(200) = NULL, @a10 nvarchar(200) = NULL, @a11 nvarchar(200) = NULL, @a12 nvarchar(200) = NULL,
    @a13 nvarchar(200) = NULL, @a14 nvarchar(200) = NULL, @a15 nvarchar(200) = NULL, @a16 nvarchar(200) = NULL, @a17 nvarchar(200) = NULL, @a18 nvarchar(200) = NULL
AS
DECLARE @Y nvarchar(4), @FD int, @TD int, @DT int, @FT int, @TT int, @FA int, @TA int, @FC int, @TC int, @FDe int, @TDe int, @Art nvarchar(200), @Sys int, @Op int, @Parent int
IF @a5 IS NULL
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = -1, @Parent = CAST(@a4 AS int), @Art = '', @Sys = -1, @Op = -1
END
ELSE IF LEN(LTRIM(@a1)) > 4
BEGIN
    SELECT @FD = CAST(@a1 AS int), @TD = CAST(@a2 AS int), @DT = CAST(@a3 AS int), @FT = CAST(NULLIF(@a4, '') AS int), @TT = CAST(NULLIF(@a5, '') AS int),
        @FA = CAST(NULLIF(@a6, '') AS int), @TA = CAST(NULLIF(@a7, '') AS int), @FC = CAST(NULLIF(@a8, '') AS int), @TC = CAST(NULLIF(@a9, '') AS int),
        @FDe = CAST(NULLIF(@a10, '') AS int), @TDe = CAST(NULLIF(@a11, '') AS int), @Sys = CAST(NULLIF(@a13, '') AS int), @Op = CAST(NULLIF(@a14, '') AS int), @Art = ISNULL(@a18, '')
    SELECT @Y = FinancYear FROM A_FinancYearInf WHERE @FD BETWEEN StartDate AND EndDate
END
ELSE
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = CAST(@a4 AS int), @FT = CAST(NULLIF(@a5, '') AS int), @TT = CAST(NULLIF(@a6, '') AS int),
        @FA = CAST(NULLIF(@a7, '') AS int), @TA = CAST(NULLIF(@a8, '') AS int), @FC = CAST(NULLIF(@a9, '') AS int), @TC = CAST(NULLIF(@a10, '') AS int),
        @FDe = CAST(NULLIF(@a11, '') AS int), @TDe = CAST(NULLIF(@a12, '') AS int), @Art = ISNULL(@a13, ''), @Sys = CAST(NULLIF(@a14, '') AS int), @Op = CAST(NULLIF(@a15, '') AS int)
END
EXEC A_spBalance 2, @Y, @FD, @TD, @DT, ISNULL(@FT, 0), ISNULL(@TT, 2147483647), ISNULL(@FA, 0), ISNULL(@TA, 2147483647), ISNULL(@FC, 0), ISNULL(@TC, 2147483647),
    ISNULL(@FDe, 0), ISNULL(@TDe, 2147483647), @Art, ISNULL(@Sys, -1), ISNULL(@Op, -1), @Parent
GO
-- Trial balance, detail level. Its callers send three shapes: (year, from date, to date, doc type, 8 range bounds, description, system,
-- op code, 2 flags, article) from RP; (from date, to date, doc type, 8 range bounds, detail description, system, op code, 3 flags, article)
-- from Mali's balance screen; (year, from date, to date, account of the level above) from Mali's drill-downs. Empty bounds are open.
CREATE PROCEDURE AF25_P1 @a1 nvarchar(200), @a2 nvarchar(200), @a3 nvarchar(200), @a4 nvarchar(200) = NULL, @a5 nvarchar(200) = NULL, @a6 nvarchar(200) = NULL,
    @a7 nvarchar(200) = NULL, @a8 nvarchar(200) = NULL, @a9 nvarchar(200) = NULL, @a10 nvarchar(200) = NULL, @a11 nvarchar(200) = NULL, @a12 nvarchar(200) = NULL,
    @a13 nvarchar(200) = NULL, @a14 nvarchar(200) = NULL, @a15 nvarchar(200) = NULL, @a16 nvarchar(200) = NULL, @a17 nvarchar(200) = NULL, @a18 nvarchar(200) = NULL
AS
DECLARE @Y nvarchar(4), @FD int, @TD int, @DT int, @FT int, @TT int, @FA int, @TA int, @FC int, @TC int, @FDe int, @TDe int, @Art nvarchar(200), @Sys int, @Op int, @Parent int
IF @a5 IS NULL
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = -1, @Parent = CAST(@a4 AS int), @Art = '', @Sys = -1, @Op = -1
END
ELSE IF LEN(LTRIM(@a1)) > 4
BEGIN
    SELECT @FD = CAST(@a1 AS int), @TD = CAST(@a2 AS int), @DT = CAST(@a3 AS int), @FT = CAST(NULLIF(@a4, '') AS int), @TT = CAST(NULLIF(@a5, '') AS int),
        @FA = CAST(NULLIF(@a6, '') AS int), @TA = CAST(NULLIF(@a7, '') AS int), @FC = CAST(NULLIF(@a8, '') AS int), @TC = CAST(NULLIF(@a9, '') AS int),
        @FDe = CAST(NULLIF(@a10, '') AS int), @TDe = CAST(NULLIF(@a11, '') AS int), @Sys = CAST(NULLIF(@a13, '') AS int), @Op = CAST(NULLIF(@a14, '') AS int), @Art = ISNULL(@a18, '')
    SELECT @Y = FinancYear FROM A_FinancYearInf WHERE @FD BETWEEN StartDate AND EndDate
END
ELSE
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = CAST(@a4 AS int), @FT = CAST(NULLIF(@a5, '') AS int), @TT = CAST(NULLIF(@a6, '') AS int),
        @FA = CAST(NULLIF(@a7, '') AS int), @TA = CAST(NULLIF(@a8, '') AS int), @FC = CAST(NULLIF(@a9, '') AS int), @TC = CAST(NULLIF(@a10, '') AS int),
        @FDe = CAST(NULLIF(@a11, '') AS int), @TDe = CAST(NULLIF(@a12, '') AS int), @Art = ISNULL(@a13, ''), @Sys = CAST(NULLIF(@a14, '') AS int), @Op = CAST(NULLIF(@a15, '') AS int)
END
EXEC A_spBalance 3, @Y, @FD, @TD, @DT, ISNULL(@FT, 0), ISNULL(@TT, 2147483647), ISNULL(@FA, 0), ISNULL(@TA, 2147483647), ISNULL(@FC, 0), ISNULL(@TC, 2147483647),
    ISNULL(@FDe, 0), ISNULL(@TDe, 2147483647), @Art, ISNULL(@Sys, -1), ISNULL(@Op, -1), @Parent
GO
-- Trial balance, cost-centre level. Its callers send three shapes: (year, from date, to date, doc type, 8 range bounds, description, system,
-- op code, 2 flags, article) from RP; (from date, to date, doc type, 8 range bounds, detail description, system, op code, 3 flags, article)
-- from Mali's balance screen; (year, from date, to date, account of the level above) from Mali's drill-downs. Empty bounds are open.
CREATE PROCEDURE AF26_P1 @a1 nvarchar(200), @a2 nvarchar(200), @a3 nvarchar(200), @a4 nvarchar(200) = NULL, @a5 nvarchar(200) = NULL, @a6 nvarchar(200) = NULL,
    @a7 nvarchar(200) = NULL, @a8 nvarchar(200) = NULL, @a9 nvarchar(200) = NULL, @a10 nvarchar(200) = NULL, @a11 nvarchar(200) = NULL, @a12 nvarchar(200) = NULL,
    @a13 nvarchar(200) = NULL, @a14 nvarchar(200) = NULL, @a15 nvarchar(200) = NULL, @a16 nvarchar(200) = NULL, @a17 nvarchar(200) = NULL, @a18 nvarchar(200) = NULL
AS
DECLARE @Y nvarchar(4), @FD int, @TD int, @DT int, @FT int, @TT int, @FA int, @TA int, @FC int, @TC int, @FDe int, @TDe int, @Art nvarchar(200), @Sys int, @Op int, @Parent int
IF @a5 IS NULL
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = -1, @Parent = CAST(@a4 AS int), @Art = '', @Sys = -1, @Op = -1
END
ELSE IF LEN(LTRIM(@a1)) > 4
BEGIN
    SELECT @FD = CAST(@a1 AS int), @TD = CAST(@a2 AS int), @DT = CAST(@a3 AS int), @FT = CAST(NULLIF(@a4, '') AS int), @TT = CAST(NULLIF(@a5, '') AS int),
        @FA = CAST(NULLIF(@a6, '') AS int), @TA = CAST(NULLIF(@a7, '') AS int), @FC = CAST(NULLIF(@a8, '') AS int), @TC = CAST(NULLIF(@a9, '') AS int),
        @FDe = CAST(NULLIF(@a10, '') AS int), @TDe = CAST(NULLIF(@a11, '') AS int), @Sys = CAST(NULLIF(@a13, '') AS int), @Op = CAST(NULLIF(@a14, '') AS int), @Art = ISNULL(@a18, '')
    SELECT @Y = FinancYear FROM A_FinancYearInf WHERE @FD BETWEEN StartDate AND EndDate
END
ELSE
BEGIN
    SELECT @Y = @a1, @FD = CAST(@a2 AS int), @TD = CAST(@a3 AS int), @DT = CAST(@a4 AS int), @FT = CAST(NULLIF(@a5, '') AS int), @TT = CAST(NULLIF(@a6, '') AS int),
        @FA = CAST(NULLIF(@a7, '') AS int), @TA = CAST(NULLIF(@a8, '') AS int), @FC = CAST(NULLIF(@a9, '') AS int), @TC = CAST(NULLIF(@a10, '') AS int),
        @FDe = CAST(NULLIF(@a11, '') AS int), @TDe = CAST(NULLIF(@a12, '') AS int), @Art = ISNULL(@a13, ''), @Sys = CAST(NULLIF(@a14, '') AS int), @Op = CAST(NULLIF(@a15, '') AS int)
END
EXEC A_spBalance 4, @Y, @FD, @TD, @DT, ISNULL(@FT, 0), ISNULL(@TT, 2147483647), ISNULL(@FA, 0), ISNULL(@TA, 2147483647), ISNULL(@FC, 0), ISNULL(@TC, 2147483647),
    ISNULL(@FDe, 0), ISNULL(@TDe, 2147483647), @Art, ISNULL(@Sys, -1), ISNULL(@Op, -1), @Parent
GO
-- Ledger lines (frmAccObservView) for a date range and account ranges; @Update -1 takes every voucher (DocNo the temporary number),
-- 0 the permanent ones only (DocNo the permanent number), as the voucher form looks them up.
-- @Level (1 general .. 4 cost centre) names the book; the ranges already hold it to its accounts.
-- Mali's general ledger (frmObvTotAllDoc) sends (general account, year, from date, to date, doc type, from cost centre, to cost centre).
CREATE PROCEDURE AF15_P1 @SDate int, @EDate int, @Update int, @FromTotal int, @ToTotal int, @FromAst int, @ToAst int, @FromCost int = NULL, @ToCost int = NULL,
    @FromDetail int = 0, @ToDetail int = 2147483647, @DetailDesc nvarchar(200) = '', @SystemID int = -1, @OpCode int = -1, @FirstDoc int = 0, @EndDoc int = 0,
    @SodZian int = 0, @Remain int = 0, @ArticleDesc nvarchar(200) = '', @Level int = 1
AS
DECLARE @Acc int, @Y nvarchar(4)
IF @FromCost IS NULL
BEGIN
    SELECT @Acc = @SDate, @Y = @EDate, @SDate = @Update, @EDate = @FromTotal, @Update = @ToTotal, @FromCost = ISNULL(@FromAst, 0), @ToCost = ISNULL(@ToAst, 2147483647)
    SELECT @FromTotal = @Acc, @ToTotal = @Acc, @FromAst = 0, @ToAst = 2147483647
END
SELECT V.FinancYear, V.TempDocNo, CASE WHEN @Update = -1 THEN V.TempDocNo ELSE V.AlDocNo END AS DocNo, D.strDocDate AS StrDocDate, V.DocDate,
    V.TotalAccCode, V.AstAccCode, V.DetailAccCode, V.DetailAccCode2, V.ArticleDesc, V.DebtPrice, V.CredPrice
FROM A_vwAccItems V INNER JOIN A_AccDocuments D ON D.FinancYear = V.FinancYear AND D.TempDocNo = V.TempDocNo
WHERE V.DocDate BETWEEN @SDate AND @EDate AND (@Update = -1 OR V.AlDocNo > 0) AND (@Y IS NULL OR V.FinancYear = @Y)
    AND V.TotalAccCode BETWEEN @FromTotal AND @ToTotal AND V.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN @FromCost AND @ToCost AND ISNULL(V.DetailAccCode, 0) BETWEEN @FromDetail AND @ToDetail
    AND (@ArticleDesc = '' OR V.ArticleDesc LIKE '%' + @ArticleDesc + '%') AND (@SystemID = -1 OR V.SystemCode = @SystemID) AND (@OpCode = -1 OR V.DocOpCode = @OpCode)
ORDER BY V.DocDate, V.TempDocNo
GO
-- Removes the lines one automatic posting made (@idAutoDoc), or the whole voucher without it; the header goes once no line is left.
-- With only @idAutoDoc given, the voucher is the one that posting belongs to.
CREATE PROCEDURE A_spDeleteDoc @FinancYear nvarchar(4) = NULL, @TempDocNo int = NULL, @idAutoDoc int = NULL
AS
IF @idAutoDoc IS NOT NULL AND (@FinancYear IS NULL OR @TempDocNo IS NULL)
    SELECT @FinancYear = FinancYear, @TempDocNo = TempDocNo FROM A_AccAutoDocId WHERE idAutoDoc = @idAutoDoc
IF @idAutoDoc IS NULL
BEGIN
    DELETE FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
    DELETE FROM A_AccAutoDocId WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
END
ELSE
BEGIN
    DELETE FROM A_AccDocItems WHERE idAutoDoc = @idAutoDoc
    DELETE FROM A_AccAutoDocId WHERE idAutoDoc = @idAutoDoc
END
IF NOT EXISTS (SELECT 1 FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo)
    DELETE FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
GO
-- The balances of the detail-class drill-down (frmDetClasOverView, frmDetTarazView, frmAstTarazView) over the vouchers dated @SDate..@EDate
-- (@DocType -1 every voucher, otherwise the permanent ones): per detail class, per detail account of one class, per subsidiary account of one detail account.
CREATE PROCEDURE A_DetailClassTot @SDate int, @EDate int, @DocType int
AS
SELECT C.ClassCode, C.ClassDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice - V.CredPrice) > 0 THEN SUM(V.DebtPrice - V.CredPrice) ELSE 0 END AS RemainDebt, CASE WHEN SUM(V.DebtPrice - V.CredPrice) < 0 THEN SUM(V.CredPrice - V.DebtPrice) ELSE 0 END AS RemainCred
FROM A_vwAccItems V INNER JOIN A_DetailAccIdent D ON D.DetailAccCode = V.DetailAccCode INNER JOIN A_DetailClass C ON C.ClassCode = D.DetailClass
WHERE V.DocDate BETWEEN @SDate AND @EDate AND (@DocType = -1 OR V.AlDocNo > 0)
GROUP BY C.ClassCode, C.ClassDesc ORDER BY C.ClassCode
GO
CREATE PROCEDURE A_TarazTafsilview @SDate int, @EDate int, @ClassCode int
AS
SELECT D.DetailAccCode AS AccCode, D.DetailAccDesc AS AccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice - V.CredPrice) > 0 THEN SUM(V.DebtPrice - V.CredPrice) ELSE 0 END AS RemainDebt, CASE WHEN SUM(V.DebtPrice - V.CredPrice) < 0 THEN SUM(V.CredPrice - V.DebtPrice) ELSE 0 END AS RemainCred
FROM A_vwAccItems V INNER JOIN A_DetailAccIdent D ON D.DetailAccCode = V.DetailAccCode
WHERE V.DocDate BETWEEN @SDate AND @EDate AND D.DetailClass = @ClassCode
GROUP BY D.DetailAccCode, D.DetailAccDesc ORDER BY D.DetailAccCode
GO
CREATE PROCEDURE A_AstTarazShow @SDate int, @EDate int, @DetailAccCode int
AS
SELECT A.AstAccCode AS AccCode, A.AstAccDesc AS AccDesc, ISNULL(A.AccCondition, 1) AS AccCondition, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice,
    CASE WHEN SUM(V.DebtPrice - V.CredPrice) > 0 THEN SUM(V.DebtPrice - V.CredPrice) ELSE 0 END AS RemainDebt, CASE WHEN SUM(V.DebtPrice - V.CredPrice) < 0 THEN SUM(V.CredPrice - V.DebtPrice) ELSE 0 END AS RemainCred
FROM A_vwAccItems V INNER JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
WHERE V.DocDate BETWEEN @SDate AND @EDate AND V.DetailAccCode = @DetailAccCode
GROUP BY A.AstAccCode, A.AstAccDesc, A.AccCondition ORDER BY A.AstAccCode
GO
-- The balance tree (frmDocument): each general / subsidiary / detail account's balance (credit minus debit) over the vouchers dated
-- @FromDate..@ToDate; @AllDoc 1 every voucher, 0 the permanent ones.
CREATE FUNCTION dbo.A_fnDocumentBalance (@FromDate int, @ToDate int, @AllDoc int)
RETURNS TABLE
AS
RETURN (
SELECT T.TotalAccCode, T.TotalAccDesc, A.AstAccCode, A.AstAccDesc, V.DetailAccCode, D.DetailAccDesc, SUM(V.CredPrice - V.DebtPrice) AS Remained
FROM A_vwAccItems V INNER JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode INNER JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
    LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = V.DetailAccCode
WHERE V.DocDate BETWEEN @FromDate AND @ToDate AND (@AllDoc = 1 OR V.AlDocNo > 0)
GROUP BY T.TotalAccCode, T.TotalAccDesc, A.AstAccCode, A.AstAccDesc, V.DetailAccCode, D.DetailAccDesc
)
GO
-- Detail accounts with their class and approval flag, as frmOkDetail lists them.
CREATE VIEW a_vwdetailident
AS
SELECT D.DetailAccCode, D.DetailAccDesc, D.DetailClass, D.GroupId, ISNULL(D.OkFlag, 0) AS OkFlag FROM A_DetailAccIdent D
GO
-- A detail account renumbered from frmChangeDetailCodeForOK: the code everywhere it is kept, as CodeChange does it.
CREATE PROCEDURE A_ChangeDetailCode @Old int, @New int
AS
EXEC CodeChange @Old, @New, 1
GO
-- Where posting to the legal books starts: the first voucher of the year that has no permanent number yet.
CREATE PROCEDURE A_MaxAlDocNo @FinancYear nvarchar(4)
AS
SELECT TOP 1 FinancYear, DocDate FROM A_AccDocuments WHERE FinancYear = @FinancYear AND AlDocNo = 0 ORDER BY DocDate, TempDocNo
GO
-- The last legal-book (total) number of each year.
CREATE VIEW A_AccDocLastTotNo
AS
SELECT FinancYear, MAX(TotalDocNo) AS TotalDocNo FROM A_AccDocuments WHERE TotalDocNo > 0 GROUP BY FinancYear
GO
-- The journal (frmObsrvIntDaily): every line of the year's vouchers in a date range, voucher by voucher; @DocType -1 takes every voucher,
-- otherwise the permanent ones. DocNo is the temporary number the journal opens the voucher by.
CREATE PROCEDURE AF20_P1 @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int
AS
SELECT V.TempDocNo AS DocNo, V.AlDocNo, D.strDocDate AS StrDocDate, V.AstAccCode AS AccCode, A.AstAccDesc AS AccDesc, V.DetailAccCode, V.ArticleDesc, V.DebtPrice, V.CredPrice
FROM A_vwAccItems V INNER JOIN A_AccDocuments D ON D.FinancYear = V.FinancYear AND D.TempDocNo = V.TempDocNo LEFT JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @FDate AND @TDate AND (@DocType = -1 OR V.AlDocNo > 0)
ORDER BY V.DocDate, V.TempDocNo
GO
-- Currency name and rate of a detail account kept in a currency (A_DetailAccIdent.ACode), for the voucher grids.
CREATE VIEW A_DAI_ArzName
AS
SELECT D.DetailAccCode, D.ACode, Z.AName, Z.APrice FROM A_DetailAccIdent D INNER JOIN A_Arz Z ON Z.ACode = D.ACode
GO
-- 012 Mali closing
-- The general accounts whose balance in the year's range is against their nature (AccNature 0 debit, 1 credit); any row stops the closing.
CREATE PROCEDURE A_spAccNatureChange @FinancYear nvarchar(4), @SDate int, @EDate int
AS
SELECT T.TotalAccCode, T.TotalAccDesc, SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice
FROM A_vwAccItems V INNER JOIN A_TotalAccIdent T ON T.TotalAccCode = V.TotalAccCode
WHERE V.FinancYear = @FinancYear AND V.DocDate BETWEEN @SDate AND @EDate
GROUP BY T.TotalAccCode, T.TotalAccDesc, T.AccNature
HAVING (T.AccNature = 0 AND SUM(V.CredPrice) > SUM(V.DebtPrice)) OR (T.AccNature = 1 AND SUM(V.DebtPrice) > SUM(V.CredPrice))
GO
-- The P&L voucher: every account of the P&L groups (A_AccGroup.GrpType 2) with a balance in the year is reversed against @AstAccCode
-- (z_config.CloseAst), on @DocNo (the earlier one, replaced) or the next number; the year keeps it as CloseDocNo. Returns closeDocNo, 0 when nothing to close.
CREATE PROCEDURE A_spSoodZianDoc @FinancYear nvarchar(4), @AstAccCode int, @DocDate int, @UserCode int, @DocNo int
AS
DECLARE @No int, @Desc nvarchar(500), @Bal decimal(18,0)
IF @DocNo > 0 EXEC A_spDeleteDoc @FinancYear, @DocNo
SET @No = @DocNo
IF @No <= 0 SELECT @No = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
SET @Desc = N'بستن حسابهاي سود و زياني سال ' + @FinancYear
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, UserCode) VALUES (@FinancYear, @No, @Desc, @DocDate, dbo.NtoD(@DocDate), 1, @UserCode)
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, A.TotalAccCode, I.AstAccCode, I.DetailAccCode, I.DetailAccCode2, I.DetailAccCode3, @Desc,
    CASE WHEN SUM(I.CredPrice) > SUM(I.DebtPrice) THEN SUM(I.CredPrice) - SUM(I.DebtPrice) ELSE 0 END,
    CASE WHEN SUM(I.DebtPrice) > SUM(I.CredPrice) THEN SUM(I.DebtPrice) - SUM(I.CredPrice) ELSE 0 END
FROM A_AccDocItems I INNER JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode INNER JOIN A_TotalAccIdent T ON T.TotalAccCode = A.TotalAccCode
    INNER JOIN A_AccSubGroup S ON S.SubGrpCode = T.SubGrpCode INNER JOIN A_AccGroup G ON G.GrpCode = S.GrpCode
WHERE I.FinancYear = @FinancYear AND G.GrpType = 2 AND I.AstAccCode <> @AstAccCode AND NOT (I.TempDocNo = @No)
GROUP BY A.TotalAccCode, I.AstAccCode, I.DetailAccCode, I.DetailAccCode2, I.DetailAccCode3
HAVING SUM(I.DebtPrice) <> SUM(I.CredPrice)
SELECT @Bal = ISNULL(SUM(DebtPrice) - SUM(CredPrice), 0) FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @No
IF NOT EXISTS (SELECT 1 FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @No)
BEGIN
    DELETE FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @No
    SELECT 0 AS closeDocNo
    RETURN
END
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, A.TotalAccCode, @AstAccCode, @Desc, CASE WHEN @Bal < 0 THEN -@Bal ELSE 0 END, CASE WHEN @Bal > 0 THEN @Bal ELSE 0 END
FROM A_AstAccIdent A WHERE A.AstAccCode = @AstAccCode AND @Bal <> 0
UPDATE A_FinancYearInf SET CloseDocNo = @No WHERE FinancYear = @FinancYear
SELECT @No AS closeDocNo
GO
-- The accumulated P&L voucher (frmSoodZianAnbashteDoc, DocOpCode 702) of @FinancYear on @DocDate: the balance of @AstAccCode over the vouchers
-- dated @FromDate..@ToDate reversed and carried to @AnbashteAst, on the earlier number @DocNo (replaced) or the next one. Returns closeDocNo, 0 when
-- the account has no balance in the range.
CREATE PROCEDURE A_spSoodZianAnbashteDoc @FinancYear nvarchar(4), @AstAccCode int, @DocDate int, @UserCode int, @DocNo int, @FromDate int, @ToDate int, @AnbashteAst int
AS
DECLARE @No int, @Desc nvarchar(500), @Bal decimal(18,0)
IF @DocNo > 0 EXEC A_spDeleteDoc @FinancYear, @DocNo
SET @No = @DocNo
IF @No <= 0 SELECT @No = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
SELECT @Bal = ISNULL(SUM(DebtPrice - CredPrice), 0) FROM A_vwAccItems WHERE FinancYear = @FinancYear AND AstAccCode = @AstAccCode AND DocDate BETWEEN @FromDate AND @ToDate
IF @Bal = 0
BEGIN
    SELECT 0 AS closeDocNo
    RETURN
END
SET @Desc = N'سود و زيان انباشته سال ' + @FinancYear
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, UserCode, DocOpCode) VALUES (@FinancYear, @No, @Desc, @DocDate, dbo.NtoD(@DocDate), 1, @UserCode, 702)
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, A.TotalAccCode, @AstAccCode, @Desc, CASE WHEN @Bal < 0 THEN -@Bal ELSE 0 END, CASE WHEN @Bal > 0 THEN @Bal ELSE 0 END FROM A_AstAccIdent A WHERE A.AstAccCode = @AstAccCode
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, A.TotalAccCode, @AnbashteAst, @Desc, CASE WHEN @Bal > 0 THEN @Bal ELSE 0 END, CASE WHEN @Bal < 0 THEN -@Bal ELSE 0 END FROM A_AstAccIdent A WHERE A.AstAccCode = @AnbashteAst
SELECT @No AS closeDocNo
GO
-- The closing voucher of @FinancYear (every account's balance of the year reversed, on @EDate) and the opening voucher of the next year
-- (the same balances brought in, on @SDate), on the earlier numbers @EDocNo/@SDocNo (replaced) or the next ones; the years keep them as
-- EndDocNo/StartDocNo. Returns EndDocNo and StartDocNo, 0 when no account has a balance. The last argument (150000 from the caller) is not used.
CREATE PROCEDURE A_spCloseAcc @FinancYear nvarchar(4), @EDate int, @SDate int, @SystemCode smallint, @UserCode int, @EDocNo int, @SDocNo int, @MaxNo int = NULL
AS
DECLARE @Next nvarchar(4), @ENo int, @SNo int
SET @Next = CAST(CAST(@FinancYear AS int) + 1 AS nvarchar(4))
IF @EDocNo > 0 EXEC A_spDeleteDoc @FinancYear, @EDocNo
IF @SDocNo > 0 EXEC A_spDeleteDoc @Next, @SDocNo
SELECT @ENo = CASE WHEN @EDocNo > 0 THEN @EDocNo ELSE ISNULL(MAX(TempDocNo), 0) + 1 END FROM A_AccDocuments WHERE FinancYear = @FinancYear
SELECT @SNo = CASE WHEN @SDocNo > 0 THEN @SDocNo ELSE ISNULL(MAX(TempDocNo), 0) + 1 END FROM A_AccDocuments WHERE FinancYear = @Next
IF NOT EXISTS (SELECT 1 FROM A_AccDocItems WHERE FinancYear = @FinancYear GROUP BY AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3 HAVING SUM(DebtPrice) <> SUM(CredPrice))
BEGIN
    SELECT 0 AS EndDocNo, 0 AS StartDocNo
    RETURN
END
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode) VALUES (@FinancYear, @ENo, N'سند اختتاميه سال ' + @FinancYear, @EDate, dbo.NtoD(@EDate), 1, @SystemCode, @UserCode)
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @ENo, A.TotalAccCode, I.AstAccCode, I.DetailAccCode, I.DetailAccCode2, I.DetailAccCode3, N'سند اختتاميه سال ' + @FinancYear,
    CASE WHEN SUM(I.CredPrice) > SUM(I.DebtPrice) THEN SUM(I.CredPrice) - SUM(I.DebtPrice) ELSE 0 END,
    CASE WHEN SUM(I.DebtPrice) > SUM(I.CredPrice) THEN SUM(I.DebtPrice) - SUM(I.CredPrice) ELSE 0 END
FROM A_AccDocItems I LEFT JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode
WHERE I.FinancYear = @FinancYear AND NOT (I.TempDocNo = @ENo)
GROUP BY A.TotalAccCode, I.AstAccCode, I.DetailAccCode, I.DetailAccCode2, I.DetailAccCode3
HAVING SUM(I.DebtPrice) <> SUM(I.CredPrice)
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode) VALUES (@Next, @SNo, N'سند افتتاحيه سال ' + @Next, @SDate, dbo.NtoD(@SDate), 1, @SystemCode, @UserCode)
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice)
SELECT @Next, @SNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, N'سند افتتاحيه سال ' + @Next, CredPrice, DebtPrice
FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @ENo
UPDATE A_FinancYearInf SET EndDocNo = @ENo WHERE FinancYear = @FinancYear
UPDATE A_FinancYearInf SET StartDocNo = @SNo WHERE FinancYear = @Next
SELECT @ENo AS EndDocNo, @SNo AS StartDocNo
GO
-- A voucher line keeps the total account of its subsidiary (the voucher entry's grid saves the subsidiary only; the balances by
-- total account, frmOverView, read A_AccDocItems.TotalAccCode).
CREATE TRIGGER A_trAccDocItemsTotalAcc ON A_AccDocItems AFTER INSERT
AS
BEGIN
    UPDATE A_AccDocItems SET TotalAccCode = (SELECT A.TotalAccCode FROM A_AstAccIdent A WHERE A.AstAccCode = A_AccDocItems.AstAccCode)
    WHERE TotalAccCode IS NULL AND idRow IN (SELECT idRow FROM inserted)
END
GO
-- The voucher transfer (frmTransfereAcc): the vouchers listed in the caller's #TempDocNo (FinancYear, TempDocNo) are copied with their lines
-- from database @Source into database @Des, under the caller's user (@UserCode) and, where the voucher names none, system (@SystemCode).
-- @OverWrite 1 replaces a voucher of the same number in @Des; else @Ovr 0 keeps the number (refused when @Des has it) and @Ovr 1 puts
-- the voucher after @Des's last number of its year. Each row gets Operation 0 (copied), 1 (refused, [Desc] why) or 2 (copied under another
-- number, [Desc] which). The automatic-voucher link (A_AccAutoDocId) belongs to the source database's documents and is not carried.
CREATE PROCEDURE A_spTransAccDocuments @Des nvarchar(128), @Source nvarchar(128), @OverWrite int, @Ovr int, @UserCode int, @SystemCode int
AS
SET NOCOUNT ON
DECLARE @S nvarchar(300), @D nvarchar(300), @Sql nvarchar(4000), @Y nvarchar(4), @No int, @NewNo int, @InSource int, @InDes int
SELECT @S = QUOTENAME(@Source) + N'.dbo.', @D = QUOTENAME(@Des) + N'.dbo.'
DECLARE Docs CURSOR LOCAL FOR SELECT FinancYear, TempDocNo FROM #TempDocNo
OPEN Docs
FETCH NEXT FROM Docs INTO @Y, @No
WHILE @@FETCH_STATUS = 0
BEGIN
    SET @Sql = N'SELECT @InSource = (SELECT COUNT(*) FROM ' + @S + N'A_AccDocuments WHERE FinancYear = @Y AND TempDocNo = @No), ' +
               N'@InDes = (SELECT COUNT(*) FROM ' + @D + N'A_AccDocuments WHERE FinancYear = @Y AND TempDocNo = @No), ' +
               N'@NewNo = (SELECT ISNULL(MAX(TempDocNo), 0) + 1 FROM ' + @D + N'A_AccDocuments WHERE FinancYear = @Y)'
    EXEC sp_executesql @Sql, N'@Y nvarchar(4), @No int, @InSource int OUTPUT, @InDes int OUTPUT, @NewNo int OUTPUT', @Y = @Y, @No = @No, @InSource = @InSource OUTPUT, @InDes = @InDes OUTPUT, @NewNo = @NewNo OUTPUT
    IF @InSource = 0
        UPDATE #TempDocNo SET Operation = 1, [Desc] = N'سند در مبدا وجود ندارد' WHERE FinancYear = @Y AND TempDocNo = @No
    ELSE IF @InDes > 0 AND @OverWrite = 0 AND @Ovr = 0
        UPDATE #TempDocNo SET Operation = 1, [Desc] = N'سند با اين شماره در مقصد وجود دارد' WHERE FinancYear = @Y AND TempDocNo = @No
    ELSE
    BEGIN
        IF @OverWrite = 1 OR @Ovr = 0 SET @NewNo = @No
        SET @Sql = N'DELETE FROM ' + @D + N'A_AccDocItems WHERE FinancYear = @Y AND TempDocNo = @NewNo ' +
                   N'DELETE FROM ' + @D + N'A_AccDocuments WHERE FinancYear = @Y AND TempDocNo = @NewNo ' +
                   N'INSERT INTO ' + @D + N'A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AlDocNo, TotalDocNo, AutoFlag, SystemCode, UserCode, OKUserCode, DocStatus, DocOpCode) ' +
                   N'SELECT FinancYear, @NewNo, DocDesc, DocDate, strDocDate, AlDocNo, TotalDocNo, AutoFlag, ISNULL(SystemCode, @SystemCode), @UserCode, OKUserCode, DocStatus, DocOpCode FROM ' + @S + N'A_AccDocuments WHERE FinancYear = @Y AND TempDocNo = @No ' +
                   N'INSERT INTO ' + @D + N'A_AccDocItems (FinancYear, TempDocNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice, Amount, SecondAmount, GoodCode, InvCode, RDType, RDNo, BaseYear, BaseNo) ' +
                   N'SELECT FinancYear, @NewNo, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice, Amount, SecondAmount, GoodCode, InvCode, RDType, RDNo, BaseYear, BaseNo FROM ' + @S + N'A_AccDocItems WHERE FinancYear = @Y AND TempDocNo = @No ORDER BY idRow'
        EXEC sp_executesql @Sql, N'@Y nvarchar(4), @No int, @NewNo int, @UserCode int, @SystemCode int', @Y, @No, @NewNo, @UserCode, @SystemCode
        IF @NewNo = @No
            UPDATE #TempDocNo SET Operation = 0, [Desc] = NULL WHERE FinancYear = @Y AND TempDocNo = @No
        ELSE
            UPDATE #TempDocNo SET Operation = 2, [Desc] = N'با شماره ' + CAST(@NewNo AS nvarchar(10)) + N' منتقل شد' WHERE FinancYear = @Y AND TempDocNo = @No
    END
    FETCH NEXT FROM Docs INTO @Y, @No
END
CLOSE Docs
DEALLOCATE Docs
GO
-- The balance tree's books (frmDocument's right-click menu): the lines of the vouchers dated @FromDate..@ToDate on one general (@Tot),
-- subsidiary (@Ast) or detail (@Det) account, -1 for the levels not asked, with their date, number, debit, credit and voucher description.
CREATE FUNCTION dbo.A_fnBookList (@FromDate int, @ToDate int, @Tot int, @Ast int, @Det int)
RETURNS TABLE
AS
RETURN (
SELECT D.strDocDate, V.TempDocNo, V.DebtPrice, V.CredPrice, D.DocDesc, V.FinancYear, V.DocDate
FROM A_vwAccItems V INNER JOIN A_AccDocuments D ON D.FinancYear = V.FinancYear AND D.TempDocNo = V.TempDocNo
WHERE V.DocDate BETWEEN @FromDate AND @ToDate AND (@Tot = -1 OR V.TotalAccCode = @Tot) AND (@Ast = -1 OR V.AstAccCode = @Ast) AND (@Det = -1 OR V.DetailAccCode = @Det)
)
GO
