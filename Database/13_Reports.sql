-- InvAcc (013): stored reports (report tree, parameter screen, report design), code search, date functions.
-- Grids filled from a view (ReportFGOLE/ReportFGTable) take its columns in order from grid column 1, so the
-- column order of Z_vwReportField, Z_vwReportDesign, Z_spReportFieldRet and the sort views is the order the forms index.
CREATE TABLE Z_Report (
    reportId int NOT NULL PRIMARY KEY,
    reportName nvarchar(200) NOT NULL,
    fileName nvarchar(200) NULL,
    path nvarchar(200) NULL,
    viewName nvarchar(400) NOT NULL,
    viewAlias nvarchar(100) NULL,
    condition nvarchar(1000) NULL,
    indivFlag smallint NOT NULL DEFAULT 0,
    viewClass smallint NOT NULL DEFAULT 1,
    Status smallint NOT NULL DEFAULT 0,
    suppDetail bit NOT NULL DEFAULT 0,
    Description nvarchar(1000) NULL,
    SpecialViewForm nvarchar(50) NULL
)
GO
CREATE TABLE Z_ReportGroup (
    groupId int NOT NULL PRIMARY KEY,
    parentId int NULL,
    name nvarchar(200) NOT NULL,
    systemId smallint NOT NULL,
    GroupOrder int NULL
)
GO
CREATE TABLE Z_ReportInGroup (
    groupId int NOT NULL,
    reportId int NOT NULL,
    ReportOrder int NULL,
    PRIMARY KEY (groupId, reportId)
)
GO
CREATE TABLE Z_ReportSys (
    reportId int NOT NULL,
    systemId smallint NOT NULL,
    PRIMARY KEY (reportId, systemId)
)
GO
CREATE TABLE Z_ReportDataType (
    typeId smallint NOT NULL PRIMARY KEY,
    Description nvarchar(50) NOT NULL
)
GO
-- One row per operator and data type; operatorSign is the SQL comparison, valueCount the values it takes.
CREATE TABLE Z_ReportOperator (
    operatorID smallint NOT NULL,
    typeID smallint NOT NULL,
    operatorDesc nvarchar(50) NOT NULL,
    operatorSign nvarchar(20) NOT NULL,
    valueCount smallint NOT NULL DEFAULT 1,
    PRIMARY KEY (operatorID, typeID)
)
GO
CREATE TABLE Z_ReportDefault (
    typeID smallint NOT NULL,
    DefName nvarchar(100) NOT NULL,
    sqlValue nvarchar(400) NOT NULL
)
GO
-- Dictionary of field captions shared by all reports.
CREATE TABLE Z_ReportFieldName (
    fieldName nvarchar(100) NOT NULL PRIMARY KEY,
    persianName nvarchar(200) NULL,
    typeId smallint NULL,
    translated bit NOT NULL DEFAULT 0
)
GO
-- fieldClass 2 marks a parameter of a function or procedure report, 1 a filter column of a view report.
CREATE TABLE Z_ReportField (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    reportId int NOT NULL,
    sequence smallint NOT NULL DEFAULT 999,
    fieldName nvarchar(100) NOT NULL,
    persianName nvarchar(200) NULL,
    typeId smallint NOT NULL DEFAULT 1,
    comboSql nvarchar(1000) NULL,
    defaultValue nvarchar(200) NULL,
    orderNo smallint NULL,
    orderType smallint NOT NULL DEFAULT 0,
    fieldClass smallint NOT NULL DEFAULT 1,
    defaultOperatorId smallint NULL,
    preconditionFlag bit NOT NULL DEFAULT 0,
    DynamicName nvarchar(200) NULL,
    searchFieldType smallint NULL,
    FixeDefault bit NOT NULL DEFAULT 0
)
GO
-- Search codes of frmDescSearch and srchDescPublic: viewSql returns SCode and SName, groupsql (optional) the group list.
CREATE TABLE Z_reportFieldSearch (
    fieldType smallint NOT NULL PRIMARY KEY,
    fieldDesc nvarchar(100) NOT NULL,
    viewSql nvarchar(1000) NULL,
    groupsql nvarchar(1000) NULL
)
GO
CREATE TABLE z_operation (
    reportId int NOT NULL PRIMARY KEY,
    OpCode int NOT NULL
)
GO
CREATE TABLE z_reportolap (
    FID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    reportId int NOT NULL,
    UserCode int NOT NULL,
    SavedTime nvarchar(30) NULL,
    Saveddate nvarchar(10) NULL,
    Data nvarchar(4000) NULL
)
GO
-- Parameter grid of frmReportGenerator: 1 row no., 2 caption, 3 operator, 4-5 values, 6-7 sort, 9 field id,
-- 11 second value, 12 operator id, 13 parameter value, 14 condition text, 17 search code.
CREATE VIEW Z_vwReportField
AS
SELECT F.sequence AS RowNo, ISNULL(F.persianName, F.fieldName) AS persianName, O.operatorDesc,
       F.defaultValue AS Value1, CAST(NULL AS nvarchar(200)) AS Value2,
       CASE F.orderType WHEN 1 THEN N'صعودی' WHEN 2 THEN N'نزولی' ELSE N'' END AS orderTypeDesc, F.orderNo,
       T.Description AS typeDesc, F.id, F.typeId, CAST(NULL AS nvarchar(200)) AS Value2Ret, F.defaultOperatorId AS operatorId,
       CAST(NULL AS nvarchar(200)) AS ParamValue, CAST(NULL AS nvarchar(400)) AS condText, F.fieldClass, F.sequence,
       F.searchFieldType, F.comboSql, F.DynamicName, F.reportId, F.fieldName, F.defaultValue, F.orderType,
       F.preconditionFlag, F.FixeDefault
