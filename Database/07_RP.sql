-- RP (007): receipt and payment instruments, their vouchers, cheque statuses, banks, cheque books, and the accounting voucher of a receipt/payment.
-- RPCode 1 receipt, 2 payment; DevType 1 is the instrument the menu opens (cheque). AstCode is the account the instrument is booked on.
CREATE TABLE R_Device (
    DevID smallint NOT NULL PRIMARY KEY,
    DevName nvarchar(100) NOT NULL,
    DevType smallint NOT NULL DEFAULT 0,
    RPCode smallint NOT NULL,
    AstCode int NULL,
    DocOpCode int NULL,
    BaseType smallint NULL,
    BaseTypeNo smallint NULL,
    Detail2Type smallint NULL,
    Detail2Name nvarchar(50) NULL,
    no1Desc nvarchar(50) NULL,
    no2Desc nvarchar(50) NULL,
    dateName nvarchar(50) NULL,
    TypeDsc nvarchar(100) NULL,
    IsSayad bit NOT NULL DEFAULT 0,
    IsChange bit NOT NULL DEFAULT 0,
    Desc3Flag bit NOT NULL DEFAULT 0,
    Desc4Flag bit NOT NULL DEFAULT 0,
    ArzFlag bit NOT NULL DEFAULT 0,
    BankFlag bit NOT NULL DEFAULT 0,
    CRFileName nvarchar(100) NULL
)
GO
CREATE TABLE R_StatusType (
    DevID smallint NOT NULL,
    StatusCode smallint NOT NULL,
    StatusName nvarchar(100) NOT NULL,
    initFlag bit NOT NULL DEFAULT 0,
    DocOpCode int NULL,
    AstCode int NULL,
    PRIMARY KEY (DevID, StatusCode)
)
GO
CREATE TABLE RecBank (
    BankCode int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BankName nvarchar(100) NOT NULL
)
GO
-- Groups of sources/uses in two levels (a group under its parent).
CREATE TABLE R_RpGroup (
    GrpCode int NOT NULL PRIMARY KEY,
    RPCode smallint NOT NULL,
    grpDesc nvarchar(100) NOT NULL,
    grpLevel smallint NOT NULL DEFAULT 1,
    grpParentCode int NULL
)
GO
CREATE VIEW R_vwRpGroup
AS
SELECT G.GrpCode, G.RPCode, G.grpDesc, G.grpLevel, G.grpParentCode, P.grpDesc AS grpParentDesc
FROM R_RpGroup G LEFT JOIN R_RpGroup P ON P.GrpCode = G.grpParentCode
GO
-- The groups a source/use can be put in (level 2, under a parent), and the level names the search shows.
CREATE VIEW R_vwRPLeaveGroup
AS
SELECT * FROM R_vwRpGroup WHERE grpParentCode IS NOT NULL
GO
CREATE TABLE R_RPLevel (
    levelCode smallint NOT NULL PRIMARY KEY,
    levelName nvarchar(50) NOT NULL
)
GO
-- frmSUseGroup adds groups at level 2 only: the parents (receipts, payments) come with the database.
INSERT INTO R_RPLevel (levelCode, levelName) VALUES (1, N'گروه اصلي')
INSERT INTO R_RPLevel (levelCode, levelName) VALUES (2, N'گروه فرعي')
INSERT INTO R_RpGroup (GrpCode, RPCode, grpDesc, grpLevel, grpParentCode) VALUES (1, 1, N'منابع', 1, NULL)
INSERT INTO R_RpGroup (GrpCode, RPCode, grpDesc, grpLevel, grpParentCode) VALUES (2, 2, N'مصارف', 1, NULL)
GO
-- Print layouts of a device: formType 0 the receipt/payment, 1 the status change.
CREATE TABLE R_RPChapType (
    DevID smallint NOT NULL,
    formType smallint NOT NULL,
    ChapFileName nvarchar(100) NOT NULL
)
GO
-- Sources (RPCode 1) and uses (RPCode 2) a row of a voucher is booked against.
CREATE TABLE RecPayType (
    RPID int NOT NULL PRIMARY KEY,
    RPCode smallint NOT NULL,
    RPDsc nvarchar(100) NOT NULL,
    AstCode int NULL,
    grpCode int NULL,
    MaliatFlag bit NOT NULL DEFAULT 0,
    MaliatPercent decimal(9,2) NULL,
    MaliatAstCode int NULL,
    BaseType smallint NOT NULL DEFAULT 0,
    BaseTypeNo smallint NULL,
    BaseDetailNo smallint NOT NULL DEFAULT 0,
    DetailNo int NULL
)
GO
CREATE TABLE RecPay (
    idRP int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FinancYear nvarchar(4) NOT NULL,
    DevID smallint NOT NULL,
    ReceiveNo int NOT NULL,
    GrpRecNo int NULL,
    RPCode smallint NOT NULL,
    ReceiveDate int NOT NULL,
    StrReceiveDate nvarchar(10) NULL,
    Price decimal(18,0) NOT NULL DEFAULT 0,
    Description nvarchar(500) NULL,
    Desc2 nvarchar(500) NULL,
    UserCode int NULL,
    StatusDate int NULL,
    StrStatusDate nvarchar(10) NULL,
    lastStatus smallint NULL,
    SerialNo nvarchar(50) NULL DEFAULT '',
    BankName nvarchar(100) NULL,
    CheqStatus smallint NULL,
    DetailCode2 int NULL DEFAULT 0,
    cheqDate int NULL,
    strCheqDate nvarchar(10) NULL,
    Arz int NULL,
    ArzUnitFee decimal(18,4) NULL,
    CheqNo bigint NULL,
    Account nvarchar(50) NULL,
    MaliatPrice decimal(18,0) NULL,
    RPPerson nvarchar(100) NULL,
    Branch int NULL,
    TempDocNo int NULL,
    idAutoDoc int NULL,
    BankDif bit NOT NULL DEFAULT 0,
    BankDifDate int NULL,
    BankDifDateStr nvarchar(10) NULL
)
GO
CREATE TABLE RecPayItem (
    idRow int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idRP int NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    ReceiveNo int NOT NULL,
    DevID smallint NOT NULL,
    RPCode smallint NOT NULL,
    RPID int NOT NULL,
    RowPrice decimal(18,0) NOT NULL DEFAULT 0,
    RowTax decimal(18,0) NULL,
    RowDesc nvarchar(500) NULL,
    DetailCode1 int NULL,
    BaseType smallint NULL,
    BaseTypeNo smallint NULL,
    BaseYear nvarchar(4) NULL,
    BaseNo int NULL,
    Creditdays int NULL,
    BranchItem int NULL
)
GO
-- One status change of several cheques (frmStatusChange); StatusSerial numbers them per year and device.
CREATE TABLE R_RPStatusHeader (
    idRPS int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FinancYear nvarchar(4) NOT NULL,
    DevID smallint NOT NULL,
    StatusCode smallint NOT NULL,
    StatusSerial int NOT NULL,
    Description nvarchar(500) NULL,
    SerialNo nvarchar(50) NULL,
    UserCode int NULL
)
GO
CREATE TABLE R_RPStatus (
    idStatus int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idRP int NOT NULL,
    idRPS int NULL,
    Description nvarchar(500) NULL,
    SerialNo nvarchar(50) NULL,
    RPID int NULL,
    RPCode smallint NULL,
    FinancYear nvarchar(4) NOT NULL,
    DevID smallint NOT NULL,
    ReceiveNo int NOT NULL,
    StatusCode smallint NOT NULL,
    StatusDate int NULL,
    StrStatusDate nvarchar(10) NULL,
    DetailCode int NULL,
    StatusSerial int NULL,
    DocYear nvarchar(4) NULL,
    TempDocNo int NULL,
    idAutoDoc int NULL
)
GO
CREATE TABLE ChequeSerials (
    CheqID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DevID smallint NOT NULL,
    DetailCode2 int NOT NULL,
    CheqNo bigint NOT NULL,
    PCount int NOT NULL,
    CheqStatus bit NOT NULL DEFAULT 1,
    BeginingAccount int NULL,
    EndingAccount int NULL,
    Price float NULL,
    RepPath nvarchar(255) NULL,
    PictureCheq image NULL
)
GO
CREATE VIEW R_vwRPTypeDsc
AS
SELECT T.RPID, T.RPCode, T.RPDsc, T.AstCode AS AstAccCode, T.AstCode, A.AstAccDesc, A.AstAccDesc AS AstDesc, ISNULL(A.AccCondition, 1) AS AccCondition, T.grpCode AS RPGroup, T.grpCode, T.MaliatFlag, G.grpDesc AS RPGroupDsc, T.MaliatPercent, T.MaliatAstCode, T.BaseType, T.BaseTypeNo, T.BaseDetailNo, T.DetailNo, COALESCE(B.TypeDsc, F.TypeDsc) AS TypeDsc
FROM RecPayType T LEFT JOIN A_AstAccIdent A ON A.AstAccCode = T.AstCode LEFT JOIN R_RpGroup G ON G.GrpCode = T.grpCode
    LEFT JOIN BaseType B ON T.BaseType = 3 AND B.TypeNo = T.BaseTypeNo LEFT JOIN FactType F ON T.BaseType = 5 AND F.TypeNo = T.BaseTypeNo
