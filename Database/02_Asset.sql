-- 002_Asset: the fixed-asset register, its lookup lists, depreciation, disposals, repairs and their accounting documents.
-- valdispose (scrap value) is 0 unless given: the depreciation screen compares it as a number.
CREATE TABLE As_zcMain (
    bh nvarchar(50) NOT NULL PRIMARY KEY,
    mc nvarchar(200) NULL, xh nvarchar(100) NULL, zclb nvarchar(100) NULL, gbbh nvarchar(30) NULL, xxpz nvarchar(200) NULL,
    sccj nvarchar(30) NULL, sccjDesc nvarchar(200) NULL, ccrq int NULL, zjfs nvarchar(100) NULL, sybm nvarchar(100) NULL, syqk nvarchar(100) NULL,
    cfdd nvarchar(100) NULL, bgry nvarchar(100) NULL, rzrq int NULL, sl float NOT NULL DEFAULT 0, dw nvarchar(30) NULL, dj float NOT NULL DEFAULT 0,
    zcyz float NOT NULL DEFAULT 0, ljzj float NOT NULL DEFAULT 0, zcjz float NOT NULL DEFAULT 0, jczl float NULL, zjff nvarchar(100) NULL, nx int NULL,
    djrq int NULL, djr nvarchar(100) NULL, DetailCode int NULL, DetailCodeDesc nvarchar(200) NULL,
    tempdocno int NULL, docyear int NULL, rdno int NULL, rdtype int NULL, invname nvarchar(200) NULL,
    tempdocnouse int NULL, docyearuse int NULL, rdnouse int NULL, yearrdnouse int NULL, idAutoDocBuy bigint NULL, idAutoDocUse bigint NULL,
    Tax int NULL, memo nvarchar(500) NULL, valdispose float NOT NULL DEFAULT 0
)
GO
-- A disposed asset as it stood (sale price in valdispose); a return puts it back.
SELECT * INTO As_AssetSaleLog FROM As_zcMain WHERE 1 = 0
GO
ALTER TABLE As_AssetSaleLog ADD qlfs nvarchar(100) NULL
GO
CREATE TABLE As_zcClear (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    bh nvarchar(50) NOT NULL, mc nvarchar(200) NULL, xh nvarchar(100) NULL, zclb nvarchar(100) NULL, gbbh nvarchar(30) NULL, xxpz nvarchar(200) NULL,
    sybm nvarchar(100) NULL, syqk nvarchar(100) NULL, cfdd nvarchar(100) NULL, bgry nvarchar(100) NULL, sl float NULL, dw nvarchar(30) NULL, dj float NULL,
    zcyz float NULL, ljzj float NULL, zcjz float NULL, qlfs nvarchar(100) NULL, qlrq int NULL, qlr nvarchar(100) NULL, invname nvarchar(200) NULL,
    memo nvarchar(500) NULL, tempdocno int NULL, docyear int NULL, idAutoDocBuy bigint NULL, djr nvarchar(100) NULL, djrq int NULL,
    tempdocnoclear int NULL, docyearclear nvarchar(4) NULL, idAutoDocclear bigint NULL
)
GO
CREATE TABLE As_zcCalc (
    IDCalc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    bh nvarchar(50) NOT NULL, cdate int NOT NULL, zcjz float NULL, ljzj float NULL,
    TempdocnoCalc int NULL, DocyearCalc int NULL, idAutoDocCalc bigint NULL, status nvarchar(50) NULL
)
GO
CREATE TABLE AS_RepairLog (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    bh nvarchar(50) NOT NULL, zcjz float NULL, Price float NOT NULL DEFAULT 0, Tax float NOT NULL DEFAULT 0, detailcode int NULL, detailname nvarchar(200) NULL,
    ActionDate int NULL, savedate datetime NOT NULL DEFAULT GETDATE(), DocNo int NULL, DocYear nvarchar(4) NULL, IDAutoDoc bigint NULL
)
GO
-- Asset classes: a tree by firstID; their accounts (asset, accumulated and cost of depreciation, transfer, sale, scrap) and depreciation.
CREATE TABLE As_BaseZclb (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    secondID int NULL, zclb nvarchar(100) NOT NULL, firstID int NOT NULL DEFAULT 0,
    asset int NULL, disposetotal int NULL, disposecost int NULL, modAst int NULL, saleAst int NULL, clrAst int NULL,
    zjff nvarchar(100) NULL, nx int NULL, jczl float NULL, category nvarchar(100) NULL
)
GO
CREATE TABLE As_BaseZjfs (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, zjfs nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseSybm (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, sybm nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseSyqk (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, syqk nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseCfdd (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, cfdd nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseBgry (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, bgry nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseJldw (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, jldw nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseQlfs (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, qlfs nvarchar(100) NOT NULL)
GO
CREATE TABLE As_BaseDefaultNO (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    firstNO nvarchar(20) NOT NULL, CaptionStatusUse nvarchar(50) NULL, CaptionStatusUnUse nvarchar(50) NULL, Percentunuse int NOT NULL DEFAULT 0, Percentdispose int NOT NULL DEFAULT 0
)
GO
-- The asset grid's columns in order.
CREATE TABLE As_DataGridViewList (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    sortno int NOT NULL, filedName nvarchar(50) NOT NULL, title nvarchar(100) NOT NULL, width int NOT NULL DEFAULT 80, visible bit NOT NULL DEFAULT 1, calcsum bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE As_Unit (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UnitName nvarchar(200) NULL, Manager nvarchar(100) NULL, Address nvarchar(500) NULL, Phone nvarchar(50) NULL
)
GO
CREATE TABLE A_Arz (
    ACode int NOT NULL PRIMARY KEY, AName nvarchar(100) NULL, APrice float NULL, LatinAName nvarchar(100) NULL, changeDate nvarchar(10) NULL,
    BaseFlag bit NOT NULL DEFAULT 0, BaseRate float NULL
)
GO
INSERT INTO As_BaseDefaultNO (firstNO, CaptionStatusUse, CaptionStatusUnUse, Percentunuse, Percentdispose) VALUES ('1', N'در حال استفاده', N'بلا استفاده', 0, 0)
GO
-- The use states the depreciation reads by As_BaseDefaultNO's captions (frmBaseInfo keeps the first two), and the cost centres, which no screen adds.
INSERT INTO As_BaseSyqk (syqk) VALUES (N'در حال استفاده')
INSERT INTO As_BaseSyqk (syqk) VALUES (N'بلا استفاده')
INSERT INTO As_BaseSybm (sybm) VALUES (N'اداري')
INSERT INTO As_BaseSybm (sybm) VALUES (N'توليد')
GO
INSERT INTO As_BaseQlfs (qlfs) VALUES (N'فروش')
INSERT INTO As_BaseQlfs (qlfs) VALUES (N'اسقاط')
GO
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (1, 'bh', N'شماره پلاک', 80, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (2, 'mc', N'نام دارایی', 160, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (3, 'gbbh', N'کد کالا', 80, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (4, 'xh', N'مدل', 80, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (5, 'zclb', N'طبقه', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (6, 'sybm', N'مرکز هزینه', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (7, 'cfdd', N'محل استقرار', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (8, 'bgry', N'تحویل گیرنده', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (9, 'sl', N'تعداد', 60, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (10, 'dw', N'واحد', 60, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (11, 'zcyz', N'بهای تمام شده', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (12, 'ljzj', N'استهلاک انباشته', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (13, 'zcjz', N'ارزش دفتری', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (14, 'zjff', N'روش استهلاک', 100, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (15, 'nx', N'عمر مفید', 60, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (16, 'jczl', N'نرخ', 60, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (17, 'sccjDesc', N'تامین کننده', 120, 1)
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (18, 'memo', N'توضیحات', 150, 0)
-- The further columns of frmImportData's grid, which its panel fills and its save reads (hidden until shown on the column screen).
INSERT INTO As_DataGridViewList (sortno, filedName, title, width, visible) VALUES (19, 'xxpz', N'جزئیات پیکربندی', 100, 0), (20, 'sccj', N'کد شرکت', 80, 0),
    (21, 'ccrq', N'تاریخ خرید/تولید', 80, 0), (22, 'zjfs', N'نوع خرید', 80, 0), (23, 'syqk', N'نوع مصرف', 80, 0), (24, 'rzrq', N'تاریخ بهره برداری', 80, 0),
    (25, 'dj', N'فی خرید', 100, 0), (26, 'djrq', N'تاریخ ثبت', 80, 0), (27, 'djr', N'ثبت کننده', 80, 0), (28, 'tempdocno', N'شماره سند خرید', 80, 0),
    (29, 'docyear', N'سال سند خرید', 60, 0), (30, 'rdno', N'شماره رسید', 80, 0), (31, 'invname', N'انبار', 100, 0), (32, 'tempdocnouse', N'شماره سند مصرف', 80, 0),
    (33, 'docyearuse', N'سال سند مصرف', 60, 0), (34, 'detailcode', N'کد تحویل گیرنده', 80, 0), (35, 'detailcodedesc', N'نام تحویل گیرنده', 120, 0),
    (36, 'rdnouse', N'شماره حواله مصرف', 80, 0), (37, 'yearrdnouse', N'سال حواله مصرف', 60, 0), (38, 'valdispose', N'ارزش اسقاط', 100, 0)
GO
-- The asset system's automatic accounting documents (system 15), as the asset screens post them.
-- @Mode 0 posts, 1 posts the reverse (a return), 2 deletes the disposal document of @bh and puts the asset back.
-- @DocType 3 repair or addition, 4 sale, 5 scrap, 8/9 return of a sale/scrap, 11 depreciation of the class @zclb and cost centre @sybm.
-- Accounts come from the asset's class in As_BaseZclb. @IdAutoDoc returns the document.
CREATE PROCEDURE As_spAssetDoc
    @bh nvarchar(50), @DocType int, @DocDate int, @DetailCode int, @Amount float, @Tax float, @Mode int,
    @zclb nvarchar(100), @sybm nvarchar(100), @UserCode int, @FinancYear nvarchar(4), @IdAutoDoc bigint OUTPUT
AS
BEGIN
    DECLARE @Temp int, @Asset int, @DepTotal int, @DepCost int, @ModAst int, @SaleAst int, @ClrAst int, @Cost float, @Acc float, @Rest float, @Desc nvarchar(500), @S float
    DECLARE @Items TABLE (AstAccCode int, DetailAccCode int, Debt float, Cred float)
    IF @Mode = 2
    BEGIN
        SELECT TOP 1 @IdAutoDoc = idAutoDocclear FROM As_zcClear WHERE bh = @bh ORDER BY ID DESC
        SELECT @FinancYear = FinancYear, @Temp = TempDocNo FROM A_AccAutoDocId WHERE idAutoDoc = @IdAutoDoc
        DELETE FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
        DELETE FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @Temp
        DELETE FROM A_AccAutoDocId WHERE idAutoDoc = @IdAutoDoc
    END
    IF @Mode >= 1 AND @DocType IN (8, 9)
    BEGIN
        IF NOT EXISTS (SELECT * FROM As_zcMain WHERE bh = @bh)
            INSERT INTO As_zcMain SELECT bh, mc, xh, zclb, gbbh, xxpz, sccj, sccjDesc, ccrq, zjfs, sybm, syqk, cfdd, bgry, rzrq, sl, dw, dj, zcyz, ljzj, zcjz, jczl, zjff, nx,
                djrq, djr, DetailCode, DetailCodeDesc, tempdocno, docyear, rdno, rdtype, invname, tempdocnouse, docyearuse, rdnouse, yearrdnouse, idAutoDocBuy, idAutoDocUse, Tax, memo, 0
            FROM As_AssetSaleLog WHERE bh = @bh
        SELECT @Cost = zcyz, @Acc = ljzj, @Amount = ISNULL(valdispose, 0), @zclb = zclb, @DetailCode = ISNULL(@DetailCode, DetailCode) FROM As_AssetSaleLog WHERE bh = @bh
        DELETE FROM As_AssetSaleLog WHERE bh = @bh
        DELETE FROM As_zcClear WHERE bh = @bh
        IF @Mode = 2 RETURN
    END
    SET @zclb = COALESCE(@zclb, (SELECT zclb FROM As_zcMain WHERE bh = @bh))
    SELECT @Asset = asset, @DepTotal = disposetotal, @DepCost = disposecost, @ModAst = modAst, @SaleAst = saleAst, @ClrAst = clrAst FROM As_BaseZclb WHERE zclb = @zclb
    SET @S = CASE WHEN @Mode = 1 THEN -1 ELSE 1 END
    IF @DocType = 11
    BEGIN
        SELECT @Acc = SUM(ac.ljzj) FROM As_zcCalc ac JOIN As_zcMain am ON am.bh = ac.bh WHERE ac.idAutoDocCalc = -1 AND am.zclb = @zclb AND am.sybm = @sybm
        INSERT INTO @Items VALUES (@DepCost, NULL, @Acc, 0)
        INSERT INTO @Items VALUES (@DepTotal, NULL, 0, @Acc)
        SET @Desc = N'استهلاک ' + @zclb + N' - ' + ISNULL(@sybm, '')
    END
    IF @DocType = 3
    BEGIN
        INSERT INTO @Items VALUES (@Asset, NULL, @S * @Amount, 0)
        INSERT INTO @Items VALUES (@ModAst, @DetailCode, 0, @S * @Amount)
        SET @Desc = N'الحاق یا تعمیرات پلاک ' + @bh
    END
    IF @DocType IN (4, 5)
    BEGIN
        INSERT INTO As_AssetSaleLog SELECT *, (SELECT TOP 1 qlfs FROM As_zcClear WHERE bh = @bh ORDER BY ID DESC) FROM As_zcMain WHERE bh = @bh
        UPDATE As_AssetSaleLog SET valdispose = @Amount WHERE bh = @bh
        SELECT @Cost = zcyz, @Acc = ljzj FROM As_zcMain WHERE bh = @bh
    END
    IF @DocType IN (4, 5, 8, 9)
    BEGIN
        SET @Rest = @Cost - @Acc - @Amount
        SET @S = CASE WHEN @DocType IN (8, 9) THEN -1 ELSE 1 END
        INSERT INTO @Items VALUES (@DepTotal, NULL, @S * @Acc, 0)
        IF @Amount <> 0 INSERT INTO @Items VALUES (@SaleAst, @DetailCode, @S * @Amount, 0)
        INSERT INTO @Items VALUES (@Asset, NULL, 0, @S * @Cost)
        IF @Rest <> 0 INSERT INTO @Items VALUES (@ClrAst, NULL, @S * @Rest, 0)
        SET @Desc = CASE WHEN @DocType IN (4, 8) THEN N'فروش' ELSE N'اسقاط' END + CASE WHEN @DocType IN (8, 9) THEN N' - برگشت' ELSE '' END + N' پلاک ' + @bh
    END
    -- Negative amounts move to the other side.
    UPDATE @Items SET Debt = CASE WHEN Debt < 0 THEN 0 ELSE Debt END + CASE WHEN Cred < 0 THEN -Cred ELSE 0 END,
        Cred = CASE WHEN Cred < 0 THEN 0 ELSE Cred END + CASE WHEN Debt < 0 THEN -Debt ELSE 0 END
    IF EXISTS (SELECT * FROM @Items WHERE AstAccCode IS NULL AND (Debt <> 0 OR Cred <> 0))
    BEGIN
        RAISERROR (N'حسابهای طبقه دارایی تعریف نشده است', 16, 1)
        RETURN
    END
    SELECT @Temp = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode) VALUES (@FinancYear, @Temp, @Desc, @DocDate, dbo.NtoD(@DocDate), 1, 15, @UserCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, SysCode, FinancYear, TempDocNo) VALUES (@DocDate, @UserCode, 15, @FinancYear, @Temp)
    SET @IdAutoDoc = SCOPE_IDENTITY()
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FinancYear, @Temp, @IdAutoDoc, AstAccCode, NULLIF(DetailAccCode, 0), @Desc, ROUND(Debt, 0), ROUND(Cred, 0) FROM @Items WHERE Debt <> 0 OR Cred <> 0
    IF @DocType = 11
        UPDATE As_zcCalc SET TempdocnoCalc = @Temp, DocyearCalc = CAST(@FinancYear AS int), idAutoDocCalc = @IdAutoDoc
        WHERE idAutoDocCalc = -1 AND bh IN (SELECT bh FROM As_zcMain WHERE zclb = @zclb AND sybm = @sybm)
    IF @DocType = 3
    BEGIN
        INSERT INTO AS_RepairLog (bh, zcjz, Price, Tax, detailcode, detailname, ActionDate, DocNo, DocYear, IDAutoDoc)
        SELECT bh, zcjz, @S * @Amount, @S * @Tax, @DetailCode, (SELECT DetailAccDesc FROM A_DetailAccIdent WHERE DetailAccCode = @DetailCode), @DocDate, @Temp, @FinancYear, @IdAutoDoc FROM As_zcMain WHERE bh = @bh
        UPDATE As_zcMain SET zcyz = zcyz + @S * @Amount, zcjz = zcjz + @S * @Amount WHERE bh = @bh
    END
    IF @DocType IN (4, 5)
        UPDATE As_zcClear SET tempdocnoclear = @Temp, docyearclear = @FinancYear, idAutoDocclear = @IdAutoDoc WHERE ID = (SELECT MAX(ID) FROM As_zcClear WHERE bh = @bh)
END
GO
-- Invoice credit days of a detail account for a good in a year (frmPersonCredit).
CREATE TABLE Inv_GoodPersonCredit (
    IdFDG int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FinancYear nvarchar(4) NOT NULL, DetailAccCode int NOT NULL, GoodCode nvarchar(30) NOT NULL, CreditDays int NOT NULL DEFAULT 0
)
GO
-- Each detail account of the class (or the one account) against each good of the goods group (or the one good), with the credit days
-- set for the year; idFDG 0 and CreditDays 0 where none is set. The codes are patterns (the screen starts the good at '%').
CREATE PROCEDURE Inv_spGoodPersonCreditBase
    @FinancYear nvarchar(4), @DetailClass nvarchar(20) = NULL, @GoodGroup nvarchar(20) = NULL, @DetailAccCode nvarchar(20) = NULL, @GoodCode nvarchar(30) = NULL
AS
SELECT D.DetailAccCode, D.DetailAccDesc, G.GoodCode, G.GoodName, ISNULL(C.IdFDG, 0) AS idFDG, ISNULL(C.CreditDays, 0) AS CreditDays
FROM A_DetailAccIdent D CROSS JOIN Good G
LEFT JOIN Inv_GoodPersonCredit C ON C.FinancYear = @FinancYear AND C.DetailAccCode = D.DetailAccCode AND C.GoodCode = G.GoodCode
WHERE (@DetailClass IS NULL OR D.DetailClass = @DetailClass) AND (@DetailAccCode IS NULL OR CAST(D.DetailAccCode AS nvarchar(20)) LIKE @DetailAccCode)
    AND (@GoodGroup IS NULL OR G.GID IN (SELECT GID FROM GoodGroup WHERE GCode = @GoodGroup)) AND (@GoodCode IS NULL OR G.GoodCode LIKE @GoodCode)
ORDER BY D.DetailAccCode, G.GoodCode
GO
-- Messages a user sends to the suite's makers (frmVOCSendMsg) and their kinds; no screen adds a kind.
CREATE TABLE vocMsgType (TypeID int NOT NULL PRIMARY KEY, TypeDesc nvarchar(100) NOT NULL)
GO
INSERT INTO vocMsgType (TypeID, TypeDesc) VALUES (1, N'پيشنهاد')
INSERT INTO vocMsgType (TypeID, TypeDesc) VALUES (2, N'انتقاد')
INSERT INTO vocMsgType (TypeID, TypeDesc) VALUES (3, N'گزارش خطا')
GO
CREATE TABLE vocMessage (
    MsgID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ownerID int NOT NULL, SystemID int NULL, msgDesc nvarchar(max) NULL, MsgType int NULL, MsgDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- A permit type (BaseType row) copied to another database of the suite (frmMTransfer: destination database, type); the copy there is replaced.
CREATE PROCEDURE dbo.G_BaseTransfer @DBName nvarchar(128), @TypeNo smallint
AS
BEGIN
    DECLARE @sql nvarchar(4000)
    SET @sql = N'DELETE FROM ' + QUOTENAME(@DBName) + N'.dbo.BaseType WHERE TypeNo = ' + CAST(@TypeNo AS nvarchar(10)) +
               N' INSERT INTO ' + QUOTENAME(@DBName) + N'.dbo.BaseType SELECT * FROM dbo.BaseType WHERE TypeNo = ' + CAST(@TypeNo AS nvarchar(10))
    EXEC (@sql)
END
GO
-- Units of the warehouse receipts (@RDType 1) or deliveries (2) dated @FromDate..@ToDate to be taken in as assets (FrmImportRec; frmImportData):
-- the goods of the categories the import screens list as asset names (classes 2, 3, 6), one row per unit on the next free plates, in the import grids' column order.
-- A unit already taken in is left out: of a receipt, an asset of its good, warehouse and receipt number still in the warehouse (syqk names it);
-- of a delivery, one of its good and warehouse with its delivery number and year (rdnouse/yearrdnouse, or tempdocno/docyear as FrmImportDlv keeps them).
-- A receipt gives its supplier (sccj, sccjDesc), date (ccrq) and the use state naming the warehouse; a delivery its cost centre (sccj, which the screen moves
-- to sybm), date (ccrq, moved to rzrq) and the use state in use. Cost is the line's unit price (0 until the line is priced: no purchase invoice yet).
-- @SysCode is the asking system (the asset screens pass 20, the accounting): tempdocno/docyear give the voucher the warehouse issued for the receipt or delivery.
-- frmImportData reads five more of a delivery: its voucher, once issued, as the use voucher (tempdocnouse/docyearuse), its receiver (detailcode/detailcodedesc) and a scrap value of 0 (valdispose).
CREATE FUNCTION dbo.As_fnImportFromInvRec (@SysCode int, @RDType int, @FromDate int, @ToDate int)
RETURNS @T TABLE (
    bh nvarchar(50), mc nvarchar(200), xh nvarchar(100), zclb nvarchar(100), gbbh nvarchar(30), xxpz nvarchar(200), sccj nvarchar(200), sccjDesc nvarchar(200),
    ccrq nvarchar(10), zjfs nvarchar(100), sybm nvarchar(100), syqk nvarchar(100), cfdd nvarchar(100), bgry nvarchar(100), rzrq nvarchar(10), sl float, dw nvarchar(30),
    dj float, zcyz float, ljzj float, zcjz float, jczl float, zjff nvarchar(100), nx int, djrq nvarchar(10), djr nvarchar(100),
    tempdocno int, docyear int, rdno int, invname nvarchar(200), rdnouse int, yearrdnouse int,
    tempdocnouse int, docyearuse int, detailcode int, detailcodedesc nvarchar(200), valdispose float
)
AS
BEGIN
    DECLARE @n int, @Max int, @bh bigint, @InInv nvarchar(100), @InUse nvarchar(100)
    DECLARE @L TABLE (RD_UID int, Units int)
    DECLARE @U TABLE (RD_UID int, UnitNo int)
    SELECT @InInv = ISNULL((SELECT TOP 1 syqk FROM As_BaseSyqk WHERE syqk LIKE N'%انبار%' ORDER BY ID), N'انبار')
    SELECT @InUse = (SELECT TOP 1 CaptionStatusUse FROM As_BaseDefaultNO ORDER BY ID)
    INSERT INTO @L (RD_UID, Units)
    SELECT d.RD_UID, CAST(d.Amount AS int) - (SELECT COUNT(*) FROM As_zcMain m WHERE m.gbbh = d.GoodCode AND m.invname = i.InvName AND
        ((@RDType = 1 AND m.rdno = d.RDNo AND m.syqk LIKE N'%انبار%') OR
         (@RDType = 2 AND ((m.rdnouse = d.RDNo AND m.yearrdnouse = CAST(d.FinancYear AS int)) OR (m.tempdocno = d.RDNo AND m.docyear = CAST(d.FinancYear AS int) AND m.syqk NOT LIKE N'%انبار%')))))
    FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD JOIN Inventory i ON i.InvCode = h.InvCode
    JOIN Good g ON g.GoodCode = d.GoodCode JOIN GoodCategory c ON c.CatCode = g.CatCode
    WHERE d.RDType = @RDType AND h.RDDate BETWEEN @FromDate AND @ToDate AND c.CatclassCode IN (2, 3, 6)
    SELECT @Max = MAX(Units) FROM @L
    SET @n = 1
    WHILE @n <= ISNULL(@Max, 0)
    BEGIN
        INSERT INTO @U (RD_UID, UnitNo) SELECT RD_UID, @n FROM @L WHERE Units >= @n
        SET @n = @n + 1
    END
    SELECT @bh = ISNULL(MAX(CAST(bh AS bigint)), (SELECT TOP 1 CAST(firstNO AS bigint) FROM As_BaseDefaultNO ORDER BY ID) - 1) FROM As_zcMain
    INSERT INTO @T
    SELECT CAST(@bh + u.k AS nvarchar(50)), g.GoodName, '', '', d.GoodCode, ISNULL(d.RowDesc, ''),
        CASE WHEN @RDType = 1 THEN CAST(h.DetailCode AS nvarchar(20)) ELSE a.DetailAccDesc END, a.DetailAccDesc, dbo.NtoD(h.RDDate), '',
        CASE WHEN @RDType = 1 THEN '' ELSE a.DetailAccDesc END, CASE WHEN @RDType = 1 THEN @InInv ELSE @InUse END, '',
        CASE WHEN @RDType = 1 THEN '' ELSE ISNULL(h.RecDeliver, '') END, CASE WHEN @RDType = 1 THEN '' ELSE dbo.NtoD(h.RDDate) END, 1, g.CountUnit,
        ISNULL(d.Fee, 0), ISNULL(d.Fee, 0), 0, ISNULL(d.Fee, 0), 0, '', 0, '', '',
        h.AutoDocNo, CAST(h.FinancYear AS int), CASE WHEN @RDType = 1 THEN d.RDNo ELSE d.BaseNo END, i.InvName,
        CASE WHEN @RDType = 1 THEN NULL ELSE d.RDNo END, CASE WHEN @RDType = 1 THEN NULL ELSE CAST(d.FinancYear AS int) END,
        CASE WHEN @RDType = 2 THEN h.AutoDocNo END, CASE WHEN @RDType = 2 AND h.AutoDocNo > 0 THEN CAST(h.FinancYear AS int) END, CASE WHEN @RDType = 2 THEN h.DetailCode END,
        CASE WHEN @RDType = 2 THEN a.DetailAccDesc END, 0
    FROM (SELECT x.RD_UID, ROW_NUMBER() OVER (ORDER BY xi.InvName, xd.FinancYear, xd.RDNo, xd.ItemRow, xd.RD_UID, x.UnitNo) AS k
          FROM @U x JOIN GoodRecDlv xd ON xd.RD_UID = x.RD_UID JOIN Inventory xi ON xi.InvCode = xd.InvCode) u
    JOIN GoodRecDlv d ON d.RD_UID = u.RD_UID JOIN GoodRecDlvH h ON h.idRD = d.idRD JOIN Inventory i ON i.InvCode = h.InvCode
    JOIN Good g ON g.GoodCode = d.GoodCode LEFT JOIN A_DetailAccIdent a ON a.DetailAccCode = h.DetailCode
    RETURN
END
GO
-- The units of the deliveries (@RDType 2) to be taken in from the warehouse's consumption (FrmImportDlv), in its grid's column order:
-- the cost centre (sybm) and date of use (rzrq) of the delivery; tempdocno/docyear its number and year, rdno the receipt it was delivered from.
CREATE FUNCTION dbo.As_fnImportFromInvDlv (@SysCode int, @RDType int)
RETURNS TABLE
AS
RETURN
SELECT bh, mc, xh, zclb, gbbh, xxpz, '' AS sccj, '' AS ccrq, zjfs, sybm, syqk, cfdd, bgry, rzrq, CAST(sl AS float) AS sl, dw, CAST(dj AS float) AS dj, CAST(zcyz AS float) AS zcyz,
    CAST(ljzj AS float) AS ljzj, CAST(zcjz AS float) AS zcjz, CAST(jczl AS float) AS jczl, zjff, CAST(nx AS int) AS nx, djrq, djr,
    rdnouse AS tempdocno, yearrdnouse AS docyear, rdno, invname
FROM dbo.As_fnImportFromInvRec(@SysCode, @RDType, 0, 2147483647)
GO
