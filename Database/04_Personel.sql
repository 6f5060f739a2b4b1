-- Personel (004): monthly work records, order approval and deletion; the tables they read are in 15_Salary.sql.
CREATE TABLE P_Action (
    Pcode int NOT NULL, Yeeaar int NOT NULL, Moonth int NOT NULL,
    [Work] float NULL, [Over] float NULL, overHoliday float NULL, night float NULL, defwork float NULL,
    vacwiths float NULL, vacnons float NULL, Disease float NULL, Friday float NULL, Seek float NULL, absence float NULL,
    trafic float NULL, lunch float NULL, deflunch float NULL, defWash float NULL, mision float NULL, Shift float NULL,
    prepay float NULL, IsCalc bit NOT NULL DEFAULT 0, ShiftTime float NULL,
    PRIMARY KEY (Pcode, Yeeaar, Moonth)
)
GO
-- Attendance-file import (frmGetActionNew): the lines loaded from the file, column cN holding field N (widths and expressions: P_ActionSetup, P_ActionSql in 14_Config.sql).
CREATE TABLE P_ActionLoad (c1 nvarchar(100) NULL, c2 nvarchar(100) NULL, c3 nvarchar(100) NULL, c4 nvarchar(100) NULL, c5 nvarchar(100) NULL, c6 nvarchar(100) NULL, c7 nvarchar(100) NULL, c8 nvarchar(100) NULL, c9 nvarchar(100) NULL, c10 nvarchar(100) NULL, c11 nvarchar(100) NULL, c12 nvarchar(100) NULL, c13 nvarchar(100) NULL, c14 nvarchar(100) NULL, c15 nvarchar(100) NULL, c16 nvarchar(100) NULL, c17 nvarchar(100) NULL, c18 nvarchar(100) NULL, c19 nvarchar(100) NULL, c20 nvarchar(100) NULL, c21 nvarchar(100) NULL, c22 nvarchar(100) NULL, c23 nvarchar(100) NULL, c24 nvarchar(100) NULL, c25 nvarchar(100) NULL, c26 nvarchar(100) NULL, c27 nvarchar(100) NULL, c28 nvarchar(100) NULL, c29 nvarchar(100) NULL, c30 nvarchar(100) NULL, c31 nvarchar(100) NULL, c32 nvarchar(100) NULL, c33 nvarchar(100) NULL, c34 nvarchar(100) NULL, c35 nvarchar(100) NULL, c36 nvarchar(100) NULL, c37 nvarchar(100) NULL, c38 nvarchar(100) NULL, c39 nvarchar(100) NULL, c40 nvarchar(100) NULL)
GO
-- Shift plan per person and day (frmShiftManage).
CREATE TABLE P_ActionShifts (PCode int NOT NULL, DepId int NULL, DepName nvarchar(200) NULL, idBase int NULL, InvCode int NULL, InvName nvarchar(100) NULL,
    ActionDate int NOT NULL, ActionDateStr nvarchar(10) NULL, ShiftTemp int NULL, ShiftDesc nvarchar(200) NULL, MinVal nvarchar(20) NULL, MaxVal nvarchar(20) NULL,
    PRIMARY KEY (PCode, ActionDate))
