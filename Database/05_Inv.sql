-- Inv (005) and Sale (006) distribution screens (frmDist): delivery state of each sale invoice (TypeNo 12).
CREATE TABLE FactDeliveries (
    TypeNo smallint NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    idFact int NOT NULL,
    STATUS smallint NULL,
    StrDate datetime NULL,
    latitude float NULL,
    longitude float NULL,
    receiver nvarchar(100) NULL,
    visitor int NULL,
    rejectReason nvarchar(200) NULL,
    cashDelivery bit NULL,
    invCode smallint NULL,
    rewardNo int NULL,
    SIGN nvarchar(max) NULL,
    SmsStatus bit NULL,
    TimeSend nvarchar(10) NULL,
    DeliverNumber nvarchar(50) NULL,
    HasReject bit NULL,
    CompeletDeliver bit NULL,
    Descreption nvarchar(400) NULL,
    LocationStatus smallint NULL,
    Sender nvarchar(100) NULL,
    HasAccounting bit NULL,
    PRIMARY KEY (TypeNo, FinancYear, idFact)
)
GO
-- Distribution runs per year and branch; frmDist reads the last number.
CREATE TABLE Distribute (
    id int NOT NULL,
    FinancYear nvarchar(4) NOT NULL,
    InvCode smallint NOT NULL,
    PRIMARY KEY (id, FinancYear, InvCode)
)
GO
-- Supply sources of goods edited in frmFormula (its grid takes the columns by name; ID is typed by the user).
CREATE TABLE I_GoodSource (
    ID int NOT NULL PRIMARY KEY,
    description nvarchar(200) NULL,
    PreparWeek float NULL,
    AddPreparWeek float NULL,
    cof float NULL,
    PrepareDif float NULL
)
GO
