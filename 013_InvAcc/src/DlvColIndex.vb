''' <summary>Column indexes of frmGoodInOut.vsfGoodList (the same columns as its col* constants).</summary>
Friend Enum DlvColIndex
    TypeNo = 1
    FinancYear = 2
    BaseNo = 3
    ItemRow = 4
    GoodCode = 5
    GoodName = 6
    BatchNo = 7
    BatchYear = 8
    strEXpireDate = 9
    lbstock = 10
    InvoiceVAmount = 11
    invoiceNo = 13
    Price = 17
    Prodgoodcode = 18
    Prodbatchno = 19
    Prodbatchyear = 20
    RowDesc = 23
    int_MRUID = 24
    ItemRowBase = 26
    GoodCodeOLD = 28
End Enum
