-- Salary (015): personnel, base lists, salary orders, insurance and tax tables, non-continuous items,
-- monthly work results (P_Fish), advances, bonus, severance, and the payroll run P_CalculateSalary.
CREATE TABLE P_Personel (
    Pcode int NOT NULL PRIMARY KEY,
    Fname nvarchar(50) NULL, Lname nvarchar(80) NULL, Pname nvarchar(50) NULL,
    NationalID nvarchar(20) NULL, NationalZip nvarchar(20) NULL, IdNo nvarchar(20) NULL,
    CardNo float NULL, Account nvarchar(40) NULL, WorkBefore int NULL,
    TaxType smallint NULL, InsurType smallint NULL, TaxBranch int NULL, InsurBranch int NULL,
    idBankCode int NULL, idGradecode int NULL, idGradField int NULL, idWayCode int NULL,
    idGradCode int NULL, idSoldCode int NULL, idLeaveCause int NULL, ShiftTemp int NULL,
    EmpType smallint NULL, Karmand smallint NULL, ShiftCode smallint NULL, InsurNo nvarchar(20) NULL,
    Bdate nvarchar(10) NULL, BDatestr nvarchar(10) NULL, EmployDatestr nvarchar(10) NULL, EmployDate int NOT NULL DEFAULT 0, PayBeforeTaxDate nvarchar(10) NULL,
    Mariage smallint NULL, Sex smallint NULL, ChildNo int NULL, Boy int NULL, Girl int NULL,
    PayBeforeTax float NULL, Lunch float NULL, DefLunch float NULL, TraficAmnt float NULL, DefWash float NULL,
    rtbOverMonth int NULL, rtbDate int NULL, OverRate float NULL, BPlace nvarchar(50) NULL, Address nvarchar(250) NULL,
    MariageDate int NULL, MariageDatestr nvarchar(10) NULL, JobInit nvarchar(20) NULL, bloodgrp nvarchar(10) NULL,
    LeaveDate int NULL DEFAULT 0, LeaveYear int NULL, LeaveMonth int NULL, IsAdvance smallint NULL,
    DA1 nvarchar(10) NULL, DA2 nvarchar(10) NULL, DA3 nvarchar(10) NULL, DAC nvarchar(10) NULL,
    DB1 nvarchar(10) NULL, DB2 nvarchar(10) NULL, DB3 nvarchar(10) NULL, DBC nvarchar(10) NULL,
    DC1 nvarchar(10) NULL, DC2 nvarchar(10) NULL, DC3 nvarchar(10) NULL, DCC nvarchar(10) NULL,
    DD1 nvarchar(10) NULL, DD2 nvarchar(10) NULL, DD3 nvarchar(10) NULL, DDC nvarchar(10) NULL,
    DE1 nvarchar(10) NULL, DE2 nvarchar(10) NULL, DE3 nvarchar(10) NULL, DEC nvarchar(10) NULL,
    DF1 nvarchar(10) NULL, DF2 nvarchar(10) NULL, DF3 nvarchar(10) NULL, DFC nvarchar(10) NULL,
    Nation nvarchar(30) NULL, Religion nvarchar(30) NULL, IdPlace nvarchar(50) NULL, War int NULL, Prison int NULL,
    Body int NULL, Shahid nvarchar(50) NULL, InCome nvarchar(30) NULL, OutCome nvarchar(30) NULL, Tel nvarchar(30) NULL,
    Shoe smallint NULL, ShoeType nvarchar(30) NULL, ShoeSize nvarchar(10) NULL, ShoeDlvType nvarchar(30) NULL,
    Clothes smallint NULL, ClothesType nvarchar(30) NULL, ClothesSize nvarchar(10) NULL, ClothesDlvType nvarchar(30) NULL,
    Phonenumber nvarchar(30) NULL, Emergencyphone nvarchar(30) NULL, Stateorg nvarchar(100) NULL, SubDepa nvarchar(50) NULL,
    NowRnd float NULL, RVac float NOT NULL DEFAULT 0, LastVac float NOT NULL DEFAULT 0, UMonth int NOT NULL DEFAULT 0,
    UTaxIncome float NOT NULL DEFAULT 0, UTax float NOT NULL DEFAULT 0, UWork float NOT NULL DEFAULT 0,
    UDisease float NOT NULL DEFAULT 0, TotalWork float NOT NULL DEFAULT 0, totalBuyWork float NOT NULL DEFAULT 0
)
GO
CREATE TABLE P_PerPhoto (Pcode int NOT NULL PRIMARY KEY, Photo image NULL)
GO
CREATE TABLE P_PerEdu (Pcode int NOT NULL, Roww int NOT NULL, Doc int NULL, EduField int NULL, InstName nvarchar(100) NULL, City nvarchar(50) NULL, EDateStr nvarchar(10) NULL, Avg float NULL)
GO
CREATE TABLE P_PerDepend (Pcode int NOT NULL, Roww int NOT NULL, FName nvarchar(50) NULL, LName nvarchar(80) NULL, Job nvarchar(50) NULL, BDateStr nvarchar(10) NULL, Relation nvarchar(20) NULL, Position nvarchar(50) NULL)
GO
CREATE TABLE P_PerAward (Pcode int NOT NULL, Roww int NOT NULL, Typee nvarchar(20) NULL, DateStr nvarchar(10) NULL, Actor nvarchar(100) NULL, Descr nvarchar(250) NULL)
GO
CREATE TABLE P_PerAbility (Pcode int NOT NULL, Roww int NOT NULL, Title nvarchar(100) NULL, Ability nvarchar(100) NULL, Descr nvarchar(250) NULL)
GO
CREATE TABLE P_PerLang (Pcode int NOT NULL, Roww int NOT NULL, Lang nvarchar(50) NULL, Reading nvarchar(20) NULL, Writing nvarchar(20) NULL, Conv nvarchar(20) NULL)
GO
CREATE TABLE P_PerWork (Pcode int NOT NULL, Roww int NOT NULL, Company nvarchar(100) NULL, Position nvarchar(100) NULL, Manager nvarchar(100) NULL, City nvarchar(50) NULL, Phone nvarchar(30) NULL, FDateStr nvarchar(10) NULL, TDateStr nvarchar(10) NULL, Salary float NULL, LeaveStr nvarchar(200) NULL)
GO
CREATE TABLE P_PerTrain (Pcode int NOT NULL, Roww int NOT NULL, TrainDesc nvarchar(100) NULL, Trainer nvarchar(100) NULL, TrainTime nvarchar(20) NULL, FDateStr nvarchar(10) NULL, TDateStr nvarchar(10) NULL, Result nvarchar(100) NULL)
GO
-- One list per BaseType (PP_Public.BaseKindType): 2 order types, 3 leave causes, 4 jobs, 7 certificates, 9 banks, 14 grades, 15 study fields, 16 service routes, 21 shifts, 22 posts...
CREATE TABLE P_Base (
    idBase int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BaseType smallint NOT NULL, BaseCode int NOT NULL, BaseDesc nvarchar(200) NULL,
    idGradCode int NULL, Expyear int NULL, Descr nvarchar(200) NULL, Groupcode int NULL, MinVal float NULL, Maxval float NULL
)
GO
CREATE TABLE P_BaseRate ([Group] int NOT NULL PRIMARY KEY, DaySalary float NULL, BasePrc float NULL, rtbPrice float NULL)
GO
CREATE TABLE P_Tab_Job (BJob_Code nvarchar(20) NOT NULL PRIMARY KEY, BJob_Desc nvarchar(200) NULL)
GO
CREATE TABLE P_Chart (DepId int IDENTITY(1,1) NOT NULL PRIMARY KEY, DepCode int NULL, DepDesc nvarchar(200) NULL, PDepId int NULL, ManagPcode int NULL, idJobCode int NULL, JobCode nvarchar(20) NULL, Detail int NULL)
GO
CREATE TABLE P_Constant (
    CYear int NULL, CoeOver float NULL, CoeFriday float NULL, CoeNight float NULL, CoeAbsence float NULL, coeOverHoliday float NULL,
    CoeIncVac float NULL, CoeShift1 float NULL, CoeShift2 float NULL, CoeShift3 float NULL, CoeShift4 float NULL,
    OfficeAdd nvarchar(250) NULL, Motto nvarchar(250) NULL, MaxDayInMonth12 int NULL, NTaxYearGift float NULL, MaxYearGift float NULL,
    AdvancePercent float NULL, AstAdvance int NULL, AstCredAdvance int NULL, DetailCredAdvance int NULL, IsAdvanceAfterLoan bit NULL,
    IsAdvandeMakeDoc bit NULL, DayOfBuyWork float NULL, DocAutoFlag bit NULL, DocDateDay int NULL, GiftPayType smallint NULL,
    IsOverLaw smallint NULL, KarAst int NULL, Lunch float NULL, defLunch float NULL, MarideBonAmnt float NULL, MinDayBonAmnt float NULL,
    ShiftType smallint NULL, SinglBonAmnt float NULL, SinglFood float NULL, SuportFood float NULL, TraficAmnt float NULL,
    TrainBoxPrcnt float NULL, VacTime float NULL, NCTraficCode int NULL, NCLunchCode int NULL, NcDefLunchCode int NULL, NcDefWash int NULL, LastMonth int NULL,
    ActiveDelay smallint NOT NULL DEFAULT 0
)
GO
CREATE TABLE P_SalDesc (
    saldesc1 nvarchar(50) NULL, saldesc2 nvarchar(50) NULL, saldesc3 nvarchar(50) NULL, saldesc4 nvarchar(50) NULL,
    saldesc5 nvarchar(50) NULL, saldesc6 nvarchar(50) NULL, saldesc7 nvarchar(50) NULL, saldesc8 nvarchar(50) NULL,
    saldesc9 nvarchar(50) NULL, saldesc10 nvarchar(50) NULL, saldesc11 nvarchar(50) NULL, saldesc12 nvarchar(50) NULL
)
GO
-- 1 marks a fixed (continuous) salary item; frmSalaryOrder colours its caption.
CREATE TABLE P_SalFix (Sal1 smallint NOT NULL DEFAULT 0, Sal2 smallint NOT NULL DEFAULT 0, Sal3 smallint NOT NULL DEFAULT 0, Sal4 smallint NOT NULL DEFAULT 0,
    Sal5 smallint NOT NULL DEFAULT 0, Sal6 smallint NOT NULL DEFAULT 0, Sal7 smallint NOT NULL DEFAULT 0, Sal8 smallint NOT NULL DEFAULT 0,
    Sal9 smallint NOT NULL DEFAULT 0, Sal10 smallint NOT NULL DEFAULT 0, Sal11 smallint NOT NULL DEFAULT 0, Sal12 smallint NOT NULL DEFAULT 0)