GO
-- Each day from @FDate to @TDate for the active staff of the branches in @Invs (their order's cost code is the branch's detail account):
-- the stored shift of that day, else the person's usual shift (P_Personel.ShiftTemp), with its P_Base type-21 bounds.
CREATE PROCEDURE P_SpActionShift @Invs nvarchar(4000), @FDate int, @TDate int, @User int
AS
BEGIN
    DECLARE @d int
    CREATE TABLE #Days (ActionDate int)
    SET @d = @FDate
    WHILE @d <= @TDate
    BEGIN
        INSERT INTO #Days (ActionDate) VALUES (@d)
        SET @d = @d + 1
    END
    SELECT P.Pcode AS PCode, P.Fname + ' ' + P.Lname AS Family, O.DepId, C.DepDesc AS DepName, B.idBase, I.InvCode, I.InvName, D.ActionDate,
           dbo.NtoD(D.ActionDate) AS ActionDateStr, ISNULL(S.ShiftTemp, P.ShiftTemp) AS ShiftTemp, B.BaseDesc AS ShiftDesc, B.MinVal, B.Maxval AS MaxVal
    FROM P_Personel P
    JOIN P_SalaryOrderLast O ON O.Pcode = P.Pcode AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P.Pcode)
    JOIN Inventory I ON I.DetailCode = O.CostCode
    CROSS JOIN #Days D
    LEFT JOIN P_ActionShifts S ON S.PCode = P.Pcode AND S.ActionDate = D.ActionDate
    LEFT JOIN P_Chart C ON C.DepId = O.DepId
    LEFT JOIN P_Base B ON B.BaseType = 21 AND B.BaseCode = ISNULL(S.ShiftTemp, P.ShiftTemp)
    WHERE P.idLeaveCause IS NULL AND ',' + REPLACE(@Invs, ' ', '') + ',' LIKE '%,' + CAST(I.InvCode AS nvarchar(10)) + ',%'
    ORDER BY I.InvCode, P.Pcode, D.ActionDate
END
GO
-- The annual raise frmIncOrder saves (IncRate as a factor, 1 + rate/100) and P_spIncOrder turns into draft orders.
CREATE TABLE P_IncOrder (IncRate float NULL, IncAmount float NULL, MinDaySalary float NULL, Yeeaar int NULL, ActDate int NULL, ActDateStr nvarchar(10) NULL,
    OrderDate int NULL, OrderDateStr nvarchar(10) NULL, OrderDesc nvarchar(250) NULL, OrderNo nvarchar(30) NULL, CalcYear int NULL, CalcMonth int NULL,
    ExpireDateStr nvarchar(10) NULL, AutoDelay smallint NULL, OrderType int NULL)
GO
-- Annual raise: a draft order for each active person, copied from the order in force with the base pay (Sal1) raised by the factor and
-- the amount of P_IncOrder, and at least 30 days of its minimum daily wage; dates, number, type and calculation month from P_IncOrder.
CREATE PROCEDURE P_spIncOrder
AS
BEGIN
    INSERT INTO P_PreSalaryOrder (Pcode, CostCode, DepId, AstGroupCode, idOrderType, EmpLevel, idPost, idJobCode, Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8, Sal9, Sal10, Sal11, Sal12,
                                  SalaryType, [Group], Base, OrderDate, ExpireDate, ExpireDateStr, OrderDatestr, ActDate, ActDatestr, OrderDesc, OrderNo, AutoDelay, CalcYear, CalcMonth)
    SELECT O.Pcode, O.CostCode, O.DepId, O.AstGroupCode, I.OrderType, O.EmpLevel, O.idPost, O.idJobCode,
           CASE WHEN ROUND(ISNULL(O.Sal1, 0) * I.IncRate + ISNULL(I.IncAmount, 0), 0) < I.MinDaySalary * 30 THEN I.MinDaySalary * 30 ELSE ROUND(ISNULL(O.Sal1, 0) * I.IncRate + ISNULL(I.IncAmount, 0), 0) END,
           O.Sal2, O.Sal3, O.Sal4, O.Sal5, O.Sal6, O.Sal7, O.Sal8, O.Sal9, O.Sal10, O.Sal11, O.Sal12, O.SalaryType, O.[Group], O.Base,
           I.OrderDate, CASE WHEN I.ExpireDateStr LIKE N'[0-9][0-9][0-9][0-9]/[0-9][0-9]/[0-9][0-9]' THEN dbo.DtoN(I.ExpireDateStr) ELSE 0 END, I.ExpireDateStr, I.OrderDateStr, I.ActDate, I.ActDateStr, I.OrderDesc, I.OrderNo, I.AutoDelay, I.CalcYear, I.CalcMonth
    FROM P_SalaryOrderLast O JOIN P_Personel P ON P.Pcode = O.Pcode CROSS JOIN P_IncOrder I
    WHERE P.idLeaveCause IS NULL AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = O.Pcode)
    SELECT COUNT(*) AS Cnt FROM P_PreSalaryOrder
