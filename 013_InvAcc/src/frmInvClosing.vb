' Closes the inventory up to a chosen date and lists the closings made so far. The cmdAction
' button array drives it: index 0 closes the form; index 1 checks the date against the latest
' recorded closing, then, in one transaction, inserts the new end date, reads its identity and
' runs C_CreateQueueIds and C_CreateInList; index 2 fills flxSteps from C_QueueCreateDate and
' enlarges the form. HidePanel_ records whether the form is in its short state, and HidePanel and
' ShowPanel switch it. Every failure path shares one handler that rolls back only while bCommit is
' set.
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmInvClosing
	Inherits DevExpress.XtraEditors.XtraForm
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
		' Index tells which button of the cmdAction array raised the click.
		Dim Index As Short = cmdAction.GetIndex(eventSender)

		On Error GoTo EventErr


		Dim Rs As DataTable
		Dim TransAct As SqlClient.SqlTransaction
		Dim tmpComnd As String
        Dim ErrVBNum As Short = 1
        Dim bCommit As Boolean
        Dim OutIdCalc As Double

        Select Case Index
            Case 0
                '------Exit From Form
                Me.Close()
                Exit Sub
            Case 1
                ' A negative value from DtoN is treated as an unreadable date and stops the
                ' closing before anything is written.
                If DtoN(ToDate.Text) < 0 Then
                    MsgBox("لطفا تاريخ را درست وارد نماييد")
                    ToDate.Focus()
                    Exit Sub
                End If
                If MsgBox("هشدار :در صورت تاييد, قادر به از انجام هيچگونه عملياتي از ماقبل تاريخ مذكور " & _
                          "برروي انبارها نخواهيد بود!!! ", MsgBoxStyle.YesNo, "هشدار!!!") = MsgBoxResult.Yes Then
                    tmpComnd = "Select Max(endDate) as endDate from  C_QueueCreateDate "
                    Rs = SelectX(tmpComnd, Nothing, "", True, 0, 200, False)
                    If Rs.Rows.Count > 0 AndAlso Not IsDBNull(Rs.Rows(0).Item("EndDate")) Then
                        ' An equal date passes; only a date earlier than the latest recorded
                        ' closing is refused. Before the first closing Max gives Null.
                        If Rs.Rows(0).Item("EndDate") > DtoN(Me.ToDate.Text) Then
                            MsgBox("تاريخ وارده بايد از تاريخ:" & Rs.Rows(0).Item("EndDate") & _
                                " بزرگتر باشد")
                            Me.ToDate.Focus()
                            Rs = Nothing
                            Exit Sub
                        End If
                    End If

                    'Compose an Operation , it'll Fill with Inventory Items and Quantity Represents
                    'Him Balance in Bounds Presented in Other Columns Array

                    TransAct = MyCn.BeginTransaction()
                    ' bCommit is raised as soon as the transaction starts so the error path knows
                    ' a rollback is owed, and cleared just before Commit.
                    bCommit = True
                    tmpComnd = "Insert Into C_QueueCreateDate (endDate ) values(" & _
                        DtoN(Me.ToDate.Text) & ")"
                    ' A negative result from ExecuteX is treated as failure and jumps straight to
                    ' err_RPT, skipping the error classification but still rolling back.
                    If ExecuteX(tmpComnd, False, 200, False, True, (ErrVBNum + 1), TransAct) < 0 Then GoTo err_RPT
                    ' Read through the same transaction so the id belongs to the insert just made;
                    ' it is passed on as @idCalc.
                    tmpComnd = "Select @@Identity as IdCalc"
                    Rs = SelectX(tmpComnd, TransAct, "", True, 0, 200, False)
                    OutIdCalc = Rs.Rows(0).Item("IdCalc")
                    ' Quotes in the year are doubled so it stays a single SQL string literal,
                    ' while the numeric date from DtoN goes in unquoted.
                    tmpComnd = "exec C_CreateQueueIds @financYear='" & txtFinancYear.Text.Replace("'", "''") & "',@EndDate=" & DtoN(Me.ToDate.Text)
                    If ExecuteX(tmpComnd, False, 200, False, True, (ErrVBNum + 1), TransAct) < 0 Then GoTo err_RPT
                    'Compos Insert Query Fields
                    tmpComnd = "exec C_CreateInList @FinancYear = '" & Me.txtFinancYear.Text.Replace("'", "''") & "' ,  @EndDate=" & _
                    DtoN(Me.ToDate.Text) & " , @idCalc=" & OutIdCalc
                    If ExecuteX(tmpComnd, False, 200, False, True, (ErrVBNum + 1), TransAct) < 0 Then GoTo err_RPT
                    bCommit = False
                    TransAct.Commit()
                    Rs = Nothing
                End If
            Case 2
                ' The list is loaded only while the form is short; a click in the expanded state
                ' does nothing.
                If HidePanel_ Then
                    If Not Tools.ReportFGOLE("C_QueueCreateDate", Me.flxSteps, "", False, True, False, -1, ErrVBNum, Nothing, "") Then GoTo err_RPT
                    '------Show Frame
                    ShowPanel()

                    Dim LumpFrm As frmMain
                    LumpFrm = Application.OpenForms("frmMain")
                    SetFormToCenter(LumpFrm, Me, 0, 0)
                End If
        End Select
        Exit Sub


' EventErr falls through into err_RPT, so runtime errors and failed commands share the same
' rollback and report.
EventErr:
        If Not SQLLib.CheckAdoErr(Err, ErrVBNum, False) Then
            If Not CheckVBErr(ErrVBNum) Then
                PushErr("CmdSave: Unknown Error! ", ErrVBNum)
            End If
        End If
err_RPT:

        '----Cancel Transaction on Error
        If bCommit = True Then
            TransAct.Rollback()
            bCommit = False
        End If

        PushErr("CmdSave: Can't Complete The Operations!", ErrVBNum)

        DevTools.QueryErrors(False)

        Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub frmInvClosing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.txtFinancYear.Text = objYear.Financyear
        Dim LumpFrm As frmMain
        LumpFrm = Application.OpenForms("frmMain")
        SetFormToCenter(LumpFrm, Me, 0, 0)

        HidePanel()

    End Sub
    ''' <summary>
    ''' True while the form is short; set by HidePanel, cleared by ShowPanel, read by cmdAction
    ''' index 2.
    ''' </summary>
    Dim HidePanel_ As Boolean
    Public Sub HidePanel()
        ' At 15 twips per pixel (96 DPI), 1620 twips gives 108 pixels and ShowPanel's 4260 gives
        ' 284.
        Me.Height = VB6.TwipsToPixelsY(1620)
        Me.cmdAction(2).Text = "نمايش عمليات انجام شده تاكنون..."
        HidePanel_ = True
    End Sub

    Public Sub ShowPanel()
        Me.Height = VB6.TwipsToPixelsY(4260)
        Me.cmdAction(2).Text = "برگشت عمليات بستن انبار..."
        HidePanel_ = False
    End Sub

End Class