FROM Z_ReportField F
LEFT JOIN Z_ReportOperator O ON O.operatorID = F.defaultOperatorId AND O.typeID = F.typeId
LEFT JOIN Z_ReportDataType T ON T.typeId = F.typeId
GO
-- Field grid of frmReportDesign (clFilter 1 .. clSearchCode 19), then the report's own columns.
CREATE VIEW Z_vwReportDesign
AS
SELECT CAST(CASE WHEN F.id IS NULL THEN 0 ELSE 1 END AS bit) AS Filter, F.fieldName, F.persianName, T.Description AS TypeDsc,
       F.sequence, F.comboSql, CASE F.orderType WHEN 1 THEN N'صعودی' WHEN 2 THEN N'نزولی' ELSE N'' END AS OrderTypeDsc, F.orderNo,
       O.operatorDesc AS DefaultOperatorDsc, F.defaultValue, F.preconditionFlag, F.defaultOperatorId, F.fieldClass, F.typeId,
       F.orderType AS numOrderType, N.translated, CAST(0 AS smallint) AS perNameChange, F.DynamicName,
       F.searchFieldType, R.reportId AS ReportID, R.reportName, R.Status, R.path AS Path, R.fileName AS FileName, R.viewClass,
       R.suppDetail, R.condition, R.SpecialViewForm, R.viewName, R.viewAlias,
       CAST(SUBSTRING(CAST(R.reportId AS varchar(10)), 2, 2) AS smallint) AS syscode, R.indivFlag, R.Description AS RepDesc, G.groupId AS GroupId
FROM Z_Report R
LEFT JOIN Z_ReportField F ON F.reportId = R.reportId
LEFT JOIN Z_ReportOperator O ON O.operatorID = F.defaultOperatorId AND O.typeID = F.typeId
LEFT JOIN Z_ReportDataType T ON T.typeId = F.typeId
LEFT JOIN Z_ReportFieldName N ON N.fieldName = F.fieldName
LEFT JOIN Z_ReportInGroup G ON G.reportId = R.reportId
GO
-- frmSortGroup: top groups; frmSortGroupChild: the subgroups of a group; frmSortGroupChild2: the reports of a group.
CREATE VIEW z_vwReportInGroupSort
AS
SELECT groupId, name, GroupOrder, systemId FROM Z_ReportGroup WHERE parentId IS NULL
GO
CREATE VIEW z_vwReportInGroupSortChild
AS
SELECT groupId, name, GroupOrder, systemId, parentId FROM Z_ReportGroup WHERE parentId IS NOT NULL
GO
CREATE VIEW Z_vuReportInGroup
AS
SELECT G.groupId AS GroupId, RG.name AS GroupName, G.reportId, R.reportName, G.ReportOrder
FROM Z_ReportInGroup G
JOIN Z_Report R ON R.reportId = G.reportId
JOIN Z_ReportGroup RG ON RG.groupId = G.groupId
GO
-- The columns (or the parameters) of a view, function or procedure that the report does not have yet, as rows
-- the design grid appends, with the dictionary caption and type (translated is NULL for a word not in it).
CREATE PROCEDURE dbo.Z_spReportFieldRet
    @ViewName nvarchar(400), @ReportId int
AS
BEGIN
    SELECT CAST(0 AS bit) AS Filter, C.fieldName, N.persianName, T.Description AS TypeDsc, C.Ord AS sequence,
           CAST(NULL AS nvarchar(1000)) AS comboSql, N'' AS OrderTypeDsc, CAST(NULL AS smallint) AS orderNo,
           CAST(NULL AS nvarchar(50)) AS DefaultOperatorDsc, CAST(NULL AS nvarchar(200)) AS defaultValue, CAST(0 AS bit) AS preconditionFlag,
           CAST(NULL AS smallint) AS defaultOperatorId, C.FieldClass AS fieldClass, N.typeId, CAST(0 AS smallint) AS numOrderType,
           N.translated, CAST(0 AS smallint) AS perNameChange, CAST(NULL AS nvarchar(200)) AS DynamicName, CAST(NULL AS smallint) AS searchFieldType
    FROM (SELECT COLUMN_NAME AS fieldName, ORDINAL_POSITION AS Ord, 1 AS FieldClass FROM INFORMATION_SCHEMA.COLUMNS
          WHERE TABLE_NAME = REPLACE(@ViewName, 'dbo.', '')
          UNION ALL
          SELECT PARAMETER_NAME, ORDINAL_POSITION, 2 FROM INFORMATION_SCHEMA.PARAMETERS
          WHERE SPECIFIC_NAME = REPLACE(@ViewName, 'dbo.', '') AND PARAMETER_NAME <> '') C
    LEFT JOIN Z_ReportFieldName N ON N.fieldName = REPLACE(C.fieldName, '@', '')
    LEFT JOIN Z_ReportDataType T ON T.typeId = N.typeId
    WHERE NOT EXISTS (SELECT 1 FROM Z_ReportField F WHERE F.reportId = @ReportId AND F.fieldName = C.fieldName)
    ORDER BY C.FieldClass DESC, C.Ord
END
GO
-- Persian dates: day 1 is 1350/01/01 (1971-03-21); frmDateConvertor counts 2002/08/25 as day 11481.
-- A year is leap when (25 * year + 11) % 33 < 8; months 1-6 have 31 days, 7-11 30, 12 29 or 30.
CREATE FUNCTION dbo.DtoN (@D nvarchar(10))
RETURNS int
AS
BEGIN
    DECLARE @y int, @m int, @dd int, @n int, @i int
    IF @D IS NULL OR LEN(@D) < 10 RETURN NULL
    SET @y = CAST(SUBSTRING(@D, 1, 4) AS int)
    SET @m = CAST(SUBSTRING(@D, 6, 2) AS int)
    SET @dd = CAST(SUBSTRING(@D, 9, 2) AS int)
    SET @n = 0
    SET @i = 1350
    WHILE @i < @y
    BEGIN
        SET @n = @n + CASE WHEN (25 * @i + 11) % 33 < 8 THEN 366 ELSE 365 END
        SET @i = @i + 1
    END
    RETURN @n + CASE WHEN @m <= 7 THEN (@m - 1) * 31 ELSE 186 + (@m - 7) * 30 END + @dd
END
GO
CREATE FUNCTION dbo.NtoD (@N int)
RETURNS nvarchar(10)
AS
BEGIN
    DECLARE @y int, @d int, @m int
    IF @N IS NULL OR @N < 1 RETURN NULL
    SET @y = 1350
    SET @d = @N - 1
    WHILE @d >= CASE WHEN (25 * @y + 11) % 33 < 8 THEN 366 ELSE 365 END
    BEGIN
        SET @d = @d - CASE WHEN (25 * @y + 11) % 33 < 8 THEN 366 ELSE 365 END
        SET @y = @y + 1
    END
    IF @d < 186
    BEGIN
        SET @m = @d / 31 + 1
        SET @d = @d % 31 + 1
    END
    ELSE
    BEGIN
        SET @m = (@d - 186) / 30 + 7
        SET @d = (@d - 186) % 30 + 1
    END
    RETURN CAST(@y AS nvarchar(4)) + CASE WHEN @m < 10 THEN '/0' ELSE '/' END + CAST(@m AS nvarchar(2)) + CASE WHEN @d < 10 THEN '/0' ELSE '/' END + CAST(@d AS nvarchar(2))