GO
CREATE TABLE P_CostAstGroup (AstGroupCode int NOT NULL PRIMARY KEY, AstGroupDesc nvarchar(200) NULL)
GO
CREATE TABLE P_InsurType (InsurType smallint NOT NULL PRIMARY KEY, InsurDesc nvarchar(100) NULL, EmpIns float NULL, BossIns float NULL, IdelIns float NULL, InsInCome float NULL)
GO
CREATE TABLE P_InsurTable (Yeeaar int NOT NULL, InsurType smallint NOT NULL, InsurTypeDesk nvarchar(100) NULL, EmpIns float NULL, BossIns float NULL, IdelIns float NULL, InsInCome float NULL, PRIMARY KEY (Yeeaar, InsurType))
GO
CREATE TABLE P_InsurBranch (BranchCode int NOT NULL PRIMARY KEY, BranchDesc nvarchar(200) NULL, astacccode int NULL, InsurType smallint NULL, DetailAccCode int NULL, WorkCode nvarchar(30) NULL, WorkDesc nvarchar(200) NULL, WorkAdr nvarchar(250) NULL)
GO
CREATE TABLE P_TaxBranch (BranchCode int NOT NULL PRIMARY KEY, BranchDesc nvarchar(200) NULL, astacccode int NULL, TaxType smallint NULL, DetailAccCode int NULL)
GO
CREATE TABLE P_TaxTable (Yeeaar int NOT NULL, LowLimit float NOT NULL, UpLimit float NULL, TaxPercent float NULL, TaxLow float NULL)
GO
CREATE TABLE P_TaxTableGover (Yeeaar int NOT NULL, LowLimit float NOT NULL, UpLimit float NULL, TaxPercent float NULL, TaxLow float NULL)
GO
-- Final orders (P_SalaryOrderLast) and drafts (P_PreSalaryOrder) hold the same columns.
CREATE TABLE P_SalaryOrderLast (
    OrderId int IDENTITY(1,1) NOT NULL PRIMARY KEY, Pcode int NOT NULL, CostCode int NULL, DepId int NULL, AstGroupCode int NULL,
    idOrderType int NULL, EmpLevel int NULL, idPost int NULL, idJobCode int NULL,
    Sal1 float NULL, Sal2 float NULL, Sal3 float NULL, Sal4 float NULL, Sal5 float NULL, Sal6 float NULL,
    Sal7 float NULL, Sal8 float NULL, Sal9 float NULL, Sal10 float NULL, Sal11 float NULL, Sal12 float NULL,
    SalaryType smallint NULL, [Group] int NULL, Base int NULL, OrderDate int NULL, ExpireDate int NULL, ExpireDateStr nvarchar(10) NULL,
    OrderDatestr nvarchar(10) NULL, ActDate int NULL, ActDatestr nvarchar(10) NULL, OrderDesc nvarchar(250) NULL, OrderNo nvarchar(30) NULL,
    AutoDelay smallint NULL, CalcYear int NULL, CalcMonth int NULL
)
GO
CREATE TABLE P_PreSalaryOrder (
    OrderId int IDENTITY(1,1) NOT NULL PRIMARY KEY, Pcode int NOT NULL, CostCode int NULL, DepId int NULL, AstGroupCode int NULL,
    idOrderType int NULL, EmpLevel int NULL, idPost int NULL, idJobCode int NULL,
    Sal1 float NULL, Sal2 float NULL, Sal3 float NULL, Sal4 float NULL, Sal5 float NULL, Sal6 float NULL,
    Sal7 float NULL, Sal8 float NULL, Sal9 float NULL, Sal10 float NULL, Sal11 float NULL, Sal12 float NULL,
    SalaryType smallint NULL, [Group] int NULL, Base int NULL, OrderDate int NULL, ExpireDate int NULL, ExpireDateStr nvarchar(10) NULL,
    OrderDatestr nvarchar(10) NULL, ActDate int NULL, ActDatestr nvarchar(10) NULL, OrderDesc nvarchar(250) NULL, OrderNo nvarchar(30) NULL,
    AutoDelay smallint NULL, CalcYear int NULL, CalcMonth int NULL
)
GO
-- PDCode is numbered by the database (frmNCinfo reads it back with @@Identity).
CREATE TABLE P_NcPayDefId (
    PDType smallint NOT NULL, PDCode int IDENTITY(1,1) NOT NULL, PDDesc nvarchar(100) NULL, TaxIn bit NULL, InsIn bit NULL, AstAcc int NULL,
    TaxNC bit NULL, PayType smallint NULL, RemainType smallint NULL, RemainInFish bit NULL, Desc1Lable nvarchar(50) NULL,
    Desc2Lable nvarchar(50) NULL, ActiveFlag bit NULL, NoCost bit NULL, DetailType smallint NULL, Detail int NULL, PRIMARY KEY (PDType, PDCode)
)
GO
CREATE TABLE P_NCPayDefIdAst (PdType smallint NOT NULL, PDCode int NOT NULL, AstGroupCode int NOT NULL, AstAccCode int NULL, PRIMARY KEY (PdType, PDCode, AstGroupCode))
GO
CREATE TABLE P_NCPayDef (Yeeaar int NOT NULL, Moonth int NOT NULL, PCode int NOT NULL, PDType smallint NOT NULL, PDCode int NOT NULL, InAmount float NULL, ACAmount float NULL, DescR nvarchar(200) NULL)
GO
CREATE TABLE P_NCPayDefUsual (
    idNC int IDENTITY(1,1) NOT NULL PRIMARY KEY, PDType smallint NOT NULL, PDCode int NOT NULL, PCode int NOT NULL,
    InAmount float NULL, totAmount float NULL, totPay float NULL, payDate int NULL, strPayDate nvarchar(10) NULL,
    Desc1 nvarchar(100) NULL, Desc2 nvarchar(100) NULL, ActiveFlag bit NULL, BossAmount float NULL, CalcYear int NULL, CalcMonth int NULL
)
GO
-- The last month whose payroll was calculated; PF40_V1 offers the month after it.
CREATE TABLE P_CalcMonth (Yeeaar int NOT NULL, Moonth int NOT NULL)
GO
CREATE TABLE P_Fish (
    Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, OrderId int NULL, CostCode int NULL, DepId int NULL,
    AstGroupCode int NULL, idJobCode int NULL, Account nvarchar(40) NULL, InsurBranch int NULL, TaxBranch int NULL,
    FixSalary float NULL, WorkDays float NULL, WorkPay float NULL, OverPay float NULL, NightPay float NULL, FridayPay float NULL,
    AbsenceDed float NULL, NCIn float NULL, NCOut float NULL, GrossPay float NULL, InsIncome float NULL, EmpIns float NULL,
    BossIns float NULL, IdelIns float NULL, TaxIncome float NULL, Tax float NULL, Advance float NULL, NetPay float NULL,
    DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode)
)
GO
CREATE TABLE P_Advance (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, Advance float NULL, AstAccCred int NULL, DetailAccCred int NULL, DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
-- CostCode and AstGroupCode from the order in force; DebtAst, CredAst, CredDetail: the voucher's accounts as frmMakeDoc stores them;
-- IsStored: calculated as a stored (reserve) bonus.
CREATE TABLE P_PGift (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDay float NULL, FixSalary float NULL, Gift3 float NULL, NTax float NULL, Tax float NULL, GiftPay float NULL, DocYear int NULL, DocNo int NULL,
    CostCode int NULL, AstGroupCode int NULL, DebtAst int NULL, CredAst int NULL, CredDetail int NULL, IsStored smallint NOT NULL DEFAULT 0, PRIMARY KEY (Yeeaar, Pcode))
GO
CREATE TABLE P_BuyCost (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDay float NULL, FixSalary float NULL, CostAmount float NULL, EndType smallint NULL, DocYear int NULL, DocNo int NULL,
    CostCode int NULL, AstGroupCode int NULL, CredAst int NULL, CredDetail int NULL,
    OrderId int NULL, CostFromYear float NULL, CostToYear float NULL, CostYear float NULL, ActDayYear float NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
CREATE TABLE P_BuyRVac (Flg bit NULL, Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDayYear float NULL, FixSalary float NULL, RVacAmount float NULL, RVacPrice float NULL, DocYear int NULL, DocNo int NULL, CredAst int NULL, CredDetail int NULL, OrderId int NULL, CostCode int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
CREATE TABLE P_DocTashim (id int IDENTITY(1,1) NOT NULL PRIMARY KEY, Detail int NULL, Ast int NULL, Div float NULL, Article nvarchar(200) NULL)
GO
-- The voucher split table in frmDocTashim's column order: detail and account with their names, article, share, id.
CREATE VIEW P_vuDocTashim AS
SELECT T.Detail, D.DetailAccDesc, T.Ast, A.AstAccDesc, T.Article, T.Div, T.id FROM P_DocTashim T
LEFT JOIN A_DetailAccIdent D ON D.DetailAccCode = T.Detail LEFT JOIN A_AstAccIdent A ON A.AstAccCode = T.Ast
GO
-- Staff detail accounts (class type 3, as Dsc_Srch.DetailClassTypeForSystems gives for payroll).
CREATE VIEW P_vwDetailPersonel AS
SELECT D.DetailAccCode, D.DetailAccDesc FROM A_DetailAccIdent D JOIN A_DetailClass C ON D.DetailClass = C.ClassCode WHERE C.ClassType = 3
GO
CREATE VIEW P_vwCostCenter AS
SELECT SCode AS CostCode, SName AS CostDesc FROM A_vwDetailCostCenter
GO
CREATE VIEW P_vwJobs AS
SELECT idBase AS idJob, BaseCode AS JobCode, BaseDesc AS JobDesc, Groupcode, idGradCode FROM P_Base WHERE BaseType = 4
GO
-- The order in force for each person: the latest final order.
CREATE VIEW P_vwSOLPRS AS
SELECT O.*, P.Fname, P.Lname, P.idLeaveCause FROM P_SalaryOrderLast O JOIN P_Personel P ON O.Pcode = P.Pcode
WHERE O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = O.Pcode)
GO
-- Exist = 1 marks a stored row (frmP_Advance updates it instead of inserting).
CREATE VIEW P_vwAdvance_v1 AS
SELECT A.Pcode, P.Fname + ' ' + P.Lname AS PName, A.DocNo, A.Advance, 0 AS Chg, 1 AS Exist, A.Yeeaar, A.Moonth, A.AstAccCred, A.DetailAccCred FROM P_Advance A JOIN P_Personel P ON A.Pcode = P.Pcode
GO
CREATE VIEW P_vwInsurTable AS
SELECT T.Yeeaar, ISNULL(T.InsurTypeDesk, I.InsurDesc) AS InsurDesc, T.InsurType, T.EmpIns, T.BossIns, T.IdelIns, T.InsInCome FROM P_InsurTable T LEFT JOIN P_InsurType I ON T.InsurType = I.InsurType
GO
CREATE VIEW P_PGift_v1 AS
SELECT G.Pcode, P.Fname + ' ' + P.Lname AS PName, G.Yeeaar, G.Moonth, G.ActDay, G.FixSalary, G.Gift3, G.NTax, G.Tax, G.GiftPay, G.DocNo, G.IsStored FROM P_PGift G JOIN P_Personel P ON G.Pcode = P.Pcode
GO
CREATE VIEW prs_grFish AS
SELECT F.*, P.Fname, P.Lname, P.NationalID, P.InsurNo, P.idBankCode FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode
GO
-- Payroll reports of frmCoYearMonth (report2/3/40/30/31: payslip rows; report6: work; report13: non-continuous items; report14: advances).
CREATE VIEW QR2_001 AS
SELECT F.*, P.Fname, P.Lname, C.DepCode, C.DepDesc FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode LEFT JOIN P_Chart C ON C.DepId = F.DepId
GO
CREATE VIEW QR3_001 AS
SELECT F.Yeeaar, F.Moonth, F.Pcode, F.CostCode, P.Fname, P.Lname, F.Account, B.BaseDesc AS BankDesc, F.NetPay FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode
LEFT JOIN P_Base B ON B.BaseType = 9 AND B.BaseCode = P.idBankCode
GO
CREATE VIEW QR4_001 AS
SELECT F.*, P.Fname, P.Lname, P.NationalID, P.InsurNo, C.DepCode, C.DepDesc, J.BaseDesc AS JobDesc, O.Sal1, O.Sal2, O.Sal3, O.Sal4, O.Sal5, O.Sal6,
       O.Sal7, O.Sal8, O.Sal9, O.Sal10, O.Sal11, O.Sal12, A.[Work], A.[Over], A.night, A.Friday, A.absence
FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode LEFT JOIN P_Chart C ON C.DepId = F.DepId LEFT JOIN P_Base J ON J.idBase = F.idJobCode
LEFT JOIN P_SalaryOrderLast O ON O.OrderId = F.OrderId LEFT JOIN P_Action A ON A.Pcode = F.Pcode AND A.Yeeaar = F.Yeeaar AND A.Moonth = F.Moonth
GO
CREATE VIEW QR6_001 AS
SELECT A.*, P.Fname, P.Lname FROM P_Action A JOIN P_Personel P ON A.Pcode = P.Pcode
GO
CREATE VIEW QR13_01 AS
SELECT N.Yeeaar, N.Moonth, N.PCode AS Pcode, P.Fname, P.Lname, N.PDType, N.PDCode, D.PDDesc, N.InAmount, N.DescR FROM P_NCPayDef N JOIN P_Personel P ON N.PCode = P.Pcode
JOIN P_NcPayDefId D ON D.PDType = N.PDType AND D.PDCode = N.PDCode
GO
CREATE VIEW QR14_01 AS
SELECT A.Yeeaar, A.Moonth, A.Pcode, P.Fname, P.Lname, P.Account, A.Advance FROM P_Advance A JOIN P_Personel P ON A.Pcode = P.Pcode
GO
CREATE VIEW QR30_01 AS
SELECT F.Yeeaar, F.Moonth, F.Pcode, F.CostCode, V.CostDesc, P.Fname, P.Lname, F.GrossPay, F.EmpIns, F.Tax, F.Advance, F.NCOut, F.NetPay FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode
LEFT JOIN P_vwCostCenter V ON V.CostCode = F.CostCode
GO
CREATE VIEW QR31_01 AS
SELECT F.Yeeaar, F.Moonth, F.Pcode, F.CostCode, P.Fname, P.Lname, F.Account, P.idBankCode, B.BaseDesc AS BankDesc, F.NetPay FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode
LEFT JOIN P_Base B ON B.BaseType = 9 AND B.BaseCode = P.idBankCode
WHERE F.Account IS NOT NULL AND F.Account <> ''
GO
-- Order print (frmSalaryOrder): final orders (QR9_003) and drafts (QR90_03) with the person, unit, job, post and order type.
CREATE VIEW QR9_003 AS
SELECT O.*, P.Fname, P.Lname, P.Pname, P.NationalID, P.IdNo, P.EmployDatestr, C.DepDesc, J.BaseDesc AS JobDesc, T.BaseDesc AS PostDesc, K.BaseDesc AS OrderTypeDesc
FROM P_SalaryOrderLast O JOIN P_Personel P ON O.Pcode = P.Pcode LEFT JOIN P_Chart C ON C.DepId = O.DepId
LEFT JOIN P_Base J ON J.idBase = O.idJobCode LEFT JOIN P_Base T ON T.idBase = O.idPost LEFT JOIN P_Base K ON K.idBase = O.idOrderType
GO
CREATE VIEW QR90_03 AS
SELECT O.*, P.Fname, P.Lname, P.Pname, P.NationalID, P.IdNo, P.EmployDatestr, C.DepDesc, J.BaseDesc AS JobDesc, T.BaseDesc AS PostDesc, K.BaseDesc AS OrderTypeDesc
FROM P_PreSalaryOrder O JOIN P_Personel P ON O.Pcode = P.Pcode LEFT JOIN P_Chart C ON C.DepId = O.DepId
LEFT JOIN P_Base J ON J.idBase = O.idJobCode LEFT JOIN P_Base T ON T.idBase = O.idPost LEFT JOIN P_Base K ON K.idBase = O.idOrderType
GO
-- The month to calculate: the one after P_CalcMonth; the year is NULL while it has no work records.
CREATE VIEW PF40_V1 AS
SELECT CASE WHEN EXISTS (SELECT 1 FROM P_Action A WHERE A.Yeeaar = N.Y AND A.Moonth = N.M) THEN N.Y END AS yeeaar, N.M AS mnth
FROM (SELECT CASE WHEN Moonth = 12 THEN Yeeaar + 1 ELSE Yeeaar END AS Y, CASE WHEN Moonth = 12 THEN 1 ELSE Moonth + 1 END AS M FROM P_CalcMonth) N
GO
-- Staff with work records for the month and no final order whose calculation month has come, with the name frmOrderTest lists.
CREATE FUNCTION P_OrderCheck (@Y int, @M int)
RETURNS TABLE
AS
RETURN (SELECT A.Pcode, P.Fname + ' ' + P.Lname AS PName FROM P_Action A JOIN P_Personel P ON A.Pcode = P.Pcode
        WHERE A.Yeeaar = @Y AND A.Moonth = @M AND P.idLeaveCause IS NULL
          AND NOT EXISTS (SELECT 1 FROM P_SalaryOrderLast O WHERE O.Pcode = A.Pcode AND O.CalcYear * 100 + O.CalcMonth <= @Y * 100 + @M))
GO
-- Active staff for the person lists of the non-continuous screens (first row "all" is added by the form).
CREATE PROCEDURE P_spPersonel_All
AS
SELECT Pcode, Lname, Fname FROM P_Personel WHERE idLeaveCause IS NULL ORDER BY Pcode
GO
-- One row per active person and item of the kind asked for, with the month's stored amount; newFlag = 1 where none is stored.
CREATE PROCEDURE P_spNCPayDef @Y int, @M int, @PDType int, @PDCode int = NULL, @Pcode int = NULL, @Exist int = 0
AS
SELECT P.Pcode AS PCode, P.Fname + ' ' + P.Lname AS PName, N.InAmount, D.PDDesc, N.DescR, D.PDType, D.PDCode, 0 AS changed,
       CASE WHEN N.PCode IS NULL THEN 1 ELSE 0 END AS newFlag
FROM P_Personel P
JOIN P_NcPayDefId D ON D.PDType = @PDType AND (@PDCode IS NULL OR D.PDCode = @PDCode)
LEFT JOIN P_NCPayDef N ON N.PCode = P.Pcode AND N.Yeeaar = @Y AND N.Moonth = @M AND N.PDType = D.PDType AND N.PDCode = D.PDCode
WHERE P.idLeaveCause IS NULL AND (@Pcode IS NULL OR P.Pcode = @Pcode) AND (@Exist = 0 OR N.PCode IS NOT NULL)
ORDER BY P.Pcode, D.PDCode
GO
-- The item dialog's (frmNCinfo) account per cost group: empty for a new item, the stored ones for an item.
CREATE VIEW P_AstAccGroupShow AS
SELECT AstGroupCode, AstGroupDesc, CAST(NULL AS int) AS AstAccCode, CAST(NULL AS nvarchar(200)) AS AstAccDesc FROM P_CostAstGroup
GO
CREATE VIEW P_vwNcCostAst AS
SELECT A.PdType, A.PDCode, G.AstGroupCode, G.AstGroupDesc, A.AstAccCode, I.AstAccDesc FROM P_NCPayDefIdAst A JOIN P_CostAstGroup G ON G.AstGroupCode = A.AstGroupCode
LEFT JOIN A_AstAccIdent I ON I.AstAccCode = A.AstAccCode
GO
-- Standing claims and debts in frmP_NCPDUsual's column order.
CREATE VIEW P_vwNCPDUsual AS
SELECT U.PCode, P.Fname + ' ' + P.Lname AS FullName, U.InAmount, U.PDType, U.PDCode, 0 AS changed, 0 AS newFlag, U.totAmount, U.totPay, U.ActiveFlag, U.idNC,
       D.PDDesc, D.PayType, U.payDate AS PayDate, U.strPayDate, U.Desc1, U.Desc2, U.BossAmount, U.CalcYear, U.CalcMonth
FROM P_NCPayDefUsual U JOIN P_Personel P ON U.PCode = P.Pcode JOIN P_NcPayDefId D ON D.PDType = U.PDType AND D.PDCode = U.PDCode
GO
-- The month's advance: @Percent of the fixed pay of the order in force, for active staff taking advances (IsAdvance = 1);
-- with @AfterLoan the month's instalments (P_NCPayDefUsual, deductions) are taken off first.
CREATE PROCEDURE PF75_P1 @Y int, @M int, @Ast int, @Detail int, @Percent float, @AfterLoan int
AS
BEGIN
    DELETE FROM P_Advance WHERE Yeeaar = @Y AND Moonth = @M
    INSERT INTO P_Advance (Yeeaar, Moonth, Pcode, Advance, AstAccCred, DetailAccCred)
    SELECT @Y, @M, P.Pcode,
           ROUND((ISNULL(O.Sal1,0)+ISNULL(O.Sal2,0)+ISNULL(O.Sal3,0)+ISNULL(O.Sal4,0)+ISNULL(O.Sal5,0)+ISNULL(O.Sal6,0)+ISNULL(O.Sal7,0)+ISNULL(O.Sal8,0)+ISNULL(O.Sal9,0)+ISNULL(O.Sal10,0)+ISNULL(O.Sal11,0)+ISNULL(O.Sal12,0)) * @Percent / 100
                 - CASE WHEN @AfterLoan = 1 THEN ISNULL((SELECT SUM(U.InAmount) FROM P_NCPayDefUsual U WHERE U.PCode = P.Pcode AND U.PDType = 1 AND U.ActiveFlag = 1), 0) ELSE 0 END, 0),
           NULLIF(@Ast, 0), NULLIF(@Detail, 0)
    FROM P_Personel P JOIN P_SalaryOrderLast O ON O.Pcode = P.Pcode
    WHERE P.idLeaveCause IS NULL AND P.IsAdvance = 1
      AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P.Pcode AND L.CalcYear * 100 + L.CalcMonth <= @Y * 100 + @M)
    DELETE FROM P_Advance WHERE Yeeaar = @Y AND Moonth = @M AND Advance <= 0
    SELECT COUNT(*) AS Cnt FROM P_Advance WHERE Yeeaar = @Y AND Moonth = @M
END
GO
-- Annual bonus: @Basis 0 = base pay (Sal1), otherwise the whole fixed pay; days worked in the year (from P_Fish, or
-- from the hire date when @DayBasis > 0) over 365 of twice the monthly pay, capped at @Max; tax on the part above @TaxFree.
CREATE PROCEDURE P_GI_002 @Y int, @M int, @Max float, @TaxFree float, @Round int, @Basis int, @DayBasis int, @Stored int
AS
BEGIN
    DELETE FROM P_PGift WHERE Yeeaar = @Y
    INSERT INTO P_PGift (Yeeaar, Moonth, Pcode, IsStored, CostCode, AstGroupCode, ActDay, FixSalary)
    SELECT @Y, @M, P.Pcode, @Stored, O.CostCode, O.AstGroupCode,
           CASE WHEN @DayBasis = 0 THEN ISNULL((SELECT SUM(F.WorkDays) FROM P_Fish F WHERE F.Pcode = P.Pcode AND F.Yeeaar = @Y), 0) ELSE 365 END,
           CASE WHEN @Basis = 0 THEN ISNULL(O.Sal1, 0) ELSE ISNULL(O.Sal1,0)+ISNULL(O.Sal2,0)+ISNULL(O.Sal3,0)+ISNULL(O.Sal4,0)+ISNULL(O.Sal5,0)+ISNULL(O.Sal6,0)+ISNULL(O.Sal7,0)+ISNULL(O.Sal8,0)+ISNULL(O.Sal9,0)+ISNULL(O.Sal10,0)+ISNULL(O.Sal11,0)+ISNULL(O.Sal12,0) END
    FROM P_Personel P JOIN P_SalaryOrderLast O ON O.Pcode = P.Pcode
    WHERE P.idLeaveCause IS NULL AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P.Pcode)
    UPDATE P_PGift SET ActDay = CASE WHEN ActDay > 365 THEN 365 ELSE ActDay END WHERE Yeeaar = @Y
    UPDATE P_PGift SET Gift3 = FixSalary * 2 * ActDay / 365 WHERE Yeeaar = @Y
    UPDATE P_PGift SET Gift3 = CASE WHEN @Max > 0 AND Gift3 > @Max THEN @Max ELSE Gift3 END WHERE Yeeaar = @Y
    UPDATE P_PGift SET Gift3 = CASE WHEN @Round = 1 THEN ROUND(Gift3, -3) ELSE ROUND(Gift3, 0) END WHERE Yeeaar = @Y
    UPDATE P_PGift SET NTax = CASE WHEN Gift3 < @TaxFree THEN Gift3 ELSE @TaxFree END WHERE Yeeaar = @Y
    UPDATE P_PGift SET Tax = ROUND((Gift3 - NTax) * 0.10, 0) WHERE Yeeaar = @Y
    UPDATE P_PGift SET GiftPay = Gift3 - Tax WHERE Yeeaar = @Y
