' Renews warehouse accounting documents for a chosen date range by running the stored procedure
' INA_RenewAllInvDocuments. On load, the date boxes are filled from the current fiscal year. The
' two account boxes are filled either through the F2 search dialog or by typing a code, which the
' Leave handlers resolve to a description. cmdOk validates all four inputs, asks the user to
' confirm, and locks the buttons while the procedure runs.
Imports JMPUB
Imports JMPUB.DateConvert
Imports JMPUB.Pub1
Imports JMPUB.SQLLib

Public Class frmRenewInvAccDocs

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim amaniCode As Long
        Dim gatiCode As Long
        ' A negative DtoN result counts as an unreadable date. The later comparison uses these
        ' same numeric values.
        If DtoN(BaseDate1.Text) < 0 Then
            MsgBox("تاریخ شروع صحیح نمی باشد")
            BaseDate1.Focus()
        ElseIf DtoN(BaseDate2.Text) < 0 Then
            MsgBox("تاریخ انتها صحیح نمی باشد")
            BaseDate2.Focus()
        ElseIf DtoN(BaseDate1.Text) > DtoN(BaseDate2.Text) Then
            MsgBox("تاریخ شروع بزرگتر می باشد")
            BaseDate1.Focus()
        ElseIf Not Long.TryParse(TxtAstAccCodeAmani.Text, amaniCode) Then
            MsgBox("معین امانی به درستی مشخص نشده است")
            TxtAstAccCodeAmani.Focus()
        ElseIf Not Long.TryParse(TxtAstAccCodeGati.Text, gatiCode) Then
            MsgBox("معین قطعی به درستی مشخص نشده است")
            TxtAstAccCodeGati.Focus()
        Else
            ' Any answer other than Yes cancels before anything is locked or executed.
            If MsgBox("در صورت ثبت کلیه اسناد انبار شعب با قیمت های ثبت شده حذف و دوباره صادر می گردد" _
            & "در صورت بروز خطا با زدن دکمه جزییات شرح خطا را به مدیر سیستم اطلاع دهید" _
            & " به دلیل زمان بر بودن عملیات لطفا در" & " هنگام نداشتن عملیات سرور" _
            & " این عملیات انجام شود و تا انتهای عملیات صبور باشید" _
            & " آیا مایل به ادامه هستید؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' Disabling both buttons stops a second run, or closing the form, while the long
            ' procedure is still executing.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            cmdOk.Enabled = False
            cmdCancel.Enabled = False
            Dim sqlst As String
            ' The arguments are start date, end date, the gati code, then the amani code. For
            ' example, amani 1201 and gati 1105 produce "INA_RenewAllInvDocuments
            ' <start>,<end>,1105,1201".
            sqlst = "INA_RenewAllInvDocuments " & DtoN(BaseDate1.Text) & ","
            sqlst = sqlst & DtoN(BaseDate2.Text)
            sqlst = sqlst & "," & gatiCode & "," & amaniCode
            ' A negative return from ExecuteX is treated as failure. The error details are shown,
            ' the controls are restored and the method exits, so no completion message appears.
            If ExecuteX(sqlst, , , , , 1, Nothing) < 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                QueryErrors()
                cmdOk.Enabled = True
                cmdCancel.Enabled = True
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            cmdOk.Enabled = True
            cmdCancel.Enabled = True
            MsgBox("اتمام عملیات")
        End If
    End Sub

    Private Sub frmRenewRecpaysStatusDocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the range to the whole current fiscal year held in Pub1.objYear.
        BaseDate1.Text = NtoD(Pub1.objYear.StartDate)
        BaseDate2.Text = NtoD(Pub1.objYear.EndDate)
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
    Private Sub TxtAstAccCodeAmani_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAstAccCodeAmani.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' F2 opens the search for the amani account, which writes the chosen code and its
            ' description into the two boxes.
            DscSrch(Pub1.enmSearchCode.ASTAMAN, TxtAstAccCodeAmani, TxtAstAmaniDesc, Pub1.CallTypeEnum.FromTextBox, , , , Pub1.enmSystemCode.IV)
        End If
    End Sub

    Private Sub TxtAstAccCodeAmani_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAstAccCodeAmani.Leave
        Dim db As DataTable
        Dim accCode As Long
        TxtAstAccCodeAmani.Text = Trim(TxtAstAccCodeAmani.Text)
        If Len(TxtAstAccCodeAmani.Text) = 0 Then
            Exit Sub
        End If
        ' Empty or non-numeric text skips the lookup and leaves the previous description
        ' unchanged.
        If Not Long.TryParse(TxtAstAccCodeAmani.Text, accCode) Then Exit Sub
        cond = " AstAccCode = " & accCode & " "
        db = UseX("A_AstAccIdent", cond)
        ' When no account matches, the jump skips the assignment, so the old description stays.
        If db.Rows.Count() = 0 Then GoTo 1299
        TxtAstAmaniDesc.Text = db.Rows(0).Item("AstAccDesc")
1299:
    End Sub

    Private Sub TxtAstAccCodeGati_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtAstAccCodeGati.KeyDown
        If e.KeyCode = Keys.F2 Then
            DscSrch(Pub1.enmSearchCode.ASTGATI, TxtAstAccCodeGati, TxtAstGatiDesc, Pub1.CallTypeEnum.FromTextBox, , , , Pub1.enmSystemCode.IV)
        End If
    End Sub

    Private Sub TxtAstAccCodeGati_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAstAccCodeGati.Leave
        Dim db As DataTable
        Dim accCode As Long
        TxtAstAccCodeGati.Text = Trim(TxtAstAccCodeGati.Text)
        If Len(TxtAstAccCodeGati.Text) = 0 Then
            Exit Sub
        End If
        ' Same trimming, parse and lookup as the amani box, here applied to the gati account.
        If Not Long.TryParse(TxtAstAccCodeGati.Text, accCode) Then Exit Sub
        cond = " AstAccCode = " & accCode & " "
        db = UseX("A_AstAccIdent", cond)
        If db.Rows.Count() = 0 Then GoTo 1299
        TxtAstGatiDesc.Text = db.Rows(0).Item("AstAccDesc")
1299:
    End Sub


End Class