END
GO
-- Rank promotion (frmRtbCheck, one call per ticked person of P_fnRtbCheck's list): a draft order copied from the person's order in force,
-- one rank (EmpLevel) up; for official staff (EmpType 0) the rank pay Sal4 is the group's rtbPrice x rank x 30, as the order screen
-- fills it (Find_Pay), and stays as it was where that gives 0. Number, type, dates, calculation month, back pay and text from the screen.
-- The list's months and date come along and are not kept: a draft holds no rank date (the personnel file keeps it).
CREATE PROCEDURE P_spIncOrderRotbeh @Pcode int, @Months int, @Date int, @OrderNo nvarchar(30), @OrderType int, @OrderDate int, @OrderDateStr nvarchar(10),
    @ActDate int, @ActDateStr nvarchar(10), @CalcYear int, @CalcMonth int, @AutoDelay smallint, @ExpireDateStr nvarchar(10), @ExpireDate int, @OrderDesc nvarchar(250)
AS
BEGIN
    INSERT INTO P_PreSalaryOrder (Pcode, CostCode, DepId, AstGroupCode, idOrderType, EmpLevel, idPost, idJobCode, Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8, Sal9, Sal10, Sal11, Sal12,
                                  SalaryType, [Group], Base, OrderDate, ExpireDate, ExpireDateStr, OrderDatestr, ActDate, ActDatestr, OrderDesc, OrderNo, AutoDelay, CalcYear, CalcMonth)
    SELECT O.Pcode, O.CostCode, O.DepId, O.AstGroupCode, @OrderType, ISNULL(O.EmpLevel, 0) + 1, O.idPost, O.idJobCode, O.Sal1, O.Sal2, O.Sal3,
           CASE WHEN P.EmpType = 0 AND ISNULL(R.rtbPrice, 0) <> 0 THEN R.rtbPrice * (ISNULL(O.EmpLevel, 0) + 1) * 30 ELSE O.Sal4 END,
           O.Sal5, O.Sal6, O.Sal7, O.Sal8, O.Sal9, O.Sal10, O.Sal11, O.Sal12, O.SalaryType, O.[Group], O.Base,
           @OrderDate, ISNULL(@ExpireDate, 0), @ExpireDateStr, @OrderDateStr, @ActDate, @ActDateStr, @OrderDesc, @OrderNo, @AutoDelay, @CalcYear, @CalcMonth
    FROM P_SalaryOrderLast O JOIN P_Personel P ON P.Pcode = O.Pcode LEFT JOIN P_BaseRate R ON R.[Group] = O.[Group]
    WHERE O.Pcode = @Pcode AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = @Pcode)
