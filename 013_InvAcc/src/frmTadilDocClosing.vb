' A form that runs one of two stored procedures for the item chosen in the CmbInv combo. On load
' it reads the user's access rights and fills the combo from the InventoryI query. The OK button
' checks write access and a selection, then runs I_spDRTadilInsert inside a transaction on the
' shared Pub1.MyCn connection. The delete button first checks that GoodRecDlvV has matching
' receipt or delivery rows and asks for confirmation, then runs I_spDRTadilDel in its own
' transaction. Both paths roll back on failure and report the collected errors through
' DevTools.QueryErrors.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmTadilDocClosing
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Loaded once in Load for function number 11; okbutton_Click checks its IsWrite flag before
    ''' writing.
    ''' </summary>
    Private UserAcR As Pub1.typAccess


    Private Sub DataCombo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NumericOnly)
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        ' Hide keeps this instance, with its filled combo and loaded rights, so it can be shown
        ' again without reloading.
        Me.Hide()
    End Sub

    Private Sub frmInvVerify_time_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so a change to the current financial year since the form was
        ' last shown appears here.
        Me.Financyear.Text = Pub1.objYear.Financyear
    End Sub

    Private Sub frmInvVerify_time_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 11)
        Me.Financyear.Text = Pub1.objYear.Financyear
        ' If no rows come back, the combo stays unbound and its SelectedIndex of -1 later stops
        ' the OK button.
        Dim dtInv As DataTable = SQLLib.UseX("InventoryI", "", Nothing, "", 0, 200, False, 3600)
        If dtInv.Rows.Count > 0 Then
            Me.CmbInv.DataSource = dtInv
            Me.CmbInv.SelectedValue = dtInv.Rows(0).Item("InvCode")
        End If
        Me.Financyear.Text = Pub1.objYear.Financyear
    End Sub

    Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NumericOnly)
        ' PrgKeyPress may set KeyAscii to 0 for a key that is not allowed; writing it back and
        ' setting Handled suppresses that key.
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub mseToDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NumericOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        ' The button is disabled and the wait cursor set first; every exit below restores both, so
        ' any new exit path must do the same.
        okbutton.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim internalTrans As Boolean
        If Not UserAcR.IsWrite Then
            Call Message.Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            okbutton.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If Me.CmbInv.SelectedIndex = -1 Then
            MsgBox("بخشنامه را انتخاب كنيد", 0, "خطا")
            okbutton.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Dim tmpSql As String
        ' Arguments are positional and comma-separated, e.g. selected value 12, system code 3 and
        ' user 7 give "I_spDRTadilInsert  12,3,7".
        tmpSql = "I_spDRTadilInsert  " + Me.CmbInv.SelectedValue.ToString + "," + Pub1.objConnect.SystemCode.ToString + "," + Pub1.MyUserCode.ToString


        'Start a new transaction
        Dim trnLocal As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction
        internalTrans = True
        Dim lngRowsAffected As Integer = SQLLib.ExecuteX(tmpSql, False, 200, False, True, 0, trnLocal)
        ' Only a negative count counts as failure; zero or more rows affected is committed.
        If lngRowsAffected < 0 Then
            GoTo UnExpected_Err
        Else
            'Commit the transaction
            trnLocal.Commit()
            internalTrans = False
            MsgBox("عمليات انجام شد ")
            okbutton.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
UnExpected_Err:

        ' internalTrans is true only between BeginTransaction and Commit, so rollback happens only
        ' for a transaction this handler opened.
        If internalTrans Then
            trnLocal.Rollback()
            internalTrans = False
        End If
        DevTools.QueryErrors(False)
        okbutton.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click


        Dim trnLocal As SqlClient.SqlTransaction

        Dim rowsAffected As Integer
        Dim internalTrans As Boolean
        Dim sourceFunctionName As Short = 1

        ' Any runtime error from here on jumps to CmdSave_ERROR and then falls through to the
        ' rollback in PopErr.
        On Error GoTo CmdSave_ERROR

        ' The value is spliced into SQL text below, so only numeric selections go on.
        If Not (IsNumeric(CmbInv.SelectedValue)) Then

            MsgBox(" بخشنامه را انتخاب كنيد.")
            Exit Sub
        End If

        Dim dt As DataTable
        ' Finds rows whose Description contains the fixed phrase followed by the selected code and
        ' whose TypeNo is 1611 or 1118.
        dt = SQLLib.SelectX("SELECT Goodcode,RDNo ,InvCode,RDType" & _
                            " FROM dbo.GoodRecDlvV GV" & _
                                  " WHERE [Description] LIKE '%' + ' بخشنامه شماره ' + CAST (" & _
                                  CmbInv.SelectedValue & " AS varchar(7)) + '%' AND (TypeNo=1611 OR TypeNo=1118) ", Nothing, "", True, 0, 200, False, False, 3600)

        ' With nothing to delete, the handler exits before asking for confirmation or opening a
        ' transaction.
        If dt.Rows.Count = 0 Then
            MsgBox(" برای این بخشنامه رسید یا تحویل بخشنامه قیمت موجود نیست.")
            Exit Sub

        End If

        If MsgBox("آيا مطمئن به حذف هستيد ؟", MsgBoxStyle.YesNo) <> vbYes Then
            Exit Sub
        End If

        trnLocal = Pub1.MyCn.BeginTransaction
        internalTrans = True
        Me.Cursor = Cursors.WaitCursor
        rowsAffected = SQLLib.ExecuteX(("I_spDRTadilDel " & (Me.CmbInv.SelectedValue.ToString)), False, 200, False, True, 0, trnLocal) 'Execute the stored procedure

        ' This path skips error classification and goes straight to PopErr for the rollback.
        If rowsAffected < 0 Then
            'An unexpected error has occured when executing the stored procedure
            Me.Cursor = Cursors.Default
            SQLLib.PushErr("حذف انجام نشد  ", sourceFunctionName)
            GoTo PopErr
        End If


        MsgBox("عمليات حذف  انجام شد ")
        Me.Cursor = Cursors.Default
        trnLocal.Commit()

        Exit Sub

CmdSave_ERROR:

        ' Tries ADO errors first, then VB errors, and otherwise records an unknown error, then
        ' falls through to PopErr.
        If Not SQLLib.CheckAdoErr(Err, sourceFunctionName, False) Then
            If Not SQLLib.CheckVBErr(sourceFunctionName) Then
                'Check for other possible errors
                SQLLib.PushErr("CmdSave: Unknown Error! ", sourceFunctionName)
            End If
        End If

PopErr:

        ' An error raised before BeginTransaction leaves internalTrans false, so nothing is rolled
        ' back.
        If internalTrans Then  'Check if CmdSave has initiated the transaction
            'Yes. Rollback the transaction
            trnLocal.Rollback()
            internalTrans = False
        End If
        ' This general message is pushed on every failure path before QueryErrors shows the
        ' accumulated errors.
        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", sourceFunctionName)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default


    End Sub
End Class
