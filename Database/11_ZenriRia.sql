-- Distribution system (011_ZenriRia, 003_ZenriRiaBiz, 001_AcountExplorer): its own tables, the date functions its queries call, and the status procedures of bans and quotas.
CREATE FUNCTION dbo.SDateN (@D datetime)
RETURNS int
AS
BEGIN
    RETURN DATEDIFF(day, '19710320', @D)
END
GO
CREATE FUNCTION dbo.SDate (@D datetime)
RETURNS nvarchar(10)
AS
BEGIN
    RETURN dbo.NtoD(dbo.SDateN(@D))
END
GO
CREATE TABLE Idm_SupplyChain_TTAC_Receiving_Logs (
    idRD bigint NOT NULL,
    DateTimeCreated datetime NULL,
    ResponseMessage nvarchar(max) NULL,
    FinancYear int NULL,
    TypeNo int NULL,
    EventId nvarchar(50) NULL,
    ResponseResult int NULL,
    DateTimeModified datetime NULL
)
GO
-- Persian (Shamsi) date text yyyy/mm/dd as a Gregorian (Miladi) date.
CREATE FUNCTION dbo.StoM (@S nvarchar(10))
RETURNS datetime
AS
BEGIN
    RETURN DATEADD(day, dbo.DtoN(@S), '19710320')
END
GO
-- The digits of a text as a number (the count in a unit's name such as 'بسته 12 عددی'); 0 where it has none.
CREATE FUNCTION dbo.udf_GetNumeric (@S nvarchar(4000))
RETURNS int
AS
BEGIN
    DECLARE @i int, @r nvarchar(4000)
    SET @i = 1
    SET @r = ''
    WHILE @i <= LEN(ISNULL(@S, ''))
    BEGIN
        IF CHARINDEX(SUBSTRING(@S, @i, 1), '0123456789') > 0
            SET @r = @r + SUBSTRING(@S, @i, 1)
        SET @i = @i + 1
    END
    RETURN CASE WHEN @r = '' THEN 0 ELSE CAST(@r AS int) END
END
GO
CREATE TABLE Idm_SupplyChain_TTAC_Factor_Logs (
    TypeNo int NOT NULL,
    FinancYear nvarchar(5) NOT NULL,
    FactNo int NOT NULL,
    DateTimeCreated datetime NULL,
    ResponseMessage nvarchar(max) NULL,
    ResponseResult int NULL
)
GO
-- The months of each financial year as day numbers (dbo.DtoN) and their length, which the centres' goal reports divide the month's goal by; 1405's months.
CREATE TABLE A_MonthLimit (
    FinancYear nvarchar(4) NOT NULL,
    [Month] int NOT NULL,
    StartDay int NOT NULL,
    EndDay int NOT NULL,
    Mlen int NOT NULL,
    PRIMARY KEY (FinancYear, [Month])
)
GO
INSERT INTO A_MonthLimit (FinancYear, [Month], StartDay, EndDay, Mlen) VALUES (N'1405', 1, 20090, 20120, 31), (N'1405', 2, 20121, 20151, 31), (N'1405', 3, 20152, 20182, 31),
    (N'1405', 4, 20183, 20213, 31), (N'1405', 5, 20214, 20244, 31), (N'1405', 6, 20245, 20275, 31), (N'1405', 7, 20276, 20305, 30), (N'1405', 8, 20306, 20335, 30),
    (N'1405', 9, 20336, 20365, 30), (N'1405', 10, 20366, 20395, 30), (N'1405', 11, 20396, 20425, 30), (N'1405', 12, 20426, 20454, 29)
GO
CREATE TABLE R_ClearBank (
    Code nvarchar(2) NOT NULL,
    BankName nvarchar(100) NOT NULL PRIMARY KEY,
    ReckBank_FK int NOT NULL
)
GO
CREATE TABLE R_BankAccount (
    DetailAccCode int NOT NULL PRIMARY KEY,
    AccountNo nvarchar(20) NULL,
    BranchCode nvarchar(6) NULL
)
GO
-- The clearing code each cheque bank (RecBank, 07_RP.sql) takes at the Tejarat duty bank (18), for the clearing disk; in the order of the key
-- (BankName), as SQL Server reads them: the disk takes the first row's code, the duty bank's own, as the receiving bank's.
INSERT INTO R_ClearBank (Code, BankName, ReckBank_FK) SELECT RIGHT(N'0' + CAST(BankCode AS nvarchar(2)), 2), BankName, 18 FROM RecBank ORDER BY BankName
GO
CREATE TABLE S_PromotionPermisionPGroup (
    PGroupID int NOT NULL PRIMARY KEY,
    PGroupName nvarchar(100) NOT NULL,
    PClassID int NOT NULL,
    PGroupDesc nvarchar(200) NULL
)
GO
-- Who a promotion's permissions (PClassID 1: 1 centres, 2 customers) and a ban or quota (PClassID 2: 3 centres, 4 visitors, 5 customers,
-- 6 customer groups) are for; the entry screens list the codes of the group chosen.
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (1, N'مراکز توزیع', 1)
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (2, N'مشتریان', 1)
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (3, N'مراکز توزیع', 2)
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (4, N'ویزیتورها', 2)
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (5, N'مشتریان', 2)
INSERT INTO S_PromotionPermisionPGroup (PGroupID, PGroupName, PClassID) VALUES (6, N'گروه مشتریان', 2)
GO
CREATE TABLE S_PromotionHeader (
    PromotionID int NOT NULL PRIMARY KEY,
    PromotionName nvarchar(200) NULL,
    SupplierID int NULL,
    StartDate nvarchar(10) NULL,
    EndDate nvarchar(10) NULL,
    PromotionStatus int NULL,
    RegDate nvarchar(10) NULL,
    RegLogDate nvarchar(20) NULL,
    OkLogDate nvarchar(20) NULL,
    CancelLogDate nvarchar(20) NULL,
    UserRegID int NULL,
    UserOkID int NULL,
    UserCancelID int NULL
)
GO
CREATE TABLE S_CustomerDenyToPromotion (
    RegID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CustomerID int NOT NULL,
    OpStatus int NOT NULL,
    UserIDOk int NULL,
    UserIDCancel int NULL,
    LogDateOk nvarchar(10) NULL,
    LogDateCancel nvarchar(10) NULL,
    LogTimeOk nvarchar(8) NULL,
    LogTimeCancel nvarchar(8) NULL
)
GO
CREATE TABLE S_ProhibitGoodSale (
    GoodCode nvarchar(20) NOT NULL,
    StartDate nvarchar(10) NOT NULL,
    EndDate nvarchar(10) NOT NULL,
    StatusID int NOT NULL,
    UserLog int NULL,
    TimeLog nvarchar(8) NULL,
    DateLog nvarchar(10) NULL,
    UserCancelLog int NULL,
    TimeCancelLog nvarchar(8) NULL,
    DateCancelLog nvarchar(10) NULL,
    PCode nvarchar(20) NOT NULL,
    PGroupID int NOT NULL,
    PGroupDesc nvarchar(200) NULL,
    Description nvarchar(500) NULL
)
GO
CREATE TABLE S_ProhibitGoodRet (
    GoodCode nvarchar(20) NOT NULL,
    StartDate nvarchar(10) NOT NULL,
    EndDate nvarchar(10) NOT NULL,
    StatusID int NOT NULL,
    UserLog int NULL,
    TimeLog nvarchar(8) NULL,
    DateLog nvarchar(10) NULL,
    UserCancelLog int NULL,
    TimeCancelLog nvarchar(8) NULL,
    DateCancelLog nvarchar(10) NULL,
    PCode nvarchar(20) NOT NULL,
    PGroupID int NOT NULL,
    PGroupDesc nvarchar(200) NULL,
    Description nvarchar(500) NULL
)
GO
CREATE TABLE S_SalesLimitation (
    LimitID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    StartDate nvarchar(10) NOT NULL,
    EndDate nvarchar(10) NOT NULL,
    LimitAmount decimal(18, 2) NULL,
    LimitType int NULL,
    LimitStatus int NULL,
    UserCode int NULL
)
GO
CREATE TABLE S_SaleLimitationGoodCode (
    LimitID int NOT NULL,
    GoodCode nvarchar(20) NOT NULL
)
GO
CREATE TABLE S_SalesLimitationDetails (
    LimitDetailID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LimitID int NOT NULL,
    PCode nvarchar(20) NOT NULL,
    PGroupID int NOT NULL,
    PName nvarchar(200) NULL
)
GO
CREATE TABLE GoodCreditH (
    AId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FromDate int NOT NULL,
    ToDate int NOT NULL,
    InDate int NULL,
    InvClass smallint NULL,
    Aref nvarchar(100) NULL
)
GO
CREATE TABLE GoodCredit (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AId int NOT NULL,
    GoodCode nvarchar(20) NOT NULL,
    gaward int NULL,
    saward int NULL,
    gcount float NULL
)
GO
CREATE TABLE BGoodCreditH (
    AId int NOT NULL PRIMARY KEY,
    FromDate int NOT NULL,
    ToDate int NOT NULL,
    InDate int NULL,
    Aref nvarchar(100) NULL
)
GO
CREATE TABLE BGoodCredit (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AId int NOT NULL,
    GoodCode nvarchar(20) NOT NULL,
    gaward int NULL,
    gcount float NULL
)
GO
-- Cancels an active ban (StatusID 1 -> 2) or brings a cancelled one back (2 -> 1); a ban is not brought back over another active ban of the same good and party.
CREATE PROCEDURE S_Cancel_ProhibitGoodSale
    @ErrorMessage nvarchar(300) OUTPUT, @StatusID int, @GoodCode nvarchar(20), @OK int OUTPUT, @StartDate nvarchar(10), @PCode nvarchar(20), @UserCode nvarchar(20)
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    IF @StatusID = 2 AND EXISTS (SELECT 1 FROM S_ProhibitGoodSale WHERE GoodCode = @GoodCode AND PCode = @PCode AND StatusID = 1 AND StartDate <> @StartDate)
    BEGIN
        SET @ErrorMessage = N'برای این کالا و مشمول، ممنوعیت فعال دیگری ثبت شده است'
        RETURN
    END
    UPDATE S_ProhibitGoodSale
    SET StatusID = CASE @StatusID WHEN 1 THEN 2 ELSE 1 END,
        UserCancelLog = CAST(@UserCode AS int), DateCancelLog = dbo.SDate(GETDATE()), TimeCancelLog = CONVERT(varchar(8), GETDATE(), 108)
    WHERE GoodCode = @GoodCode AND StartDate = @StartDate AND PCode = @PCode AND StatusID = @StatusID
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'ممنوعیت مورد نظر یافت نشد'
    ELSE
        SET @OK = 1
END
GO
CREATE PROCEDURE S_Cancel_ProhibitGoodRet
    @ErrorMessage nvarchar(300) OUTPUT, @StatusID int, @GoodCode nvarchar(20), @OK int OUTPUT, @StartDate nvarchar(10), @PCode nvarchar(20), @UserCode nvarchar(20)
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    IF @StatusID = 2 AND EXISTS (SELECT 1 FROM S_ProhibitGoodRet WHERE GoodCode = @GoodCode AND PCode = @PCode AND StatusID = 1 AND StartDate <> @StartDate)
    BEGIN
        SET @ErrorMessage = N'برای این کالا و مشمول، ممنوعیت فعال دیگری ثبت شده است'
        RETURN
    END
    UPDATE S_ProhibitGoodRet
    SET StatusID = CASE @StatusID WHEN 1 THEN 2 ELSE 1 END,
        UserCancelLog = CAST(@UserCode AS int), DateCancelLog = dbo.SDate(GETDATE()), TimeCancelLog = CONVERT(varchar(8), GETDATE(), 108)
    WHERE GoodCode = @GoodCode AND StartDate = @StartDate AND PCode = @PCode AND StatusID = @StatusID
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'ممنوعیت مورد نظر یافت نشد'
    ELSE
        SET @OK = 1