END
GO
-- Tables read by the code search that no earlier script makes.
IF OBJECT_ID('A_AccSubGroup') IS NULL
CREATE TABLE A_AccSubGroup (SubGrpCode int NOT NULL PRIMARY KEY, SubGrpDesc nvarchar(200) NOT NULL)
GO
IF OBJECT_ID('A_TotalAccIdent') IS NULL
CREATE TABLE A_TotalAccIdent (TotalAccCode int NOT NULL PRIMARY KEY, TotalAccDesc nvarchar(200) NOT NULL, SubGrpCode int NULL)
GO
IF OBJECT_ID('A_AstAccIdent') IS NULL
CREATE TABLE A_AstAccIdent (AstAccCode int NOT NULL PRIMARY KEY, AstAccDesc nvarchar(200) NOT NULL, TotalAccCode int NULL)
GO
IF OBJECT_ID('A_DetailClass') IS NULL
CREATE TABLE A_DetailClass (ClassCode int NOT NULL PRIMARY KEY, ClassDesc nvarchar(200) NOT NULL, ClassType smallint NULL,
    -- captions of a class's own fields (006 frmCompanyLimit reads them as text; empty: the field is unlabelled)
    SpecDesc1 nvarchar(50) NOT NULL DEFAULT '', SpecDesc2 nvarchar(50) NOT NULL DEFAULT '', SpecDesc3 nvarchar(50) NOT NULL DEFAULT '', SpecDesc4 nvarchar(50) NOT NULL DEFAULT '', SpecDesc5 nvarchar(50) NOT NULL DEFAULT '', SpecDesc6 nvarchar(50) NOT NULL DEFAULT '', SpecDesc7 nvarchar(50) NOT NULL DEFAULT '', SpecDesc8 nvarchar(50) NOT NULL DEFAULT '', SpecDesc9 nvarchar(50) NOT NULL DEFAULT '', SpecDesc10 nvarchar(50) NOT NULL DEFAULT '', SpecDesc11 nvarchar(50) NOT NULL DEFAULT '', SpecDesc12 nvarchar(50) NOT NULL DEFAULT '', SpecDesc13 nvarchar(50) NOT NULL DEFAULT '', SpecDesc14 nvarchar(50) NOT NULL DEFAULT '', SpecDesc15 nvarchar(50) NOT NULL DEFAULT '', SpecDesc16 nvarchar(50) NOT NULL DEFAULT '', SpecDesc17 nvarchar(50) NOT NULL DEFAULT '', SpecDesc18 nvarchar(50) NOT NULL DEFAULT '', SpecDesc19 nvarchar(50) NOT NULL DEFAULT '')
GO
IF OBJECT_ID('GoodCategory') IS NULL
CREATE TABLE GoodCategory (CatCode int NOT NULL PRIMARY KEY, CatName nvarchar(200) NOT NULL, CatType smallint NULL,
    AstCode int NULL, DivAstCode int NULL, DetailFlag bit NOT NULL DEFAULT 0, DetailName nvarchar(50) NULL, OtherN1C nvarchar(50) NULL, OtherN2C nvarchar(50) NULL,
    CatclassCode smallint NULL, Ordering smallint NOT NULL DEFAULT 3,
    SpecDesc1 bit NOT NULL DEFAULT 0, SpecDesc2 bit NOT NULL DEFAULT 0, SpecDesc3 bit NOT NULL DEFAULT 0, SpecDesc4 bit NOT NULL DEFAULT 0, SpecDesc5 bit NOT NULL DEFAULT 0,
    SpecDesc6 bit NOT NULL DEFAULT 0, SpecDesc7 bit NOT NULL DEFAULT 0, SpecDesc8 bit NOT NULL DEFAULT 0, SpecDesc9 bit NOT NULL DEFAULT 0, SpecDesc10 bit NOT NULL DEFAULT 0,
    SpecDesc11 bit NOT NULL DEFAULT 0, SpecDesc12 bit NOT NULL DEFAULT 0, SpecDesc13 bit NOT NULL DEFAULT 0, SpecDesc14 bit NOT NULL DEFAULT 0, SpecDesc15 bit NOT NULL DEFAULT 0,
    -- frmGood: whether the category's goods show the feature page, the captions of its feature lists (Null: hidden), of the extra date and texts
    SpecFlag bit NULL, SpecD1 nvarchar(50) NULL, SpecD2 nvarchar(50) NULL, SpecD3 nvarchar(50) NULL, SpecD4 nvarchar(50) NULL, SpecD5 nvarchar(50) NULL,
    SpecD6 nvarchar(50) NULL, SpecD7 nvarchar(50) NULL, SpecD8 nvarchar(50) NULL, SpecD9 nvarchar(50) NULL, SpecD10 nvarchar(50) NULL,
    SpecD11 nvarchar(50) NULL, SpecD12 nvarchar(50) NULL, SpecD13 nvarchar(50) NULL, SpecD14 nvarchar(50) NULL, SpecD15 nvarchar(50) NULL,
    OtherD1C nvarchar(50) NULL, OtherT1C nvarchar(50) NULL, OtherT2C nvarchar(50) NULL, OtherT3C nvarchar(50) NULL, OtherT4C nvarchar(50) NULL,
    OtherT5C nvarchar(50) NULL, OtherT6C nvarchar(50) NULL, OtherT7C nvarchar(50) NULL, OtherT8C nvarchar(50) NULL)