GO
-- Rows of a voucher as frmRecPay_new's grid loads them (by column name).
CREATE VIEW R_vwRecPayItemV
AS
SELECT I.idRow, I.idRP, I.FinancYear, I.DevID, I.ReceiveNo, I.RPCode, I.BaseYear, I.BaseNo, T.RPDsc, I.DetailCode1, I.RowPrice, I.RowTax, I.Creditdays, I.RowDesc, I.RPID,
    ISNULL(A.AccCondition, 1) AS AccCondition, I.BaseTypeNo, I.BaseType, T.AstCode, T.MaliatAstCode, I.BranchItem
FROM RecPayItem I LEFT JOIN RecPayType T ON T.RPID = I.RPID LEFT JOIN A_AstAccIdent A ON A.AstAccCode = T.AstCode
GO
CREATE VIEW RecPayV
AS
SELECT R.*, D.DevName, S.StatusName AS lastStatusName, I.RPID, T.RPDsc, I.RowPrice, I.RowDesc, I.DetailCode1, DA.DetailAccDesc AS DetailDesc1
FROM RecPay R INNER JOIN R_Device D ON D.DevID = R.DevID LEFT JOIN R_StatusType S ON S.DevID = R.DevID AND S.StatusCode = R.lastStatus LEFT JOIN RecPayItem I ON I.idRP = R.idRP
    LEFT JOIN RecPayType T ON T.RPID = I.RPID LEFT JOIN A_DetailAccIdent DA ON DA.DetailAccCode = I.DetailCode1
GO
-- Invoices as a receipt or payment on them looks them up (frmRecPay_new, frmStatusChange): remPrice is the price less the rows written on the
-- invoice (RecPayItem of base type 5 naming its type, year and number); LeavedDate the days from today to its due date (FactDate + MainCredit).
CREATE VIEW R_vwFactPriceRem
AS
SELECT F.TypeNo, F.FinancYear, F.FactNo, F.InvCode, F.DetailCode1, F.DetailCode2,
    F.FactPrice - ISNULL((SELECT SUM(I.RowPrice) FROM RecPayItem I WHERE I.BaseType = 5 AND I.BaseTypeNo = F.TypeNo AND I.BaseYear = F.FinancYear AND I.BaseNo = F.FactNo), 0) AS remPrice,
    F.FactDate + ISNULL(F.MainCredit, 0) - DATEDIFF(day, '19710320', GETDATE()) AS LeavedDate