END
GO
-- Quota status: 1 active, 2 inactive.
CREATE PROCEDURE S_Cancel_LimitationGoodSale
    @ErrorMessage nvarchar(300) OUTPUT, @LimitID int, @UserCode nvarchar(20), @OK int OUTPUT
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    UPDATE S_SalesLimitation SET LimitStatus = 2, UserCode = CAST(@UserCode AS int) WHERE LimitID = @LimitID AND LimitStatus = 1
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'سهمیه فعالی با این شماره یافت نشد'
    ELSE
        SET @OK = 1
END
GO
CREATE PROCEDURE S_Active_LimitationGoodSale
    @ErrorMessage nvarchar(300) OUTPUT, @LimitID int, @UserCode nvarchar(20), @OK int OUTPUT
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    UPDATE S_SalesLimitation SET LimitStatus = 1, UserCode = CAST(@UserCode AS int) WHERE LimitID = @LimitID AND LimitStatus = 2
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'سهمیه غیر فعالی با این شماره یافت نشد'
    ELSE
        SET @OK = 1
END
GO
-- Promotion status: 1 approved (active), 2 cancelled; a cancelled promotion is not approved again.
CREATE PROCEDURE S_Ins_PromotionStatus
    @PromotionID int, @PromotionStatus int, @OK int OUTPUT, @ErrorMessage nvarchar(300) OUTPUT, @UserCode int
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    IF @PromotionStatus = 1 AND EXISTS (SELECT 1 FROM S_PromotionHeader WHERE PromotionID = @PromotionID AND PromotionStatus = 2)
    BEGIN
        SET @ErrorMessage = N'بخشنامه ابطال شده قابل تایید نیست'
        RETURN
    END
    IF @PromotionStatus = 1
        UPDATE S_PromotionHeader SET PromotionStatus = 1, UserOkID = @UserCode, OkLogDate = dbo.SDate(GETDATE()) + ' ' + CONVERT(varchar(8), GETDATE(), 108) WHERE PromotionID = @PromotionID
    ELSE
        UPDATE S_PromotionHeader SET PromotionStatus = @PromotionStatus, UserCancelID = @UserCode, CancelLogDate = dbo.SDate(GETDATE()) + ' ' + CONVERT(varchar(8), GETDATE(), 108) WHERE PromotionID = @PromotionID
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'بخشنامه یافت نشد'
    ELSE
        SET @OK = 1
END
GO
-- OpStatus 1 bars the customer from prizes (a new log row); 2 lifts the bar of row @RegID.
CREATE PROCEDURE S_Op_CustomerDenyToPromotion
    @RegID int, @CustomerID int, @OpStatus int, @OK int OUTPUT, @UserCode int, @ErrorMessage nvarchar(300) OUTPUT
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    IF @OpStatus = 1
    BEGIN
        IF EXISTS (SELECT 1 FROM S_CustomerDenyToPromotion WHERE CustomerID = @CustomerID AND OpStatus = 1)
        BEGIN
            SET @ErrorMessage = N'این مشتری هم اکنون از دریافت جایزه ممنوع است'
            RETURN
        END
        INSERT INTO S_CustomerDenyToPromotion (CustomerID, OpStatus, UserIDOk, LogDateOk, LogTimeOk)
        VALUES (@CustomerID, 1, @UserCode, dbo.SDate(GETDATE()), CONVERT(varchar(8), GETDATE(), 108))
        SET @OK = 1
        RETURN
    END
    UPDATE S_CustomerDenyToPromotion SET OpStatus = @OpStatus, UserIDCancel = @UserCode, LogDateCancel = dbo.SDate(GETDATE()), LogTimeCancel = CONVERT(varchar(8), GETDATE(), 108)
    WHERE RegID = @RegID AND CustomerID = @CustomerID AND OpStatus = 1
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'ممنوعیت فعالی برای این مشتری یافت نشد'
    ELSE
        SET @OK = 1
END
GO
-- Invoice columns the distribution screens read (Fact and FactItem1 are made by 06_Sale.sql).
IF COL_LENGTH('Fact', 'AddTotal') IS NULL ALTER TABLE Fact ADD AddTotal float NOT NULL DEFAULT 0, RedTotal float NOT NULL DEFAULT 0, GoodTotal float NULL, TempDocNo int NULL, TGCode int NULL, BaseTypeNo smallint NULL, BaseYear nvarchar(4) NULL, BaseNo int NULL
GO
IF COL_LENGTH('FactItem1', 'AddPercent') IS NULL ALTER TABLE FactItem1 ADD AddPercent float NOT NULL DEFAULT 0, RedPercent float NOT NULL DEFAULT 0, Bfee float NULL, RD_UID int NULL
GO
-- Invoice lines with their header, the names of customer (DetailCode1) and visitor (DetailCode2) and the invoice's month; FactSign -1 a return,
-- Bfee the line's cost price; SaleFlag 1 an invoice of the sales system (Fact keeps no other).
CREATE VIEW FactV
AS
SELECT f.TypeNo, f.FinancYear, f.FactNo, f.FactDate, f.StrDate, f.InvCode, f.DetailCode1, d1.DetailAccDesc AS DetailDesc1, f.DetailCode2, d2.DetailAccDesc AS DetailDesc2,
    f.FactPrice, f.AddTotal, f.RedTotal, f.GoodTotal, f.TempDocNo, f.TGCode, f.BaseTypeNo, f.BaseYear, f.BaseNo, f.idGRDB, f.UserCode, f.PrintCount,
    i.FactRowId, i.GoodCode, i.Amount, i.SecondAmount, i.Fee AS fee, i.Price, i.AddPercent, i.RedPercent, i.RowDesc, CAST(SUBSTRING(f.StrDate, 6, 2) AS int) AS [month],
    f.FactSign, i.TotPrice, i.Bfee, 1 AS SaleFlag
FROM Fact f
LEFT JOIN FactItem1 i ON i.TypeNo = f.TypeNo AND i.FinancYear = f.FinancYear AND i.FactNo = f.FactNo
LEFT JOIN A_DetailAccIdent d1 ON d1.DetailAccCode = f.DetailCode1
LEFT JOIN A_DetailAccIdent d2 ON d2.DetailAccCode = f.DetailCode2
GO
-- Customers' particulars: ActArea is the customer's visitor (a detail account), EMail the customer group, Dsc3 the credit amount, IsBlock a blocked customer,
-- ForiegnStatus 0 active (a new customer), 1 inactive.
CREATE TABLE CompanyPersonIdent (
    CompanyCode int NOT NULL PRIMARY KEY,
    ActArea int NULL,
    PersonImage image NULL,
    EconomicCode nvarchar(200) NULL, Manager nvarchar(200) NULL, Address nvarchar(200) NULL, Tel nvarchar(200) NULL, Fax nvarchar(200) NULL, Dsc1 nvarchar(200) NULL,
    Dsc2 nvarchar(200) NULL, Dsc3 float NULL, Dsc4 nvarchar(200) NULL, OtherSpec nvarchar(200) NULL, FactoryAdd nvarchar(200) NULL, creditDate nvarchar(200) NULL,
    pType int NULL, idNo nvarchar(200) NULL, IssuePlace nvarchar(200) NULL, BDate nvarchar(200) NULL, BankName nvarchar(200) NULL, BPlace nvarchar(200) NULL,
    FatherName nvarchar(200) NULL, LawyerCode nvarchar(200) NULL, StockMarketCode nvarchar(200) NULL, PIN nvarchar(200) NULL, Account nvarchar(200) NULL, Mobile nvarchar(200) NULL,
    EMail nvarchar(200) NULL, FName nvarchar(200) NULL, AccountType int NULL, BranchCode nvarchar(200) NULL, ForiegnStatus int NULL DEFAULT 0, Login nvarchar(200) NULL,
    PassWord nvarchar(200) NULL, CityCode int NULL, BirthDate nvarchar(200) NULL, Dsc7 nvarchar(200) NULL, Dsc8 nvarchar(200) NULL, Dsc9 nvarchar(200) NULL,
    Dsc10 nvarchar(200) NULL, Spec10 nvarchar(200) NULL, Spec11 nvarchar(200) NULL, Spec12 nvarchar(200) NULL, Spec13 nvarchar(200) NULL, Spec14 nvarchar(200) NULL,
    Spec15 nvarchar(200) NULL, Spec16 nvarchar(200) NULL, Spec17 nvarchar(200) NULL, Spec18 nvarchar(200) NULL, Spec19 nvarchar(200) NULL, Spec20 nvarchar(200) NULL,
    Spec21 nvarchar(200) NULL, Spec22 nvarchar(200) NULL, Spec23 nvarchar(200) NULL, Spec24 nvarchar(200) NULL, Spec25 nvarchar(200) NULL, Spec26 nvarchar(200) NULL,
    Spec27 nvarchar(200) NULL, Spec28 nvarchar(200) NULL, Spec29 nvarchar(200) NULL, Spec30 nvarchar(200) NULL, Spec31 nvarchar(200) NULL, Spec32 nvarchar(200) NULL,
    Spec33 nvarchar(200) NULL, Spec34 nvarchar(200) NULL, Spec35 nvarchar(200) NULL, Spec36 nvarchar(200) NULL, Spec37 nvarchar(200) NULL, Spec38 nvarchar(200) NULL,
    Spec39 nvarchar(200) NULL, Spec40 nvarchar(200) NULL, Spec41 nvarchar(200) NULL, Spec42 nvarchar(200) NULL, Spec43 nvarchar(200) NULL, Spec44 nvarchar(200) NULL,
    Spec45 nvarchar(200) NULL, Spec46 nvarchar(200) NULL, Spec48 nvarchar(200) NULL, Spec49 nvarchar(200) NULL,
    DistPath nvarchar(200) NULL, IsBlock bit NULL
)
GO
CREATE TABLE S_PromotionConditions (
    ConditionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PromotionID int NOT NULL,
    LevelID int NULL,
    ConditionType int NULL,
    Amount float NULL,
    CalculateID int NULL,
    RatioID int NULL,
    ConStatus int NULL,
    ConSelective int NULL,
    ConStatusLog nvarchar(100) NULL
)
GO
CREATE TABLE S_PromotionConditionBasket (
    RegID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ConditionID int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NULL,
    UNIQUE (ConditionID, GoodCode)
)
GO
-- Prizes and discounts given to an order (OrderID), kept on its approval (OrderOkID) and its invoice (FactType/FinancYear/FactNo).
CREATE TABLE S_SalesPromotion (
    RegID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    OrderID int NULL,
    OrderOkID int NULL,
    GoodCode nvarchar(30) NULL,
    ProAmount float NULL,
    ProQty float NULL,
    ProPayment float NULL,
    BuyPrice float NULL,
    PromotionID int NULL,
    ConditionID int NULL,
    LevelID int NULL,
    PrizeType int NULL,
    PrizeDetailID int NULL,
    FactType smallint NULL,
    FinancYear nvarchar(4) NULL,
    FactNo int NULL,
    FactDate int NULL
)
GO
-- Each good's prices in the last price list (GoodPriceTypeH, 08_Buy.sql) in force on @Date.
CREATE FUNCTION dbo.GetLastGPrice (@Date int)
RETURNS TABLE
AS
RETURN (
    SELECT p.GoodCode, p.Pfprice, p.Psprice, p.Puprice
    FROM GoodPriceType p
    JOIN GoodPriceTypeH h ON h.PId = p.PId
    WHERE h.FromDate = (SELECT MAX(h2.FromDate) FROM GoodPriceTypeH h2 JOIN GoodPriceType p2 ON p2.PId = h2.PId
                        WHERE p2.GoodCode = p.GoodCode AND h2.FromDate <= @Date AND (h2.ToDate IS NULL OR h2.ToDate = 0 OR h2.ToDate >= @Date))
)
GO
-- Order headers: the time an order was registered and the flag the approved-order list shows (Desc3 = '1').
IF COL_LENGTH('GRDBHeader', 'time') IS NULL ALTER TABLE GRDBHeader ADD [time] nvarchar(8) NULL, Desc3 nvarchar(50) NULL
GO
-- Credit check of an order (idGRDB) on @Date: '' while the customer's credit (CompanyPersonIdent.Dsc3; none or 0 = no limit) covers
-- his invoices to that date (returns deducted) plus this order; otherwise the reason, which the approved-order list shows.
CREATE FUNCTION dbo.S_Fn_CheckCredit (@idGRDB int, @UserCode int, @Date int)
RETURNS nvarchar(200)
AS
BEGIN
    RETURN (SELECT CASE WHEN ISNULL(c.Dsc3, 0) <= 0 THEN ''
        WHEN ISNULL((SELECT SUM(CASE f.TypeNo WHEN 13 THEN -f.FactPrice ELSE f.FactPrice END) FROM Fact f WHERE f.DetailCode1 = h.DetailCode1 AND f.TypeNo IN (12, 13) AND f.FactDate <= @Date), 0)
           + ISNULL((SELECT SUM(b.Amount * b.Fee) FROM GoodRDBase b WHERE b.TypeNo = h.TypeNo AND b.FinancYear = h.FinancYear AND b.RDBaseNo = h.RDBaseNo), 0) > c.Dsc3
        THEN N'مانده مشتری با این سفارش از اعتبار او بیشتر است' ELSE '' END
        FROM GRDBHeader h LEFT JOIN CompanyPersonIdent c ON c.CompanyCode = h.DetailCode1 WHERE h.idGRDB = @idGRDB)