END
GO
CREATE PROCEDURE P_DelGift @Y int, @M int
AS
DELETE FROM P_PGift WHERE Yeeaar = @Y AND Moonth = @M
GO
-- Severance for the month: one month's fixed pay per year of service (days of service from the hire date, or to @EndDate when @EndType = 1),
-- for staff of employment type @EmpType (-1 = all).
CREATE PROCEDURE P_BuyCostCalc @Y int, @M int, @EndType int, @EndDate int, @EmpType int
AS
BEGIN
    DELETE FROM P_BuyCost WHERE Yeeaar = @Y AND Moonth = @M
    INSERT INTO P_BuyCost (Yeeaar, Moonth, Pcode, CostCode, AstGroupCode, ActDay, FixSalary, EndType)
    SELECT @Y, @M, P.Pcode, O.CostCode, O.AstGroupCode, ISNULL(P.TotalWork, 0) / 7.334 - ISNULL(P.totalBuyWork, 0), ISNULL(O.Sal1,0)+ISNULL(O.Sal2,0)+ISNULL(O.Sal3,0)+ISNULL(O.Sal4,0)+ISNULL(O.Sal5,0)+ISNULL(O.Sal6,0)+ISNULL(O.Sal7,0)+ISNULL(O.Sal8,0)+ISNULL(O.Sal9,0)+ISNULL(O.Sal10,0)+ISNULL(O.Sal11,0)+ISNULL(O.Sal12,0), @EndType
    FROM P_Personel P JOIN P_SalaryOrderLast O ON O.Pcode = P.Pcode
    WHERE P.idLeaveCause IS NULL AND (@EmpType < 0 OR P.EmpType = @EmpType)
      AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P.Pcode)
    UPDATE P_BuyCost SET CostAmount = ROUND(FixSalary * ActDay / 365, 0) WHERE Yeeaar = @Y AND Moonth = @M