FROM Fact F
GO
-- Inserts the voucher of a device: @Fields/@Values are the caller's column list and values; the number is @ReceiveNo or the next free one of the year and device.
CREATE PROCEDURE R_spInsertRecPay @DevID smallint, @FinancYear nvarchar(4), @Fields nvarchar(2000), @Values nvarchar(4000), @ReceiveNo int, @UserCode int, @GrpRecNo int
AS
IF @ReceiveNo = 0 OR EXISTS (SELECT 1 FROM RecPay WHERE FinancYear = @FinancYear AND DevID = @DevID AND ReceiveNo = @ReceiveNo)
    SELECT @ReceiveNo = ISNULL(MAX(ReceiveNo), 0) + 1 FROM RecPay WHERE FinancYear = @FinancYear AND DevID = @DevID
DECLARE @sql nvarchar(max)
SET @sql = 'INSERT INTO RecPay (' + @Fields + ', ReceiveNo, GrpRecNo) VALUES (' + @Values + ', ' + CAST(@ReceiveNo AS nvarchar(20)) + ', ' + CAST(@GrpRecNo AS nvarchar(20)) + ')'
EXEC (@sql)
GO
-- Removes a voucher, its rows and statuses, and the accounting lines made for it (the document header too once it has no lines left).
CREATE PROCEDURE R_spDeleteRecPay @idRP int
AS
DECLARE @FinancYear nvarchar(4), @TempDocNo int, @idAutoDoc int
SELECT @FinancYear = FinancYear, @TempDocNo = TempDocNo, @idAutoDoc = idAutoDoc FROM RecPay WHERE idRP = @idRP
IF @idAutoDoc IS NOT NULL
BEGIN
    DELETE FROM A_AccDocItems WHERE idAutoDoc = @idAutoDoc
    DELETE FROM A_AccAutoDocId WHERE idAutoDoc = @idAutoDoc
    IF NOT EXISTS (SELECT 1 FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo)
        DELETE FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
END
DELETE FROM R_RPStatus WHERE idRP = @idRP
DELETE FROM RecPayItem WHERE idRP = @idRP
DELETE FROM RecPay WHERE idRP = @idRP
GO
-- The accounting voucher of a receipt/payment: the instrument's account against each row's source/use account (debit for a receipt,
-- credit for a payment), each line on the voucher's branch as its cost center (a row's own branch first), on document @tempDocNo or, with -1, on the next temporary number of the year. RecPay keeps the document and its idAutoDoc.
CREATE PROCEDURE R_spCreateAutoDocument @sysCode smallint, @UserCode int, @idRP int, @tempDocNo int
AS
DECLARE @FinancYear nvarchar(4), @RPCode smallint, @Date int, @StrDate nvarchar(10), @Price decimal(18,0), @Desc nvarchar(500), @Detail2 int,
    @AstCode int, @OpCode int, @idAutoDoc int, @Branch int
SELECT @FinancYear = R.FinancYear, @RPCode = R.RPCode, @Date = R.ReceiveDate, @StrDate = R.StrReceiveDate, @Price = R.Price,
    @Desc = D.DevName + N' ' + CAST(R.ReceiveNo AS nvarchar(20)) + N' ' + ISNULL(R.Description, ''), @Detail2 = R.DetailCode2, @AstCode = D.AstCode, @OpCode = D.DocOpCode, @Branch = R.Branch
FROM RecPay R INNER JOIN R_Device D ON D.DevID = R.DevID WHERE R.idRP = @idRP
IF @FinancYear IS NULL RETURN
IF @tempDocNo = -1 OR @tempDocNo IS NULL
    SELECT @tempDocNo = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
IF NOT EXISTS (SELECT 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @tempDocNo)
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode, DocOpCode)
    VALUES (@FinancYear, @tempDocNo, @Desc, @Date, @StrDate, 1, @sysCode, @UserCode, @OpCode)
INSERT INTO A_AccAutoDocId (DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) VALUES (@Date, @UserCode, @OpCode, @sysCode, @FinancYear, @tempDocNo)
SET @idAutoDoc = SCOPE_IDENTITY()
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @tempDocNo, @idAutoDoc, A.TotalAccCode, @AstCode, NULLIF(@Detail2, 0), NULLIF(@Branch, 0), @Desc,
    CASE WHEN @RPCode = 1 THEN @Price ELSE 0 END, CASE WHEN @RPCode = 1 THEN 0 ELSE @Price END
FROM A_AstAccIdent A WHERE A.AstAccCode = @AstCode
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @tempDocNo, @idAutoDoc, A.TotalAccCode, T.AstCode, NULLIF(I.DetailCode1, 0), ISNULL(NULLIF(I.BranchItem, 0), NULLIF(@Branch, 0)), ISNULL(I.RowDesc, @Desc),
    CASE WHEN @RPCode = 1 THEN 0 ELSE I.RowPrice END, CASE WHEN @RPCode = 1 THEN I.RowPrice ELSE 0 END
FROM RecPayItem I INNER JOIN RecPayType T ON T.RPID = I.RPID LEFT JOIN A_AstAccIdent A ON A.AstAccCode = T.AstCode
WHERE I.idRP = @idRP
UPDATE RecPay SET TempDocNo = @tempDocNo, idAutoDoc = @idAutoDoc WHERE idRP = @idRP
GO
-- Header of a status change: the caller's columns and values, with the next StatusSerial of the year and device.
CREATE PROCEDURE R_spInsertStatus @FinancYear nvarchar(4), @DevID smallint, @StatusCode smallint, @Fields nvarchar(2000), @Values nvarchar(4000)
AS
DECLARE @Serial int, @sql nvarchar(max)
SELECT @Serial = ISNULL(MAX(StatusSerial), 0) + 1 FROM R_RPStatusHeader WHERE FinancYear = @FinancYear AND DevID = @DevID
SET @sql = 'INSERT INTO R_RPStatusHeader (' + @Fields + ', StatusSerial) VALUES (' + @Values + ', ' + CAST(@Serial AS nvarchar(20)) + ')'
EXEC (@sql)
GO
-- The voucher of one cheque's status change: the new status's account (or @AstAcc, the source/use chosen) against the account the
-- cheque stood on before (the previous status's account, else the instrument's), for the cheque's amount, on its branch; the status row keeps it.
CREATE PROCEDURE R_spCreateAutoDoc_stChng @idStatus int, @OpCode int, @sysCode smallint, @AstAcc int, @DetailAcc2 int, @PArticl4 nvarchar(200), @UserCode int
AS
DECLARE @idRP int, @FinancYear nvarchar(4), @Date int, @StrDate nvarchar(10), @RPCode smallint, @Price decimal(18,0),
    @NewAst int, @OldAst int, @OldDetail int, @Desc nvarchar(500), @No int, @idAutoDoc int, @Branch int