END
GO
-- The tax-system id an invoice was registered under (shown in the sales manager's invoice list).
CREATE TABLE S_FactTax (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    FactNo int NOT NULL,
    TaxId nvarchar(50) NULL,
    PRIMARY KEY (TypeNo, FinancYear, FactNo)
)
GO
-- 011 sales orders
-- Table types of the order screens: basket lines (FrmOrderEntry) and chosen prize details.
CREATE TYPE dbo.OrderTable AS TABLE (ProductID nvarchar(30) NOT NULL, ProdQty decimal(18, 3) NULL, ProdPrice decimal(18, 2) NULL)
GO
CREATE TYPE dbo.PrizeDetailID AS TABLE (PrizeDetailID int NOT NULL)
GO
-- Prizes of a promotion condition's level (PrizeType 1 line prize, taken always; 2/3 chosen) and their details: a good with a quantity
-- (PrizeQtyType 0 fixed, 1 percent of the basket quantity), an amount or percent of the basket value, and payment days.
CREATE TABLE S_PromotionPrizeHeader (
    PrizeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ConditionID int NOT NULL,
    LevelID int NULL,
    PrizeType int NULL
)
GO
CREATE TABLE S_PromotionPrizeDetails (
    PrizeDetailID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PrizeID int NOT NULL,
    GoodCode nvarchar(30) NULL,
    PrizeQty float NULL, PrizeQtyType int NULL, PrizeQtySupplier float NULL,
    PrizeAmount float NULL, PrizeAmountSupplier float NULL,
    PrizePercent float NULL, PrizePercentSupplier float NULL,
    PrizePaymentDay int NULL, PrizePaymentDaySupplier int NULL, PrizePaymenttype int NULL,
    PrizeDefault int NULL
)
GO
-- Prize details of the promotions of status @Status (1 active) on @Date, beside each good of their condition's basket and the quantity the condition asks for.
CREATE FUNCTION dbo.S_Fn_ActivePrizes (@Date nvarchar(10), @Status int)
RETURNS TABLE
AS
RETURN (
    SELECT h.PromotionID, c.ConditionID, c.LevelID, ph.PrizeType, ph.PrizeID, d.PrizeDetailID, d.GoodCode, d.PrizeQty, d.PrizeQtyType,
           d.PrizeAmount, d.PrizePercent, d.PrizePaymentDay, ISNULL(c.Amount, 0) AS CondAmount, b.GoodCode AS BasketGood
    FROM S_PromotionHeader h JOIN S_PromotionConditions c ON c.PromotionID = h.PromotionID
    JOIN S_PromotionConditionBasket b ON b.ConditionID = c.ConditionID
    JOIN S_PromotionPrizeHeader ph ON ph.ConditionID = c.ConditionID AND ISNULL(ph.LevelID, 0) = ISNULL(c.LevelID, 0)
    JOIN S_PromotionPrizeDetails d ON d.PrizeID = ph.PrizeID
    WHERE @Date BETWEEN h.StartDate AND h.EndDate AND h.PromotionStatus = @Status AND ISNULL(c.ConStatus, 0) = 0
)
GO
-- The prizes an order earns on @Date: per prize detail whose condition's basket goods the order holds at least CondAmount of.
CREATE FUNCTION dbo.S_Fn_OrderPrizes (@idGRDB int, @Date nvarchar(10))
RETURNS TABLE
AS
RETURN (
    SELECT p.PromotionID, p.ConditionID, p.LevelID, p.PrizeType, p.PrizeID, p.PrizeDetailID, p.GoodCode, g.GoodName,
           CASE WHEN ISNULL(p.PrizeQtyType, 0) = 0 THEN ISNULL(p.PrizeQty, 0) ELSE SUM(b.Amount) * ISNULL(p.PrizeQty, 0) / 100 END AS ProQty,
           ISNULL(p.PrizeAmount, 0) + SUM(b.Amount * b.Fee) * ISNULL(p.PrizePercent, 0) / 100 AS ProAmount, ISNULL(p.PrizePaymentDay, 0) AS ProPayment
    FROM dbo.S_Fn_ActivePrizes(@Date, 1) p
    JOIN GoodRDBase b ON b.GoodCode = p.BasketGood
    JOIN GRDBHeader h ON h.TypeNo = b.TypeNo AND h.FinancYear = b.FinancYear AND h.RDBaseNo = b.RDBaseNo AND h.idGRDB = @idGRDB
    LEFT JOIN Good g ON g.GoodCode = p.GoodCode
    GROUP BY p.PromotionID, p.ConditionID, p.LevelID, p.PrizeType, p.PrizeID, p.PrizeDetailID, p.GoodCode, g.GoodName, p.PrizeQty, p.PrizeQtyType, p.PrizeAmount, p.PrizePercent, p.PrizePaymentDay, p.CondAmount
    HAVING SUM(b.Amount) >= p.CondAmount
)
GO
-- FrmOrderEntry: the prizes a basket (@tblorder) earns on @orderdate, as S_Fn_OrderPrizes does for a saved order;
-- FrmPromotionTest also sends the status of the promotions to try (1 active, 0 new) and the one promotion to try, if any.
CREATE PROCEDURE dbo.S_Get_SalesPromotion @tblorder dbo.OrderTable READONLY, @orderdate nvarchar(10), @dtPrize dbo.PrizeDetailID READONLY, @InvCode int, @CustomerID int,
    @PromotionStatus int = 1, @PromotionTestID int = NULL
AS
BEGIN
    SELECT p.PromotionID, p.ConditionID, p.LevelID, p.PrizeType, p.PrizeID, p.PrizeDetailID, p.GoodCode, g.GoodName,
           CASE WHEN ISNULL(p.PrizeQtyType, 0) = 0 THEN ISNULL(p.PrizeQty, 0) ELSE SUM(o.ProdQty) * ISNULL(p.PrizeQty, 0) / 100 END AS ProQty,
           ISNULL(p.PrizeAmount, 0) + SUM(o.ProdQty * o.ProdPrice) * ISNULL(p.PrizePercent, 0) / 100 AS ProAmount, ISNULL(p.PrizePaymentDay, 0) AS ProPayment
    FROM dbo.S_Fn_ActivePrizes(@orderdate, @PromotionStatus) p
    JOIN @tblorder o ON o.ProductID = p.BasketGood
    LEFT JOIN Good g ON g.GoodCode = p.GoodCode
    WHERE ISNULL((SELECT TOP 1 x.OpStatus FROM S_CustomerDenyToPromotion x WHERE x.CustomerID = @CustomerID ORDER BY x.RegID DESC), 0) <> 1
      AND (@PromotionTestID IS NULL OR p.PromotionID = @PromotionTestID)
    GROUP BY p.PromotionID, p.ConditionID, p.LevelID, p.PrizeType, p.PrizeID, p.PrizeDetailID, p.GoodCode, g.GoodName, p.PrizeQty, p.PrizeQtyType, p.PrizeAmount, p.PrizePercent, p.PrizePaymentDay, p.CondAmount
    HAVING SUM(o.ProdQty) >= p.CondAmount
END
GO
-- FrmSalesManager: the prizes approved order @IdGrdb earns on its date, to choose from when its invoice is issued.
CREATE PROCEDURE dbo.S_Get_SalesPromotionInFactor @IdGrdb int
AS
BEGIN
    SELECT * FROM dbo.S_Fn_OrderPrizes(@IdGrdb, (SELECT StrDate FROM GRDBHeader WHERE idGRDB = @IdGrdb))
END
GO
-- Goods banned from sale (S_ProhibitGoodSale, active) on @Date to a centre (group 3), visitor (4), customer (5) or the customer's group (6,
-- by its name PGroupDesc).
CREATE FUNCTION dbo.S_Fn_ProhibitedGoods (@Date nvarchar(10), @InvCode int, @VisitorID int, @CustomerID int)
RETURNS TABLE
AS
RETURN (
    SELECT DISTINCT p.GoodCode FROM S_ProhibitGoodSale p
    WHERE p.StatusID = 1 AND @Date BETWEEN p.StartDate AND p.EndDate
      AND ((p.PGroupID = 3 AND p.PCode = CAST(@InvCode AS nvarchar(20))) OR (p.PGroupID = 4 AND p.PCode = CAST(@VisitorID AS nvarchar(20)))
        OR (p.PGroupID = 5 AND p.PCode = CAST(@CustomerID AS nvarchar(20)))
        OR (p.PGroupID = 6 AND p.PGroupDesc = (SELECT c.EMail FROM CompanyPersonIdent c WHERE c.CompanyCode = @CustomerID)))
)
GO
-- FrmOrderEntry: saves a new customer order (request TypeNo 1805) dated today with its lines (@tblorder) and the prizes chosen (@dtPrize) of
-- what it earns. @OK 1 saved; 0 with @ErrorMessage (none of its goods, or a good banned from sale to it).
CREATE PROCEDURE dbo.S_Ins_Order @tblorder dbo.OrderTable READONLY, @InvCode int, @CustomerID int, @OK int OUTPUT, @VisitorID int,
    @dtPrize dbo.PrizeDetailID READONLY, @ErrorMessage nvarchar(300) OUTPUT, @Desc nvarchar(500), @TGCode nvarchar(10)
AS
BEGIN
    DECLARE @StrDate nvarchar(10) = dbo.SDate(GETDATE()), @FinancYear nvarchar(4), @RDBaseNo int, @id int
    SET @OK = 0
    IF NOT EXISTS (SELECT 1 FROM @tblorder WHERE ProdQty > 0)
    BEGIN
        SET @ErrorMessage = N'کالایی برای سفارش انتخاب نشده است'
        RETURN
    END
    SET @ErrorMessage = NULL
    SELECT TOP 1 @ErrorMessage = N'کالای ' + o.ProductID + N' برای این سفارش ممنوع الفروش است'
    FROM @tblorder o JOIN dbo.S_Fn_ProhibitedGoods(@StrDate, @InvCode, @VisitorID, @CustomerID) p ON p.GoodCode = o.ProductID WHERE o.ProdQty > 0
    IF @ErrorMessage IS NOT NULL RETURN
    SET @FinancYear = SUBSTRING(@StrDate, 1, 4)
    SELECT @RDBaseNo = ISNULL(MAX(RDBaseNo), 0) + 1 FROM GRDBHeader WHERE TypeNo = 1805 AND FinancYear = @FinancYear
    INSERT INTO GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, DetailCode1, DetailCode2, InvCode, TGCode, Description, [time])
    VALUES (1805, @FinancYear, @RDBaseNo, dbo.SDateN(GETDATE()), @StrDate, @CustomerID, @VisitorID, @InvCode, @TGCode, @Desc, CONVERT(nvarchar(8), GETDATE(), 108))
    SET @id = SCOPE_IDENTITY()
    DELETE FROM GoodRDBase WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo
    DELETE FROM S_SalesPromotion WHERE OrderID = @id
    INSERT INTO GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, Fee)
    SELECT 1805, @FinancYear, @RDBaseNo, (SELECT COUNT(*) FROM @tblorder x WHERE x.ProductID <= o.ProductID), o.ProductID, o.ProdQty, o.ProdPrice
    FROM @tblorder o WHERE o.ProdQty > 0
    INSERT INTO S_SalesPromotion (OrderID, GoodCode, ProAmount, ProQty, ProPayment, PromotionID, ConditionID, LevelID, PrizeType, PrizeDetailID)
    SELECT @id, GoodCode, ProAmount, ProQty, ProPayment, PromotionID, ConditionID, LevelID, PrizeType, PrizeDetailID
    FROM dbo.S_Fn_OrderPrizes(@id, @StrDate) WHERE PrizeDetailID IN (SELECT PrizeDetailID FROM @dtPrize)
    SET @OK = 1
