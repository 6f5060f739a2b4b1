''' <summary>
''' Shows account balance rows for a date range and one detail account code, totals their debit and
''' credit columns, and binds the rows to the dgBallance grid. When opened through outcall, the
''' caller's dates and account are filled in and the rows are loaded before ShowDialog. Load then
''' runs with the Rand marker set, so it keeps those values instead of filling in default dates. In
''' both paths the read right is checked again in Load, and a refusal only raises ExitForm.
''' Activated then shows the message and closes the form. Keys and buttons on the grid open detail
''' forms for the bound rows.
''' </summary>
Friend Class frmAstTarazView
    Inherits DevExpress.XtraEditors.XtraForm
    Private FLoad As Boolean
    Private LastPos As Integer
    Private Rand As Short
    Private UserAcR As JMPUB.Pub1.typAccess
    Private ExitForm As Boolean

    ''' <summary>
    ''' The ByRef arguments are only read. Setting Rand before ShowDialog is what tells Load that
    ''' the fields are already filled. TotalAccCode_valid therefore binds the grid before the form
    ''' is shown.
    ''' </summary>
    Public Sub outcall(ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pDetailAccCode As Integer, ByRef pDetailAccDesc As String)
        Rand = 4321
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        txtDetailAccCode.Text = CStr(pDetailAccCode)
        txtdetailAccDesc.Text = pDetailAccDesc
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), 20, 6)
        ' Without read access the query is skipped, and Load later sets ExitForm.
        If UserAcR.IsRead = True Then TotalAccCode_valid()
        ShowDialog()
    End Sub

    Private Sub frmAstTarazView_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If ExitForm = True Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.eNoAccessRight)
            Me.Close()
        End If
    End Sub
    Private Sub frmAstTarazView_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    End Sub
    Private Sub frmAstTarazView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ExitForm = False
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), 20, 6)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If

        LastPos = 0
        JMPUB.Tools.CFP(Me)

        ' Defaults apply only when outcall did not run: the start is the year's start date, and
        ' the end joins the first four characters of that converted date with the last six of
        ' curDate. Only in this case are the account and date fields enabled.
        If Rand <> 4321 Then
            SDocDate.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
            EDocDate.Text = Strings.Left(JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate), 4) & Strings.Right(JMPUB.Pub1.curDate, 6)

            txtDetailAccCode.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True
        End If
        ' Clearing the marker means a later Load on this instance falls back to the defaults.
        Rand = 0
    End Sub
    Private Sub cmdDetOverView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDetOverView.Click
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdIntAst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIntAst.Click
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        If adcAstSource.Position < 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim tmpfrm As New frmObsrvIntDetail()
        With tmpfrm
            ' The arguments are a year prefix taken from the first four characters of the trimmed
            ' start date, both dates, the selected row's AccCode and the detail code. They also
            ' include tmpfrm's own DocType and a fixed range from "0" to "999999".
            .outcall(Strings.Left(Trim(SDocDate.Text), 4), SDocDate.Text, EDocDate.Text, adcAstSource.Current("AccCode"), txtDetailAccCode.Text, .DocType, "0", "999999")
        End With
        Cursor = Cursors.Default

    End Sub
    Private Sub dgBallance_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBallance.Enter
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        ' Visibility depends on the first row of the source, not on the row that is selected.
        If adcAstSource(0)("AccCondition") = 0 Then
            cmdDetOverView.Visible = True
        Else
            cmdDetOverView.Visible = False
        End If
    End Sub
    Private Sub dgBallance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgBallance.KeyDown
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' Enter opens frmDetOverView modelessly, on the same first-row check as the
                ' button's visibility; Space reuses the cmdIntAst handler with its guards.
                If adcAstSource(0)("AccCondition") = 0 Then
                    Dim frmDetailOverview As New frmDetOverView
                    frmDetailOverview.Show()
                End If
            Case System.Windows.Forms.Keys.Space
                cmdIntAst_Click(cmdIntAst, New System.EventArgs())
        End Select
    End Sub
    Private Sub dgBallance_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBallance.Leave
        ' Leaving the grid and closing the form both restore the main form's status bar text.
        Dim frmM As frmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        frmM.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub
    Private Sub dgBallance_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBallance.RowColChange
        ' If the first-row lookup raises an error, for example on an empty source, it is
        ' suppressed instead of thrown.
        On Error Resume Next
        If adcAstSource(0)("AccCondition") = 0 Then
            cmdDetOverView.Visible = True
        Else
            cmdDetOverView.Visible = False
        End If
    End Sub
    Private Sub frmAstTarazView_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim frmM As frmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        frmM.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub
    Private Sub TotAccCode_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        If KeyCode = 113 Then
            Exit Sub
        End If
        ' Only key code 13 reloads; every other code, including 113, returns without action.
        If KeyCode = 13 Then
            TotalAccCode_valid()
        End If
    End Sub
    Public Sub TotalAccCode_valid()
        Dim myTable As String
        Dim dReader As DataTableReader
        If JMPUB.Tools.IsNormal(txtDetailAccCode.Text) = False Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.eValInvalid)
            Exit Sub
        End If

        ' The call text is the procedure name followed by the numeric start date, end date and
        ' account. Str puts a leading space before positive values, so code "125" becomes " 125".
        myTable = "A_AstTarazShow "
        myTable = myTable & Str(JMPUB.DateConvert.DtoN(SDocDate.Text)) & " , " & Str(JMPUB.DateConvert.DtoN(EDocDate.Text))
        myTable = myTable & " , " & Str(Val(txtDetailAccCode.Text))

        Dim dtAst As DataTable = JMPUB.SQLLib.SelectX(myTable)
        dReader = New DataTableReader(dtAst)
        ' With no rows, the previous totals and grid binding are left as they were.
        If Not dReader.HasRows Then
            Exit Sub
        End If

        SumDebtPrice.Text = 0
        SumCredPrice.Text = 0

        Do While dReader.Read
            ' Each row's debit and credit are added through Val, and the boxes' text is converted
            ' implicitly at each step.
            SumDebtPrice.Text = SumDebtPrice.Text + Val(dReader.Item("DebtPrice"))
            SumCredPrice.Text = SumCredPrice.Text + Val(dReader.Item("CredPrice"))
        Loop

        ' For example, debits of 500 and credits of 800 give -300, which is shown as 300 with the
        ' first label. A zero result takes the second label.
        SumRemain.Text = SumDebtPrice.Text - SumCredPrice.Text
        If SumRemain.Text < 0 Then
            SumRemain.Text = SumRemain.Text * -1
            RS.Text = "بس"
        Else
            RS.Text = "بد"
        End If
        ' The table is bound: the reader has been read to the end by the totals.
        adcAstSource.DataSource = dtAst
        dgBallance.Focus()
    End Sub
    Private Sub txtFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.TextChanged
        Application.DoEvents()
        On Error Resume Next
        Application.DoEvents()
        Dim FindStr As String = "AccCode"
        adcAstSource.Sort = "AccCode"
        ' The value returned by Find is discarded. The grid row is then set from the source's
        ' current Position minus one whenever the source has rows, and any error is ignored.
        adcAstSource.Find(FindStr, "Like '" & Trim(txtFind.Text) & "'")

        If adcAstSource.Count > 0 Then
            dgBallance.Row = adcAstSource.Position - 1
            Exit Sub
        End If
    End Sub

    Private Sub txtFind_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.Enter
        ' Selecting all the text on entry lets new typing replace the previous search.
        txtFind.SelectAll()
    End Sub

End Class