SELECT @idRP = S.idRP, @FinancYear = S.FinancYear, @Date = S.StatusDate, @StrDate = S.StrStatusDate,
    @NewAst = T.AstCode, @Desc = T.StatusName + N' ' + D.DevName + N' ' + CAST(R.ReceiveNo AS nvarchar(20)) + N' ' + ISNULL(CAST(R.CheqNo AS nvarchar(20)), '') + ISNULL(@PArticl4, ''),
    @RPCode = R.RPCode, @Price = R.Price, @OldAst = D.AstCode, @OldDetail = R.DetailCode2, @Branch = R.Branch
FROM R_RPStatus S INNER JOIN RecPay R ON R.idRP = S.idRP INNER JOIN R_Device D ON D.DevID = S.DevID
    LEFT JOIN R_StatusType T ON T.DevID = S.DevID AND T.StatusCode = S.StatusCode
WHERE S.idStatus = @idStatus
IF @idRP IS NULL RETURN
IF @AstAcc > 0 SET @NewAst = @AstAcc
SELECT TOP 1 @OldAst = ISNULL(T.AstCode, @OldAst), @OldDetail = ISNULL(NULLIF(P.DetailCode, 0), @OldDetail)
FROM R_RPStatus P LEFT JOIN R_StatusType T ON T.DevID = P.DevID AND T.StatusCode = P.StatusCode
WHERE P.idRP = @idRP AND P.idStatus < @idStatus ORDER BY P.idStatus DESC
SELECT @No = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode, DocOpCode)
VALUES (@FinancYear, @No, @Desc, @Date, @StrDate, 1, @sysCode, @UserCode, @OpCode)
INSERT INTO A_AccAutoDocId (DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) VALUES (@Date, @UserCode, @OpCode, @sysCode, @FinancYear, @No)
SET @idAutoDoc = SCOPE_IDENTITY()
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, @idAutoDoc, A.TotalAccCode, @NewAst, NULLIF(@DetailAcc2, 0), NULLIF(@Branch, 0), @Desc, CASE WHEN @RPCode = 1 THEN @Price ELSE 0 END, CASE WHEN @RPCode = 1 THEN 0 ELSE @Price END
FROM A_AstAccIdent A WHERE A.AstAccCode = @NewAst
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, @idAutoDoc, A.TotalAccCode, @OldAst, NULLIF(@OldDetail, 0), NULLIF(@Branch, 0), @Desc, CASE WHEN @RPCode = 1 THEN 0 ELSE @Price END, CASE WHEN @RPCode = 1 THEN @Price ELSE 0 END
FROM A_AstAccIdent A WHERE A.AstAccCode = @OldAst
UPDATE R_RPStatus SET DocYear = @FinancYear, TempDocNo = @No, idAutoDoc = @idAutoDoc WHERE idStatus = @idStatus
GO
-- The instruments the menu opens (receipt and payment cheques, and cash) and the first status of a cheque. The received cheque is device 2
-- (the references, frmDevRef, list device 2; the invoices' credit days, frmFactCreditDays, take device 2 in status 3 as bounced).
-- Each is booked on its account (cheques received, cheques payable, the cash box for cash); the ribbon opens cash as DevType 0.
-- A paid cheque names its bank (Detail2, the detail accounts of the bank class type 26) and goes to the bank reconciliation (BankFlag).
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 112, N'اسناد دريافتني', 11, 0 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 112)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode, AccCondition, AccCondition3) SELECT 11201, N'اسناد دريافتني', 112, 1, 1 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 11201)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode, AccCondition, AccCondition3) SELECT 11102, N'بانك', 111, 1, 1 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 11102)
INSERT INTO A_AccGroup (GrpCode, GrpDesc, GrpType) SELECT 3, N'بدهي ها', 1 WHERE NOT EXISTS (SELECT 1 FROM A_AccGroup WHERE GrpCode = 3)
INSERT INTO A_AccSubGroup (SubGrpCode, SubGrpDesc, GrpCode) SELECT 32, N'بدهي هاي جاري', 3 WHERE NOT EXISTS (SELECT 1 FROM A_AccSubGroup WHERE SubGrpCode = 32)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 321, N'اسناد پرداختني', 32, 1 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 321)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode, AccCondition, AccCondition3) SELECT 32101, N'اسناد پرداختني', 321, 1, 1 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 32101)
-- A received cheque is entered with its bank and account number (no2Desc, Desc3Flag): the clearing disk hands them to the duty bank.
INSERT INTO R_Device (DevID, DevName, DevType, RPCode, AstCode, Detail2Type, DocOpCode, no1Desc, no2Desc, dateName, Desc3Flag) VALUES (2, N'چك دريافتي', 1, 1, 11201, 2, 401, N'شماره چك', N'شماره حساب', N'تاريخ سررسيد', 1)
INSERT INTO R_Device (DevID, DevName, DevType, RPCode, AstCode, Detail2Type, Detail2Name, BankFlag, DocOpCode, no1Desc, dateName) VALUES (1, N'چك پرداختي', 1, 2, 32101, 26, N'بانك', 1, 402, N'شماره چك', N'تاريخ سررسيد')
INSERT INTO R_Device (DevID, DevName, DevType, RPCode, AstCode, Detail2Type, DocOpCode) VALUES (3, N'دريافت نقدي', 0, 1, 11101, 2, 403)
INSERT INTO R_Device (DevID, DevName, DevType, RPCode, AstCode, Detail2Type, DocOpCode) VALUES (4, N'پرداخت نقدي', 0, 2, 11101, 2, 404)
GO
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode) VALUES (2, 1, N'در جريان وصول', 1, 401)
-- A later status is booked on its own account: a cheque collected or paid goes to the bank, a bounced one back to the customer.
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode, AstCode) VALUES (2, 2, N'وصول شده', 0, 401, 11102)
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode, AstCode) VALUES (2, 3, N'برگشتي', 0, 401, 11301)
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode) VALUES (1, 1, N'صادر شده', 1, 402)
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode, AstCode) VALUES (1, 2, N'پاس شده', 0, 402, 11102)
-- Cash has one status; frmRecPay_new takes a non-cheque device's DocOpCode from it.
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode) VALUES (3, 1, N'دريافت شده', 1, 403)
INSERT INTO R_StatusType (DevID, StatusCode, StatusName, initFlag, DocOpCode) VALUES (4, 1, N'پرداخت شده', 1, 404)
GO
-- The status changes a cheque may take (frmStatusChange): from FStatus to TStatus, asking for a detail account named DetailName and, with SUFlag, a source/use.
CREATE TABLE R_StatusChange (
    DevID smallint NOT NULL,
    FStatus smallint NOT NULL,
    TStatus smallint NOT NULL,
    DocOpCode int NULL,
    DetailName nvarchar(50) NULL,
    SUFlag bit NOT NULL DEFAULT 0,
    PRIMARY KEY (DevID, FStatus, TStatus)
)
GO
CREATE VIEW R_vwStatusChange
AS
SELECT C.DevID AS DevId, C.FStatus, C.TStatus, T.StatusName AS TStatusName, ISNULL(C.DocOpCode, T.DocOpCode) AS DocOpCode, C.DetailName, C.SUFlag
FROM R_StatusChange C INNER JOIN R_StatusType T ON T.DevID = C.DevID AND T.StatusCode = C.TStatus
GO
-- The statuses a cheque can leave (the "from" list).
CREATE VIEW R_vwFStatus
AS
SELECT S.DevID, S.StatusCode, S.StatusName FROM R_StatusType S
WHERE EXISTS (SELECT 1 FROM R_StatusChange C WHERE C.DevID = S.DevID AND C.FStatus = S.StatusCode)
GO
-- A receipt's or payment's statuses in order, as the status list (frmRecPayDel) shows them and deletes the last one (its voucher by DocYear/TempDocNo/idAutoDoc).
CREATE VIEW R_vwRPStatus
AS
SELECT S.idStatus, S.idRP, T.StatusName, S.StrStatusDate, D.DetailAccDesc, S.SerialNo, S.Description, S.TempDocNo AS DocNo, S.DocYear, S.TempDocNo, S.idAutoDoc, S.StatusCode, S.DetailCode
FROM R_RPStatus S LEFT JOIN R_StatusType T ON T.DevID = S.DevID AND T.StatusCode = S.StatusCode LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = S.DetailCode
GO
INSERT INTO R_StatusChange (DevID, FStatus, TStatus) VALUES (2, 1, 2)
INSERT INTO R_StatusChange (DevID, FStatus, TStatus, DetailName) VALUES (2, 1, 3, N'مشتري')
INSERT INTO R_StatusChange (DevID, FStatus, TStatus) VALUES (1, 1, 2)
GO
-- Instruments of a bank as the bank reconciliation (frmBankDif) lists them; BankDif as the number its grid compares with 0, BankDate the date the bank cleared it.
CREATE VIEW RecPayHV
AS
SELECT R.idRP, R.FinancYear, R.DevID, R.ReceiveNo, R.RPCode, R.CheqNo, R.strCheqDate, R.cheqDate AS CheqDate, R.Price, R.DetailCode2, CAST(R.BankDif AS int) AS BankDif,
    R.BankDifDateStr AS BankDate, D.DevName, D.dateName, D.BankFlag