END
GO
-- FrmOrderEntry: replaces the lines, prizes, centre, customer, visitor and description of open order @RDBaseNo of @OrderDate's year.
CREATE PROCEDURE dbo.S_Upd_Order @tblorder dbo.OrderTable READONLY, @InvCode int, @CustomerID int, @OK int OUTPUT, @VisitorID int,
    @dtPrize dbo.PrizeDetailID READONLY, @ErrorMessage nvarchar(300) OUTPUT, @Desc nvarchar(500), @RDBaseNo int, @OrderDate nvarchar(10), @BaseDate int
AS
BEGIN
    DECLARE @id int, @FinancYear nvarchar(4) = SUBSTRING(@OrderDate, 1, 4), @StrDate nvarchar(10)
    SET @OK = 0
    SELECT @id = idGRDB, @StrDate = StrDate FROM GRDBHeader WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo AND CompFlag = 0
    IF @id IS NULL
        SET @ErrorMessage = N'درخواست باز با این شماره یافت نشد'
    ELSE IF NOT EXISTS (SELECT 1 FROM @tblorder WHERE ProdQty > 0)
        SET @ErrorMessage = N'کالایی برای سفارش انتخاب نشده است'
    ELSE IF EXISTS (SELECT 1 FROM @tblorder o JOIN dbo.S_Fn_ProhibitedGoods(@StrDate, @InvCode, @VisitorID, @CustomerID) p ON p.GoodCode = o.ProductID WHERE o.ProdQty > 0)
        SELECT TOP 1 @ErrorMessage = N'کالای ' + o.ProductID + N' برای این سفارش ممنوع الفروش است'
        FROM @tblorder o JOIN dbo.S_Fn_ProhibitedGoods(@StrDate, @InvCode, @VisitorID, @CustomerID) p ON p.GoodCode = o.ProductID WHERE o.ProdQty > 0
    ELSE
    BEGIN
        UPDATE GRDBHeader SET InvCode = @InvCode, DetailCode1 = @CustomerID, DetailCode2 = @VisitorID, Description = @Desc WHERE idGRDB = @id
        DELETE FROM GoodRDBase WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo
        DELETE FROM S_SalesPromotion WHERE OrderID = @id
        INSERT INTO GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, Fee)
        SELECT 1805, @FinancYear, @RDBaseNo, (SELECT COUNT(*) FROM @tblorder x WHERE x.ProductID <= o.ProductID), o.ProductID, o.ProdQty, o.ProdPrice
        FROM @tblorder o WHERE o.ProdQty > 0
        INSERT INTO S_SalesPromotion (OrderID, GoodCode, ProAmount, ProQty, ProPayment, PromotionID, ConditionID, LevelID, PrizeType, PrizeDetailID)
        SELECT @id, GoodCode, ProAmount, ProQty, ProPayment, PromotionID, ConditionID, LevelID, PrizeType, PrizeDetailID
        FROM dbo.S_Fn_OrderPrizes(@id, @StrDate) WHERE PrizeDetailID IN (SELECT PrizeDetailID FROM @dtPrize)
        SET @OK = 1
    END
END
GO
-- FrmSalesManager: approves open order @RDBaseNo of @FinancYear: an approved request (TypeNo 1801, BaseNo = the order) with its lines, the order
-- closed and its prizes kept on the approval (OrderOkID). @OK 1 done; 0 with @ErrorMessage.
CREATE PROCEDURE dbo.S_Ins_OrderOk @OK int OUTPUT, @ErrorMessage nvarchar(300) OUTPUT, @RDBaseNo int, @FinancYear nvarchar(4), @UserCode int
AS
BEGIN
    DECLARE @id int, @okid int, @No int
    SET @OK = 0
    SELECT @id = idGRDB FROM GRDBHeader WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo AND CompFlag = 0
    IF @id IS NULL
    BEGIN
        SET @ErrorMessage = N'درخواست باز با این شماره یافت نشد'
        RETURN
    END
    SELECT @No = ISNULL(MAX(RDBaseNo), 0) + 1 FROM GRDBHeader WHERE TypeNo = 1801 AND FinancYear = @FinancYear
    INSERT INTO GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, DetailCode1, DetailCode2, InvCode, UserCode, TGCode, Description, [time], BaseNo)
    SELECT 1801, FinancYear, @No, BaseDate, StrDate, DetailCode1, DetailCode2, InvCode, @UserCode, TGCode, Description, CONVERT(nvarchar(8), GETDATE(), 108), RDBaseNo
    FROM GRDBHeader WHERE idGRDB = @id
    SET @okid = SCOPE_IDENTITY()
    INSERT INTO GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, SecondAmount, Fee, ItemDesc1, RowDesc)
    SELECT 1801, FinancYear, @No, ItemRow, GoodCode, Amount, SecondAmount, Fee, ItemDesc1, RowDesc
    FROM GoodRDBase WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo
    UPDATE GRDBHeader SET CompFlag = 1 WHERE idGRDB = @id
    UPDATE S_SalesPromotion SET OrderOkID = @okid WHERE OrderID = @id
    SET @OK = 1
END
GO
-- FrmSalesManager: issues the sale invoice of approved order @InidBase (I_spDRFactInsert) dated @FactDate, marks the prizes chosen
-- (@dtprize) as paid on it and delivers its goods. @Ok 0 issued; 1 with @ErrDesc.
CREATE PROCEDURE dbo.I_spDRFactInsertFinal @InidBase int, @FactDate int, @Margin int, @InDelayFact int, @Award int, @ErrDesc nvarchar(500) OUTPUT,
    @Ok int OUTPUT, @UserCode int, @dtprize dbo.PrizeDetailID READONLY
AS
BEGIN
    DECLARE @FinancYear nvarchar(4), @FactNo int
    SET @Ok = 1
    IF NOT EXISTS (SELECT 1 FROM GRDBHeader WHERE idGRDB = @InidBase AND TypeNo = 1801)
        SET @ErrDesc = N'تایید درخواست یافت نشد'
    ELSE IF EXISTS (SELECT 1 FROM Fact_ref WHERE idGRDB = @InidBase)
        SET @ErrDesc = N'برای این تایید درخواست فاکتور صادر شده است'
    ELSE
    BEGIN
        EXEC dbo.I_spDRFactInsert @InidBase, 16, @UserCode, @InDelayFact, @FactDate, @Margin, @Award, 0, 0, 0
        SELECT @FinancYear = FinancYear, @FactNo = FactNo FROM Fact_ref WHERE idGRDB = @InidBase AND TypeNo = 12
        UPDATE S_SalesPromotion SET FactType = 12, FinancYear = @FinancYear, FactNo = @FactNo, FactDate = @FactDate
        WHERE OrderOkID = @InidBase AND PrizeDetailID IN (SELECT PrizeDetailID FROM @dtprize)
        -- The invoice's goods leave the centre's warehouse on a sale delivery (1803, lines against the approved request's lines) and its prize
        -- goods on a prize delivery (1806), both kept with the invoice; goods without batches go out of batch 0 of the year.
        DECLARE @Inv smallint, @Cust int, @OkNo int, @RDNo int, @idRD int
        SELECT @Inv = InvCode, @Cust = DetailCode1, @OkNo = RDBaseNo FROM GRDBHeader WHERE idGRDB = @InidBase
        SELECT @RDNo = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @Inv
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, DetailCode, UserCode, FactType, FactYear, FactNo, BaseTypeNo, BaseYear, BaseNo)
        VALUES (2, @FinancYear, @Inv, @RDNo, 1803, @FactDate, dbo.NtoD(@FactDate), @Cust, @UserCode, 12, @FinancYear, @FactNo, 1801, @FinancYear, @OkNo)
        SELECT @idRD = idRD FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @Inv AND RDNo = @RDNo
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BaseTypeNo, BaseYear, BaseNo, BaseItemID, BaseItemRow, BatchNo, BatchYear)
        SELECT @idRD, 2, @FinancYear, @Inv, @RDNo, b.ItemRow, b.GoodCode, b.Amount, b.Fee, b.Amount * b.Fee, 1801, @FinancYear, @OkNo, b.Id, b.ItemRow, ISNULL(b.BatchNo, 0), ISNULL(b.BatchYear, @FinancYear)
        FROM GoodRDBase b WHERE b.TypeNo = 1801 AND b.FinancYear = @FinancYear AND b.RDBaseNo = @OkNo
        EXEC I_spDRInsert @idRD
        -- each invoice line keeps the delivery line it went out on (the supplier summary reads the sales through it)
        UPDATE FactItem1 SET RD_UID = (SELECT d.RD_UID FROM GoodRecDlv d WHERE d.idRD = @idRD AND d.ItemRow = FactItem1.FactRowId AND d.GoodCode = FactItem1.GoodCode)
        WHERE TypeNo = 12 AND FinancYear = @FinancYear AND FactNo = @FactNo
        UPDATE Fact SET BaseTypeNo = 1803, BaseYear = @FinancYear, BaseNo = @RDNo WHERE TypeNo = 12 AND FinancYear = @FinancYear AND FactNo = @FactNo
        IF EXISTS (SELECT 1 FROM S_SalesPromotion WHERE OrderOkID = @InidBase AND FactNo = @FactNo AND ISNULL(GoodCode, '') <> '' AND ProQty > 0)
        BEGIN
            SET @RDNo = @RDNo + 1
            INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, DetailCode, UserCode, FactType, FactYear, FactNo, BaseTypeNo, BaseYear, BaseNo)
            VALUES (2, @FinancYear, @Inv, @RDNo, 1806, @FactDate, dbo.NtoD(@FactDate), @Cust, @UserCode, 12, @FinancYear, @FactNo, 1801, @FinancYear, @OkNo)
            SELECT @idRD = idRD FROM GoodRecDlvH WHERE RDType = 2 AND FinancYear = @FinancYear AND InvCode = @Inv AND RDNo = @RDNo
            INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BaseTypeNo, BaseYear, BaseNo, BatchNo, BatchYear)
            SELECT @idRD, 2, @FinancYear, @Inv, @RDNo, p.RegID, p.GoodCode, p.ProQty, 0, 0, 1801, @FinancYear, @OkNo, 0, @FinancYear
            FROM S_SalesPromotion p WHERE p.OrderOkID = @InidBase AND p.FactNo = @FactNo AND ISNULL(p.GoodCode, '') <> '' AND p.ProQty > 0
            EXEC I_spDRInsert @idRD
        END
        INSERT INTO G_GoodBatch (FinancYear, GoodCode, BatchNo, batchDsc)
        SELECT DISTINCT d.BatchYear, d.GoodCode, d.BatchNo, N'-' FROM GoodRecDlv d JOIN GoodRecDlvH h ON h.idRD = d.idRD
        WHERE h.FactType = 12 AND h.FactYear = @FinancYear AND h.FactNo = @FactNo
          AND NOT EXISTS (SELECT 1 FROM G_GoodBatch x WHERE x.FinancYear = d.BatchYear AND x.GoodCode = d.GoodCode AND x.BatchNo = d.BatchNo)
        SET @Ok = 0
    END
