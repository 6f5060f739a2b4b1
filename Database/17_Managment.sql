-- 017_Managment: the flow methods (Method, DetailMethod, MethodClass), the document types they link to (BaseType, FactType) and the settings tree.
CREATE TABLE BaseType (
    [MainClasCode] smallint NULL,
    [TypeNo] smallint NOT NULL PRIMARY KEY,
    [TypeDsc] nvarchar(50) NOT NULL,
    [NoDsc] nvarchar(15) NOT NULL DEFAULT '',
    [InvFlag] bit NOT NULL DEFAULT 0,
    [DetailFlag1] tinyint NOT NULL DEFAULT 0,
    [DetailName1] nvarchar(50) NULL,
    [BaseFlag] bit NOT NULL DEFAULT 0,
    [BaseName] nvarchar(50) NULL,
    [DetailFlag2] tinyint NOT NULL DEFAULT 0,
    [DetailName2] nvarchar(50) NULL,
    [BaseTypeNo] smallint NULL,
    [SerialName] nvarchar(50) NULL,
    [BaseReterive] bit NOT NULL DEFAULT 0,
    [SerialFlag] bit NOT NULL DEFAULT 0,
    [FeeFlag] bit NOT NULL DEFAULT 0,
    [SystemID] tinyint NOT NULL DEFAULT 0,
    [Auto] bit NOT NULL DEFAULT 0,
    [GoodReqFlag] bit NOT NULL DEFAULT 0,
    [ActiveFlag] bit NOT NULL DEFAULT 0,
    [CreditFlag] smallint NOT NULL DEFAULT 0,
    [CreditLable] nvarchar(20) NULL,
    [CompRetFlag] bit NOT NULL DEFAULT 0,
    [LogicStock] smallint NOT NULL DEFAULT 0,
    [BaseItemReterive] bit NOT NULL DEFAULT 0,
    [SecondUnitFlag] bit NOT NULL DEFAULT 0,
    [AddFlag] bit NULL,
    [RedFlag] bit NULL,
    [FeeRetrieveType] smallint NOT NULL DEFAULT 0,
    [DescName1] nvarchar(20) NULL,
    [DescName2] nvarchar(20) NULL,
    [DescName3] nvarchar(20) NULL,
    [DescName4] nvarchar(20) NULL,
    [CustFlag] tinyint NOT NULL DEFAULT 0,
    [ChapFileName] nvarchar(50) NULL,
    [classDefault1] smallint NULL,
    [classDefault2] smallint NULL,
    [compFlagName] nvarchar(20) NOT NULL DEFAULT '',
    [AllowRepeat] bit NOT NULL DEFAULT 0,
    [RowDescFlag] bit NOT NULL DEFAULT 0,
    [BaseItemEditFlag] bit NOT NULL DEFAULT 0,
    [ItemDesc1] nvarchar(20) NULL,
    [ItemDesc2] nvarchar(20) NULL,
    [ItemDesc3] nvarchar(20) NULL,
    [ItemDesc4] nvarchar(20) NULL,
    [CatType] tinyint NOT NULL DEFAULT 0,
    [fromNo] int NOT NULL DEFAULT 0,
    [ToNo] int NOT NULL DEFAULT 0,
    [BaseControlFlag] bit NOT NULL DEFAULT 0,
    [BatchFlag] bit NOT NULL DEFAULT 0,
    [BatchEdit] bit NOT NULL DEFAULT 0,
    [classCode] int NOT NULL DEFAULT 0,
    [sortOrder] smallint NOT NULL DEFAULT 0,
    [ModifyFlag] bit NOT NULL DEFAULT 0,
    [useAutoTypeNo] smallint NULL,
    [recordCount] int NOT NULL DEFAULT 0,
    [sysType] tinyint NOT NULL DEFAULT 0,
    [HideStock] bit NULL,
    [orderFlag] bit NOT NULL DEFAULT 0,
    [creditItemFlag] bit NOT NULL DEFAULT 0,
    [lCaption1] nvarchar(50) NULL,
    [lCaption2] nvarchar(50) NULL,
    [lCaption3] nvarchar(50) NULL,
    [lCaption4] nvarchar(50) NULL,
    [lCaption5] nvarchar(50) NULL,
    [lCaption6] nvarchar(50) NULL,
    [lCaption7] nvarchar(50) NULL,
    [lCaption8] nvarchar(50) NULL,
    [lCaption9] nvarchar(50) NULL,
    [lCaption10] nvarchar(50) NULL,
    [CreditItemLable] nvarchar(20) NULL,
    [TypeGroupsDesc] nvarchar(20) NULL,
    [ProdInfoFlag] bit NOT NULL DEFAULT 0,
    [TypeGroupBaseRetrieve] bit NOT NULL DEFAULT 0,
    [CopyTo] nvarchar(250) NULL,
    [DCaption1] nvarchar(50) NULL,
    [DCaption2] nvarchar(50) NULL,
    [DCaption3] nvarchar(50) NULL,
    [DCaption4] nvarchar(50) NULL,
    [DCaption5] nvarchar(50) NULL,
    [DCaption6] nvarchar(50) NULL,
    [DCaption7] nvarchar(50) NULL,
    [DCaption8] nvarchar(50) NULL,
    [DCaption9] nvarchar(50) NULL,
    [DCaption10] nvarchar(50) NULL,
    [CompleteAmountUpdateFlag] bit NOT NULL DEFAULT 0,
    [OK1] nvarchar(100) NULL,
    [OK2] nvarchar(100) NULL,
    [OK3] nvarchar(100) NULL,
    [OK4] nvarchar(100) NULL,
    [OK5] nvarchar(100) NULL,
    [BaseAddRedFlag] bit NOT NULL DEFAULT 0,
    [GoodCodeEditFlag] bit NULL,
    [BaseGoodCodeEditFlag] bit NOT NULL DEFAULT 0,
    [ItemDesc5] nvarchar(20) NULL
)
GO
-- Invoice types: defined in 13_InvAcc.sql, which reads them first; this guarded copy is then skipped.
IF OBJECT_ID('FactType') IS NULL
CREATE TABLE FactType (
    TypeNo smallint NOT NULL PRIMARY KEY,
    TypeDsc nvarchar(50) NOT NULL,
    CopyTo nvarchar(50) NULL,
    OK1 nvarchar(50) NULL,
    OK2 nvarchar(50) NULL,
    OK3 nvarchar(50) NULL,
    OK4 nvarchar(50) NULL,
    OK5 nvarchar(50) NULL,
    PricingMask smallint NOT NULL DEFAULT 0
)
GO
CREATE TABLE Method (
    GId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    GCode int NOT NULL,
    GName nvarchar(200) NULL,
    PGId int NULL,
    GOrder int NULL,
    IsMethod bit NOT NULL DEFAULT 1,
    Modal smallint NULL,
    TypeNo smallint NULL,
    ReportId int NULL
)
GO
CREATE TABLE MethodClass (
    MCode int NOT NULL PRIMARY KEY,
    MDesc nvarchar(200) NOT NULL
)
GO
CREATE TABLE DetailMethod (
    GCode int NOT NULL,
    MCode int NOT NULL,
    Sort int NULL,
    Col1 nvarchar(200) NULL
)
GO
CREATE VIEW I_vwDetailMethod AS
SELECT d.GCode, d.MCode, c.MDesc, d.Sort, d.Col1 FROM DetailMethod d LEFT JOIN MethodClass c ON c.MCode = d.MCode
GO
-- The settings tree: one top row per kind of type (depth 1, key1 = how many), under it each type (key1 = its number).
-- Type: M base types, R receipts, D deliveries, F invoices; BaseMode marks a type row.
CREATE PROCEDURE z_navigateSetting
AS
SELECT depth, nodeKey, parentNodeKey, settingDesc, key1, BaseMode, Type FROM (
    SELECT 1 AS depth, 'M' AS nodeKey, NULL AS parentNodeKey, N'انواع مبنا' AS settingDesc, CAST(COUNT(*) AS nvarchar(20)) AS key1, NULL AS BaseMode, 'M' AS Type, 1 AS Ord FROM BaseType
    UNION ALL SELECT 1, 'RD', NULL, N'انواع رسيد و تحويل', CAST(COUNT(*) AS nvarchar(20)), NULL, 'RD', 2 FROM GoodRDType
    UNION ALL SELECT 1, 'F', NULL, N'انواع فاكتور', CAST(COUNT(*) AS nvarchar(20)), NULL, 'F', 3 FROM FactType
    UNION ALL SELECT 2, 'M' + CAST(TypeNo AS nvarchar(10)), 'M', TypeDsc, CAST(TypeNo AS nvarchar(10)), 1, 'M', 1 FROM BaseType
    UNION ALL SELECT 2, CASE WHEN RDType = 1 THEN 'R' ELSE 'D' END + CAST(RecDlvType AS nvarchar(10)), 'RD', RecDlvTypeDsc, CAST(RecDlvType AS nvarchar(10)), 1, CASE WHEN RDType = 1 THEN 'R' ELSE 'D' END, 2 FROM GoodRDType
    UNION ALL SELECT 2, 'F' + CAST(TypeNo AS nvarchar(10)), 'F', TypeDsc, CAST(TypeNo AS nvarchar(10)), 1, 'F', 3 FROM FactType
) s
ORDER BY depth, Ord, nodeKey
GO
-- For 014_Config (15_Salary.sql runs after 14): frmP_Constant1 shows every payroll constant of the row 15_Salary.sql makes; FishReport is the payslip report it names.
IF COL_LENGTH('P_Constant', 'FishReport') IS NULL ALTER TABLE P_Constant ADD FishReport nvarchar(100) NULL
GO
UPDATE P_Constant SET SinglFood = ISNULL(SinglFood, 0), SuportFood = ISNULL(SuportFood, 0), MarideBonAmnt = ISNULL(MarideBonAmnt, 0), SinglBonAmnt = ISNULL(SinglBonAmnt, 0),
    TrainBoxPrcnt = ISNULL(TrainBoxPrcnt, 0), VacTime = ISNULL(VacTime, 0), AstAdvance = ISNULL(AstAdvance, 0), KarAst = ISNULL(KarAst, 0), CoeIncVac = ISNULL(CoeIncVac, 0),
    MinDayBonAmnt = ISNULL(MinDayBonAmnt, 0), FishReport = ISNULL(FishReport, '')