END
GO
CREATE PROCEDURE SaveImage @PCode int, @Photo image, @UpdateFlag bit
AS
BEGIN
    IF @UpdateFlag = 1
        UPDATE P_PerPhoto SET Photo = @Photo WHERE Pcode = @PCode
    ELSE
        INSERT INTO P_PerPhoto (Pcode, Photo) VALUES (@PCode, @Photo)
END
GO
-- Payroll of the month PF40_V1 offers, for everyone with work records: pay from the order in force
-- (the hours worked, on paid leave, on mission and absent over the month's hours; 004's sheet keeps them apart), overtime/night/Friday/absence by the P_Constant coefficients,
-- non-continuous items, insurance by P_InsurTable, tax by the year's brackets, less the advance.
CREATE PROCEDURE P_CalculateSalary
AS
BEGIN
    DECLARE @Y int, @M int, @H float
    SELECT @Y = yeeaar, @M = mnth FROM PF40_V1
    IF @Y IS NULL RETURN -1
    SET @H = CASE WHEN @M < 7 THEN 227.334 WHEN @M < 12 THEN 220 ELSE 212.67 END
    DELETE FROM P_Fish WHERE Yeeaar = @Y AND Moonth = @M
    INSERT INTO P_Fish (Yeeaar, Moonth, Pcode, OrderId, CostCode, DepId, AstGroupCode, idJobCode, Account, InsurBranch, TaxBranch,
                        FixSalary, WorkDays, WorkPay, OverPay, NightPay, FridayPay, AbsenceDed, NCIn, NCOut, Advance)
    SELECT @Y, @M, A.Pcode, O.OrderId, O.CostCode, O.DepId, O.AstGroupCode, O.idJobCode, P.Account, P.InsurBranch, P.TaxBranch,
           S.Fix, (A.[Work] + ISNULL(A.vacwiths, 0) + ISNULL(A.mision, 0)) * 30 / @H, S.Fix * (A.[Work] + ISNULL(A.vacwiths, 0) + ISNULL(A.mision, 0) + ISNULL(A.absence, 0)) / @H,
           S.Fix / @H * ISNULL(A.[Over], 0) * ISNULL(C.CoeOver, 1.4),
           S.Fix / @H * ISNULL(A.night, 0) * ISNULL(C.CoeNight, 0.35),
           S.Fix / @H * ISNULL(A.Friday, 0) * ISNULL(C.CoeFriday, 0.4),
           S.Fix / @H * ISNULL(A.absence, 0) * ISNULL(C.CoeAbsence, 1),
           ISNULL((SELECT SUM(N.InAmount) FROM P_NCPayDef N WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = A.Pcode AND N.PDType = 0), 0),
           ISNULL((SELECT SUM(N.InAmount) FROM P_NCPayDef N WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = A.Pcode AND N.PDType = 1), 0),
           ISNULL((SELECT SUM(V.Advance) FROM P_Advance V WHERE V.Yeeaar = @Y AND V.Moonth = @M AND V.Pcode = A.Pcode), 0)
    FROM P_Action A
    JOIN P_Personel P ON A.Pcode = P.Pcode
    JOIN P_SalaryOrderLast O ON O.Pcode = A.Pcode
    JOIN (SELECT OrderId, ISNULL(Sal1,0)+ISNULL(Sal2,0)+ISNULL(Sal3,0)+ISNULL(Sal4,0)+ISNULL(Sal5,0)+ISNULL(Sal6,0)+ISNULL(Sal7,0)+ISNULL(Sal8,0)+ISNULL(Sal9,0)+ISNULL(Sal10,0)+ISNULL(Sal11,0)+ISNULL(Sal12,0) AS Fix FROM P_SalaryOrderLast) S ON S.OrderId = O.OrderId
    LEFT JOIN P_Constant C ON 1 = 1
    WHERE A.Yeeaar = @Y AND A.Moonth = @M AND P.idLeaveCause IS NULL
      AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = A.Pcode AND L.CalcYear * 100 + L.CalcMonth <= @Y * 100 + @M)
    UPDATE P_Fish SET GrossPay = WorkPay + OverPay + NightPay + FridayPay - AbsenceDed + NCIn WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_Fish SET InsIncome = GrossPay - NCIn + ISNULL((SELECT SUM(N.InAmount) FROM P_NCPayDef N JOIN P_NcPayDefId D ON D.PDType = N.PDType AND D.PDCode = N.PDCode
                                                             WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = P_Fish.Pcode AND N.PDType = 0 AND D.InsIn = 1), 0)
    WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_Fish SET EmpIns = ROUND(InsIncome * ISNULL((SELECT T.EmpIns FROM P_InsurTable T JOIN P_Personel P ON T.InsurType = P.InsurType WHERE T.Yeeaar = @Y AND P.Pcode = P_Fish.Pcode), 0) / 100, 0),
                      BossIns = ROUND(InsIncome * ISNULL((SELECT T.BossIns FROM P_InsurTable T JOIN P_Personel P ON T.InsurType = P.InsurType WHERE T.Yeeaar = @Y AND P.Pcode = P_Fish.Pcode), 0) / 100, 0),
                      IdelIns = ROUND(InsIncome * ISNULL((SELECT T.IdelIns FROM P_InsurTable T JOIN P_Personel P ON T.InsurType = P.InsurType WHERE T.Yeeaar = @Y AND P.Pcode = P_Fish.Pcode), 0) / 100, 0)
    WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_Fish SET TaxIncome = GrossPay - EmpIns WHERE Yeeaar = @Y AND Moonth = @M
    -- Tax type 0 (private table) and 3 (government table) take the brackets; 1 and 2 are flat 10% and 3%; 4 is exempt.
    UPDATE P_Fish SET Tax = ROUND(CASE (SELECT P.TaxType FROM P_Personel P WHERE P.Pcode = P_Fish.Pcode)
            WHEN 1 THEN TaxIncome * 0.10 WHEN 2 THEN TaxIncome * 0.03 WHEN 4 THEN 0
            WHEN 3 THEN ISNULL((SELECT SUM((CASE WHEN B.UpLimit IS NULL OR TaxIncome < B.UpLimit THEN TaxIncome ELSE B.UpLimit END - B.LowLimit) * B.TaxPercent / 100)
                                FROM P_TaxTableGover B WHERE B.Yeeaar = @Y AND B.LowLimit < TaxIncome), 0)
            ELSE ISNULL((SELECT SUM((CASE WHEN B.UpLimit IS NULL OR TaxIncome < B.UpLimit THEN TaxIncome ELSE B.UpLimit END - B.LowLimit) * B.TaxPercent / 100)
                         FROM P_TaxTable B WHERE B.Yeeaar = @Y AND B.LowLimit < TaxIncome), 0) END, 0)
    WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_Fish SET NetPay = ROUND(GrossPay - EmpIns - Tax - NCOut - Advance, 0) WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_Action SET IsCalc = 1 WHERE Yeeaar = @Y AND Moonth = @M
    UPDATE P_CalcMonth SET Yeeaar = @Y, Moonth = @M
    RETURN 0