END
GO
-- 011 invoice list
-- FrmFactHeader's print (SaleFact4.rpt): invoice @FactNo of type @TypeNo and year @FinancYear, a row per line with its header, good and names.
CREATE FUNCTION dbo.FactfnChapone (@TypeNo smallint, @FinancYear int, @FactNo int)
RETURNS TABLE
AS
RETURN (
    SELECT f.TypeNo, f.FinancYear, f.FactNo, f.FactDate, f.StrDate, f.InvCode, v.InvName, f.DetailCode1, f.DetailDesc1, f.DetailCode2, f.DetailDesc2,
           f.FactPrice, f.AddTotal, f.RedTotal, f.GoodTotal, f.FactRowId, f.GoodCode, g.GoodName, g.CountUnit, f.Amount, f.fee AS Fee, f.Price, f.AddPercent, f.RedPercent, f.RowDesc
    FROM FactV f
    LEFT JOIN Good g ON g.GoodCode = f.GoodCode
    LEFT JOIN Inventory v ON v.InvCode = f.InvCode
    WHERE f.TypeNo = @TypeNo AND f.FinancYear = CAST(@FinancYear AS nvarchar(4)) AND f.FactNo = @FactNo
)
GO
-- 011 A4 invoice (016 Invoice): invoices @FactNos (a comma list) of type @TypeNo at centre @InvCode dated @FDate to @TDate, a row per line in
-- the columns DataInvoice reads: header, centre, customer (DetailAccDesc1 and his particulars), visitor, good; what the program keeps nowhere is NULL.
CREATE FUNCTION dbo.FactfnChapInv_New6 (@TypeNo smallint, @FDate int, @TDate int, @InvCode int, @FactNos nvarchar(4000))
RETURNS @Inv TABLE (
    FactNo int, FactDate int, strFactDate nvarchar(200), InvCode smallint, InvName nvarchar(200), InvAdress nvarchar(200),
    Postalcode nvarchar(200), DetailCode1 int, DetailAccDesc1 nvarchar(200), DetailCode2 int, DetailAccDesc2 nvarchar(200), FactPrice float,
    AddTotal float, RedTotal float, GoodTotal float, Description nvarchar(200), PrintCount int, BaseTypeNo smallint,
    BaseNo int, RDBaseNo int, strBaseDate nvarchar(200), FactCreditDays int, CreditDays float, InvNo int,
    strInvDate nvarchar(200), GoodCode nvarchar(200), GoodName nvarchar(200), CountUnit nvarchar(200), SecondUnit nvarchar(200), GId int,
    GName nvarchar(200), Amount float, Fee float, Price float, Totprice float, AddPercent float,
    RedPercent float, RowDesc nvarchar(200), GoodFlag bit, compFlag bit, TTAC bit, ActArea nvarchar(20),
    Address nvarchar(200), Tel nvarchar(200), EconomicCode nvarchar(200), CustomerEconomicCode nvarchar(200), FactoryAdd nvarchar(200), OtherSpec nvarchar(200),
    Email nvarchar(200), Spec10 nvarchar(200), Spec11 nvarchar(200), Spec14 nvarchar(200), spec15 nvarchar(200), CityCode nvarchar(20),
    VisitorMobile nvarchar(200), CompanyName nvarchar(200), BaseCredit nvarchar(50), Batchdesc nvarchar(50), BatchNo int, BatchYear nvarchar(4),
    DebitCardNo nvarchar(50), factPriceText nvarchar(200), FactSerialNo nvarchar(50), JAmount float, JPrice float, JRDNo int,
    JStrBatch nvarchar(50), JStrExp nvarchar(50), Mandeh float, MyDocChap nvarchar(50), MyEconomicCode nvarchar(50), MyFax nvarchar(50),
    MyTel nvarchar(50), OfficeAdd nvarchar(200), Pfprice float, Puprice float, Sarresid nvarchar(50), strExpireDate nvarchar(10),
    TotPriceText nvarchar(200), InvCardNo nvarchar(50), InvAccountNumber nvarchar(50), Sms nvarchar(200), FactorPreText nvarchar(500), Distributor nvarchar(200),
    Temperature nvarchar(50), ManufacturerFinanceCode nvarchar(50), RefrigeratorDrug nvarchar(10), ChemotherapyDrug nvarchar(10), FactorBottomMessage nvarchar(500), BranchManagerName nvarchar(200),
    EconomicCodeNew nvarchar(50), BranchEconomicCodeNew nvarchar(50), ShabnamNumber nvarchar(50), GLN nvarchar(50), GLNInv nvarchar(50), NagdiDarsad float
)
AS
BEGIN
    INSERT INTO @Inv (FactNo, FactDate, strFactDate, InvCode, InvName, InvAdress, Postalcode, DetailCode1, DetailAccDesc1, DetailCode2, DetailAccDesc2, FactPrice, AddTotal, RedTotal, GoodTotal, Description, PrintCount, BaseTypeNo, BaseNo, RDBaseNo, strBaseDate, FactCreditDays, CreditDays, InvNo, strInvDate, GoodCode, GoodName, CountUnit, SecondUnit, GId, GName, Amount, Fee, Price, Totprice, AddPercent, RedPercent, RowDesc, GoodFlag, compFlag, TTAC, ActArea, Address, Tel, EconomicCode, CustomerEconomicCode, FactoryAdd, OtherSpec, Email, Spec10, Spec11, Spec14, spec15, CityCode, VisitorMobile, CompanyName, BaseCredit, Batchdesc, BatchNo, BatchYear, DebitCardNo, factPriceText, FactSerialNo, JAmount, JPrice, JRDNo, JStrBatch, JStrExp, Mandeh, MyDocChap, MyEconomicCode, MyFax, MyTel, OfficeAdd, Pfprice, Puprice, Sarresid, strExpireDate, TotPriceText, InvCardNo, InvAccountNumber, Sms, FactorPreText, Distributor, Temperature, ManufacturerFinanceCode, RefrigeratorDrug, ChemotherapyDrug, FactorBottomMessage, BranchManagerName, EconomicCodeNew, BranchEconomicCodeNew, ShabnamNumber, GLN, GLNInv, NagdiDarsad)
    SELECT CAST(f.FactNo AS int) AS FactNo, CAST(f.FactDate AS int) AS FactDate, f.StrDate AS strFactDate, CAST(f.InvCode AS smallint) AS InvCode, v.InvName,
           v.Address AS InvAdress, v.Postalcode, CAST(f.DetailCode1 AS int) AS DetailCode1, d1.DetailAccDesc AS DetailAccDesc1, CAST(f.DetailCode2 AS int) AS DetailCode2,
           d2.DetailAccDesc AS DetailAccDesc2, CAST(f.FactPrice AS float) AS FactPrice, CAST(f.AddTotal AS float) AS AddTotal, CAST(f.RedTotal AS float) AS RedTotal,
           CAST(f.GoodTotal AS float) AS GoodTotal, f.Description, CAST(f.PrintCount AS int) AS PrintCount, CAST(f.BaseTypeNo AS smallint) AS BaseTypeNo,
           CAST(f.BaseNo AS int) AS BaseNo, CAST(h.RDBaseNo AS int) AS RDBaseNo, h.StrDate AS strBaseDate, CAST(f.creditDays AS int) AS FactCreditDays,
           CAST(f.creditDays AS float) AS CreditDays, CAST(NULL AS int) AS InvNo, f.StrDate AS strInvDate,
           i.GoodCode, g.GoodName, g.CountUnit, g.SecondUnit, CAST(g.GID AS int) AS GId, gg.GName, CAST(i.Amount AS float) AS Amount, CAST(i.Fee AS float) AS Fee,
           CAST(i.Price AS float) AS Price, CAST(i.TotPrice AS float) AS Totprice, CAST(i.AddPercent AS float) AS AddPercent, CAST(i.RedPercent AS float) AS RedPercent,
           i.RowDesc, CAST(0 AS bit) AS GoodFlag, CAST(0 AS bit) AS compFlag, CAST(0 AS bit) AS TTAC,
           CAST(c.ActArea AS nvarchar(20)) AS ActArea, c.Address, c.Tel, c.EconomicCode, c.EconomicCode AS CustomerEconomicCode, c.FactoryAdd, c.OtherSpec, c.EMail AS Email, c.Spec10, c.Spec11, c.Spec14,
           c.Spec15 AS spec15, CAST(c.CityCode AS nvarchar(20)) AS CityCode, c.Mobile AS VisitorMobile, z.CompanyName,
           CAST(NULL AS nvarchar(50)) AS BaseCredit, CAST(NULL AS nvarchar(50)) AS Batchdesc, CAST(NULL AS int) AS BatchNo, CAST(NULL AS nvarchar(4)) AS BatchYear,
           CAST(NULL AS nvarchar(50)) AS DebitCardNo, CAST(NULL AS nvarchar(200)) AS factPriceText, CAST(NULL AS nvarchar(50)) AS FactSerialNo,
           CAST(NULL AS float) AS JAmount, CAST(NULL AS float) AS JPrice, CAST(NULL AS int) AS JRDNo, CAST(NULL AS nvarchar(50)) AS JStrBatch, CAST(NULL AS nvarchar(50)) AS JStrExp,
           CAST(NULL AS float) AS Mandeh, CAST(NULL AS nvarchar(50)) AS MyDocChap, CAST(NULL AS nvarchar(50)) AS MyEconomicCode, CAST(NULL AS nvarchar(50)) AS MyFax,
           CAST(NULL AS nvarchar(50)) AS MyTel, CAST(NULL AS nvarchar(200)) AS OfficeAdd, CAST(NULL AS float) AS Pfprice, CAST(NULL AS float) AS Puprice,
           CAST(NULL AS nvarchar(50)) AS Sarresid, CAST(NULL AS nvarchar(10)) AS strExpireDate, CAST(NULL AS nvarchar(200)) AS TotPriceText,
           CAST(NULL AS nvarchar(50)) AS InvCardNo, CAST(NULL AS nvarchar(50)) AS InvAccountNumber, CAST(NULL AS nvarchar(200)) AS Sms, CAST(NULL AS nvarchar(500)) AS FactorPreText,
           CAST(NULL AS nvarchar(200)) AS Distributor, CAST(NULL AS nvarchar(50)) AS Temperature, CAST(NULL AS nvarchar(50)) AS ManufacturerFinanceCode,
           CAST(NULL AS nvarchar(10)) AS RefrigeratorDrug, CAST(NULL AS nvarchar(10)) AS ChemotherapyDrug, CAST(NULL AS nvarchar(500)) AS FactorBottomMessage,
           CAST(NULL AS nvarchar(200)) AS BranchManagerName, CAST(NULL AS nvarchar(50)) AS EconomicCodeNew, CAST(NULL AS nvarchar(50)) AS BranchEconomicCodeNew,
           CAST(NULL AS nvarchar(50)) AS ShabnamNumber, CAST(NULL AS nvarchar(50)) AS GLN, CAST(NULL AS nvarchar(50)) AS GLNInv, CAST(NULL AS float) AS NagdiDarsad
    FROM Fact f
    JOIN FactItem1 i ON i.TypeNo = f.TypeNo AND i.FinancYear = f.FinancYear AND i.FactNo = f.FactNo
    LEFT JOIN Good g ON g.GoodCode = i.GoodCode
    LEFT JOIN GoodGroup gg ON gg.GID = g.GID
    LEFT JOIN Inventory v ON v.InvCode = f.InvCode
    LEFT JOIN A_DetailAccIdent d1 ON d1.DetailAccCode = f.DetailCode1
    LEFT JOIN A_DetailAccIdent d2 ON d2.DetailAccCode = f.DetailCode2
    LEFT JOIN CompanyPersonIdent c ON c.CompanyCode = f.DetailCode1
    LEFT JOIN GRDBHeader h ON h.idGRDB = f.idGRDB
    CROSS JOIN (SELECT TOP 1 CompanyName FROM Z_Config) z
    WHERE f.TypeNo = @TypeNo AND f.FactDate BETWEEN @FDate AND @TDate AND f.InvCode = @InvCode
      AND CAST(f.FactNo AS nvarchar(20)) IN (SELECT Part FROM dbo.fnSplitString(@FactNos, ','))
    RETURN