GO
-- 014's access lists of the base and invoice types (see I_UserTypeBaseTypeAllow in 14_Config.sql), over the types defined here.
CREATE VIEW I_vwUserTypeBaseTypeAllow
AS
SELECT a.TypeNo AS OldExists, T.SysCode, T.UserTypeCode, T.UserTypeDesc, B.TypeNo, B.TypeDsc, ISNULL(a.AllowFlag, 0) AS AllowFlag
FROM Z_UserType T CROSS JOIN BaseType B
LEFT JOIN I_UserTypeBaseTypeAllow a ON a.SysCode = T.SysCode AND a.UserTypeCode = T.UserTypeCode AND a.TypeNo = B.TypeNo
GO
CREATE VIEW I_vwUserTypeFactTypeAllow
AS
SELECT a.TypeNo AS Id, T.SysCode, T.UserTypeCode, T.UserTypeDesc, F.TypeNo, F.TypeDsc, ISNULL(a.Allow, 0) AS Allow, a.TypeNo AS RecordExists
FROM Z_UserType T CROSS JOIN FactType F
LEFT JOIN I_UserTypeFactTypeAllow a ON a.SysCode = T.SysCode AND a.UserTypeCode = T.UserTypeCode AND a.TypeNo = F.TypeNo
GO
-- The types whose type groups 011 and 007 read (TypeGroupsAccess): the customer request 1805 (a promise out of the logical stock) and the sale invoice 12;
-- 011's sales manager approves a request as 1801 (named by 006 frmFactAuto); no screen adds a base or invoice type, and 014's access screen lists only the types kept here.
INSERT INTO BaseType (TypeNo, TypeDsc, LogicStock) VALUES (1805, N'درخواست مشتري', -1)
INSERT INTO BaseType (TypeNo, TypeDsc) VALUES (1801, N'تایید درخواست مشتری')
INSERT INTO FactType (TypeNo, TypeDsc) VALUES (12, N'فاكتور فروش')
GO
