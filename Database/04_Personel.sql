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
CREATE TABLE P_IncOrder (IncRate float NULL, IncAmount float NULL, MinDaySalary float NULL, Yeeaar int NULL, ActDate int NULL, OrderDate int NULL)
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