END
GO
-- 011 sales returns (FrmFactReturnEntry, FrmConfirmFactReturn, FrmFactReturnHeader)
-- The goods of an invoice (dbo.ProductID), a return's lines (invoice lines with the quantity taken back, RetQty) and the goods and prize goods
-- confirmed for a return.
CREATE TYPE dbo.ProductID AS TABLE (GoodCode nvarchar(30) NULL)
GO
CREATE TYPE dbo.ReturnFactTable AS TABLE (GoodCode nvarchar(30) NULL, BatchNo int NULL, BatchYear nvarchar(4) NULL, Amount decimal(18, 3) NULL, Fee decimal(18, 2) NULL, RetQty decimal(18, 3) NULL)
GO
CREATE TYPE dbo.GoodBatchReturn AS TABLE (GoodCode nvarchar(30) NULL, GoodName nvarchar(200) NULL, batchDsc nvarchar(100) NULL, BatchNo int NULL, BatchYear nvarchar(4) NULL,
    Amount decimal(18, 3) NULL, DisAmount decimal(18, 3) NULL)
GO
CREATE TYPE dbo.GoodBatchReturnPromotion AS TABLE (GoodCode nvarchar(30) NULL, GoodName nvarchar(200) NULL, batchDsc nvarchar(100) NULL, BatchNo int NULL, BatchYear nvarchar(4) NULL,
    ProQty decimal(18, 3) NULL, ProAmount decimal(18, 3) NULL)
GO
-- FrmFactReturnEntry: the goods of @Goods that may not be taken back on @date from the centre @DSID, visitor, customer or his group (S_ProhibitGoodRet).
CREATE PROCEDURE dbo.S_Sp_CheckProhibitGoodSRet @Goods dbo.ProductID READONLY, @date char(10), @DSID int, @VisitorID int, @CustomerID int
AS
BEGIN
    SELECT DISTINCT p.GoodCode, g.GoodName, p.StartDate, p.EndDate, p.Description
    FROM S_ProhibitGoodRet p LEFT JOIN Good g ON g.GoodCode = p.GoodCode
    WHERE p.StatusID = 1 AND RTRIM(@date) BETWEEN p.StartDate AND p.EndDate AND p.GoodCode IN (SELECT GoodCode FROM @Goods)
      AND ((p.PGroupID = 3 AND p.PCode = CAST(@DSID AS nvarchar(20))) OR (p.PGroupID = 4 AND p.PCode = CAST(@VisitorID AS nvarchar(20)))
        OR (p.PGroupID = 5 AND p.PCode = CAST(@CustomerID AS nvarchar(20)))
        OR (p.PGroupID = 6 AND p.PGroupDesc = (SELECT c.EMail FROM CompanyPersonIdent c WHERE c.CompanyCode = @CustomerID)))
END
GO
-- FrmFactReturnEntry: the prize goods of invoice @FactNo of @FactYear to take back with the return @tblRet: a prize whose condition's basket
-- goods, less what was and is now taken back, fall under the quantity the condition asks for goes back whole, out of the prize delivery (1806).
CREATE PROCEDURE dbo.S_Get_SalesPromotionReturn @tblRet dbo.ReturnFactTable READONLY, @FactNo int, @FactYear int
AS
BEGIN
    SELECT d.GoodCode, g.GoodName, b.batchDsc, d.BatchNo, d.BatchYear, CAST(p.ProAmount AS float) AS ProAmount, CAST(p.ProQty AS float) AS ProQty,
           CAST(d.Amount - ISNULL((SELECT SUM(r.Amount) FROM GoodRecDlvV r WHERE r.TypeNo = 1811 AND r.BaseNo = d.BaseNo AND r.BaseYear = d.BaseYear AND r.GoodCode = d.GoodCode), 0) AS float) AS Amount
    FROM S_SalesPromotion p
    JOIN S_PromotionConditions c ON c.ConditionID = p.ConditionID
    JOIN GoodRecDlvV d ON d.TypeNo = 1806 AND d.FactType = 12 AND d.FactNo = @FactNo AND d.FactYear = CAST(@FactYear AS nvarchar(4)) AND d.GoodCode = p.GoodCode
    LEFT JOIN Good g ON g.GoodCode = d.GoodCode
    LEFT JOIN G_GoodBatch b ON b.FinancYear = d.BatchYear AND b.GoodCode = d.GoodCode AND b.BatchNo = d.BatchNo
    WHERE p.FactType = 12 AND p.FactNo = @FactNo AND p.FinancYear = CAST(@FactYear AS nvarchar(4)) AND ISNULL(p.ProQty, 0) > 0
      AND ISNULL((SELECT SUM(t.Amount - t.RetQty) FROM @tblRet t WHERE t.GoodCode IN (SELECT x.GoodCode FROM S_PromotionConditionBasket x WHERE x.ConditionID = c.ConditionID)), 0)
        - ISNULL((SELECT SUM(r.Amount) FROM GoodRecDlvV r WHERE r.TypeNo = 1810 AND r.BaseNo = d.BaseNo AND r.BaseYear = d.BaseYear
                  AND r.GoodCode IN (SELECT x.GoodCode FROM S_PromotionConditionBasket x WHERE x.ConditionID = c.ConditionID)), 0) < ISNULL(c.Amount, 0)
    ORDER BY d.GoodCode, d.BatchNo
END
GO
-- FrmConfirmFactReturn: the return of invoice @FBaseNo of @FBaseYear (issued on approved request @InidBase): a return invoice (13) of the lines
-- taken back (@tblRet, RetQty at the invoice's fee), the goods received back (1810, against the request's lines) and the prize goods (1811),
-- kept with the return invoice. @OK 0 saved; 1 with @ErrDesc.
CREATE PROCEDURE dbo.S_InsertFactReturnNew @dtProdReturn dbo.GoodBatchReturn READONLY, @InidBase int, @UserCode int, @OK int OUTPUT,
    @dtProdPromotionReturn dbo.GoodBatchReturnPromotion READONLY, @ErrDesc nvarchar(500) OUTPUT, @tblRet dbo.ReturnFactTable READONLY,
    @FBaseNo int, @FBaseYear int, @TGCode int, @Desc nvarchar(500)
AS
BEGIN
    DECLARE @Year nvarchar(4) = CAST(@FBaseYear AS nvarchar(4)), @Date int = dbo.SDateN(GETDATE()), @No int, @Inv smallint, @Cust int, @Vis int, @OkNo int, @RDNo int, @idRD int
    SET @OK = 1
    SELECT @Inv = InvCode, @Cust = DetailCode1, @Vis = DetailCode2 FROM Fact WHERE TypeNo = 12 AND FinancYear = @Year AND FactNo = @FBaseNo
    SELECT @OkNo = RDBaseNo FROM GRDBHeader WHERE idGRDB = @InidBase
    IF @Inv IS NULL OR @OkNo IS NULL
        SET @ErrDesc = N'فاکتور فروش یافت نشد'
    ELSE IF NOT EXISTS (SELECT 1 FROM @tblRet WHERE RetQty > 0)
        SET @ErrDesc = N'تعداد برگشتی وارد نشده است'
    ELSE IF EXISTS (SELECT 1 FROM @tblRet t WHERE t.RetQty > ISNULL((SELECT SUM(CASE v.TypeNo WHEN 1803 THEN v.Amount ELSE -v.Amount END) FROM GoodRecDlvV v
                    WHERE v.TypeNo IN (1803, 1810) AND v.BaseTypeNo = 1801 AND v.BaseYear = @Year AND v.BaseNo = @OkNo AND v.GoodCode = t.GoodCode AND ISNULL(v.BatchNo, 0) = ISNULL(t.BatchNo, 0)), 0))
        SET @ErrDesc = N'تعداد برگشتی از تعداد قابل برگشت بیشتر است'
    ELSE
    BEGIN
        SELECT @No = ISNULL(MAX(FactNo), 0) + 1 FROM Fact WHERE TypeNo = 13 AND FinancYear = @Year
        INSERT INTO FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, Fee, Price, TotPrice)
        SELECT 13, @Year, @No, (SELECT COUNT(*) FROM @tblRet x WHERE x.RetQty > 0 AND (x.GoodCode < t.GoodCode OR (x.GoodCode = t.GoodCode AND ISNULL(x.BatchNo, 0) <= ISNULL(t.BatchNo, 0)))),
               t.GoodCode, t.RetQty, t.Fee, t.RetQty * t.Fee, t.RetQty * t.Fee
        FROM @tblRet t WHERE t.RetQty > 0
        INSERT INTO Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, DetailCode2, InvCode, FactPrice, FactSign, Description, UserCode, SysCode, idGRDB, TGCode, BaseTypeNo, BaseYear, BaseNo)
        SELECT 13, @Year, @No, @Date, dbo.NtoD(@Date), @Cust, @Vis, @Inv, ISNULL((SELECT SUM(TotPrice) FROM FactItem1 WHERE TypeNo = 13 AND FinancYear = @Year AND FactNo = @No), 0),
               1, @Desc, @UserCode, 16, @InidBase, @TGCode, 12, @Year, @FBaseNo
        SELECT @RDNo = ISNULL(MAX(RDNo), 0) + 1 FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @Year AND InvCode = @Inv
        INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, DetailCode, UserCode, TGCode, Description, FactType, FactYear, FactNo, BaseTypeNo, BaseYear, BaseNo)
        VALUES (1, @Year, @Inv, @RDNo, 1810, @Date, dbo.NtoD(@Date), @Cust, @UserCode, @TGCode, @Desc, 13, @Year, @No, 1801, @Year, @OkNo)
        SELECT @idRD = idRD FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @Year AND InvCode = @Inv AND RDNo = @RDNo
        INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BaseTypeNo, BaseYear, BaseNo, BaseItemID, BaseItemRow, BatchNo, BatchYear)
        SELECT @idRD, 1, @Year, @Inv, @RDNo, i.FactRowId, i.GoodCode, i.Amount, i.Fee, i.Price, 1801, @Year, @OkNo, b.Id, b.ItemRow, ISNULL(t.BatchNo, 0), ISNULL(t.BatchYear, @Year)
        FROM FactItem1 i JOIN @tblRet t ON t.GoodCode = i.GoodCode AND t.RetQty = i.Amount
        LEFT JOIN GoodRDBase b ON b.TypeNo = 1801 AND b.FinancYear = @Year AND b.RDBaseNo = @OkNo AND b.GoodCode = i.GoodCode
        WHERE i.TypeNo = 13 AND i.FinancYear = @Year AND i.FactNo = @No
        EXEC I_spDRInsert @idRD
        IF EXISTS (SELECT 1 FROM @dtProdPromotionReturn WHERE ProQty > 0)
        BEGIN
            SET @RDNo = @RDNo + 1
            INSERT INTO GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, DetailCode, UserCode, TGCode, Description, FactType, FactYear, FactNo, BaseTypeNo, BaseYear, BaseNo)
            VALUES (1, @Year, @Inv, @RDNo, 1811, @Date, dbo.NtoD(@Date), @Cust, @UserCode, @TGCode, @Desc, 13, @Year, @No, 1801, @Year, @OkNo)
            SELECT @idRD = idRD FROM GoodRecDlvH WHERE RDType = 1 AND FinancYear = @Year AND InvCode = @Inv AND RDNo = @RDNo
            INSERT INTO GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price, BaseTypeNo, BaseYear, BaseNo, BatchNo, BatchYear)
            SELECT @idRD, 1, @Year, @Inv, @RDNo, (SELECT COUNT(*) FROM @dtProdPromotionReturn x WHERE x.ProQty > 0 AND x.GoodCode <= p.GoodCode), p.GoodCode, p.ProQty, 0, 0, 1801, @Year, @OkNo,
                   ISNULL(p.BatchNo, 0), ISNULL(p.BatchYear, @Year)
            FROM @dtProdPromotionReturn p WHERE p.ProQty > 0
            EXEC I_spDRInsert @idRD
        END
        SET @OK = 0
    END