END
GO
-- The month whose work is entered now: the one after the last calculated month.
CREATE VIEW PF16_V1 AS
SELECT CASE WHEN Moonth = 12 THEN Yeeaar + 1 ELSE Yeeaar END AS yeeaar, CASE WHEN Moonth = 12 THEN 1 ELSE Moonth + 1 END AS moonth FROM P_CalcMonth
GO
-- Calculated salary rows: work of these months can no longer change.
CREATE VIEW PF16_V2 AS
SELECT Yeeaar, Moonth, Pcode FROM P_Fish
GO
CREATE VIEW P_SalaryOrder AS
SELECT * FROM P_SalaryOrderLast
GO
-- Each person's last calculated month.
CREATE VIEW P_CA_LastFish AS
SELECT F.Pcode, F.Yeeaar, F.Moonth FROM P_Fish F
WHERE F.Yeeaar * 100 + F.Moonth = (SELECT MAX(G.Yeeaar * 100 + G.Moonth) FROM P_Fish G WHERE G.Pcode = F.Pcode)
GO
-- Staff browsed in frmReviewSalaryOrder, and their final orders (fixed items by P_SalFix, the rest as benefits).
CREATE VIEW P_vuReviewSalaryOrderH AS
SELECT P.Pcode, ISNULL(P.Lname, '') AS Lname, ISNULL(P.Fname, '') AS Fname, ISNULL(P.EmployDatestr, '') AS EmployDateStr,
       CASE P.EmpType WHEN 0 THEN N'رسمي' WHEN 1 THEN N'قراردادي' WHEN 2 THEN N'مامور' WHEN 3 THEN N'پيماني' WHEN 5 THEN N'موقت/شركتي' ELSE N'ساير' END AS emptypedesc,
       CASE P.Mariage WHEN 1 THEN N'متاهل' ELSE N'مجرد' END AS MariageDesc, ISNULL(I.InsurDesc, '') AS Insurdesc, ISNULL(G.BaseDesc, '') AS Education, ISNULL(P.BDatestr, '') AS Bdate,
       CASE P.IsAdvance WHEN 1 THEN N'بلي' ELSE N'خير' END AS IsAdvanceDesc
FROM P_Personel P LEFT JOIN P_InsurType I ON P.InsurType = I.InsurType LEFT JOIN P_Base G ON G.idBase = P.idGradCode
WHERE P.idLeaveCause IS NULL
GO
CREATE VIEW P_vuReviewSalaryOrder AS
SELECT O.Pcode, ISNULL(O.OrderNo, '') AS OrderNo, ISNULL(O.OrderDatestr, '') AS OrderDateStr, ISNULL(O.ActDatestr, '') AS ActDateStr, ISNULL(C.DepDesc, '') AS DepDesc,
       ISNULL(J.BaseDesc, '') AS BaseDesc_JobCode, ISNULL(O.CostCode, 0) AS CostCode,
       CASE WHEN F.Sal1 = 1 THEN ISNULL(O.Sal1, 0) ELSE 0 END + CASE WHEN F.Sal2 = 1 THEN ISNULL(O.Sal2, 0) ELSE 0 END + CASE WHEN F.Sal3 = 1 THEN ISNULL(O.Sal3, 0) ELSE 0 END + CASE WHEN F.Sal4 = 1 THEN ISNULL(O.Sal4, 0) ELSE 0 END + CASE WHEN F.Sal5 = 1 THEN ISNULL(O.Sal5, 0) ELSE 0 END + CASE WHEN F.Sal6 = 1 THEN ISNULL(O.Sal6, 0) ELSE 0 END + CASE WHEN F.Sal7 = 1 THEN ISNULL(O.Sal7, 0) ELSE 0 END + CASE WHEN F.Sal8 = 1 THEN ISNULL(O.Sal8, 0) ELSE 0 END + CASE WHEN F.Sal9 = 1 THEN ISNULL(O.Sal9, 0) ELSE 0 END + CASE WHEN F.Sal10 = 1 THEN ISNULL(O.Sal10, 0) ELSE 0 END + CASE WHEN F.Sal11 = 1 THEN ISNULL(O.Sal11, 0) ELSE 0 END + CASE WHEN F.Sal12 = 1 THEN ISNULL(O.Sal12, 0) ELSE 0 END AS SalConst,
       CASE WHEN F.Sal1 = 1 THEN 0 ELSE ISNULL(O.Sal1, 0) END + CASE WHEN F.Sal2 = 1 THEN 0 ELSE ISNULL(O.Sal2, 0) END + CASE WHEN F.Sal3 = 1 THEN 0 ELSE ISNULL(O.Sal3, 0) END + CASE WHEN F.Sal4 = 1 THEN 0 ELSE ISNULL(O.Sal4, 0) END + CASE WHEN F.Sal5 = 1 THEN 0 ELSE ISNULL(O.Sal5, 0) END + CASE WHEN F.Sal6 = 1 THEN 0 ELSE ISNULL(O.Sal6, 0) END + CASE WHEN F.Sal7 = 1 THEN 0 ELSE ISNULL(O.Sal7, 0) END + CASE WHEN F.Sal8 = 1 THEN 0 ELSE ISNULL(O.Sal8, 0) END + CASE WHEN F.Sal9 = 1 THEN 0 ELSE ISNULL(O.Sal9, 0) END + CASE WHEN F.Sal10 = 1 THEN 0 ELSE ISNULL(O.Sal10, 0) END + CASE WHEN F.Sal11 = 1 THEN 0 ELSE ISNULL(O.Sal11, 0) END + CASE WHEN F.Sal12 = 1 THEN 0 ELSE ISNULL(O.Sal12, 0) END AS SalMazaya,
       CASE O.SalaryType WHEN 1 THEN N'ساعتي' WHEN 2 THEN N'روزانه' ELSE N'ماهانه' END AS salaryTypeDesc, ISNULL(O.[Group], 0) AS [Group], ISNULL(O.Base, 0) AS Base, ISNULL(O.EmpLevel, 0) AS EmpLevel,
       CAST(O.CalcYear AS varchar(4)) + '/' + CAST(O.CalcMonth AS varchar(2)) AS MonthStr, O.OrderId
