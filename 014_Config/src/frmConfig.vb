' Reads the Z_Config table into P_Cons on load and copies the values of its first row into the
' form's text boxes and check boxes. The update button builds one UPDATE statement from those
' controls and runs it, showing one message on success and a critical-style message on failure.
' The statement has no WHERE clause, so it sets these columns on every row of the table. The form
' is filled only from row 0, and P_Cons is not reread after a save.
Imports JMPUB

Friend Class frmConfig
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Filled once on load; only Rows(0) is ever read.
    ''' </summary>
    Dim P_Cons As DataTable


    Private Sub frmP_Constant1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' If the table comes back with no rows, Rows(0) in loadingdataS raises an error and the
        ' load fails.
        P_Cons = SQLLib.UseX("Z_Config")

        Call loadingdataS()

    End Sub
    Private Sub frmP_Constant1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
        ' Any runtime error in this handler jumps to errS, so it ends in the failure message.
        On Error GoTo errS

        ' These values go into the SQL without quotes, so each must pass IsNumeric. One failing
        ' box stops the whole save before anything is sent.
        For Each NumBox As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {txtTaxAst, txtMaxSaleAward, txtMaxCreditCheq, txtShareDays, txtSharePer, txtBuyShareDays, txtBuySharePer, txtStartTime, txtEndTime, txtLictablet, txtMaxReqActDays, txtBarghashtDays, txtBarghashtPer}
            If Not IsNumeric(NumBox.Text) Then GoTo errS
        Next

        Dim Str As String = "UPDATE  Z_Config  SET "

        Str &= "TaxAst=" & (txtTaxAst.Text)
        Str &= ", MaxSaleAward=" & (txtMaxSaleAward.Text)
        Str &= ", MaxCreditCheq=" & (txtMaxCreditCheq.Text)
        Str &= ", ShareDays=" & (txtShareDays.Text)
        Str &= ", SharePer=" & (txtSharePer.Text)
        Str &= ", BuyShareDays=" & (txtBuyShareDays.Text)
        Str &= ", BuySharePer=" & (txtBuySharePer.Text)
        ' Check boxes are stored as 1 or 0, and an indeterminate state counts as 0.
        Str &= ", ChkStockDarkhast=" + (IIf(ChkStockDarkhast.CheckState = System.Windows.Forms.CheckState.Checked, "1", "0"))
        ' Text columns are quoted with single quotes doubled, so a'b is written as 'a''b'.
        Str &= ", Runningtimer='" & Replace(mskRunningtimer.Text, "'", "''") & "'"
        Str &= ", LastStatusFilterPay='" & Replace(txtLastStatusFilterPay.Text, "'", "''") & "'"
        Str &= ", LastStatusFilterRec='" & Replace(txtLastStatusFilterRec.Text, "'", "''") & "'"

        Str &= ", StartTime=" & (txtStartTime.Text)
        Str &= ", EndTime=" & (txtEndTime.Text)
        Str &= ", Chklictablet=" + (IIf(chkChklictablet.CheckState = System.Windows.Forms.CheckState.Checked, "1", "0"))
        Str &= ", Lictablet=" & (txtLictablet.Text)


        Str &= ", MaxReqActDays=" & (txtMaxReqActDays.Text)
        Str &= ", BarghashtDays=" & (txtBarghashtDays.Text)
        Str &= ", BarghashtPer=" & (txtBarghashtPer.Text)

        Str &= ", MyDocChap='" & Replace(txtMyDocChap.Text, "'", "''") & "'"

        ' A negative result counts as failure; zero or more counts as success.
        If SQLLib.ExecuteX(Str) < 0 Then
            GoTo errS
        Else
            MsgBox("ثبت شد")
            Exit Sub
        End If

' Validation failures, runtime errors and a negative execute result all end here.
errS:
        MsgBox("ثبت نشد", MsgBoxStyle.Critical)
    End Sub
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub loadingdataS()
        With P_Cons
            ' Values are converted to String implicitly, so a DBNull in these columns raises an
            ' error.
            txtTaxAst.Text = (.Rows(0).Item("TaxAst"))
            txtMaxSaleAward.Text = (.Rows(0).Item("MaxSaleAward"))
            txtMaxCreditCheq.Text = (.Rows(0).Item("MaxCreditCheq"))
            txtShareDays.Text = (.Rows(0).Item("ShareDays"))
            txtSharePer.Text = (.Rows(0).Item("SharePer"))
            txtBuyShareDays.Text = (.Rows(0).Item("BuyShareDays"))
            txtBuySharePer.Text = (.Rows(0).Item("BuySharePer"))
            ' IIf treats the column value as Boolean, so any nonzero value checks the box.
            ChkStockDarkhast.CheckState = (IIf(.Rows(0).Item("ChkStockDarkhast"), System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))
            mskRunningtimer.Text = .Rows(0).Item("Runningtimer").ToString
            txtLastStatusFilterPay.Text = (.Rows(0).Item("LastStatusFilterPay"))
            txtLastStatusFilterRec.Text = (.Rows(0).Item("LastStatusFilterRec"))

            txtStartTime.Text = (.Rows(0).Item("StartTime"))
            txtEndTime.Text = (.Rows(0).Item("EndTime"))
            chkChklictablet.CheckState = (IIf(.Rows(0).Item("Chklictablet"), System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))
            txtLictablet.Text = (.Rows(0).Item("Lictablet"))

            txtMaxReqActDays.Text = (.Rows(0).Item("MaxReqActDays"))
            txtBarghashtDays.Text = (.Rows(0).Item("BarghashtDays"))
            txtBarghashtPer.Text = (.Rows(0).Item("BarghashtPer"))

            txtMyDocChap.Text = Tools.NullCheck(.Rows(0).Item("MyDocChap"), "")


        End With
    End Sub
End Class