END
GO
-- FrmFactReturnHeader: deletes return invoice (13) or sale invoice (12) @FactNo of @FinancYear with the goods received or delivered with it.
-- An invoice already posted to a voucher (TempDocNo) stays. @OK 1 done (nothing left to delete); 0 with @ErrorMessage.
CREATE PROCEDURE dbo.Fact_DeleteNew @OK int OUTPUT, @ErrorMessage nvarchar(300) OUTPUT, @TypeNo int, @FinancYear nvarchar(4), @FactNo int
AS
BEGIN
    SET @OK = 0
    IF EXISTS (SELECT 1 FROM Fact WHERE TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo = @FactNo AND ISNULL(TempDocNo, 0) <> 0)
        SET @ErrorMessage = N'برای این فاکتور سند صادر شده است و قابل حذف نیست'
    ELSE
    BEGIN
        DECLARE @Y nvarchar(4), @T smallint, @I int, @N int
        WHILE EXISTS (SELECT 1 FROM GoodRecDlvH WHERE FactType = @TypeNo AND FactYear = @FinancYear AND FactNo = @FactNo)
        BEGIN
            SELECT TOP 1 @Y = FinancYear, @T = RDType, @I = InvCode, @N = RDNo FROM GoodRecDlvH WHERE FactType = @TypeNo AND FactYear = @FinancYear AND FactNo = @FactNo
            EXEC I_spDeleteRecDlv @Y, @T, @I, @N
        END
        DELETE FROM FactItem1 WHERE TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo = @FactNo
        DELETE FROM Fact WHERE TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo = @FactNo
        SET @OK = 1
    END
END
GO
-- Who a promotion is for: centres (PGroupID 1, PCode an InvCode) or detail accounts of the other groups (visitors, customers...).
CREATE TABLE S_PromotionPermision (
    RegID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PromotionID int NOT NULL,
    PGroupID int NOT NULL,
    PCode int NOT NULL
)
GO
-- 011 promotions (FrmPromotionEntry, FrmPromotionConditionEntry, FrmPromotionPrizeEntry / ...SelectiveEntry): the goods picked in the
-- lookup (ID, Value) and the prize rows a prize form sends.
CREATE TYPE dbo.ProductTableValue AS TABLE (ID nvarchar(30) NULL, Value nvarchar(200) NULL)
GO
CREATE TYPE dbo.PromotionPrize AS TABLE (GoodCode nvarchar(30) NULL, PrizeAmount float NULL, PrizeAmountSupplier float NULL, PrizeQty float NULL, PrizeQtySupplier float NULL,
    PrizePercent float NULL, PrizePercentSupplier float NULL, PrizePayment int NULL, PrizePaymentDaySupplier int NULL, PrizePaymentType int NULL, PrizeQtyType int NULL)
GO
-- A promotion's new condition (its first level, @LevelID): its kind (1 quantity, 2 value), reckoning (1 per line, 2 whole invoice) and amount; @ConditionID returned.
CREATE PROCEDURE S_Ins_PromotionCondition
    @PromotionID int, @ConditionType int, @CalculateID int, @OK int OUTPUT, @Amount bigint, @LevelID int, @ConditionID int OUTPUT,
    @ErrorMessage nvarchar(300) OUTPUT, @RatioID int, @ConSelective int
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    IF NOT EXISTS (SELECT 1 FROM S_PromotionHeader WHERE PromotionID = @PromotionID AND ISNULL(PromotionStatus, 0) = 0)
    BEGIN
        SET @ErrorMessage = N'بخشنامه ثبت نشده یا تایید شده است'
        RETURN
    END
    INSERT INTO S_PromotionConditions (PromotionID, LevelID, ConditionType, Amount, CalculateID, RatioID, ConStatus, ConSelective)
    VALUES (@PromotionID, @LevelID, @ConditionType, @Amount, @CalculateID, @RatioID, 0, @ConSelective)
    SET @ConditionID = SCOPE_IDENTITY()
    SET @OK = 1
END
GO
-- The goods picked (@dtProd) put in condition @ConditionID's basket; goods already in it are left.
CREATE PROCEDURE S_Ins_PromotionConditionBasket @dtProd dbo.ProductTableValue READONLY, @ConditionID int, @OK int OUTPUT
AS
BEGIN
    SET @OK = 0
    IF NOT EXISTS (SELECT 1 FROM S_PromotionConditions WHERE ConditionID = @ConditionID) RETURN
    INSERT INTO S_PromotionConditionBasket (ConditionID, GoodCode, Amount)
    SELECT DISTINCT @ConditionID, LTRIM(RTRIM(t.ID)), 0 FROM @dtProd t
    WHERE NOT EXISTS (SELECT 1 FROM S_PromotionConditionBasket b WHERE b.ConditionID = @ConditionID AND b.GoodCode = LTRIM(RTRIM(t.ID)))
    SET @OK = 1
END
GO
-- A prize (@PrizeType 1 taken always, 2/3 chosen, 4 of a selective level) of condition @ConditionID's level @LevelID with its rows (@dtPrize).
CREATE PROCEDURE S_Ins_PromotionPrize
    @dtPrize dbo.PromotionPrize READONLY, @ConditionID int, @PrizeType int, @OK int OUTPUT, @LevelID int, @PromotionID int
AS
BEGIN
    DECLARE @PrizeID int
    SET @OK = 0
    IF NOT EXISTS (SELECT 1 FROM S_PromotionConditions WHERE ConditionID = @ConditionID AND PromotionID = @PromotionID) OR NOT EXISTS (SELECT 1 FROM @dtPrize) RETURN
    INSERT INTO S_PromotionPrizeHeader (ConditionID, LevelID, PrizeType) VALUES (@ConditionID, @LevelID, @PrizeType)
    SET @PrizeID = SCOPE_IDENTITY()
    INSERT INTO S_PromotionPrizeDetails (PrizeID, GoodCode, PrizeQty, PrizeQtyType, PrizeQtySupplier, PrizeAmount, PrizeAmountSupplier, PrizePercent, PrizePercentSupplier,
        PrizePaymentDay, PrizePaymentDaySupplier, PrizePaymenttype, PrizeDefault)
    SELECT @PrizeID, NULLIF(LTRIM(RTRIM(GoodCode)), '-1'), PrizeQty, PrizeQtyType, PrizeQtySupplier, PrizeAmount, PrizeAmountSupplier, PrizePercent, PrizePercentSupplier,
        PrizePayment, PrizePaymentDaySupplier, PrizePaymentType, 0
    FROM @dtPrize
    SET @OK = 1
END
GO
-- The financial year (A_FinancYearInf) that date number @Date falls in.
CREATE FUNCTION dbo.getFinancYear (@Date int)
RETURNS nvarchar(4)
AS
BEGIN
    RETURN (SELECT TOP 1 FinancYear FROM A_FinancYearInf WHERE @Date BETWEEN StartDate AND EndDate ORDER BY FinancYear DESC)
END
GO
-- 011 quotas (FrmLimitationGoodSaleEntry): who the quota is for (a centre, visitor, customer or customer group code of group PGroupID) and the goods.
CREATE TYPE dbo.PCodeLimitationTable AS TABLE (PCode nvarchar(20) NULL, PGroupID int NULL, PName nvarchar(200) NULL)
GO
-- A new quota, active: at most @LimitAmount of each good of @dtGoodCode per invoice line, day, month or the whole period (@LimitType 1-4)
-- for each of @dtPCode from @StartDate to @EndDate; refused without goods or without anyone it is for.
CREATE PROCEDURE S_Ins_SaleLimitation
    @dtPCode dbo.PCodeLimitationTable READONLY, @OK int OUTPUT, @ErrorMessage nvarchar(300) OUTPUT, @UserCode int, @dtGoodCode dbo.ProductID READONLY,
    @StartDate nvarchar(10), @EndDate nvarchar(10), @LimitAmount int, @LimitType int
AS
BEGIN
    DECLARE @LimitID int
    SET @OK = 0
    SET @ErrorMessage = ''
    IF NOT EXISTS (SELECT 1 FROM @dtGoodCode) SET @ErrorMessage = N'کالا انتخاب نشده است'
    ELSE IF NOT EXISTS (SELECT 1 FROM @dtPCode) SET @ErrorMessage = N'مشمولین سهمیه انتخاب نشده اند'
    IF @ErrorMessage <> '' RETURN
    INSERT INTO S_SalesLimitation (StartDate, EndDate, LimitAmount, LimitType, LimitStatus, UserCode) VALUES (@StartDate, @EndDate, @LimitAmount, @LimitType, 1, @UserCode)
    SET @LimitID = SCOPE_IDENTITY()
    INSERT INTO S_SaleLimitationGoodCode (LimitID, GoodCode) SELECT DISTINCT @LimitID, LTRIM(RTRIM(GoodCode)) FROM @dtGoodCode
    INSERT INTO S_SalesLimitationDetails (LimitID, PCode, PGroupID, PName) SELECT DISTINCT @LimitID, LTRIM(RTRIM(PCode)), PGroupID, PName FROM @dtPCode
    SET @OK = 1
END
GO
-- 011 customer requests printed as a pro-forma without stock control (FrmOrderTempHeader / FrmOrderTempEntry): requests (TypeNo 1805) and their lines, kept apart from orders.
CREATE TABLE GRDBHeaderTemp (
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
    [time] nvarchar(8) NULL,
    UNIQUE (TypeNo, FinancYear, RDBaseNo)
)
GO
CREATE TABLE GoodRDBaseTemp (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    RDBaseNo int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    Amount float NULL,
    Fee float NULL,
    CompFlag bit NOT NULL DEFAULT 0
)
GO
-- The pro-forma's rows (235047.rpt): the request's header, centre, customer and visitor with each line's good, quantity, fee and price.
CREATE VIEW G_vwGRDB_BaseReptemp
AS
SELECT h.TypeNo, h.FinancYear, h.RDBaseNo, h.StrDate, h.BaseDate, h.InvCode, i.InvName, h.DetailCode1, c.DetailAccDesc AS CustomerName, h.DetailCode2, v.DetailAccDesc AS VisitorName,
       h.TGCode, b.GoodCode, g.GoodName, g.CountUnit, b.Amount, b.Fee, b.Amount * b.Fee AS Price
FROM GRDBHeaderTemp h JOIN GoodRDBaseTemp b ON b.TypeNo = h.TypeNo AND b.FinancYear = h.FinancYear AND b.RDBaseNo = h.RDBaseNo
LEFT JOIN Inventory i ON i.InvCode = h.InvCode LEFT JOIN A_DetailAccIdent c ON c.DetailAccCode = h.DetailCode1
LEFT JOIN A_DetailAccIdent v ON v.DetailAccCode = h.DetailCode2 LEFT JOIN Good g ON g.GoodCode = b.GoodCode
GO
-- Deletes request @RDBaseNo of the year of @OrderDate with its lines.
CREATE PROCEDURE S_Del_OrderTemp @OK int OUTPUT, @ErrorMessage nvarchar(300) OUTPUT, @RDBaseNo int, @OrderDate nvarchar(10)
AS
BEGIN
    SET @OK = 0
    SET @ErrorMessage = ''
    DELETE FROM GoodRDBaseTemp WHERE TypeNo = 1805 AND FinancYear = LEFT(@OrderDate, 4) AND RDBaseNo = @RDBaseNo
    DELETE FROM GRDBHeaderTemp WHERE TypeNo = 1805 AND FinancYear = LEFT(@OrderDate, 4) AND RDBaseNo = @RDBaseNo
    IF @@ROWCOUNT = 0
        SET @ErrorMessage = N'درخواست یافت نشد'
    ELSE
        SET @OK = 1
END
GO
-- 011 delay and early payment report (FrmRptSalesPayment): the customer groups ticked (CompanyPersonIdent.EMail).
CREATE TYPE dbo.CustGroup AS TABLE (GName nvarchar(200) NULL)
GO
-- FrmRptSalesPayment: the sales invoices dated @BegDate..@EndDate (at centre @InvCode, of customer @DetailDesc1, visitor @DetailDesc2, number @FactNo
-- where given; of customers of the groups in @Email where any), a row per receipt against the invoice (typeid 0: its cheque's or receipt's date
-- CheqDate and amount rowPrice) and a row of what is still owed on it (typeid 1: MandehPrice as of today, NDate). Desc1 is the invoice's credit
-- days; the screen works out Creditdays and CalAmount.
CREATE PROCEDURE dbo.S_GetSalesPayment @BegDate nvarchar(10), @EndDate nvarchar(10), @InvCode nvarchar(10), @DetailDesc1 nvarchar(20), @DetailDesc2 nvarchar(20),
    @FactNo nvarchar(20), @Email dbo.CustGroup READONLY