END
GO
-- Personel's order lists (frmAccDelPreSalary, frmDeleteSalary); here because the scripts run in name order.
-- Draft orders; grid columns from 1: tick, Pcode, name, OrderId, number, order date, action date, description, pay, calc year, calc month, delay.
CREATE VIEW P_vwPreSal AS
SELECT CAST(0 AS bit) AS Chk, O.Pcode, P.Fname + ' ' + P.Lname AS PName, O.OrderId, O.OrderNo, O.OrderDatestr, O.ActDatestr, O.OrderDesc,
       ISNULL(O.Sal1,0)+ISNULL(O.Sal2,0)+ISNULL(O.Sal3,0)+ISNULL(O.Sal4,0)+ISNULL(O.Sal5,0)+ISNULL(O.Sal6,0)+ISNULL(O.Sal7,0)+ISNULL(O.Sal8,0)+ISNULL(O.Sal9,0)+ISNULL(O.Sal10,0)+ISNULL(O.Sal11,0)+ISNULL(O.Sal12,0) AS FixSalary,
       O.CalcYear, O.CalcMonth, CAST(ISNULL(O.AutoDelay, 0) AS bit) AS AutoDelay
FROM P_PreSalaryOrder O JOIN P_Personel P ON O.Pcode = P.Pcode
GO
-- Final orders no payroll has used yet, in the same column order.
CREATE VIEW P_vwSalaryOrderNotUsed AS
SELECT CAST(0 AS bit) AS Chk, O.Pcode, P.Fname + ' ' + P.Lname AS PName, O.OrderId, O.OrderNo, O.OrderDatestr, O.ActDatestr, O.OrderDesc,
       ISNULL(O.Sal1,0)+ISNULL(O.Sal2,0)+ISNULL(O.Sal3,0)+ISNULL(O.Sal4,0)+ISNULL(O.Sal5,0)+ISNULL(O.Sal6,0)+ISNULL(O.Sal7,0)+ISNULL(O.Sal8,0)+ISNULL(O.Sal9,0)+ISNULL(O.Sal10,0)+ISNULL(O.Sal11,0)+ISNULL(O.Sal12,0) AS FixSalary,
       O.CalcYear, O.CalcMonth, CAST(ISNULL(O.AutoDelay, 0) AS bit) AS AutoDelay
FROM P_SalaryOrderLast O JOIN P_Personel P ON O.Pcode = P.Pcode
WHERE NOT EXISTS (SELECT 1 FROM P_Fish F WHERE F.OrderId = O.OrderId)
GO
INSERT INTO P_CalcMonth (Yeeaar, Moonth) VALUES (1404, 12)
INSERT INTO P_Constant (CYear, LastMonth, CoeOver, CoeFriday, CoeNight, CoeAbsence, coeOverHoliday, MaxDayInMonth12, NTaxYearGift, MaxYearGift, OfficeAdd, Motto,
    AdvancePercent, IsAdvandeMakeDoc, IsAdvanceAfterLoan, DocAutoFlag, IsOverLaw, GiftPayType, ShiftType, Lunch, defLunch, TraficAmnt, DayOfBuyWork, DocDateDay)
VALUES (1405, 1, 1.4, 0.4, 0.35, 1, 1.4, 29, 0, 0, N'', N'', 30, 0, 0, 0, 0, 0, 0, 0, 0, 0, 30, 30)
-- One earning and one deduction of each pay kind the non-continuous screens list (PayType 0 monthly, 1 instalment, 2 paid apart); codes 1, 2, 3.
INSERT INTO P_NcPayDefId (PDType, PDDesc, TaxIn, InsIn, TaxNC, PayType, RemainType, RemainInFish, ActiveFlag, NoCost, DetailType) VALUES (0, N'پاداش', 1, 0, 0, 0, 0, 0, 1, 0, 0)
INSERT INTO P_NcPayDefId (PDType, PDDesc, TaxIn, InsIn, TaxNC, PayType, RemainType, RemainInFish, ActiveFlag, NoCost, DetailType) VALUES (0, N'كارانه', 1, 0, 0, 2, 0, 0, 1, 0, 0)
INSERT INTO P_NcPayDefId (PDType, PDDesc, TaxIn, InsIn, TaxNC, PayType, RemainType, RemainInFish, ActiveFlag, NoCost, DetailType) VALUES (1, N'قسط وام', 0, 0, 0, 1, 1, 1, 1, 0, 0)
INSERT INTO P_SalDesc (saldesc1, saldesc2, saldesc3, saldesc4, saldesc5, saldesc6, saldesc7, saldesc8, saldesc9, saldesc10, saldesc11, saldesc12)
VALUES (N'حقوق پايه', N'حق مسكن', N'بن كارگري', N'حق اولاد', N'حق سنوات', N'حق جذب', N'حق شغل', N'ساير', N'', N'', N'', N'')
INSERT INTO P_SalFix (Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8) VALUES (1, 1, 1, 1, 1, 1, 1, 0)
INSERT INTO P_InsurType (InsurType, InsurDesc, EmpIns, BossIns, IdelIns, InsInCome) VALUES (0, N'تامين اجتماعي', 7, 20, 3, 0)
-- The branches the personnel file offers first, with every field the branch screens read (accounts not yet chosen).
INSERT INTO P_InsurBranch (BranchCode, BranchDesc, InsurType, astacccode, DetailAccCode, WorkCode, WorkDesc, WorkAdr) VALUES (1, N'شعبه مركزي', 0, 0, 0, N'', N'', N'')
INSERT INTO P_TaxBranch (BranchCode, BranchDesc, TaxType, astacccode, DetailAccCode) VALUES (1, N'حوزه مركزي', 0, 0, 0)
INSERT INTO A_DetailClass (ClassCode, ClassDesc, ClassType) VALUES (3, N'كاركنان', 3)
GO
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 801, N'مشخصات پرسنل')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 806, N'حكم حقوقي')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 820, N'حكم پيش نويس')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 880, N'محاسبات حقوق')
GO
-- 015 salary vouchers
-- Voucher lines staged by P_Doc_*_Create before P_Doc_Insert writes them (DetailAccCode2 = cost centre).
CREATE TABLE P_DDocItemp (idRow int IDENTITY(1,1) NOT NULL PRIMARY KEY, AstAccCode int NULL, DetailAccCode int NULL, DetailAccCode2 int NULL,
    ArticleDesc nvarchar(500) NULL, DebtPrice float NOT NULL DEFAULT 0, CredPrice float NOT NULL DEFAULT 0)
GO
-- Totals of the staged lines; the voucher is issued only when DmC is 0.
CREATE VIEW P_DMakeDoc5 AS
SELECT ROUND(ISNULL(SUM(DebtPrice), 0), 0) AS SumOfDebt, ROUND(ISNULL(SUM(CredPrice), 0), 0) AS SumOfCred, ROUND(ISNULL(SUM(DebtPrice - CredPrice), 0), 0) AS DmC FROM P_DDocItemp
GO
-- A month's voucher of each kind: the rows linked to it (DocYear = financial year, DocNo = temporary number) and its permanent number.
CREATE VIEW PF41_V2 AS
SELECT DISTINCT F.Yeeaar, F.Moonth, D.FinancYear, D.TempDocNo, F.DocNo, D.AlDocNo FROM P_Fish F JOIN A_AccDocuments D ON D.FinancYear = CAST(F.DocYear AS nvarchar(4)) AND D.TempDocNo = F.DocNo
GO
CREATE VIEW PF54_V1 AS
SELECT DISTINCT F.Yeeaar, F.Moonth, D.FinancYear, D.TempDocNo, F.DocNo, D.AlDocNo FROM P_Advance F JOIN A_AccDocuments D ON D.FinancYear = CAST(F.DocYear AS nvarchar(4)) AND D.TempDocNo = F.DocNo
GO
-- The month's payslip amounts one per field (FName as in p_DSalaryAcc1/2); the absence deduction counts against the pay.
CREATE VIEW P_vwFishFields AS
SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'WorkPay' AS FName, WorkPay AS Amount FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'OverPay', OverPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'NightPay', NightPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'FridayPay', FridayPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'AbsenceDed', -AbsenceDed FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'EmpIns', EmpIns FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'BossIns', BossIns FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'IdelIns', IdelIns FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'Tax', Tax FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'Advance', Advance FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, AstGroupCode, CostCode, N'NetPay', NetPay FROM P_Fish
GO
-- A person's payslip as earnings (PDType 0) and deductions (PDType 1), each with its title: the month's pay fields and non-continuous items
-- (the branch commission's salary detail, frmCalcporsant, adds the employer's and unemployment insurance itself).
CREATE VIEW P_FishField AS
SELECT Yeeaar, Moonth, Pcode AS PCode, 0 AS PDType, N'حقوق و مزايا' AS PDDesc, WorkPay AS InAmount FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 0, N'اضافه كاري', OverPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 0, N'شب كاري', NightPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 0, N'جمعه كاري', FridayPay FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 1, N'كسر غيبت', AbsenceDed FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 1, N'بيمه سهم كارمند', EmpIns FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 1, N'ماليات', Tax FROM P_Fish
UNION ALL SELECT Yeeaar, Moonth, Pcode, 1, N'مساعده', Advance FROM P_Fish
UNION ALL SELECT N.Yeeaar, N.Moonth, N.PCode, N.PDType, D.PDDesc, N.InAmount FROM P_NCPayDef N JOIN P_NcPayDefId D ON D.PDType = N.PDType AND D.PDCode = N.PDCode
GO
-- Salary voucher lines: each field debited on its account for the person's cost group (p_DSalaryAcc1, by cost centre) and credited on its
-- account (p_DSalaryAcc2; advance and net pay per person); each non-continuous item on its account for the group (P_NCPayDefIdAst, else
-- P_NcPayDefId.AstAcc), earnings debited and deductions credited. Rounding the lines leaves at most a rial a line, put on the first debit.
CREATE PROCEDURE P_Doc_Fish_Create @Y int, @M int
AS
BEGIN
    DECLARE @Art nvarchar(100), @D float
    SET @Art = N'حقوق ' + CAST(@M AS nvarchar(2)) + N'/' + CAST(@Y AS nvarchar(4))
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
    SELECT A.Ast, NULLIF(F.CostCode, 0), ISNULL(NULLIF(A.DescR, N''), A.FNamef) + N' ' + @Art, CASE WHEN SUM(F.Amount) > 0 THEN ROUND(SUM(F.Amount), 0) ELSE 0 END,
           CASE WHEN SUM(F.Amount) < 0 THEN ROUND(-SUM(F.Amount), 0) ELSE 0 END
    FROM P_vwFishFields F JOIN p_DSalaryAcc1 A ON A.FName = F.FName AND A.AstGroupCode = F.AstGroupCode
    WHERE F.Yeeaar = @Y AND F.Moonth = @M GROUP BY A.Ast, F.CostCode, A.DescR, A.FNamef
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice)
    SELECT A.Ast, CASE WHEN F.FName IN (N'Advance', N'NetPay') THEN F.Pcode END, ISNULL(NULLIF(A.DescR, N''), A.FNamef) + N' ' + @Art,
           CASE WHEN SUM(F.Amount) < 0 THEN ROUND(-SUM(F.Amount), 0) ELSE 0 END, CASE WHEN SUM(F.Amount) > 0 THEN ROUND(SUM(F.Amount), 0) ELSE 0 END
    FROM P_vwFishFields F JOIN p_DSalaryAcc2 A ON A.FName = F.FName
    WHERE F.Yeeaar = @Y AND F.Moonth = @M GROUP BY A.Ast, CASE WHEN F.FName IN (N'Advance', N'NetPay') THEN F.Pcode END, A.DescR, A.FNamef
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
    SELECT ISNULL(A.AstAccCode, D.AstAcc), CASE WHEN D.DetailType = 1 THEN N.PCode ELSE NULLIF(D.Detail, 0) END, CASE WHEN N.PDType = 0 THEN NULLIF(F.CostCode, 0) END,
           D.PDDesc + N' ' + @Art, CASE WHEN N.PDType = 0 THEN N.InAmount ELSE 0 END, CASE WHEN N.PDType = 1 THEN N.InAmount ELSE 0 END
    FROM P_NCPayDef N JOIN P_Fish F ON F.Yeeaar = N.Yeeaar AND F.Moonth = N.Moonth AND F.Pcode = N.PCode
    JOIN P_NcPayDefId D ON D.PDType = N.PDType AND D.PDCode = N.PDCode
    LEFT JOIN P_NCPayDefIdAst A ON A.PdType = N.PDType AND A.PDCode = N.PDCode AND A.AstGroupCode = F.AstGroupCode
    WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.InAmount <> 0
    DELETE FROM P_DDocItemp WHERE DebtPrice = 0 AND CredPrice = 0
    SELECT @D = SUM(CredPrice - DebtPrice) FROM P_DDocItemp
    IF @D <> 0 AND ABS(@D) <= (SELECT COUNT(*) FROM P_DDocItemp) + (SELECT COUNT(*) FROM P_Fish WHERE Yeeaar = @Y AND Moonth = @M)
        UPDATE P_DDocItemp SET DebtPrice = DebtPrice + @D WHERE idRow = (SELECT MIN(idRow) FROM P_DDocItemp WHERE DebtPrice > 0)