FROM RecPay R INNER JOIN R_Device D ON D.DevID = R.DevID
GO
-- The article search (frmSearchDocument): voucher lines of the year between two dates, subsidiary and detail ranges, with the article
-- text in them and/or the amount on either side, on the cost centers checked (@Invs, their codes separated by commas; empty: all) or on none
-- (012's voucher screen gives its lines no cost center).
CREATE PROCEDURE AF22_P2 @FromAst int, @ToAst int, @FromDet int, @ToDet int, @FinancYear nvarchar(4), @SDate int, @EDate int, @DocType int,
    @Article nvarchar(500), @Price decimal(18,0), @Invs nvarchar(4000)
AS
SELECT I.TempDocNo, D.AlDocNo, D.strDocDate, I.AstAccCode, I.DetailAccCode, I.ArticleDesc, I.DebtPrice, I.CredPrice, I.DetailAccCode2
FROM A_AccDocItems I INNER JOIN A_AccDocuments D ON D.FinancYear = I.FinancYear AND D.TempDocNo = I.TempDocNo
WHERE I.FinancYear = @FinancYear AND D.DocDate BETWEEN @SDate AND @EDate AND I.AstAccCode BETWEEN @FromAst AND @ToAst
    AND ISNULL(I.DetailAccCode, 0) BETWEEN @FromDet AND @ToDet
    AND (@Article IS NULL OR I.ArticleDesc LIKE N'%' + @Article + N'%') AND (@Price IS NULL OR I.DebtPrice = @Price OR I.CredPrice = @Price)
    AND (ISNULL(@Invs, '') = '' OR I.DetailAccCode2 IS NULL OR CHARINDEX(',' + CAST(I.DetailAccCode2 AS nvarchar(20)) + ',', ',' + REPLACE(@Invs, ' ', '') + ',') > 0)
ORDER BY D.DocDate, I.TempDocNo, I.idRow
GO
-- The instruments as frmBankDiffNew looks them up by IdRP (whether one is reconciled before it clears it).
CREATE VIEW RecPayHV_New
AS
SELECT R.idRP AS IdRP, R.FinancYear, R.DevID, R.ReceiveNo, R.RPCode, R.CheqNo, R.strCheqDate, R.Price, R.DetailCode2, R.BankDif, R.BankDifDate, R.BankDifDateStr FROM RecPay R
GO
-- The bank reconciliation (frmBankDiffNew) of one bank between two dates: the statement's first balance, the balance before the period
-- (taken as reconciled; IdRP 0 so that its save touches no instrument), then the bank's instruments of the period by cheque date, receipts
-- as debit and payments as credit; @Status 1 reconciled only, 0 not reconciled, -1 all. The screen computes the running balance (Man).
CREATE PROCEDURE RP_spBankDiff @DetailCode int, @SDate int, @EDate int, @FirstMan decimal(18,0), @Status int
AS
SELECT 0 AS Ord, 0 AS RowId, CAST(NULL AS bigint) AS Number, CAST(NULL AS nvarchar(10)) AS RecDateStr, N'' AS DevName, N'مانده اول' AS Description, CAST(0 AS decimal(18,0)) AS Bedeh,
    CAST(0 AS decimal(18,0)) AS Bestan, @FirstMan AS Man, CAST(NULL AS nvarchar(10)) AS BankDate, CAST(1 AS bit) AS BankDiff, 0 AS IdRP, 0 AS CheqDate
UNION ALL
SELECT 1, 0, NULL, NULL, N'', N'مانده قبل از دوره', ISNULL(SUM(CASE WHEN R.RPCode = 1 THEN R.Price ELSE 0 END), 0), ISNULL(SUM(CASE WHEN R.RPCode = 1 THEN 0 ELSE R.Price END), 0),
    0, NULL, CAST(1 AS bit), 0, 0
FROM RecPay R INNER JOIN R_Device D ON D.DevID = R.DevID WHERE R.DetailCode2 = @DetailCode AND D.BankFlag = 1 AND R.cheqDate < @SDate
UNION ALL
SELECT 2, 0, R.CheqNo, R.strCheqDate, D.DevName, R.Description, CASE WHEN R.RPCode = 1 THEN R.Price ELSE 0 END, CASE WHEN R.RPCode = 1 THEN 0 ELSE R.Price END,
    0, R.BankDifDateStr, R.BankDif, R.idRP, R.cheqDate
FROM RecPay R INNER JOIN R_Device D ON D.DevID = R.DevID
WHERE R.DetailCode2 = @DetailCode AND D.BankFlag = 1 AND R.cheqDate BETWEEN @SDate AND @EDate AND (@Status = -1 OR R.BankDif = @Status)
ORDER BY Ord, CheqDate, IdRP
GO
-- Bank accounts for the bank reconciliation screens: the detail accounts of the bank class (26, as frmCheqDefMain lists banks).
CREATE VIEW R_vwBanksDetCode
AS
SELECT DetailAccCode, DetailAccDesc FROM A_DetailAccIdent WHERE DetailClass = 26
GO
-- The references of cheques (frmDevRef): each cheque row (a cheque device, DevType 1) with its last status, its branch (InvCode, the branch's
-- detail code as the voucher keeps it), its customer and invoice, and the receipts entered after it on the same invoice of the same customer
-- (the equivalent receipts: IdRPR, its cheque or receipt number, device and amount); RemPrice is the row's amount less all its equivalent receipts.
CREATE FUNCTION dbo.R_fnLastStatusRemain ()
RETURNS TABLE
AS
RETURN (
SELECT C.idRP, C.FinancYear, C.DevID, D.DevName, C.ReceiveNo, C.ReceiveDate, C.CheqNo, C.strCheqDate AS StrCheqDate, I.RowPrice AS Price, C.Branch AS InvCode,
    C.lastStatus, S.StatusName, I.DetailCode1, DA.DetailAccDesc AS DetailAccDesc1, I.BaseYear, I.BaseNo, F.FactPrice,
    E.idRP AS IdRPR, E.RowPrice AS VosolPrice, ISNULL(ER.CheqNo, ER.ReceiveNo) AS CheqNoR, ER.strCheqDate AS StrCheqDateR, ED.DevName AS DevNameR,
    I.RowPrice - ISNULL((SELECT SUM(X.RowPrice) FROM RecPayItem X WHERE X.idRP > C.idRP AND X.RPCode = 1 AND X.DetailCode1 = I.DetailCode1
        AND X.BaseYear = I.BaseYear AND X.BaseNo = I.BaseNo AND ISNULL(X.BaseTypeNo, 0) = ISNULL(I.BaseTypeNo, 0)), 0) AS RemPrice
FROM RecPay C INNER JOIN R_Device D ON D.DevID = C.DevID INNER JOIN RecPayItem I ON I.idRP = C.idRP
    LEFT JOIN R_StatusType S ON S.DevID = C.DevID AND S.StatusCode = C.lastStatus LEFT JOIN A_DetailAccIdent DA ON DA.DetailAccCode = I.DetailCode1
    LEFT JOIN Fact F ON F.TypeNo = I.BaseTypeNo AND F.FinancYear = I.BaseYear AND F.FactNo = I.BaseNo
    LEFT JOIN RecPayItem E ON E.idRP > C.idRP AND E.RPCode = 1 AND E.DetailCode1 = I.DetailCode1 AND E.BaseYear = I.BaseYear AND E.BaseNo = I.BaseNo
        AND ISNULL(E.BaseTypeNo, 0) = ISNULL(I.BaseTypeNo, 0)
    LEFT JOIN RecPay ER ON ER.idRP = E.idRP LEFT JOIN R_Device ED ON ED.DevID = ER.DevID
WHERE D.DevType = 1
)
GO
-- The draft manager's grid (frmPreDocsManager): the user's draft lines by draft number, with the account names.
CREATE VIEW A_VwpreAccDocItemsMain
AS
SELECT V.idRow, V.preUserCode, ISNULL(V.PTempDocNo, 0) AS PTempDocNo, V.FinancYear, V.TempDocNo, V.DocDate, V.DocDesc, V.AstAccCode, V.AstAccDesc, V.DetailAccCode, V.DetailAccDesc,
    V.DetailAccCode2, V.DetailAccDesc2, V.DetailAccCode3, V.ArticleDesc, V.DebtPrice, V.CredPrice, V.Amount, V.TotalAccDesc
FROM A_vwpreAccDocItems V
GO
-- Drafts from vouchers (frmPreDocsManager): the vouchers of @FinancYear by date (@ByNo 0, @FDate..@TDate) or by temporary number (@ByNo 1, @FNo..@TNo)
-- become draft lines of @UserCode; @EachDoc 1 keeps each voucher's temporary number as its draft number, 0 puts them all in one new draft;
-- @Merge 1 sums the lines of a draft that have the same accounts into one.
CREATE PROCEDURE A_SpImportDocToPredoc @FDate int, @TDate int, @FNo int, @TNo int, @FinancYear nvarchar(4), @ByNo smallint, @UserCode int, @EachDoc smallint, @Merge smallint
AS
DECLARE @New int
SELECT @New = ISNULL(MAX(PTempDocNo), 0) + 1 FROM A_preAccDocItems WHERE preUserCode = @UserCode
INSERT INTO A_preAccDocItems (preUserCode, PTempDocNo, DocDesc, DocDate, FinancYear, TempDocNo, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice, Amount)
SELECT @UserCode, CASE WHEN @EachDoc = 1 THEN V.TempDocNo ELSE @New END, MIN(V.DocDesc), MIN(V.DocDate), V.FinancYear, CASE WHEN @Merge = 1 THEN MIN(V.TempDocNo) ELSE V.TempDocNo END,
    V.AstAccCode, V.DetailAccCode, V.DetailAccCode2, V.DetailAccCode3, MIN(V.ArticleDesc), SUM(V.DebtPrice), SUM(V.CredPrice), SUM(V.Amount)
FROM A_vwAccDocuments V
WHERE V.FinancYear = @FinancYear AND ((@ByNo = 0 AND V.DocDate BETWEEN @FDate AND @TDate) OR (@ByNo = 1 AND V.TempDocNo BETWEEN @FNo AND @TNo))
GROUP BY V.FinancYear, CASE WHEN @EachDoc = 1 THEN V.TempDocNo ELSE @New END, CASE WHEN @Merge = 1 THEN 0 ELSE V.idRow END, CASE WHEN @Merge = 1 THEN 0 ELSE V.TempDocNo END,
    V.AstAccCode, V.DetailAccCode, V.DetailAccCode2, V.DetailAccCode3
GO
-- Drafts to vouchers (frmPreDocsManager): each draft of @UserCode becomes a new temporary voucher of its year with its lines, and leaves the drafts.
CREATE PROCEDURE A_SpExportPredocToDoc @UserCode int
AS
DECLARE @P int, @Year nvarchar(4), @No int, @Date int
WHILE EXISTS (SELECT 1 FROM A_preAccDocItems WHERE preUserCode = @UserCode)
BEGIN
    SELECT @P = MIN(ISNULL(PTempDocNo, 0)) FROM A_preAccDocItems WHERE preUserCode = @UserCode
    SELECT @Year = MIN(FinancYear), @Date = MIN(DocDate) FROM A_preAccDocItems WHERE preUserCode = @UserCode AND ISNULL(PTempDocNo, 0) = @P
    SELECT @No = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @Year
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, UserCode)
    SELECT @Year, @No, MIN(DocDesc), @Date, dbo.NtoD(@Date), 0, @UserCode FROM A_preAccDocItems WHERE preUserCode = @UserCode AND ISNULL(PTempDocNo, 0) = @P
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice, Amount)
    SELECT @Year, @No, AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3, ArticleDesc, DebtPrice, CredPrice, Amount
    FROM A_preAccDocItems WHERE preUserCode = @UserCode AND ISNULL(PTempDocNo, 0) = @P ORDER BY idRow
    DELETE FROM A_preAccDocItems WHERE preUserCode = @UserCode AND ISNULL(PTempDocNo, 0) = @P