FROM P_SalaryOrderLast O CROSS JOIN P_SalFix F LEFT JOIN P_Chart C ON C.DepId = O.DepId LEFT JOIN P_Base J ON J.idBase = O.idJobCode
GO
-- The order in force of each active person, with the short names frmAutoSalaryOrder copies into new drafts.
CREATE VIEW p_vwAutoSalaryOrder_V1 AS
SELECT O.Pcode AS pCode, O.CostCode, O.DepId, O.idJobCode, O.Sal1 AS s1, O.Sal2 AS s2, O.Sal3 AS s3, O.Sal4 AS s4, O.Sal5 AS s5, O.Sal6 AS s6, O.Sal7 AS s7, O.Sal8 AS s8, O.Sal9 AS s9, O.Sal10 AS s10, O.Sal11 AS s11, O.Sal12 AS s12, O.SalaryType, O.[Group] AS gp, O.Base AS bs, O.OrderDesc, O.AstGroupCode,
       O.EmpLevel AS em, O.idOrderType, P.Fname, P.Lname, P.EmpType, P.InsurType
FROM P_SalaryOrderLast O JOIN P_Personel P ON O.Pcode = P.Pcode
WHERE P.idLeaveCause IS NULL AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = O.Pcode)
GO
-- Jobs (P_Base type 4) with their grade (type 7), in frmDefineJob's column order.
CREATE VIEW Prs_vuDefinejob AS
SELECT J.BaseCode, J.BaseDesc, G.BaseDesc AS GradName, J.idGradCode AS GradCode, J.Expyear, J.Groupcode AS GroupCode, J.Descr, J.idBase
FROM P_Base J LEFT JOIN P_Base G ON G.idBase = J.idGradCode AND G.BaseType = 7
WHERE J.BaseType = 4
GO
-- Staff whose last rank date (rtbDate, a day number) is at least @Months whole months before @Date; OverMonthNow is that count; ExpLevel
-- (the list's rank column) is the level of the order in force.
CREATE FUNCTION P_fnRtbCheck (@Date int, @Months int)
RETURNS TABLE
AS
RETURN (SELECT 0 AS IsSelected, Pcode, Fname, Lname,
               ISNULL((SELECT O.EmpLevel FROM P_SalaryOrderLast O WHERE O.Pcode = P_Personel.Pcode AND O.OrderId = (SELECT MAX(L.OrderId) FROM P_SalaryOrderLast L WHERE L.Pcode = P_Personel.Pcode)), 0) AS ExpLevel, dbo.NtoD(rtbDate) AS RtbDate, ISNULL(rtbOverMonth, 0) AS OverMonthSaved,
               (CAST(SUBSTRING(dbo.NtoD(@Date), 1, 4) AS int) - CAST(SUBSTRING(dbo.NtoD(rtbDate), 1, 4) AS int)) * 12
               + CAST(SUBSTRING(dbo.NtoD(@Date), 6, 2) AS int) - CAST(SUBSTRING(dbo.NtoD(rtbDate), 6, 2) AS int) AS OverMonthNow
        FROM P_Personel
        WHERE idLeaveCause IS NULL AND rtbDate > 0
          AND (CAST(SUBSTRING(dbo.NtoD(@Date), 1, 4) AS int) - CAST(SUBSTRING(dbo.NtoD(rtbDate), 1, 4) AS int)) * 12
              + CAST(SUBSTRING(dbo.NtoD(@Date), 6, 2) AS int) - CAST(SUBSTRING(dbo.NtoD(rtbDate), 6, 2) AS int) >= @Months)
GO
-- Orders with back pay (AutoDelay) whose calculation month is this month or later.
CREATE FUNCTION P_salaryorderdelay (@Y int, @M int)
RETURNS TABLE
AS
RETURN (SELECT Pcode, OrderId, CalcYear, CalcMonth FROM P_SalaryOrderLast WHERE AutoDelay = 1 AND CalcYear * 100 + CalcMonth >= @Y * 100 + @M)
GO
-- res = 1 when the month is closed: for vouchers (kind 5) once a later month is calculated, otherwise once the month itself is.
CREATE PROCEDURE P_CheckState @Y int, @M int, @Kind int
AS
BEGIN
    DECLARE @C int
    SELECT @C = Yeeaar * 100 + Moonth FROM P_CalcMonth
    SELECT CASE WHEN (@Kind = 5 AND @Y * 100 + @M < ISNULL(@C, 0)) OR (@Kind <> 5 AND @Y * 100 + @M <= ISNULL(@C, 0)) THEN 1 ELSE 0 END AS res
END
GO
-- Approves a person's draft orders: copies them to the final orders and removes the drafts.
CREATE PROCEDURE P_spInsertSalaryOrder @Pcode int
AS
BEGIN
    INSERT INTO P_SalaryOrderLast (Pcode, CostCode, DepId, AstGroupCode, idOrderType, EmpLevel, idPost, idJobCode, Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8, Sal9, Sal10, Sal11, Sal12,
                                   SalaryType, [Group], Base, OrderDate, ExpireDate, ExpireDateStr, OrderDatestr, ActDate, ActDatestr, OrderDesc, OrderNo, AutoDelay, CalcYear, CalcMonth)
    SELECT Pcode, CostCode, DepId, AstGroupCode, idOrderType, EmpLevel, idPost, idJobCode, Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8, Sal9, Sal10, Sal11, Sal12,
           SalaryType, [Group], Base, OrderDate, ExpireDate, ExpireDateStr, OrderDatestr, ActDate, ActDatestr, OrderDesc, OrderNo, AutoDelay, CalcYear, CalcMonth
    FROM P_PreSalaryOrder WHERE Pcode = @Pcode ORDER BY OrderId
    DELETE FROM P_PreSalaryOrder WHERE Pcode = @Pcode
END
GO
-- Deletes a final order that no payroll has used.
CREATE PROCEDURE P_spDelLastOrder @OrderId int, @Pcode int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM P_Fish WHERE OrderId = @OrderId) RETURN -1
    DELETE FROM P_SalaryOrderLast WHERE OrderId = @OrderId AND Pcode = @Pcode
END
GO