END
GO
-- Advance voucher lines: each person's advance debited on P_Constant.AstAdvance, against the credit accounts stored with the advances.
CREATE PROCEDURE P_Doc_Advance_Create @Y int, @M int
AS
BEGIN
    DECLARE @Art nvarchar(100)
    SET @Art = N'مساعده ' + CAST(@M AS nvarchar(2)) + N'/' + CAST(@Y AS nvarchar(4))
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, DebtPrice)
    SELECT C.AstAdvance, A.Pcode, @Art, A.Advance FROM P_Advance A LEFT JOIN P_Constant C ON 1 = 1 WHERE A.Yeeaar = @Y AND A.Moonth = @M AND A.Advance <> 0
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, CredPrice)
    SELECT AstAccCred, NULLIF(DetailAccCred, 0), @Art, SUM(Advance) FROM P_Advance WHERE Yeeaar = @Y AND Moonth = @M GROUP BY AstAccCred, DetailAccCred
END
GO
-- Writes the staged lines as one automatic voucher of operation @OpCode (601 salary, 602 advance, 604 bonus, 605 severance, 606 leave)
-- in financial year @Y, on number @TempDocNo (or, with -1, the year's next temporary number), dated @DocDate (else the month's last day),
-- and links the month's rows of that kind to it.
CREATE PROCEDURE P_Doc_Insert @OpCode int, @Y int, @M int, @DocDesc nvarchar(500) = NULL, @SysCode smallint = 8, @DocDate int = NULL, @TempDocNo int = -1, @UserCode int = NULL
AS
BEGIN
    DECLARE @FY nvarchar(4), @idAutoDoc int
    SET @FY = CAST(@Y AS nvarchar(4))
    IF NOT EXISTS (SELECT 1 FROM P_DDocItemp) OR EXISTS (SELECT 1 FROM P_DDocItemp WHERE AstAccCode IS NULL OR AstAccCode NOT IN (SELECT AstAccCode FROM A_AstAccIdent))
    BEGIN
        RAISERROR (N'اقلام سند ناقص است', 16, 1)
        RETURN -1
    END
    IF @DocDate IS NULL
        SET @DocDate = dbo.DtoN(@FY + N'/' + RIGHT(N'0' + CAST(@M AS nvarchar(2)), 2) + CASE WHEN @M < 7 THEN N'/31' WHEN @M < 12 THEN N'/30' ELSE N'/29' END)
    IF @TempDocNo IS NULL OR @TempDocNo <= 0
        SELECT @TempDocNo = ISNULL(MAX(TempDocNo), 0) + 1 FROM A_AccDocuments WHERE FinancYear = @FY
    IF @DocDesc IS NULL
        SET @DocDesc = CASE @OpCode WHEN 601 THEN N'سند حقوق' WHEN 602 THEN N'سند مساعده' WHEN 603 THEN N'سند پاداش' WHEN 604 THEN N'سند عيدي'
                       WHEN 605 THEN N'سند بازخريد سنوات' ELSE N'سند مانده مرخصي' END + N' ' + CAST(@M AS nvarchar(2)) + N'/' + @FY
    INSERT INTO A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, AutoFlag, SystemCode, UserCode, DocOpCode)
    VALUES (@FY, @TempDocNo, @DocDesc, @DocDate, dbo.NtoD(@DocDate), 1, @SysCode, @UserCode, @OpCode)
    INSERT INTO A_AccAutoDocId (DocDate, UserCode, DocOpCode, SysCode, FinancYear, TempDocNo) VALUES (@DocDate, @UserCode, @OpCode, @SysCode, @FY, @TempDocNo)
    SET @idAutoDoc = SCOPE_IDENTITY()
    INSERT INTO A_AccDocItems (FinancYear, TempDocNo, idAutoDoc, TotalAccCode, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice)
    SELECT @FY, @TempDocNo, @idAutoDoc, A.TotalAccCode, I.AstAccCode, I.DetailAccCode, I.DetailAccCode2, I.ArticleDesc, ROUND(I.DebtPrice, 0), ROUND(I.CredPrice, 0)
    FROM P_DDocItemp I JOIN A_AstAccIdent A ON A.AstAccCode = I.AstAccCode ORDER BY I.idRow
    IF @OpCode = 601 UPDATE P_Fish SET DocYear = @Y, DocNo = @TempDocNo WHERE Yeeaar = @Y AND Moonth = @M
    IF @OpCode = 602 UPDATE P_Advance SET DocYear = @Y, DocNo = @TempDocNo WHERE Yeeaar = @Y AND Moonth = @M
    IF @OpCode = 604 UPDATE P_PGift SET DocYear = @Y, DocNo = @TempDocNo WHERE Yeeaar = @Y AND Moonth = @M
    IF @OpCode = 605 UPDATE P_BuyCost SET DocYear = @Y, DocNo = @TempDocNo WHERE Yeeaar = @Y AND Moonth = @M
    IF @OpCode = 606 UPDATE P_BuyRVac SET DocYear = @Y, DocNo = @TempDocNo WHERE Yeeaar = @Y AND Moonth = @M
    RETURN 0
END
GO
-- Deletes a temporary payroll voucher (a permanent one is refused) and unlinks the rows of any kind that pointed to it.
CREATE PROCEDURE P_spDeleteDoc @FinancYear nvarchar(4), @TempDocNo int, @idAutoDoc int = NULL, @DocType int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo AND AlDocNo <> 0)
    BEGIN
        RAISERROR (N'سند دائم است', 16, 1)
        RETURN -1
    END
    DELETE FROM A_AccDocItems WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
    DELETE FROM A_AccAutoDocId WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
    DELETE FROM A_AccDocuments WHERE FinancYear = @FinancYear AND TempDocNo = @TempDocNo
    UPDATE P_Fish SET DocYear = NULL, DocNo = NULL WHERE DocYear = @FinancYear AND DocNo = @TempDocNo
    UPDATE P_Advance SET DocYear = NULL, DocNo = NULL WHERE DocYear = @FinancYear AND DocNo = @TempDocNo
    UPDATE P_PGift SET DocYear = NULL, DocNo = NULL WHERE DocYear = @FinancYear AND DocNo = @TempDocNo
    UPDATE P_BuyCost SET DocYear = NULL, DocNo = NULL WHERE DocYear = @FinancYear AND DocNo = @TempDocNo
    UPDATE P_BuyRVac SET DocYear = NULL, DocNo = NULL WHERE DocYear = @FinancYear AND DocNo = @TempDocNo
    RETURN 0
END
GO
-- Why a month's payroll voucher cannot be issued: the staff, fields and items whose account is not set or not defined.
CREATE PROCEDURE P_Doc_Check @Y int, @M int
AS
SELECT F.Pcode, F.FName AS Problem, F.AstGroupCode AS Code FROM P_vwFishFields F LEFT JOIN p_DSalaryAcc1 A ON A.FName = F.FName AND A.AstGroupCode = F.AstGroupCode
    LEFT JOIN p_DSalaryAcc2 B ON B.FName = F.FName
WHERE F.Yeeaar = @Y AND F.Moonth = @M AND F.Amount <> 0 AND (A.FName IS NULL AND B.FName IS NULL
    OR A.FName IS NOT NULL AND NOT EXISTS (SELECT 1 FROM A_AstAccIdent X WHERE X.AstAccCode = A.Ast)
    OR B.FName IS NOT NULL AND NOT EXISTS (SELECT 1 FROM A_AstAccIdent X WHERE X.AstAccCode = B.Ast))
