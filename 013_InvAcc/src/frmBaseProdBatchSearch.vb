' Modal search dialog for production base and batch records of one type number, whose chosen row
' is handed back through Dsc_Srch. A caller runs outcall, which stores the type number, labels the
' grid and shows the form modally. The search button builds a filter from the inputs, queries
' GoodRDBaseV_01 and fills PBflexg. OK copies the current row's year, base number and batch number
' into Dsc_Srch before closing, while Cancel zeroes the year and base number. outcall must run
' before a search, because the filter always begins with the stored typeNo.
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Friend Class frmBaseProdBatchSearch
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Holds the last search result that cmdSrch_Click loads into the grid.
    ''' </summary>
    Dim ProdRS As DataTable
    Dim strFilter As String
    ''' <summary>
    ''' Set only by outcall and used as the first clause of every search filter.
    ''' </summary>
    Dim typeNo As Short

    ''' <summary>
    ''' Grid column positions. They match the literal indices 1 to 6 used with TextMatrix below.
    ''' </summary>
    Private Const colFinancYear As Short = 1
    Private Const colRDBaseNo As Short = 2
    Private Const colProdcode As Short = 3
    Private Const colBatchyear As Short = 4
    Private Const colBatchNo As Short = 5
    Private Const colDetailDesc As Short = 6

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Zero year and base number tell the caller that nothing was chosen.
        Dsc_Srch.ProdFinancyear = 0
        Dsc_Srch.ProdRDBaseno = 0
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' PBflexg_Click has no Handles clause, so this call is where the current row is copied
        ' out.
        PBflexg_Click(PBflexg, New System.EventArgs())
        Me.Close()
    End Sub

    Private Sub cmdSrch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSrch.Click
        strFilter = ""
        ProdRS = New DataTable
        ' Starting with the TypeNo clause means each optional clause below can simply begin with
        ' AND. For example, typeNo 3, code ABC and batch "12x" give "TypeNo = 3 And Prodgoodcode =
        ' 'ABC' And Prodbatchno =12".
        strFilter = "TypeNo = " & typeNo
        PBflexg.set_TextMatrix(0, 2, "شماره مبنا")
        PBflexg.set_TextMatrix(0, 3, "كد محصول")

        ' The year goes into the filter unquoted, so it is added only when the text is numeric.
        If TxtPbachYear.Text <> "" And IsNumeric(TxtPbachYear.Text) Then
            strFilter = strFilter & " AND ProdBatchyear =" & TxtPbachYear.Text
        End If
        If TxtProdeCode.Text <> "" Then
            ' Doubling single quotes keeps a code that contains an apostrophe a valid quoted
            ' literal.
            strFilter = strFilter & " And Prodgoodcode = '" & Replace(TxtProdeCode.Text, "'", "''") & "'"
        End If
        If TxtPBatchNo.Text <> "" Then
            ' Val reads only the leading number, so "12x" becomes 12 and text that is not a number
            ' becomes 0.
            strFilter = strFilter & " And Prodbatchno =" & Val(Trim(TxtPBatchNo.Text))
        End If
        If txtDetailcode1.Text <> "" Then
            strFilter = strFilter & " And Detailcode1 =" & Val(Trim(txtDetailcode1.Text))
        End If
        ' Both checked and indeterminate states add the CompFlag = 0 restriction.
        If ChkActive.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            strFilter = strFilter & " And CompFlag = 0 "
        End If
        ProdRS = SQLLib.UseX("GoodRDBaseV_01", strFilter & " order By TypeNo, FinancYear, RDBaseNo", Nothing, "", 0, 200, False, 3600)
        If ProdRS.Rows.Count = 0 Then
            MsgBox("ركوردي يافت نشد", vbExclamation)
            ' With no match, the grid keeps the header plus one blank row. Focus returns to the
            ' product code with its text selected, ready to retype.
            PBflexg.Rows = 2
            PBflexg.set_TextMatrix(1, 1, "")
            PBflexg.set_TextMatrix(1, 2, "")
            PBflexg.set_TextMatrix(1, 3, "")
            PBflexg.set_TextMatrix(1, 4, "")
            PBflexg.set_TextMatrix(1, 5, "")
            PBflexg.set_TextMatrix(1, 6, "")
            TxtProdeCode.Focus()
            TxtProdeCode.SelectionStart = 0
            TxtProdeCode.SelectionLength = Len(TxtProdeCode.Text)
            ProdRS.Dispose()
        Else
            ' Row 0 is the header, so data rows start at 1, and column 0 shows a 1-based sequence
            ' number.
            PBflexg.Rows = ProdRS.Rows.Count + 1
            Dim I As Short = 1
            For Each r As DataRow In ProdRS.Rows
                PBflexg.set_TextMatrix(I, 0, I)
                PBflexg.set_TextMatrix(I, 1, Tools.NullCheck(Trim(r("Financyear")), ""))
                PBflexg.set_TextMatrix(I, 2, Tools.NullCheck(r("RDBaseNo"), ""))
                PBflexg.set_TextMatrix(I, 3, Tools.NullCheck(r("Prodgoodcode"), ""))
                PBflexg.set_TextMatrix(I, 4, Tools.NullCheck(r("prodbatchyear"), ""))
                PBflexg.set_TextMatrix(I, 5, Tools.NullCheck(r("ProdBatchNo"), ""))
                PBflexg.set_TextMatrix(I, 6, Tools.NullCheck(r("DetailDesc1"), ""))
                I = I + 1
            Next
        End If
    End Sub

    Public Overloads Sub outcall(ByRef pTypeNo As Short)
        typeNo = pTypeNo
        optBase2.Checked = True
        fraBase.Visible = False
        Dim T As DataTable = SQLLib.UseX("BaseType", " useAutoTypeNo = " & typeNo, Nothing, "", 0, 200, False, 3600)
        If T.Rows.Count = 0 Then
            optBase2.Checked = True
            fraBase.Visible = False
        End If
        PBflexg.set_TextMatrix(0, 1, "سال")
        PBflexg.set_TextMatrix(0, 2, "شماره مبنا")
        PBflexg.set_TextMatrix(0, 3, "كدمحصول")
        PBflexg.set_TextMatrix(0, 4, "سال ساخت")
        PBflexg.set_TextMatrix(0, 5, "سري ساخت")
        PBflexg.set_TextMatrix(0, 6, "مركز هزينه")
        optBase1.Text = Dsc_Srch.ProdBaseDesc1
        optBase2.Text = Dsc_Srch.ProdBaseDesc2
        ' ShowDialog blocks, so the caller reads Dsc_Srch only after the user closes the form.
        Me.ShowDialog()

    End Sub
    Private Sub PBflexg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Val turns an empty cell into 0, so choosing the blank row after an empty search returns
        ' zeros.
        Dsc_Srch.ProdRDBaseno = Val(PBflexg.get_TextMatrix(PBflexg.Row, 2))
        Dsc_Srch.ProdFinancyear = Val(PBflexg.get_TextMatrix(PBflexg.Row, 1))
        Dsc_Srch.ProdBatchNo = Val(PBflexg.get_TextMatrix(PBflexg.Row, 5))
    End Sub

    Private Sub txtDetailcode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDetailcode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub TxtPbachYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtPbachYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub TxtPBatchNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtPBatchNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub TxtProdeCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtProdeCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F2 opens the goods lookup tied to the product code box and its label. Enter moves on as
        ' in the other boxes, and any other key clears the label text.
        Select Case KeyCode
            Case Keys.F2 'SearchByF2
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.SrchGoods, TxtProdeCode, lblprodcode, JMPUB.Pub1.CallTypeEnum.Normal, "", JMPUB.Pub1.enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            Case 13 'vbkeyenter
                Tools.MoveHandle(KeyCode)
            Case Else
                lblprodcode.Text = ""
        End Select
    End Sub
End Class