END
GO
-- The clearing disk (frmCreateClearDisk): the banks by their clearing codes (18 Tejarat is the duty bank whose disk the screen writes; R_ClearBank,
-- 11_ZenriRia.sql, gives each bank's code at it).
SET IDENTITY_INSERT RecBank ON
INSERT INTO RecBank (BankCode, BankName) VALUES (12, N'بانك ملت')
INSERT INTO RecBank (BankCode, BankName) VALUES (15, N'بانك سپه')
INSERT INTO RecBank (BankCode, BankName) VALUES (17, N'بانك ملي')
INSERT INTO RecBank (BankCode, BankName) VALUES (18, N'بانك تجارت')
INSERT INTO RecBank (BankCode, BankName) VALUES (19, N'بانك صادرات')
SET IDENTITY_INSERT RecBank OFF
GO
-- The bank names the clearing disk's bank list gives, separated by @Delimiter.
CREATE FUNCTION dbo.fnSplitStringToStringDataTable (@List nvarchar(max), @Delimiter nvarchar(5))
RETURNS TABLE
AS
RETURN (SELECT Part FROM dbo.fnSplitString(@List, @Delimiter))
GO
-- Branch commission (frmCalcporsant): the monthly sheet of a branch (InvCode), one row per line of the screen (Row 1-21; Margin is a
-- line's amount, MarginPer the totals: row 21 the amount payable), with the lists its amounts were picked from and the manager (DetailCode).
CREATE TABLE A_BranchPoorsant (
    FinancYear nvarchar(4) NOT NULL,
    Month int NOT NULL,
    InvCode int NOT NULL,
    Row int NOT NULL,
    [Desc] nvarchar(500) NULL,
    PriceSale_S float NULL,
    PriceSale_B float NULL,
    Margin float NULL,
    MarginPer float NULL,
    Cheqs nvarchar(4000) NULL,
    PCodes nvarchar(4000) NULL,
    Costs nvarchar(4000) NULL,
    Facts nvarchar(4000) NULL,
    Docs nvarchar(4000) NULL,
    DetailCode int NULL,
    TempDocNo int NULL,
    idAutoDoc int NULL,
    PRIMARY KEY (FinancYear, Month, InvCode, Row)
)
GO
-- Every cheque (DevType 1) with its last status change up to @Date, its branch (the branch's detail code, as the voucher keeps it) and id.
CREATE FUNCTION dbo.rcp_grPayCheqItemsLastStatus (@Date int)
RETURNS TABLE
AS
RETURN (
SELECT R.idRP, R.FinancYear, R.DevID, R.RPCode, R.ReceiveNo, R.CheqNo, R.strCheqDate AS StrCheqDate, R.cheqDate AS CheqDate, R.Price, R.Branch, R.DetailCode2,
       S.StatusCode, T.StatusName, S.StatusDate, S.StrStatusDate
FROM RecPay R
JOIN R_Device D ON D.DevID = R.DevID AND D.DevType = 1
JOIN R_RPStatus S ON S.idStatus = (SELECT TOP 1 S2.idStatus FROM R_RPStatus S2 WHERE S2.idRP = R.idRP AND ISNULL(S2.StatusDate, 0) <= @Date ORDER BY S2.StatusDate DESC, S2.idStatus DESC)
LEFT JOIN R_StatusType T ON T.DevID = S.DevID AND T.StatusCode = S.StatusCode
)
GO
-- The commission is booked on its expense account against the amount payable to the branch's manager.
INSERT INTO A_AccGroup (GrpCode, GrpDesc, GrpType) SELECT 8, N'هزينه ها', 2 WHERE NOT EXISTS (SELECT 1 FROM A_AccGroup WHERE GrpCode = 8)
INSERT INTO A_AccSubGroup (SubGrpCode, SubGrpDesc, GrpCode) SELECT 81, N'هزينه هاي عملياتي', 8 WHERE NOT EXISTS (SELECT 1 FROM A_AccSubGroup WHERE SubGrpCode = 81)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 811, N'هزينه هاي فروش', 81, 0 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 811)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode, AccCondition, AccCondition3) SELECT 81101, N'هزينه پورسانت شعب', 811, 1, 1 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 81101)
INSERT INTO A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) SELECT 322, N'حسابهاي پرداختني', 32, 1 WHERE NOT EXISTS (SELECT 1 FROM A_TotalAccIdent WHERE TotalAccCode = 322)
INSERT INTO A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode, AccCondition, AccCondition3) SELECT 32201, N'پورسانت پرداختني شعب', 322, 1, 1 WHERE NOT EXISTS (SELECT 1 FROM A_AstAccIdent WHERE AstAccCode = 32201)
GO
-- The voucher of a saved commission sheet (frmCalcporsant): the amount payable (row 21) debited on the commission expense on the branch's
-- cost centre and credited to the manager (the sheet's DetailCode), a negative amount the other way round, dated the month's last day, on
-- the next temporary number; @AutoFlag 0 leaves it editable. The sheet keeps the voucher; an amount of 0 is refused.
CREATE PROCEDURE A_spBranchPoorsant @FinancYear nvarchar(4), @Month int, @InvCode int, @SysCode smallint, @UserCode int, @AutoFlag smallint
AS
DECLARE @Pay decimal(18,0), @Detail int, @Branch int, @No int, @Date int, @Desc nvarchar(500), @idAutoDoc int
SELECT @Pay = ROUND(ISNULL(MarginPer, 0), 0), @Detail = DetailCode FROM A_BranchPoorsant WHERE FinancYear = @FinancYear AND Month = @Month AND InvCode = @InvCode AND Row = 21
IF ISNULL(@Pay, 0) = 0
BEGIN
    RAISERROR (N'مبلغ قابل پرداخت صفر است', 16, 1)
    RETURN
END
SELECT @Branch = DetailCode, @Desc = N'پورسانت ' + InvName + N' ماه ' + CAST(@Month AS nvarchar(2)) + N' سال ' + @FinancYear FROM Inventory WHERE InvCode = @InvCode
SET @Date = dbo.DtoN(@FinancYear + CASE WHEN @Month < 10 THEN N'/0' ELSE N'/' END + CAST(@Month AS nvarchar(2)) + CASE WHEN @Month < 7 THEN N'/31' WHEN @Month < 12 THEN N'/30' ELSE N'/29' END)
SELECT @No = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear
INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode)
VALUES (@FinancYear, @No, @Desc, @Date, dbo.NtoD(@Date), @AutoFlag, @SysCode, @UserCode)
INSERT INTO A_AccAutoDocId (DocDate, UserCode, SysCode, FinancYear, TempDocNo) VALUES (@Date, @UserCode, @SysCode, @FinancYear, @No)
SET @idAutoDoc = SCOPE_IDENTITY()
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, @idAutoDoc, TotalAccCode, AstAccCode, NULLIF(@Branch, 0), @Desc, CASE WHEN @Pay > 0 THEN @Pay ELSE 0 END, CASE WHEN @Pay < 0 THEN -@Pay ELSE 0 END
FROM A_AstAccIdent WHERE AstAccCode = 81101
INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
SELECT @FinancYear, @No, @idAutoDoc, TotalAccCode, AstAccCode, NULLIF(@Detail, 0), NULLIF(@Branch, 0), @Desc, CASE WHEN @Pay < 0 THEN -@Pay ELSE 0 END, CASE WHEN @Pay > 0 THEN @Pay ELSE 0 END
FROM A_AstAccIdent WHERE AstAccCode = 32201
UPDATE A_BranchPoorsant SET TempDocNo = @No, idAutoDoc = @idAutoDoc WHERE FinancYear = @FinancYear AND Month = @Month AND InvCode = @InvCode
GO