UNION ALL
SELECT N.PCode, D.PDDesc, N.PDCode FROM P_NCPayDef N JOIN P_NcPayDefId D ON D.PDType = N.PDType AND D.PDCode = N.PDCode
JOIN P_Fish F ON F.Yeeaar = N.Yeeaar AND F.Moonth = N.Moonth AND F.Pcode = N.PCode
LEFT JOIN P_NCPayDefIdAst A ON A.PdType = N.PDType AND A.PDCode = N.PDCode AND A.AstGroupCode = F.AstGroupCode
WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.InAmount <> 0 AND NOT EXISTS (SELECT 1 FROM A_AstAccIdent X WHERE X.AstAccCode = ISNULL(A.AstAccCode, D.AstAcc))
GO
-- The salary fields the voucher account screens (014 frmDsalaryAcc1/2) set accounts for: pay and the employer's insurance debited for cost
-- group 1 (the salary order's default group), deductions, the advance and the net pay credited.
INSERT INTO P_CostAstGroup (AstGroupCode, AstGroupDesc) VALUES (1, N'عمومي')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'WorkPay', 1, N'كاركرد')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'OverPay', 1, N'اضافه كار')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'NightPay', 1, N'شب كاري')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'FridayPay', 1, N'جمعه كاري')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'AbsenceDed', 1, N'كسر غيبت')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'BossIns', 1, N'بيمه سهم كارفرما')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'IdelIns', 1, N'بيمه بيكاري')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'EmpIns', N'بيمه سهم كارمند')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'BossIns', N'بيمه سهم كارفرما')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'IdelIns', N'بيمه بيكاري')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'Tax', N'ماليات')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'Advance', N'مساعده')
INSERT INTO p_DSalaryAcc2 (FName, FNamef) VALUES (N'NetPay', N'خالص پرداختي')
GO
-- Leave balances to pay out in a month (frmRVacInsertUpdate, grid column order): the stored P_BuyRVac row, else for each active person with an
-- order in force the remaining leave hours (P_Personel.RVac) at the hourly wage of the order's fixed pay over 220 hours, and the days worked
-- in the year so far.
CREATE FUNCTION P_fnRVac (@Y int, @M int)
RETURNS TABLE
AS
RETURN (SELECT CAST(ISNULL(R.Flg, 0) AS bit) AS Flg, P.Pcode, P.Lname + ' ' + P.Fname AS family,
               ISNULL(R.ActDayYear, ISNULL((SELECT SUM(F.WorkDays) FROM P_Fish F WHERE F.Pcode = P.Pcode AND F.Yeeaar = @Y AND F.Moonth <= @M), 0)) AS ActDayYear,
               ISNULL(R.RVacAmount, P.RVac) AS RVacAmount, ISNULL(R.FixSalary, S.Fix) AS FixSalary, ROUND(ISNULL(R.FixSalary, S.Fix) / 220, 6) AS HSalary,
               ISNULL(R.RVacPrice, ROUND(P.RVac * S.Fix / 220, 0)) AS RVacPrice,
               CASE WHEN R.DocNo IS NOT NULL THEN CAST(R.DocNo AS nvarchar(10)) + '/' + CAST(R.DocYear AS nvarchar(4)) END AS DocNoDocYear,
               ISNULL(R.OrderId, O.OrderId) AS OrderId, ISNULL(R.CostCode, O.CostCode) AS CostCode, 1 AS Wrate, @Y AS Yeeaar, @M AS Moonth
        FROM P_Personel P
        JOIN P_SalaryOrderLast O ON O.Pcode = P.Pcode AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P.Pcode)
        JOIN (SELECT OrderId, ISNULL(Sal1,0)+ISNULL(Sal2,0)+ISNULL(Sal3,0)+ISNULL(Sal4,0)+ISNULL(Sal5,0)+ISNULL(Sal6,0)+ISNULL(Sal7,0)+ISNULL(Sal8,0)+ISNULL(Sal9,0)+ISNULL(Sal10,0)+ISNULL(Sal11,0)+ISNULL(Sal12,0) AS Fix FROM P_SalaryOrderLast) S ON S.OrderId = O.OrderId
        LEFT JOIN P_BuyRVac R ON R.Pcode = P.Pcode AND R.Yeeaar = @Y AND R.Moonth = @M
        WHERE P.idLeaveCause IS NULL)
GO
-- Bonus, severance and leave-balance vouchers (604, 605, 606): the month's rows linked to their voucher, as PF41_V2 for the payslips.
CREATE VIEW P_GiftDoc AS
SELECT DISTINCT F.Yeeaar, F.Moonth, D.FinancYear, D.TempDocNo, F.DocYear, F.DocNo, D.AlDocNo FROM P_PGift F JOIN A_AccDocuments D ON D.FinancYear = CAST(F.DocYear AS nvarchar(4)) AND D.TempDocNo = F.DocNo
GO
CREATE VIEW P_BuyDoc AS
SELECT DISTINCT F.Yeeaar, F.Moonth, D.FinancYear, D.TempDocNo, F.DocYear, F.DocNo, D.AlDocNo FROM P_BuyCost F JOIN A_AccDocuments D ON D.FinancYear = CAST(F.DocYear AS nvarchar(4)) AND D.TempDocNo = F.DocNo
GO
-- frmMakeDoc_costing's name for the severance voucher.
CREATE VIEW P_CostDoc AS
SELECT * FROM P_BuyDoc
GO
CREATE VIEW P_BuyRVacDoc AS
SELECT DISTINCT F.Yeeaar, F.Moonth, D.FinancYear, D.TempDocNo, F.DocYear, F.DocNo, D.AlDocNo FROM P_BuyRVac F JOIN A_AccDocuments D ON D.FinancYear = CAST(F.DocYear AS nvarchar(4)) AND D.TempDocNo = F.DocNo
GO
-- Bonus voucher lines: the bonus debited on the account frmMakeDoc stored (else the cost group's Gift3 account of p_DSalaryAcc1) by cost
-- centre; the pay credited on the stored account (else the net pay account of p_DSalaryAcc2) to the stored detail or else to each person;
-- the tax on the salary voucher's tax account.
CREATE PROCEDURE P_Doc_Gift_Create @Y int, @M int
AS
BEGIN
    DECLARE @Art nvarchar(100)
    SET @Art = N'عيدي ' + CAST(@Y AS nvarchar(4))
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice)
    SELECT ISNULL(NULLIF(G.DebtAst, 0), A.Ast), NULLIF(G.CostCode, 0), @Art, SUM(G.Gift3)
    FROM P_PGift G LEFT JOIN p_DSalaryAcc1 A ON A.FName = N'Gift3' AND A.AstGroupCode = ISNULL(G.AstGroupCode, 1)
    WHERE G.Yeeaar = @Y AND G.Moonth = @M GROUP BY ISNULL(NULLIF(G.DebtAst, 0), A.Ast), NULLIF(G.CostCode, 0)
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, CredPrice)
    SELECT ISNULL(NULLIF(G.CredAst, 0), A.Ast), ISNULL(NULLIF(G.CredDetail, 0), G.Pcode), @Art, SUM(G.GiftPay)
    FROM P_PGift G LEFT JOIN p_DSalaryAcc2 A ON A.FName = N'NetPay'
    WHERE G.Yeeaar = @Y AND G.Moonth = @M GROUP BY ISNULL(NULLIF(G.CredAst, 0), A.Ast), ISNULL(NULLIF(G.CredDetail, 0), G.Pcode)
    INSERT INTO P_DDocItemp (AstAccCode, ArticleDesc, CredPrice)
    SELECT A.Ast, N'ماليات ' + @Art, SUM(G.Tax) FROM P_PGift G JOIN p_DSalaryAcc2 A ON A.FName = N'Tax' WHERE G.Yeeaar = @Y AND G.Moonth = @M GROUP BY A.Ast
    DELETE FROM P_DDocItemp WHERE DebtPrice = 0 AND CredPrice = 0
END
GO
-- Severance voucher lines: the amount debited on the cost group's CostAmount account (p_DSalaryAcc1) by cost centre, credited on the account
-- frmMakeDoc stored (else the net pay account) to the stored detail or else to each person.
CREATE PROCEDURE P_Doc_BuyCost_Create @Y int, @M int
AS
BEGIN
    DECLARE @Art nvarchar(100)
    SET @Art = N'بازخريد سنوات ' + CAST(@M AS nvarchar(2)) + N'/' + CAST(@Y AS nvarchar(4))
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice)
    SELECT A.Ast, NULLIF(B.CostCode, 0), @Art, SUM(B.CostAmount)
    FROM P_BuyCost B LEFT JOIN p_DSalaryAcc1 A ON A.FName = N'CostAmount' AND A.AstGroupCode = ISNULL(B.AstGroupCode, 1)
    WHERE B.Yeeaar = @Y AND B.Moonth = @M GROUP BY A.Ast, NULLIF(B.CostCode, 0)
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, CredPrice)
    SELECT ISNULL(NULLIF(B.CredAst, 0), A.Ast), ISNULL(NULLIF(B.CredDetail, 0), B.Pcode), @Art, SUM(B.CostAmount)
    FROM P_BuyCost B LEFT JOIN p_DSalaryAcc2 A ON A.FName = N'NetPay'
    WHERE B.Yeeaar = @Y AND B.Moonth = @M GROUP BY ISNULL(NULLIF(B.CredAst, 0), A.Ast), ISNULL(NULLIF(B.CredDetail, 0), B.Pcode)
    DELETE FROM P_DDocItemp WHERE DebtPrice = 0 AND CredPrice = 0
END
GO
-- Leave-balance voucher lines: the ticked rows' price debited on the RVacPrice account of their order's cost group by cost centre, credited
-- as the severance voucher does.
CREATE PROCEDURE P_Doc_RVac_Create @Y int, @M int
AS
BEGIN
    DECLARE @Art nvarchar(100)
    SET @Art = N'ذخيره مرخصي ' + CAST(@M AS nvarchar(2)) + N'/' + CAST(@Y AS nvarchar(4))
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice)
    SELECT A.Ast, NULLIF(R.CostCode, 0), @Art, SUM(R.RVacPrice)
    FROM P_BuyRVac R LEFT JOIN P_SalaryOrderLast O ON O.OrderId = R.OrderId LEFT JOIN p_DSalaryAcc1 A ON A.FName = N'RVacPrice' AND A.AstGroupCode = ISNULL(O.AstGroupCode, 1)
    WHERE R.Yeeaar = @Y AND R.Moonth = @M AND R.Flg = 1 GROUP BY A.Ast, NULLIF(R.CostCode, 0)
    INSERT INTO P_DDocItemp (AstAccCode, DetailAccCode, ArticleDesc, CredPrice)
    SELECT ISNULL(NULLIF(R.CredAst, 0), A.Ast), ISNULL(NULLIF(R.CredDetail, 0), R.Pcode), @Art, SUM(R.RVacPrice)
    FROM P_BuyRVac R LEFT JOIN p_DSalaryAcc2 A ON A.FName = N'NetPay'
    WHERE R.Yeeaar = @Y AND R.Moonth = @M AND R.Flg = 1 GROUP BY ISNULL(NULLIF(R.CredAst, 0), A.Ast), ISNULL(NULLIF(R.CredDetail, 0), R.Pcode)
    DELETE FROM P_DDocItemp WHERE DebtPrice = 0 AND CredPrice = 0
END
GO
-- The debit accounts of the bonus, severance and leave-balance vouchers, set per cost group on 014's salary voucher accounts screen.
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'Gift3', 1, N'عيدي')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'CostAmount', 1, N'بازخريد سنوات')
INSERT INTO p_DSalaryAcc1 (FName, AstGroupCode, FNamef) VALUES (N'RVacPrice', 1, N'ذخيره مرخصي')
GO
-- Tax disk (frmMakeMaliatDisk), comma files for the tax office's program, no header line. QR91_03: the month's staff whose national ID
-- (10 digits), birth or issue place, birth date, father's name, education or employment date is missing; Pname is the person's name.
CREATE VIEW QR91_03 AS
SELECT F.Yeeaar AS [Year], F.Moonth AS [Month], P.Pcode, ISNULL(P.Fname, '') + ' ' + ISNULL(P.Lname, '') AS Pname
FROM P_Fish F JOIN P_Personel P ON P.Pcode = F.Pcode
WHERE LEN(ISNULL(P.NationalID, '')) <> 10 OR ISNULL(P.BPlace, '') = '' OR ISNULL(P.IdPlace, '') = '' OR ISNULL(P.BDatestr, '') = ''
   OR ISNULL(P.Pname, '') = '' OR P.idGradCode IS NULL OR ISNULL(P.EmployDatestr, '') = ''
