-- InvAcc (013): kinds of automatic vouchers (the archive viewer frmDataView and the voucher screens name a voucher's DocOpCode by them).
CREATE TABLE BaseDoc (
    OpCode int NOT NULL PRIMARY KEY,
    DocDesc nvarchar(200) NOT NULL,
    sysId smallint NULL,
    DocFlag bit NOT NULL DEFAULT 0
)
GO