GO
-- Activity/cost-center detail accounts for search code 11 (the search reads its query into a varchar(100)).
CREATE VIEW A_vwDetailCostCenter
AS
SELECT D.DetailAccCode AS SCode, D.DetailAccDesc AS SName FROM A_DetailAccIdent D JOIN A_DetailClass C ON D.DetailClass = C.ClassCode WHERE C.ClassType IN (7,14,4)
GO
INSERT INTO Z_ReportDataType (typeId, Description) VALUES (1, N'عددی')
INSERT INTO Z_ReportDataType (typeId, Description) VALUES (2, N'متنی')
INSERT INTO Z_ReportDataType (typeId, Description) VALUES (3, N'بلی/خیر')
INSERT INTO Z_ReportDataType (typeId, Description) VALUES (4, N'تاریخ')
INSERT INTO Z_ReportDataType (typeId, Description) VALUES (5, N'تاریخ متنی')
GO
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (1, 1, N'مساوی', '=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (2, 1, N'مخالف', '<>', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (3, 1, N'بزرگتر از', '>', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (4, 1, N'کوچکتر از', '<', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (5, 1, N'بزرگتر یا مساوی', '>=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (6, 1, N'کوچکتر یا مساوی', '<=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (7, 1, N'بین', 'BETWEEN', 2)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (1, 2, N'مساوی', '=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (2, 2, N'مخالف', '<>', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (8, 2, N'شامل', 'LIKE', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (1, 3, N'مساوی', '=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (1, 4, N'مساوی', '=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (3, 4, N'بعد از', '>', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (4, 4, N'قبل از', '<', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (5, 4, N'از تاریخ', '>=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (6, 4, N'تا تاریخ', '<=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (7, 4, N'بین', 'BETWEEN', 2)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (1, 5, N'مساوی', '=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (3, 5, N'بعد از', '>', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (4, 5, N'قبل از', '<', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (5, 5, N'از تاریخ', '>=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (6, 5, N'تا تاریخ', '<=', 1)
INSERT INTO Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount) VALUES (7, 5, N'بین', 'BETWEEN', 2)
GO
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (1, N'جستجوي كل', 'SELECT TotalAccCode AS SCode, TotalAccDesc AS SName FROM A_TotalAccIdent')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (2, N'جستجوي معين', 'SELECT AstAccCode AS SCode, AstAccDesc AS SName FROM A_AstAccIdent')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (3, N'جستجوي تفصيل', 'SELECT DetailAccCode AS SCode, DetailAccDesc AS SName FROM A_DetailAccIdent')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (4, N'جستجوي كالا', 'SELECT GoodCode AS SCode, GoodName AS SName FROM Good')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (6, N'جستجوی گروه منابع و مصارف', 'SELECT grpCode AS SCode, grpDesc AS SName FROM R_vwRPLeaveGroup')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (8, N'جستجوي منبع', 'SELECT RPID AS SCode, RPDsc AS SName FROM RecPayType WHERE RPCode = 1')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (9, N'جستجوي مصرف', 'SELECT RPID AS SCode, RPDsc AS SName FROM RecPayType WHERE RPCode = 2')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (10, N'جستجوي پرسنل', 'SELECT PCode AS SCode, LName AS SName FROM P_Personel')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (11, N'جستجوی فعالیت/مراکز هزینه', 'SELECT SCode, SName FROM A_vwDetailCostCenter')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (12, N'جستجوی شغل', 'SELECT JobCode AS SCode, JobDesc AS SName FROM P_vwJobs')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (13, N'جستجوی واحد', 'SELECT DepCode AS SCode, DepDesc AS SName FROM P_Chart')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (14, N'جستجوی سمت', 'SELECT idBase AS SCode, BaseDesc AS SName FROM P_Base WHERE BaseType = 22')
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (15, N'جستجوی اموال', 'SELECT AssetNo AS SCode, AssetName AS SName FROM Ast_Asset')
-- 007 frmSUseGroup's parent-group search (RPSku): the level-1 groups of sources and uses.
INSERT INTO Z_reportFieldSearch (fieldType, fieldDesc, viewSql) VALUES (120, N'جستجوي گروه پدر منابع و مصارف', 'SELECT grpCode AS SCode, grpDesc AS SName FROM R_RpGroup WHERE grpParentCode IS NULL')
GO
-- Reports the parts open by number (filter screens: the caller runs the returned SELECT) and the report tree of InvAcc.
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (303, N'تعيين محدوده حركت روي اسناد', NULL, '------', 'GoodRecDlvV', 2, 1, 0, 0, N'فیلتر رسید و حواله')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (305, N'تعيين محدوده ارزيابيها', NULL, '------', 'Ina_vuAdjustDocControl', 2, 1, 0, 0, N'فیلتر كنترل اسناد ارزيابي')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (306, N'انتخاب محدوده اسناد حسابداري انبار', NULL, '------', 'Ina_vuDocItemsBasedRD', 2, 1, 0, 0, N'فیلتر اسناد رسید و حواله')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (307, N'محدوده اسناد صورتحساب', NULL, '------', 'Ina_vuDocItemsBasedFact', 2, 1, 0, 0, N'فیلتر اسناد صورتحساب')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (313, N'اعمال فيلتر براي شمارش انبارگرداني', NULL, '------', 'dbo.Inv_fnINVVerify', 2, 2, 0, 0, N'فیلتر شمارش انبارگرداني')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (503001, N'فهرست كالاها', NULL, '\..\Indiv\', 'Good', 0, 1, 0, 0, N'كالاها با طبقه و واحد')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (503002, N'فهرست انبارها', NULL, '\..\Indiv\', 'Inventory', 0, 1, 0, 0, N'انبارها و تفصيل آنها')
GO
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 1, 'RDType', N'نوع (رسید/حواله)', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 2, 'TypeNo', N'نوع سند', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 3, 'FinancYear', N'سال مالي', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 4, 'InvCode', N'كد انبار', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 5, 'RDNo', N'شماره', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 6, 'strDate', N'تاريخ', 5, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 7, 'GoodCode', N'كد كالا', 2, 1, 1, 4)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 8, 'UserCode', N'كاربر', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (303, 9, 'idRD', N'شناسه سند', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (305, 1, 'FinancYear', N'سال مالي', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (305, 2, 'RDType', N'نوع (رسید/حواله)', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (305, 3, 'InvCode', N'كد انبار', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (305, 4, 'TypeNo', N'نوع سند', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (305, 5, 'RDNo', N'شماره', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (306, 1, 'TempDocNo', N'شماره سند', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (306, 2, 'InvCode', N'كد انبار', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (306, 3, 'RDNo', N'شماره رسید/حواله', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (306, 4, 'DetailAccCode', N'كد تفصيل', 1, 1, 1, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (307, 1, 'TempDocNo', N'شماره سند', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (307, 2, 'TypeNo', N'نوع صورتحساب', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (307, 3, 'FactNo', N'شماره صورتحساب', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (307, 4, 'DetailAccCode', N'كد تفصيل', 1, 1, 1, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (307, 5, 'TGCode', N'گروه', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (313, 1, '@FinancYear', N'سال مالي', 2, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (313, 2, '@Month', N'ماه', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (313, 3, '@InvCode', N'انبار', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (313, 4, '@GoodCode', N'كد كالا', 2, 1, 2, 4)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (313, 5, '@BatchFlag', N'سري ساخت', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503001, 1, 'GoodCode', N'كد كالا', 2, 1, 1, 4)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503001, 2, 'GoodName', N'نام كالا', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503001, 3, 'CatCode', N'طبقه', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503001, 4, 'CountUnit', N'واحد', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503002, 1, 'InvCode', N'كد انبار', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503002, 2, 'InvName', N'نام انبار', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (503002, 3, 'DetailCode', N'كد تفصيل', 1, 1, 1, 3)
GO
INSERT INTO Z_ReportFieldName (fieldName, persianName, typeId, translated)
SELECT fieldName, MIN(persianName), MIN(typeId), 1 FROM Z_ReportField WHERE fieldName NOT LIKE '@%' GROUP BY fieldName
GO
INSERT INTO Z_ReportGroup (groupId, parentId, name, systemId, GroupOrder) VALUES (1, NULL, N'گزارشهاي پايه', 3, 1)
INSERT INTO Z_ReportInGroup (groupId, reportId, ReportOrder) VALUES (1, 503001, 1)
INSERT INTO Z_ReportInGroup (groupId, reportId, ReportOrder) VALUES (1, 503002, 2)
INSERT INTO Z_ReportSys (reportId, systemId) VALUES (503001, 3)
INSERT INTO Z_ReportSys (reportId, systemId) VALUES (503002, 3)
INSERT INTO z_operation (reportId, OpCode) VALUES (503001, 9503001)
INSERT INTO z_operation (reportId, OpCode) VALUES (503002, 9503002)
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 9503001, N'فهرست كالاها')
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 9503002, N'فهرست انبارها')
INSERT INTO Z_UserAccess (OpCode, SysCode, UserTypeCode, IsRead) VALUES (9503001, 3, 1, 1)
INSERT INTO Z_UserAccess (OpCode, SysCode, UserTypeCode, IsRead) VALUES (9503002, 3, 1, 1)
GO
-- Rows the code search and the goods report find: the warehouse's detail class, a goods category and two goods.
INSERT INTO A_DetailClass (ClassCode, ClassDesc, ClassType) SELECT 1, N'انبارها', 1 WHERE NOT EXISTS (SELECT 1 FROM A_DetailClass WHERE ClassCode = 1)
INSERT INTO A_DetailClass (ClassCode, ClassDesc, ClassType) SELECT 26, N'بانكها', 26 WHERE NOT EXISTS (SELECT 1 FROM A_DetailClass WHERE ClassCode = 26)
INSERT INTO GoodCategory (CatCode, CatName, CatType, CatclassCode) SELECT 1, N'مواد اوليه', 1, 1 WHERE NOT EXISTS (SELECT 1 FROM GoodCategory WHERE CatCode = 1)
INSERT INTO Good (GoodCode, GoodName, CatCode, CountUnit) SELECT N'1001', N'پيچ فولادي', 1, N'عدد' WHERE NOT EXISTS (SELECT 1 FROM Good WHERE GoodCode = N'1001')
INSERT INTO Good (GoodCode, GoodName, CatCode, CountUnit) SELECT N'1002', N'مهره فولادي', 1, N'عدد' WHERE NOT EXISTS (SELECT 1 FROM Good WHERE GoodCode = N'1002')
GO
-- The year before, so the active-year choice (frmFinancYearSelect) has two years to offer.
INSERT INTO A_FinancYearInf (FinancYear, StartDate, EndDate, FinancRow, closeFlag) SELECT N'1404', 19725, 20089, 1404, 0 WHERE NOT EXISTS (SELECT 1 FROM A_FinancYearInf WHERE FinancYear = N'1404')
GO
-- Reports 012_Mali opens by number (trial balances, ledger books, voucher filter).
-- Trial balance of one level (@Level 1 general, 2 subsidiary, 3 detail, 4 cost centre; reports 520004/6/8/10): debit and credit sums of the
-- lines in the date and voucher-number ranges, and their remains. @DocType -1 takes every voucher, 0 the permanent ones; NULL bounds are open.
CREATE FUNCTION dbo.A_fnRepBalance (@Level int, @FDate int, @TDate int, @DocType int, @FTotAccCode int, @TTotAccCode int, @FAstAcc int, @TAstAcc int,
    @FDetailCode int, @ToDetailCode int, @FCostCenter int, @ToCostCenter int, @Num1 int, @Num2 int)
RETURNS TABLE
AS
RETURN (
SELECT B.AccCode, B.AccDesc, B.DebtPrice, B.CredPrice,
    CASE WHEN B.DebtPrice > B.CredPrice THEN B.DebtPrice - B.CredPrice ELSE 0 END AS RemainDebt,
    CASE WHEN B.CredPrice > B.DebtPrice THEN B.CredPrice - B.DebtPrice ELSE 0 END AS RemainCred
FROM (SELECT CASE @Level WHEN 1 THEN V.TotalAccCode WHEN 2 THEN V.AstAccCode WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END AS AccCode,
        CASE @Level WHEN 1 THEN T.TotalAccDesc WHEN 2 THEN A.AstAccDesc WHEN 3 THEN D1.DetailAccDesc ELSE D2.DetailAccDesc END AS AccDesc,
        SUM(V.DebtPrice) AS DebtPrice, SUM(V.CredPrice) AS CredPrice
    FROM A_vwAccItems V LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = V.TotalAccCode LEFT JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
        LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = V.DetailAccCode LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = V.DetailAccCode2
    WHERE V.DocDate BETWEEN ISNULL(@FDate, 0) AND ISNULL(@TDate, 2147483647) AND (ISNULL(@DocType, -1) = -1 OR V.AlDocNo > 0)
        AND V.TempDocNo BETWEEN ISNULL(@Num1, 0) AND ISNULL(@Num2, 2147483647)
        AND V.TotalAccCode BETWEEN ISNULL(@FTotAccCode, 0) AND ISNULL(@TTotAccCode, 2147483647) AND V.AstAccCode BETWEEN ISNULL(@FAstAcc, 0) AND ISNULL(@TAstAcc, 2147483647)
        AND ISNULL(V.DetailAccCode, 0) BETWEEN ISNULL(@FDetailCode, 0) AND ISNULL(@ToDetailCode, 2147483647)
        AND ISNULL(V.DetailAccCode2, 0) BETWEEN ISNULL(@FCostCenter, 0) AND ISNULL(@ToCostCenter, 2147483647)
        AND (@Level < 3 OR ISNULL(CASE @Level WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END, 0) > 0)
    GROUP BY CASE @Level WHEN 1 THEN V.TotalAccCode WHEN 2 THEN V.AstAccCode WHEN 3 THEN V.DetailAccCode ELSE V.DetailAccCode2 END,
        CASE @Level WHEN 1 THEN T.TotalAccDesc WHEN 2 THEN A.AstAccDesc WHEN 3 THEN D1.DetailAccDesc ELSE D2.DetailAccDesc END) B
)
GO
-- Ledger books (520014 general, 520013 subsidiary, 520025 detail): the voucher lines in the ranges, as the balance function takes them.
CREATE FUNCTION dbo.A_fnRepLedger (@FinancYear nvarchar(4), @Date1 int, @Date2 int, @DocType int, @TotCode1 int, @TotCode2 int, @AstCode1 int, @AstCode2 int,
    @DetCode1 int, @DetCode2 int, @FCostCenter int, @ToCostCenter int, @num1 int, @num2 int)
RETURNS TABLE
AS
RETURN (
SELECT V.FinancYear, V.TempDocNo, V.AlDocNo, V.DocDate, D.strDocDate, V.TotalAccCode, T.TotalAccDesc, V.AstAccCode, A.AstAccDesc,
    V.DetailAccCode, D1.DetailAccDesc, V.DetailAccCode2, V.ArticleDesc, V.DebtPrice, V.CredPrice
FROM A_vwAccItems V INNER JOIN A_AccDocuments D ON D.FinancYear = V.FinancYear AND D.TempDocNo = V.TempDocNo
    LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = V.TotalAccCode LEFT JOIN A_AstAccIdent A ON A.AstAccCode = V.AstAccCode
    LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = V.DetailAccCode
WHERE (@FinancYear IS NULL OR V.FinancYear = @FinancYear) AND V.DocDate BETWEEN ISNULL(@Date1, 0) AND ISNULL(@Date2, 2147483647)
    AND (ISNULL(@DocType, -1) = -1 OR V.AlDocNo > 0) AND V.TempDocNo BETWEEN ISNULL(@num1, 0) AND ISNULL(@num2, 2147483647)
    AND V.TotalAccCode BETWEEN ISNULL(@TotCode1, 0) AND ISNULL(@TotCode2, 2147483647) AND V.AstAccCode BETWEEN ISNULL(@AstCode1, 0) AND ISNULL(@AstCode2, 2147483647)
    AND ISNULL(V.DetailAccCode, 0) BETWEEN ISNULL(@DetCode1, 0) AND ISNULL(@DetCode2, 2147483647)
    AND ISNULL(V.DetailAccCode2, 0) BETWEEN ISNULL(@FCostCenter, 0) AND ISNULL(@ToCostCenter, 2147483647)
)
GO
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520004, N'تراز كل', N'AR520004.rpt', '\A\', 'dbo.A_fnRepBalance', 2, 2, 0, 0, N'تراز حسابهاي كل')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520006, N'تراز معين', N'AR520006.rpt', '\A\', 'dbo.A_fnRepBalance', 2, 2, 0, 0, N'تراز حسابهاي معين')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520008, N'تراز تفصيل', N'AR520008.rpt', '\A\', 'dbo.A_fnRepBalance', 2, 2, 0, 0, N'تراز حسابهاي تفصيل')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520010, N'تراز مركز فعاليت', N'AR520010.rpt', '\A\', 'dbo.A_fnRepBalance', 2, 2, 0, 0, N'تراز مراكز فعاليت')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520013, N'دفتر معين', N'AR520013.rpt', '\A\', 'dbo.A_fnRepLedger', 2, 2, 0, 0, N'گردش حسابهاي معين')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520014, N'دفتر كل', N'AR520014.rpt', '\A\', 'dbo.A_fnRepLedger', 2, 2, 0, 0, N'گردش حسابهاي كل')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (520025, N'دفتر تفصيل', N'AR520025.rpt', '\A\', 'dbo.A_fnRepLedger', 2, 2, 0, 0, N'گردش حسابهاي تفصيل')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (311, N'فيلتر سندها', NULL, '------', 'A_vwAccDocuments', 2, 1, 0, 0, N'محدوده مرور اسناد حسابداري')
GO
-- The parameters in the functions' order; @Level is fixed per report. AccCode / DocDate, TempDocNo order the rows.
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultValue, defaultOperatorId, fieldClass, searchFieldType, FixeDefault) VALUES (520004, 1, '@Level', N'سطح تراز', 1, '1', 1, 2, NULL, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 2, '@FDate', N'از تاريخ', 4, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 3, '@TDate', N'تا تاريخ', 4, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 4, '@DocType', N'نوع سند (-1 همه، 0 دائم)', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 5, '@FTotAccCode', N'از حساب كل', 1, 1, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 6, '@TTotAccCode', N'تا حساب كل', 1, 1, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 7, '@FAstAcc', N'از حساب معين', 1, 1, 2, 2)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 8, '@TAstAcc', N'تا حساب معين', 1, 1, 2, 2)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 9, '@FDetailCode', N'از تفصيل', 1, 1, 2, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 10, '@ToDetailCode', N'تا تفصيل', 1, 1, 2, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 11, '@FCostCenter', N'از مركز فعاليت', 1, 1, 2, 11)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 12, '@ToCostCenter', N'تا مركز فعاليت', 1, 1, 2, 11)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 13, '@Num1', N'از شماره سند', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520004, 14, '@Num2', N'تا شماره سند', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, orderNo, orderType) VALUES (520004, 15, 'AccCode', N'كد حساب', 1, 1, 1, 1, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass) VALUES (520004, 16, 'AccDesc', N'شرح حساب', 2, 8, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 1, '@FinancYear', N'سال مالي', 2, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 2, '@Date1', N'از تاريخ', 4, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 3, '@Date2', N'تا تاريخ', 4, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 4, '@DocType', N'نوع سند (-1 همه، 0 دائم)', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 5, '@TotCode1', N'از حساب كل', 1, 1, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 6, '@TotCode2', N'تا حساب كل', 1, 1, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 7, '@AstCode1', N'از حساب معين', 1, 1, 2, 2)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 8, '@AstCode2', N'تا حساب معين', 1, 1, 2, 2)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 9, '@DetCode1', N'از تفصيل', 1, 1, 2, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 10, '@DetCode2', N'تا تفصيل', 1, 1, 2, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 11, '@FCostCenter', N'از مركز فعاليت', 1, 1, 2, 11)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 12, '@ToCostCenter', N'تا مركز فعاليت', 1, 1, 2, 11)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 13, '@num1', N'از شماره سند', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (520014, 14, '@num2', N'تا شماره سند', 1, 1, 2, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, orderNo, orderType) VALUES (520014, 15, 'DocDate', N'تاريخ', 4, 7, 1, 1, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, orderNo, orderType) VALUES (520014, 16, 'TempDocNo', N'شماره سند', 1, 7, 1, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass) VALUES (520014, 17, 'ArticleDesc', N'شرح آرتيكل', 2, 8, 1)
GO
-- The other balance levels and ledger books take the same fields.
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultValue, defaultOperatorId, fieldClass, searchFieldType, FixeDefault, orderNo, orderType)
SELECT R.id, F.sequence, F.fieldName, F.persianName, F.typeId, CASE WHEN F.fieldName = '@Level' THEN R.lvl END, F.defaultOperatorId, F.fieldClass, F.searchFieldType, F.FixeDefault, F.orderNo, F.orderType
FROM Z_ReportField F JOIN (SELECT 520006 AS id, '2' AS lvl, 520004 AS src UNION ALL SELECT 520008, '3', 520004 UNION ALL SELECT 520010, '4', 520004
    UNION ALL SELECT 520013, NULL, 520014 UNION ALL SELECT 520025, NULL, 520014) R ON R.src = F.reportId
GO
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 1, 'FinancYear', N'سال مالي', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 2, 'TempDocNo', N'شماره سند', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 3, 'AlDocNo', N'شماره دائم', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 4, 'DocDate', N'تاريخ', 4, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 5, 'DocDesc', N'شرح سند', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 6, 'AstAccCode', N'كد معين', 1, 1, 1, 2)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 7, 'DetailAccCode', N'كد تفصيل', 1, 1, 1, 3)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 8, 'ArticleDesc', N'شرح آرتيكل', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 9, 'DebtPrice', N'مبلغ بدهكار', 1, 5, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (311, 10, 'CredPrice', N'مبلغ بستانكار', 1, 5, 1, NULL)
GO
INSERT INTO Z_ReportFieldName (fieldName, persianName, typeId, translated)
SELECT fieldName, MIN(persianName), MIN(typeId), 1 FROM Z_ReportField
WHERE reportId IN (311, 520004, 520014) AND fieldName NOT LIKE '@%' AND fieldName NOT IN (SELECT fieldName FROM Z_ReportFieldName) GROUP BY fieldName
GO
-- Subsidiary ledger (frmObsrvIntAsstant) and detail ledger (frmObsrvIntDetail, @StrSDate is the start date as text): the account's lines
-- in date and voucher order; DocNo is the temporary number with @DocType -1, else the permanent one.
CREATE PROCEDURE A_BalAst @AstAccCode int, @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @FromCost int = NULL, @ToCost int = NULL
AS
SELECT CASE WHEN @DocType = -1 THEN L.TempDocNo ELSE L.AlDocNo END AS DocNo, L.strDocDate AS StrDocDate, L.DetailAccCode, L.DetailAccDesc, L.ArticleDesc, L.DebtPrice, L.CredPrice
FROM dbo.A_fnRepLedger(@FinancYear, @FDate, @TDate, @DocType, NULL, NULL, @AstAccCode, @AstAccCode, NULL, NULL, @FromCost, @ToCost, NULL, NULL) L
ORDER BY L.DocDate, L.TempDocNo
GO
CREATE PROCEDURE AF18_P1 @AstAccCode int, @DetailAccCode int, @FinancYear nvarchar(4), @FDate int, @TDate int, @DocType int, @StrSDate nvarchar(10) = NULL,
    @FromCost int = NULL, @ToCost int = NULL
AS
SELECT CASE WHEN @DocType = -1 THEN L.TempDocNo ELSE L.AlDocNo END AS DocNo, L.strDocDate AS StrDocDate, L.ArticleDesc, L.DebtPrice, L.CredPrice
FROM dbo.A_fnRepLedger(@FinancYear, @FDate, @TDate, @DocType, NULL, NULL, @AstAccCode, @AstAccCode, @DetailAccCode, @DetailAccCode, @FromCost, @ToCost, NULL, NULL) L
ORDER BY L.DocDate, L.TempDocNo
GO
-- (end of Mali reports)

-- Reports 008_Buy and 006_Sale open by number.
-- 597001: filter of the sales circulars (frmCircular); the caller reads the ids of its own kind (Aid count award, ARid
-- rial award, CAid credit days) from the returned SELECT, so the other kinds' ids are 0 (no circular has id 0).
CREATE VIEW GoodCircularV
AS
SELECT 1 AS CircularKind, H.AId AS Aid, 0 AS ARid, 0 AS CAid, H.InDate, H.FromDate, H.ToDate, H.InvClass, H.Aref, D.GoodCode, G.GoodName, D.gcount, D.gaward
FROM GoodAwardH H JOIN GoodAward D ON D.AId = H.AId LEFT JOIN Good G ON G.GoodCode = D.GoodCode
UNION ALL
SELECT 2, 0, H.AId, 0, H.InDate, H.FromDate, H.ToDate, H.InvClass, H.Aref, D.GoodCode, G.GoodName, D.gcount, D.gaward
FROM GoodAwardRH H JOIN GoodAwardR D ON D.AId = H.AId LEFT JOIN Good G ON G.GoodCode = D.GoodCode
UNION ALL
SELECT 3, 0, 0, H.AId, H.InDate, H.FromDate, H.ToDate, H.InvClass, H.Aref, D.GoodCode, G.GoodName, D.gcount, D.gaward
FROM GoodCreditH H JOIN GoodCredit D ON D.AId = H.AId LEFT JOIN Good G ON G.GoodCode = D.GoodCode
GO
-- 970007: the goods distribution sheet (Sale frmDist): the goods of the distributed sale invoices (FactDeliveries),
-- DistDate the day number (as DtoN) of the distribution date.
CREATE VIEW Sal_vuDistSheet
AS
SELECT FD.FinancYear, F.InvCode, DATEDIFF(day, '1971-03-20', FD.StrDate) AS DistDate, FD.Sender, FD.receiver, FD.idFact AS FactNo,
       D1.DetailAccDesc AS CustomerName, I.GoodCode, G.GoodName, G.CountUnit, I.Amount, I.FactRowId, FD.STATUS AS Status
FROM FactDeliveries FD
JOIN Fact F ON F.TypeNo = FD.TypeNo AND F.FinancYear = FD.FinancYear AND F.FactNo = FD.idFact
JOIN FactItem1 I ON I.TypeNo = F.TypeNo AND I.FinancYear = F.FinancYear AND I.FactNo = F.FactNo
LEFT JOIN Good G ON G.GoodCode = I.GoodCode
LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = F.DetailCode1
WHERE FD.TypeNo = 12
GO
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (597001, N'تعيين محدوده بخشنامه هاي فروش', NULL, '------', 'GoodCircularV', 2, 1, 0, 0, N'فیلتر بخشنامه هاي جايزه و فرجه')
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (970007, N'برگه توزيع كالا', NULL, '\..\Indiv\', 'Sal_vuDistSheet', 0, 1, 0, 0, N'كالاهاي فاكتورهاي توزيع شده')
GO
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 1, 'InDate', N'تاريخ بخشنامه', 4, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 2, 'FromDate', N'تاريخ شروع', 4, 5, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 3, 'ToDate', N'تاريخ پايان', 4, 6, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 4, 'InvClass', N'گروه شعب', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 5, 'Aref', N'عطف', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 6, 'GoodCode', N'كد كالا', 2, 1, 1, 4)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (597001, 7, 'GoodName', N'نام كالا', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 1, 'FinancYear', N'سال مالي', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 2, 'InvCode', N'كد انبار', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 3, 'DistDate', N'تاريخ توزيع', 4, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 4, 'Sender', N'تحويل دهنده', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 5, 'receiver', N'تحويل گيرنده', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType, orderNo, orderType) VALUES (970007, 6, 'FactNo', N'شماره فاكتور', 1, 7, 1, NULL, 1, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 7, 'CustomerName', N'مشتري', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType, orderNo, orderType) VALUES (970007, 8, 'GoodCode', N'كد كالا', 2, 1, 1, 4, 2, 1)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 9, 'GoodName', N'نام كالا', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 10, 'CountUnit', N'واحد', 2, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (970007, 11, 'Amount', N'مقدار', 1, 5, 1, NULL)
GO
INSERT INTO Z_ReportFieldName (fieldName, persianName, typeId, translated)
SELECT fieldName, MIN(persianName), MIN(typeId), 1 FROM Z_ReportField F WHERE reportId IN (597001, 970007)
AND NOT EXISTS (SELECT 1 FROM Z_ReportFieldName N WHERE N.fieldName = F.fieldName) GROUP BY fieldName
INSERT INTO z_operation (reportId, OpCode) VALUES (970007, 9970007)
INSERT INTO Z_OpSys (SysCode, OpCode, OpDesc) VALUES (3, 9970007, N'برگه توزيع كالا')
INSERT INTO Z_UserAccess (OpCode, SysCode, UserTypeCode, IsRead) VALUES (9970007, 3, 1, 1)
GO
-- (end of Buy and Sale reports)
-- 006 distribution
-- A datetime as its Persian date text "yyyy/mm/dd" (day 1 is 1971-03-21); frmDist shows the distribution date with it.
CREATE FUNCTION dbo.MtoS (@D datetime)
RETURNS nvarchar(10)
AS
BEGIN
    RETURN dbo.NtoD(DATEDIFF(day, '19710320', @D))
END
GO
-- 501035: the distribution list of sale invoices that Inv and Sale frmDist print for the invoices they show (TypeNo, FinancYear, FactNo).
CREATE VIEW Sal_vuFactDist
AS
SELECT F.TypeNo, F.FinancYear, F.FactNo, F.StrDate, F.InvCode, F.DetailCode1, D1.DetailAccDesc AS CustomerName, D2.DetailAccDesc AS VisitorName,
       F.FactPrice, CP.DistPath, ISNULL(FD.STATUS, 4) AS Status, dbo.MtoS(FD.StrDate) AS DistDate, FD.Sender, FD.receiver
FROM Fact F
LEFT JOIN FactDeliveries FD ON FD.TypeNo = F.TypeNo AND FD.FinancYear = F.FinancYear AND FD.idFact = F.FactNo
LEFT JOIN A_DetailAccIdent D1 ON D1.DetailAccCode = F.DetailCode1
LEFT JOIN A_DetailAccIdent D2 ON D2.DetailAccCode = F.DetailCode2
LEFT JOIN CompanyPersonIdent CP ON CP.CompanyCode = F.DetailCode1
GO
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, viewAlias, indivFlag, viewClass, Status, suppDetail, Description) VALUES (501035, N'وضعيت توزيع فاكتورهاي فروش', '501035.rpt', '\..\Indiv\', 'Sal_vuFactDist', 'V', 0, 1, 0, 0, N'فاكتورهاي فروش با مسير، تاريخ، تحويل دهنده و تحويل گيرنده توزيع')
GO
-- 600103: the staff range of Personel's automatic orders (frmAutoSalaryOrder); the caller appends the WHERE of the returned SELECT
-- to its INSERT from p_vwAutoSalaryOrder_V1 and reads pCode from the SELECT.
INSERT INTO Z_Report (reportId, reportName, fileName, path, viewName, indivFlag, viewClass, Status, suppDetail, Description) VALUES (600103, N'تعيين محدوده احكام خودكار', NULL, '------', 'p_vwAutoSalaryOrder_V1', 2, 1, 0, 0, N'فیلتر كاركنان احكام خودكار')
GO
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 1, 'pCode', N'كد پرسنلي', 1, 7, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 2, 'Fname', N'نام', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 3, 'Lname', N'نام خانوادگي', 2, 8, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 4, 'CostCode', N'مركز هزينه', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 5, 'DepId', N'واحد سازماني', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 6, 'AstGroupCode', N'گروه هزينه', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 7, 'EmpType', N'نوع استخدام', 1, 1, 1, NULL)
INSERT INTO Z_ReportField (reportId, sequence, fieldName, persianName, typeId, defaultOperatorId, fieldClass, searchFieldType) VALUES (600103, 8, 'SalaryType', N'نوع حقوق', 1, 1, 1, NULL)
GO
INSERT INTO Z_ReportFieldName (fieldName, persianName, typeId, translated)
SELECT fieldName, MIN(persianName), MIN(typeId), 1 FROM Z_ReportField F WHERE reportId = 600103
AND NOT EXISTS (SELECT 1 FROM Z_ReportFieldName N WHERE N.fieldName = F.fieldName) GROUP BY fieldName
GO