GO
-- WP.TXT: the month's staff: national ID, name, surname, father's name, ID number, birth date and place, issue place, education, employment date, code.
CREATE PROCEDURE QR94_01 @Yeeaar int, @Moonth int
AS
SELECT P.NationalID, P.Fname, P.Lname, P.Pname, ISNULL(P.IdNo, '') AS IdNo, P.BDatestr, P.BPlace, P.IdPlace, ISNULL(G.BaseDesc, '') AS Education, P.EmployDatestr, P.Pcode
FROM P_Fish F JOIN P_Personel P ON P.Pcode = F.Pcode LEFT JOIN P_Base G ON G.idBase = P.idGradCode
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth ORDER BY P.Pcode
GO
-- WH<yyyymm>.TXT: one line a payslip: national ID, year, month, days, fixed pay, overtime (over, night, Friday), other pay, gross, insurance, taxable income, tax.
CREATE PROCEDURE QR91_02 @Yeeaar int, @Moonth int
AS
SELECT P.NationalID, F.Yeeaar, F.Moonth, ISNULL(F.WorkDays, 0) AS WorkDays, ISNULL(F.WorkPay, 0) AS WorkPay,
       ISNULL(F.OverPay, 0) + ISNULL(F.NightPay, 0) + ISNULL(F.FridayPay, 0) AS OverPay, ISNULL(F.NCIn, 0) AS NCIn, ISNULL(F.GrossPay, 0) AS GrossPay,
       ISNULL(F.EmpIns, 0) AS EmpIns, ISNULL(F.TaxIncome, 0) AS TaxIncome, ISNULL(F.Tax, 0) AS Tax
FROM P_Fish F JOIN P_Personel P ON P.Pcode = F.Pcode
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth ORDER BY F.Pcode
GO
-- WK<yyyymm>.TXT: the month's summary line: year, month, staff count, gross, taxable income and tax totals, then the payment as typed
-- (bank as its list position, voucher date, account, bank branch, cheque serial and date, currency kind, payment way).
CREATE PROCEDURE QR91_05 @Yeeaar int, @Moonth int, @Bank int, @DocDate nvarchar(10), @Account nvarchar(40), @Branch nvarchar(40), @CheqSerial nvarchar(40), @CheqDate nvarchar(10), @PayKind int, @PayType int
AS
SELECT @Yeeaar AS Yeeaar, @Moonth AS Moonth, COUNT(*) AS Num, SUM(ISNULL(F.GrossPay, 0)) AS GrossPay, SUM(ISNULL(F.TaxIncome, 0)) AS TaxIncome, SUM(ISNULL(F.Tax, 0)) AS Tax,
       @Bank AS Bank, @DocDate AS DocDate, @Account AS Account, @Branch AS Branch, @CheqSerial AS CheqSerial, @CheqDate AS CheqDate, @PayKind AS PayKind, @PayType AS PayType
FROM P_Fish F WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth
GO
-- The tax disk's bonus variant (its type list's second item): the same three files from the year's bonus rows of the month (P_PGift).
-- WP.TXT: the staff paid a bonus.
CREATE PROCEDURE QR94_Gift @Yeeaar int, @Moonth int
AS
SELECT P.NationalID, P.Fname, P.Lname, P.Pname, ISNULL(P.IdNo, '') AS IdNo, P.BDatestr, P.BPlace, P.IdPlace, ISNULL(G.BaseDesc, '') AS Education, P.EmployDatestr, P.Pcode
FROM P_PGift F JOIN P_Personel P ON P.Pcode = F.Pcode LEFT JOIN P_Base G ON G.idBase = P.idGradCode
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth ORDER BY P.Pcode
GO
-- WH<yyyymm>.TXT: one line a bonus in QR91_02's columns: days counted, no fixed pay or overtime, the bonus as other pay and gross, no
-- insurance, the bonus above its tax-free part as taxable income, its tax.
CREATE PROCEDURE QR91_Gift @Yeeaar int, @Moonth int
AS
SELECT P.NationalID, F.Yeeaar, F.Moonth, ISNULL(F.ActDay, 0) AS WorkDays, 0 AS WorkPay, 0 AS OverPay, ISNULL(F.Gift3, 0) AS NCIn, ISNULL(F.Gift3, 0) AS GrossPay,
       0 AS EmpIns, ISNULL(F.Gift3, 0) - ISNULL(F.NTax, 0) AS TaxIncome, ISNULL(F.Tax, 0) AS Tax
FROM P_PGift F JOIN P_Personel P ON P.Pcode = F.Pcode
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth ORDER BY F.Pcode
GO
-- WK<yyyymm>.TXT: QR91_05's summary line over the bonus rows.
CREATE PROCEDURE QR91_Gift_Sum @Yeeaar int, @Moonth int, @Bank int, @DocDate nvarchar(10), @Account nvarchar(40), @Branch nvarchar(40), @CheqSerial nvarchar(40), @CheqDate nvarchar(10), @PayKind int, @PayType int
AS
SELECT @Yeeaar AS Yeeaar, @Moonth AS Moonth, COUNT(*) AS Num, SUM(ISNULL(F.Gift3, 0)) AS GrossPay, SUM(ISNULL(F.Gift3, 0) - ISNULL(F.NTax, 0)) AS TaxIncome, SUM(ISNULL(F.Tax, 0)) AS Tax,
       @Bank AS Bank, @DocDate AS DocDate, @Account AS Account, @Branch AS Branch, @CheqSerial AS CheqSerial, @CheqDate AS CheqDate, @PayKind AS PayKind, @PayType AS PayType
FROM P_PGift F WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth
GO
-- Insurance disk (frmMakeInsDisk). QR60_01: the month's staff whose insurance number, insurance job code or national ID (10 digits) is missing.
CREATE VIEW QR60_01 AS
SELECT F.Yeeaar, F.Moonth, F.InsurBranch, P.Pcode, P.Fname, P.Lname, P.InsurNo, P.JobInit, P.NationalID
FROM P_Fish F JOIN P_Personel P ON P.Pcode = F.Pcode
WHERE ISNULL(P.InsurNo, '') = '' OR ISNULL(P.JobInit, '') = '' OR LEN(ISNULL(P.NationalID, '')) <> 10
GO
-- The insured file (DSKWOR): one row a payslip of the branch, in the insurance organisation's field names: workshop, year, month, list,
-- insurance number, names, identity, sex, nationality, job, start date within the month, days, daily and monthly wage, insured benefits,
-- insured pay, total pay, the employee's share, job code and national ID.
CREATE PROCEDURE QR80_01 @Yeeaar int, @Moonth int, @Branch int
AS
SELECT ISNULL(B.WorkCode, '') AS DSW_ID, @Yeeaar % 100 AS DSW_YY, @Moonth AS DSW_MM, '01' AS DSW_LISTNO, ISNULL(P.InsurNo, '') AS DSW_ID1,
       ISNULL(P.Fname, '') AS DSW_FNAME, ISNULL(P.Lname, '') AS DSW_LNAME, ISNULL(P.Pname, '') AS DSW_DNAME, ISNULL(P.IdNo, '') AS DSW_IDNO, ISNULL(P.IdPlace, '') AS DSW_IDPLC,
       '' AS DSW_IDATE, ISNULL(P.BDatestr, '') AS DSW_BDATE, CASE P.Sex WHEN 1 THEN N'زن' ELSE N'مرد' END AS DSW_SEX, ISNULL(P.Nation, N'ايراني') AS DSW_NAT,
       ISNULL(J.BJob_Desc, '') AS DSW_OCP,
       CASE WHEN LEFT(ISNULL(P.EmployDatestr, ''), 7) = CAST(@Yeeaar AS varchar(4)) + '/' + RIGHT('0' + CAST(@Moonth AS varchar(2)), 2) THEN P.EmployDatestr ELSE '' END AS DSW_SDATE, '' AS DSW_EDATE,
       ISNULL(F.WorkDays, 0) AS DSW_DD, ROUND(ISNULL(F.FixSalary, 0) / 30, 0) AS DSW_ROOZ, ISNULL(F.WorkPay, 0) AS DSW_MAH,
       ISNULL(F.InsIncome, 0) - ISNULL(F.WorkPay, 0) AS DSW_MAZ, ISNULL(F.InsIncome, 0) AS DSW_MASH, ISNULL(F.GrossPay, 0) AS DSW_TOTL, ISNULL(F.EmpIns, 0) AS DSW_BIME,
       0 AS DSW_PRATE, ISNULL(P.JobInit, '') AS DSW_JOB, ISNULL(P.NationalID, '') AS PER_NATCOD
FROM P_Fish F JOIN P_Personel P ON P.Pcode = F.Pcode LEFT JOIN P_InsurBranch B ON B.BranchCode = F.InsurBranch LEFT JOIN P_Tab_Job J ON J.BJob_Code = P.JobInit
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth AND F.InsurBranch = @Branch ORDER BY F.Pcode
GO
-- The workshop file (DSKKAR): the branch's one row with the totals of QR80_01's columns, the employer's and unemployment shares, and the employer's rate.
CREATE PROCEDURE QR81_01 @Yeeaar int, @Moonth int, @Branch int
AS
SELECT ISNULL(B.WorkCode, '') AS DSK_ID, ISNULL(B.WorkDesc, '') AS DSK_NAME, ISNULL(B.BranchDesc, '') AS DSK_FARM, ISNULL(B.WorkAdr, '') AS DSK_ADRS, 0 AS DSK_KIND,
       @Yeeaar % 100 AS DSK_YY, @Moonth AS DSK_MM, '01' AS DSK_LISTNO, N'ليست ماه ' + CAST(@Moonth AS nvarchar(2)) + N'/' + CAST(@Yeeaar AS nvarchar(4)) AS DSK_DISC,
       COUNT(*) AS DSK_NUM, SUM(ISNULL(F.WorkDays, 0)) AS DSK_TDD, SUM(ROUND(ISNULL(F.FixSalary, 0) / 30, 0)) AS DSK_TROOZ, SUM(ISNULL(F.WorkPay, 0)) AS DSK_TMAH,
       SUM(ISNULL(F.InsIncome, 0) - ISNULL(F.WorkPay, 0)) AS DSK_TMAZ, SUM(ISNULL(F.InsIncome, 0)) AS DSK_TMASH, SUM(ISNULL(F.GrossPay, 0)) AS DSK_TTOTL,
       SUM(ISNULL(F.EmpIns, 0)) AS DSK_TBIME, SUM(ISNULL(F.BossIns, 0)) AS DSK_TKOSO, SUM(ISNULL(F.IdelIns, 0)) AS DSK_BIC,
       ISNULL((SELECT T.BossIns FROM P_InsurTable T WHERE T.Yeeaar = @Yeeaar AND T.InsurType = B.InsurType), 0) AS DSK_RATE, 0 AS DSK_PRATE, 0 AS DSK_BIMH
FROM P_Fish F JOIN P_InsurBranch B ON B.BranchCode = F.InsurBranch
WHERE F.Yeeaar = @Yeeaar AND F.Moonth = @Moonth AND F.InsurBranch = @Branch
GROUP BY B.WorkCode, B.WorkDesc, B.BranchDesc, B.WorkAdr, B.InsurType
GO
