''' <summary>
''' For the good in GoodCode, lists the records with CompFlag 0 and LogicStock -1 or +1 dated before
''' the cutoff of the open logical stock form, then totals them. Loading fills two grids from the
''' same joined source and sums their amount and comp columns into four labels.
''' </summary>
Friend Class frmDetaiLogicStock
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Must be set before the form loads, because it filters both queries.
    ''' </summary>
    Public GoodCode As String

    Const AmountIndex As Integer = 4
    Const CompIndex As Integer = 5

    Private Sub frmDetaiLogicStock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        JMPUB.Tools.CFP(Me)
        Dim i, j, k, l, m As Integer
        Dim SqlString, p1 As String, flag As Boolean
        Me.Text = Me.Text & "'" & Me.GoodCode & "'"
        Me.txtGoodCode.Text = Me.GoodCode
        ' The logical stock form must already be open, since both queries read its StrDate.
        Dim LogicalStockForm As frmLogicalStock = CType(Application.OpenForms("frmLogicalStock"), frmLogicalStock)
        SqlString = "GoodRDBaseV INNER JOIN BaseType ON GoodRDBaseV.TypeNo=BaseType.TypeNo"
        ' Doubling single quotes keeps the code a string literal. Rows are strictly before the
        ' cutoff, newest first.
        flag = JMPUB.Tools.ReportFGOLE(SqlString, fgStockSub, "GoodCode='" & Replace(Trim(Me.GoodCode), "'", "''") & "' AND " & "CompFlag = 0 " & " AND LogicStock=" & "-1" & " AND BaseDate<" & JMPUB.DateConvert.DtoN(LogicalStockForm.StrDate) & " ORDER BY BaseDate DESC", False, True, False, -1, 1, Nothing, "")
        ' A failed query ends loading, so no totals are written.
        If Not flag Then Exit Sub
        p1 = "GoodRDBaseV INNER JOIN BaseType ON GoodRDBaseV.TypeNo=BaseType.TypeNo"
        flag = JMPUB.Tools.ReportFGOLE(p1, fgStockAdd, "GoodCode='" & Replace(Trim(Me.GoodCode), "'", "''") & "' AND " & "CompFlag = 0 " & " AND LogicStock=" & "+1" & " AND BaseDate<" & JMPUB.DateConvert.DtoN(LogicalStockForm.StrDate) & " ORDER BY BaseDate DESC", False, True, False, -1, 1, Nothing, "")
        If Not flag Then Exit Sub
        l = 0 : k = 0
        ' Row 0 is the header and is skipped. l and k total the -1 grid, and j and m total the +1
        ' grid.
        For i = 1 To fgStockSub.Rows - 1
            l = l + fgStockSub.TextMatrix(i, AmountIndex)
            k = k + fgStockSub.TextMatrix(i, CompIndex)
        Next i
        j = 0 : m = 0
        For i = 1 To fgStockAdd.Rows - 1
            j = j + fgStockAdd.TextMatrix(i, AmountIndex)
            m = m + fgStockAdd.TextMatrix(i, CompIndex)
        Next i
        SumAmountAdd.Text = CStr(j)
        SumAmountSub.Text = CStr(l)
        SumCompAdd.Text = CStr(m)
        SumCompSub.Text = CStr(k)
    End Sub
End Class