AS
BEGIN
    DECLARE @NDate int
    SET @NDate = dbo.SDateN(GETDATE())
    DECLARE @F TABLE (FinancYear nvarchar(4), FactNo int, FactDate int, StrDate nvarchar(10), InvCode int, DetailCode1 int, DetailCode2 int, FactPrice float, Desc1 int, Paid float)
    INSERT INTO @F (FinancYear, FactNo, FactDate, StrDate, InvCode, DetailCode1, DetailCode2, FactPrice, Desc1, Paid)
    SELECT f.FinancYear, f.FactNo, f.FactDate, f.StrDate, f.InvCode, f.DetailCode1, f.DetailCode2, f.FactPrice, ISNULL(f.creditDays, 0),
           ISNULL((SELECT SUM(i.RowPrice) FROM RecPayItem i WHERE i.RPCode = 1 AND i.BaseTypeNo = 12 AND i.BaseYear = f.FinancYear AND i.BaseNo = f.FactNo), 0)
    FROM Fact f LEFT JOIN CompanyPersonIdent c ON c.CompanyCode = f.DetailCode1
    WHERE f.TypeNo = 12 AND f.StrDate BETWEEN @BegDate AND @EndDate AND (@InvCode IS NULL OR f.InvCode = @InvCode) AND (@DetailDesc1 IS NULL OR f.DetailCode1 = @DetailDesc1)
      AND (@DetailDesc2 IS NULL OR f.DetailCode2 = @DetailDesc2) AND (@FactNo IS NULL OR f.FactNo = @FactNo)
      AND (NOT EXISTS (SELECT 1 FROM @Email) OR c.EMail IN (SELECT GName FROM @Email))
    -- the rows go out from a declared table, so each column keeps its type when no row has a value in it (an invoice without receipts)
    DECLARE @R TABLE (typeid int, FinancYear nvarchar(4), FactNo int, FactDate int, StrDate nvarchar(10), InvCode int, DetailCode1 int, DetailDesc1 nvarchar(200), DetailCode2 int,
        DetailDesc2 nvarchar(200), FactPrice float, Desc1 int, DevID int, ReceiveNo int, CheqNo bigint, CheqDate int, StrCheqDate nvarchar(10), rowPrice float, MandehPrice bigint,
        NDate int, Creditdays int, CalAmount float)
    INSERT INTO @R
    SELECT 0 AS typeid, f.FinancYear, f.FactNo, f.FactDate, f.StrDate, f.InvCode, f.DetailCode1, d1.DetailAccDesc AS DetailDesc1, f.DetailCode2, d2.DetailAccDesc AS DetailDesc2,
           f.FactPrice, f.Desc1, CAST(r.DevID AS int) AS DevID, r.ReceiveNo, r.CheqNo, ISNULL(r.cheqDate, r.ReceiveDate) AS CheqDate, ISNULL(r.strCheqDate, r.StrReceiveDate) AS StrCheqDate,
           CAST(i.RowPrice AS float) AS rowPrice, CAST(0 AS bigint) AS MandehPrice, @NDate AS NDate, 0 AS Creditdays, CAST(0 AS float) AS CalAmount
    FROM @F f JOIN RecPayItem i ON i.RPCode = 1 AND i.BaseTypeNo = 12 AND i.BaseYear = f.FinancYear AND i.BaseNo = f.FactNo JOIN RecPay r ON r.idRP = i.idRP
    LEFT JOIN A_DetailAccIdent d1 ON d1.DetailAccCode = f.DetailCode1 LEFT JOIN A_DetailAccIdent d2 ON d2.DetailAccCode = f.DetailCode2
    UNION ALL
    SELECT 1, f.FinancYear, f.FactNo, f.FactDate, f.StrDate, f.InvCode, f.DetailCode1, d1.DetailAccDesc, f.DetailCode2, d2.DetailAccDesc,
           f.FactPrice, f.Desc1, CAST(NULL AS int), CAST(NULL AS int), CAST(NULL AS bigint), CAST(NULL AS int), CAST(NULL AS nvarchar(10)),
           CAST(0 AS float), CAST(f.FactPrice - f.Paid AS bigint), @NDate, 0, CAST(0 AS float)
    FROM @F f LEFT JOIN A_DetailAccIdent d1 ON d1.DetailAccCode = f.DetailCode1 LEFT JOIN A_DetailAccIdent d2 ON d2.DetailAccCode = f.DetailCode2
    WHERE f.FactPrice - f.Paid > 0
    SELECT * FROM @R
END
GO
-- FrmRptSalesPayment, by customer: the same invoices, what was received on them and what is owed; the early-payment discount (@TajilPer a month on
-- what was received before the due date, the invoice's date plus its credit days) and the delay charge (@TakhirPer a month on what was received, or
-- is still owed today, more than @DaysTakhir days after the due date).
CREATE PROCEDURE dbo.S_GetSalesPaymentDetail @BegDate nvarchar(10), @EndDate nvarchar(10), @InvCode nvarchar(10), @DetailDesc1 nvarchar(20), @DetailDesc2 nvarchar(20),
    @FactNo nvarchar(20), @Email dbo.CustGroup READONLY, @TajilPer float, @TakhirPer float, @DaysTakhir int
AS
BEGIN
    DECLARE @NDate int
    SET @NDate = dbo.SDateN(GETDATE())
    DECLARE @F TABLE (FinancYear nvarchar(4), FactNo int, DetailCode1 int, FactPrice float, Due int, Paid float)
    INSERT INTO @F (FinancYear, FactNo, DetailCode1, FactPrice, Due, Paid)
    SELECT f.FinancYear, f.FactNo, f.DetailCode1, f.FactPrice, f.FactDate + ISNULL(f.creditDays, 0),
           ISNULL((SELECT SUM(i.RowPrice) FROM RecPayItem i WHERE i.RPCode = 1 AND i.BaseTypeNo = 12 AND i.BaseYear = f.FinancYear AND i.BaseNo = f.FactNo), 0)
    FROM Fact f LEFT JOIN CompanyPersonIdent c ON c.CompanyCode = f.DetailCode1
    WHERE f.TypeNo = 12 AND f.StrDate BETWEEN @BegDate AND @EndDate AND (@InvCode IS NULL OR f.InvCode = @InvCode) AND (@DetailDesc1 IS NULL OR f.DetailCode1 = @DetailDesc1)
      AND (@DetailDesc2 IS NULL OR f.DetailCode2 = @DetailDesc2) AND (@FactNo IS NULL OR f.FactNo = @FactNo)
      AND (NOT EXISTS (SELECT 1 FROM @Email) OR c.EMail IN (SELECT GName FROM @Email))
    DECLARE @P TABLE (DetailCode1 int, Received float, Owed float, Days int)
    INSERT INTO @P (DetailCode1, Received, Owed, Days)
    SELECT f.DetailCode1, i.RowPrice, 0, ISNULL(r.cheqDate, r.ReceiveDate) - f.Due
    FROM @F f JOIN RecPayItem i ON i.RPCode = 1 AND i.BaseTypeNo = 12 AND i.BaseYear = f.FinancYear AND i.BaseNo = f.FactNo JOIN RecPay r ON r.idRP = i.idRP
    INSERT INTO @P (DetailCode1, Received, Owed, Days)
    SELECT f.DetailCode1, 0, f.FactPrice - f.Paid, @NDate - f.Due FROM @F f WHERE f.FactPrice - f.Paid > 0
    SELECT s.DetailCode1, d.DetailAccDesc AS DetailDesc1, s.CountFact, s.FactPrice, s.Paid, s.FactPrice - s.Paid AS MandehPrice, p.TajilPrice, p.TakhirPrice, p.TakhirPrice - p.TajilPrice AS CalAmount
    FROM (SELECT DetailCode1, COUNT(*) AS CountFact, SUM(FactPrice) AS FactPrice, SUM(Paid) AS Paid FROM @F GROUP BY DetailCode1) s
    JOIN (SELECT DetailCode1, CAST(ROUND(SUM(CASE WHEN Received > 0 AND Days < 0 THEN -Days / 30.0 * @TajilPer * Received ELSE 0 END), 0) AS float) AS TajilPrice,
                 CAST(ROUND(SUM(CASE WHEN Days > @DaysTakhir THEN (Days - @DaysTakhir) / 30.0 * @TakhirPer * (Received + Owed) ELSE 0 END), 0) AS float) AS TakhirPrice
          FROM @P GROUP BY DetailCode1) p ON p.DetailCode1 = s.DetailCode1
    LEFT JOIN A_DetailAccIdent d ON d.DetailAccCode = s.DetailCode1
END
GO
-- 011 stock of a distribution centre (FrmRptStockQty, the order's detail): of year @FinancYear up to day @BaseDate, goods like @GoodCode at centre @InvCode
-- (0 all), by centre, good and batch: the stock its vouchers leave and, with @Block 1, what approved orders not yet invoiced hold of it (BlockAmount;
-- with @LogicalDay over 0 only the orders of its last @LogicalDay days).
CREATE FUNCTION dbo.i_stock_batch (@FinancYear nvarchar(5), @BaseDate int, @GoodCode nvarchar(30), @InvCode int, @Block int, @LogicalDay int)
RETURNS @S TABLE (InvCode int, GoodCode nvarchar(30), BatchNo int, BatchYear nvarchar(4), stock float, BlockAmount float)
AS
BEGIN
    INSERT INTO @S (InvCode, GoodCode, BatchNo, BatchYear, stock, BlockAmount)
    SELECT InvCode, GoodCode, BatchNo, BatchYear, SUM(stock), SUM(BlockAmount)
    FROM (SELECT h.InvCode, d.GoodCode, ISNULL(d.BatchNo, 0) AS BatchNo, ISNULL(d.BatchYear, h.FinancYear) AS BatchYear, (-2 * h.RDType + 3) * d.Amount AS stock, 0 AS BlockAmount
          FROM GoodRecDlvH h JOIN GoodRecDlv d ON d.idRD = h.idRD
          WHERE h.FinancYear = RTRIM(@FinancYear) AND h.RDDate <= @BaseDate AND d.GoodCode LIKE @GoodCode AND (@InvCode = 0 OR h.InvCode = @InvCode)
          UNION ALL
          SELECT v.InvCode, v.GoodCode, ISNULL(v.BatchNo, 0), ISNULL(v.BatchYear, v.FinancYear), 0, v.Amount
          FROM GoodRDBaseV v
          WHERE @Block = 1 AND v.TypeNo = 1801 AND v.CompFlag = 0 AND v.FinancYear = RTRIM(@FinancYear) AND v.GoodCode LIKE @GoodCode AND (@InvCode = 0 OR v.InvCode = @InvCode)
            AND (ISNULL(@LogicalDay, 0) <= 0 OR v.BaseDate > @BaseDate - @LogicalDay)) s
    GROUP BY InvCode, GoodCode, BatchNo, BatchYear
    RETURN
END
GO
-- The same at centre @InvCode, with what approved orders hold (the order's detail in the sales manager).
CREATE FUNCTION dbo.I_Stock_batchOverInv (@FinancYear nvarchar(5), @BaseDate int, @InvCode int)
RETURNS TABLE
AS
RETURN (SELECT * FROM dbo.i_stock_batch(@FinancYear, @BaseDate, '%', @InvCode, 1, 0))
GO
-- The detail groups the code names by their ids: the visitors' group of 011's visitor lookups (UCSelector, FrmShowDataSelector: groupId = 153), which a visitor's account
-- takes on 013's detail account screen by its code, and the customers' group that 006's invoice credit days screen (frmFactCreditDays: parentId = 118) lists the groups
-- under, which are made under it on 013's detail groups tree.
SET IDENTITY_INSERT A_detailGroup ON
INSERT INTO A_detailGroup (groupId, groupCode, groupName) VALUES (153, 153, N'ويزيتورها')
INSERT INTO A_detailGroup (groupId, groupCode, groupName) VALUES (118, 118, N'گروه مشتريان')
SET IDENTITY_INSERT A_detailGroup OFF
GO
