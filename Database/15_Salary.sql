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
    Bdate nvarchar(10) NULL, BDatestr nvarchar(10) NULL, EmployDatestr nvarchar(10) NULL, PayBeforeTaxDate nvarchar(10) NULL,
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
CREATE TABLE P_Chart (DepId int IDENTITY(1,1) NOT NULL PRIMARY KEY, DepCode int NULL, DepDesc nvarchar(200) NULL, PDepId int NULL, ManagPcode int NULL, idJobCode int NULL)
GO
CREATE TABLE P_Constant (
    CYear int NULL, CoeOver float NULL, CoeFriday float NULL, CoeNight float NULL, CoeAbsence float NULL, coeOverHoliday float NULL,
    CoeIncVac float NULL, CoeShift1 float NULL, CoeShift2 float NULL, CoeShift3 float NULL, CoeShift4 float NULL,
    OfficeAdd nvarchar(250) NULL, Motto nvarchar(250) NULL, MaxDayInMonth12 int NULL, NTaxYearGift float NULL, MaxYearGift float NULL,
    AdvancePercent float NULL, AstAdvance int NULL, AstCredAdvance int NULL, DetailCredAdvance int NULL, IsAdvanceAfterLoan bit NULL,
    IsAdvandeMakeDoc bit NULL, DayOfBuyWork float NULL, DocAutoFlag bit NULL, DocDateDay int NULL, GiftPayType smallint NULL,
    IsOverLaw bit NULL, KarAst int NULL, Lunch float NULL, defLunch float NULL, MarideBonAmnt float NULL, MinDayBonAmnt float NULL,
    ShiftType smallint NULL, SinglBonAmnt float NULL, SinglFood float NULL, SuportFood float NULL, TraficAmnt float NULL,
    TrainBoxPrcnt float NULL, VacTime float NULL, NCTraficCode int NULL, NCLunchCode int NULL, NcDefLunchCode int NULL, NcDefWash int NULL, LastMonth int NULL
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
CREATE TABLE P_NcPayDefId (
    PDType smallint NOT NULL, PDCode int NOT NULL, PDDesc nvarchar(100) NULL, TaxIn bit NULL, InsIn bit NULL, AstAcc int NULL,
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
    AstGroupCode int NULL, idJobCode int NULL, idBankCode int NULL, Account nvarchar(40) NULL, InsurBranch int NULL, TaxBranch int NULL,
    FixSalary float NULL, WorkDays float NULL, WorkPay float NULL, OverPay float NULL, NightPay float NULL, FridayPay float NULL,
    AbsenceDed float NULL, NCIn float NULL, NCOut float NULL, GrossPay float NULL, InsIncome float NULL, EmpIns float NULL,
    BossIns float NULL, IdelIns float NULL, TaxIncome float NULL, Tax float NULL, Advance float NULL, NetPay float NULL,
    DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode)
)
GO
CREATE TABLE P_Advance (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, Advance float NULL, AstAccCred int NULL, DetailAccCred int NULL, DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
CREATE TABLE P_PGift (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDay float NULL, FixSalary float NULL, Gift3 float NULL, NTax float NULL, Tax float NULL, GiftPay float NULL, DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Pcode))
GO
CREATE TABLE P_BuyCost (Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDay float NULL, FixSalary float NULL, CostAmount float NULL, EndType smallint NULL, DocYear int NULL, DocNo int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
CREATE TABLE P_BuyRVac (Flg bit NULL, Yeeaar int NOT NULL, Moonth int NOT NULL, Pcode int NOT NULL, ActDayYear float NULL, FixSalary float NULL, RVacAmount float NULL, RVacPrice float NULL, DocYear int NULL, DocNo int NULL, CredAst int NULL, CredDetail int NULL, OrderId int NULL, CostCode int NULL, PRIMARY KEY (Yeeaar, Moonth, Pcode))
GO
CREATE TABLE P_DocTashim (id int IDENTITY(1,1) NOT NULL PRIMARY KEY, Detail int NULL, Ast int NULL, Div float NULL, Article nvarchar(200) NULL)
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
SELECT G.Pcode, P.Fname + ' ' + P.Lname AS PName, G.Yeeaar, G.Moonth, G.ActDay, G.FixSalary, G.Gift3, G.NTax, G.Tax, G.GiftPay, G.DocNo FROM P_PGift G JOIN P_Personel P ON G.Pcode = P.Pcode
GO
CREATE VIEW prs_grFish AS
SELECT F.*, P.Fname, P.Lname, P.NationalID, P.InsurNo FROM P_Fish F JOIN P_Personel P ON F.Pcode = P.Pcode
GO
-- The month to calculate: the one after P_CalcMonth; the year is NULL while it has no work records.
CREATE VIEW PF40_V1 AS
SELECT CASE WHEN EXISTS (SELECT 1 FROM P_Action A WHERE A.Yeeaar = N.Y AND A.Moonth = N.M) THEN N.Y END AS yeeaar, N.M AS mnth
FROM (SELECT CASE WHEN Moonth = 12 THEN Yeeaar + 1 ELSE Yeeaar END AS Y, CASE WHEN Moonth = 12 THEN 1 ELSE Moonth + 1 END AS M FROM P_CalcMonth) N
GO
-- Staff with work records for the month and no final order whose calculation month has come.
CREATE FUNCTION P_OrderCheck (@Y int, @M int)
RETURNS TABLE
AS
RETURN (SELECT A.Pcode, P.Fname, P.Lname FROM P_Action A JOIN P_Personel P ON A.Pcode = P.Pcode
        WHERE A.Yeeaar = @Y AND A.Moonth = @M AND P.idLeaveCause IS NULL
          AND NOT EXISTS (SELECT 1 FROM P_SalaryOrderLast O WHERE O.Pcode = A.Pcode AND O.CalcYear * 100 + O.CalcMonth <= @Y * 100 + @M))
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
-- (hours over the month's hours), overtime/night/Friday/absence by the P_Constant coefficients,
-- non-continuous items, insurance by P_InsurTable, tax by the year's brackets, less the advance.
CREATE PROCEDURE P_CalculateSalary
AS
BEGIN
    DECLARE @Y int, @M int, @H float
    SELECT @Y = yeeaar, @M = mnth FROM PF40_V1
    IF @Y IS NULL RETURN -1
    SET @H = CASE WHEN @M < 7 THEN 227.334 WHEN @M < 12 THEN 220 ELSE 212.67 END
    DELETE FROM P_Fish WHERE Yeeaar = @Y AND Moonth = @M
    INSERT INTO P_Fish (Yeeaar, Moonth, Pcode, OrderId, CostCode, DepId, AstGroupCode, idJobCode, idBankCode, Account, InsurBranch, TaxBranch,
                        FixSalary, WorkDays, WorkPay, OverPay, NightPay, FridayPay, AbsenceDed, NCIn, NCOut, Advance)
    SELECT @Y, @M, A.Pcode, O.OrderId, O.CostCode, O.DepId, O.AstGroupCode, O.idJobCode, P.idBankCode, P.Account, P.InsurBranch, P.TaxBranch,
           S.Fix, A.[Work] * 30 / @H, S.Fix * A.[Work] / @H,
           S.Fix / @H * ISNULL(A.[Over], 0) * ISNULL(C.CoeOver, 1.4),
           S.Fix / @H * ISNULL(A.night, 0) * ISNULL(C.CoeNight, 0.35),
           S.Fix / @H * ISNULL(A.Friday, 0) * ISNULL(C.CoeFriday, 0.4),
           S.Fix / @H * ISNULL(A.absence, 0) * ISNULL(C.CoeAbsence, 1),
           ISNULL((SELECT SUM(N.InAmount) FROM P_NCPayDef N WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = A.Pcode AND N.PDType = 1), 0),
           ISNULL((SELECT SUM(N.InAmount) FROM P_NCPayDef N WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = A.Pcode AND N.PDType = 0), 0),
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
                                                             WHERE N.Yeeaar = @Y AND N.Moonth = @M AND N.PCode = P_Fish.Pcode AND N.PDType = 1 AND D.InsIn = 1), 0)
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
INSERT INTO P_Constant (CYear, LastMonth, CoeOver, CoeFriday, CoeNight, CoeAbsence, coeOverHoliday, MaxDayInMonth12, NTaxYearGift, MaxYearGift, OfficeAdd, Motto)
VALUES (1405, 1, 1.4, 0.4, 0.35, 1, 1.4, 29, 0, 0, N'', N'')
INSERT INTO P_SalDesc (saldesc1, saldesc2, saldesc3, saldesc4, saldesc5, saldesc6, saldesc7, saldesc8, saldesc9, saldesc10, saldesc11, saldesc12)
VALUES (N'حقوق پايه', N'حق مسكن', N'بن كارگري', N'حق اولاد', N'حق سنوات', N'حق جذب', N'حق شغل', N'ساير', N'', N'', N'', N'')
INSERT INTO P_SalFix (Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8) VALUES (1, 1, 1, 1, 1, 1, 1, 0)
INSERT INTO P_InsurType (InsurType, InsurDesc, EmpIns, BossIns, IdelIns, InsInCome) VALUES (0, N'تامين اجتماعي', 7, 20, 3, 0)
INSERT INTO P_InsurBranch (BranchCode, BranchDesc, InsurType) VALUES (1, N'شعبه مركزي', 0)
INSERT INTO P_TaxBranch (BranchCode, BranchDesc, TaxType) VALUES (1, N'حوزه مركزي', 0)
INSERT INTO A_DetailClass (ClassCode, ClassDesc, ClassType) VALUES (3, N'كاركنان', 3)
GO
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (8, 801, N'مشخصات پرسنل')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (8, 806, N'حكم حقوقي')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (8, 820, N'حكم پيش نويس')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (8, 880, N'محاسبات حقوق')
GO
