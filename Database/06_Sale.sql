-- Sale (006): customer sets, unit price lists per detail group, receipt/payment photos.
-- S_CompanySets: grids take its columns in order (SetID, SetDesc, IntroductionDate).
CREATE TABLE S_CompanySets (
    SetID int NOT NULL PRIMARY KEY,
    SetDesc nvarchar(200) NULL,
    IntroductionDate nvarchar(10) NULL
)
GO
-- Fee of a good for a detail group (A_detailGroup.GroupId) from an executive date on.
CREATE TABLE G_DetailGroupGoodFee (
    groupId int NOT NULL,
    GoodCode nvarchar(30) NOT NULL,
    ExecutivDate int NOT NULL DEFAULT 0,
    strExecutivDate nvarchar(10) NULL,
    Fee float NULL,
    PRIMARY KEY (groupId, GoodCode, ExecutivDate)
)
GO
-- The goods of a category (0 = all) for the detail group with code @GroupCode, each with its latest fee
-- (Good.SaleFee when none); oldFee lets frmUnitPricing save only the fees the user changed.
CREATE PROCEDURE dbo.Sal_spUnitPricing @GroupCode int, @CatCode int
AS
SELECT DG.GroupId, DG.groupname, G.GoodCode, G.GoodName, ISNULL(F.Fee, G.SaleFee) AS Fee, F.strExecutivDate, F.ExecutivDate,
       G.CatCode, ISNULL(F.Fee, G.SaleFee) AS oldFee
FROM A_detailGroup DG
CROSS JOIN Good G
LEFT JOIN G_DetailGroupGoodFee F ON F.groupId = DG.GroupId AND F.GoodCode = G.GoodCode
     AND F.ExecutivDate = (SELECT MAX(X.ExecutivDate) FROM G_DetailGroupGoodFee X WHERE X.groupId = DG.GroupId AND X.GoodCode = G.GoodCode)
WHERE DG.groupCode = @GroupCode AND (@CatCode = 0 OR G.CatCode = @CatCode)
ORDER BY G.CatCode, G.GoodCode
GO
-- The saved price lists: one row per detail group and executive date.
CREATE PROCEDURE dbo.sal_vuUnitPricingDetail
AS
SELECT DISTINCT DG.groupCode AS GCode, DG.groupname AS GName, F.strExecutivDate AS StrDate, F.groupId AS idCode, F.ExecutivDate
FROM G_DetailGroupGoodFee F
JOIN A_detailGroup DG ON DG.GroupId = F.groupId
ORDER BY F.ExecutivDate DESC, DG.groupCode
GO
-- One saved price list (group @GroupId, date @StrDate) in the shape of Sal_spUnitPricing.
CREATE PROCEDURE dbo.Sal_spUnitPricingfromDetail @GroupId int, @GroupName nvarchar(200), @StrDate nvarchar(10)
AS
SELECT F.groupId AS GroupId, @GroupName AS groupname, F.GoodCode, G.GoodName, F.Fee, F.strExecutivDate, F.ExecutivDate, G.CatCode, F.Fee AS oldFee
FROM G_DetailGroupGoodFee F
JOIN Good G ON G.GoodCode = F.GoodCode
WHERE F.groupId = @GroupId AND F.strExecutivDate = @StrDate
ORDER BY G.CatCode, F.GoodCode
GO
-- Scanned or loaded picture of a receipt/payment (RecPay.idRP).
CREATE TABLE R_RPPhoto (
    idRP int NOT NULL PRIMARY KEY,
    Photo image NULL
)
GO
-- Stores a picture for row @PCode of @TableName: @UpdateFlag = 1 replaces the existing one, 0 inserts it.
CREATE PROCEDURE dbo.SaveImageBarcode @PCode int, @Photo image, @UpdateFlag bit, @TableName varchar(5000)
AS
BEGIN
    IF @TableName = 'R_RPPhoto'
    BEGIN
        IF @UpdateFlag = 1
            UPDATE R_RPPhoto SET Photo = @Photo WHERE idRP = @PCode
        ELSE
            INSERT INTO R_RPPhoto (idRP, Photo) VALUES (@PCode, @Photo)
    END
END
GO
