' Cancels the invoice shown on the owning frmFact form (pf) after the user confirms and the cancel
' date passes its checks. The Cancel button chooses the number for a new temporary document, opens
' a transaction on MyCn and hands it to CancelProc, which runs the Fact_Cancel stored procedure
' inside it. Only the click handler commits or rolls back. On success it sets pf.CancelResult. pf
' must be assigned before Cancel is pressed, since every check reads it.
Imports JMPUB.DateConvert
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports System.Data.sqlclient
Friend Class frmFactCancel
    Inherits DevExpress.XtraEditors.XtraForm
    Public pf As frmFact

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        On Error GoTo ErrX

        Dim DoTrans As Boolean
        Dim ErrLevel As Short = 1
        Dim lDocRetVal As Short
        Dim Q As String
        Dim bs As BindingSource
        Dim Trx As SqlTransaction

        Q = "ايا براي ابطال مطمئن هستيد؟"
        If Msg(Q, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If DtoN(mseCancelDate.Text) <= 0 Then
            Q = "تاريخ ابطال صحيح نيست."
            Msg(Q, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Both dates go through DtoN so they compare as numbers; an equal date passes because only
        ' a strictly earlier one is rejected.
        If DtoN(mseCancelDate.Text) < DtoN(pf.StrDate.Text) Then
            Q = "تاريخ ابطال بايد از تاريخ صورتحساب بزرگتر باشد."
            Msg(Q, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The first four characters of the entered text must equal the trimmed financial year of
        ' objYear.
        If Mid(mseCancelDate.Text, 1, 4) <> Trim(objYear.Financyear) Then
            Q = "تاريخ ابطال بايد در سال مالي ثبت صورتحساب باشد"
            Msg(Q, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        bs = New BindingSource
        ' A new document number is taken only when the invoice already has a temporary document
        ' (TempDocNo above zero) and pf.CancelState is set; otherwise zero goes to Fact_Cancel.
        If pf.TempDocNo.Text > 0 And pf.CancelState Then
            bs.DataSource = UseX("A_AccDocuments", "FinancYear = " & objYear.Financyear, Nothing, "TempDocNo ", 0, 200, False, 3600)
            bs.MoveLast()
            ' Adds one to the tempDocNo of the last row UseX returned, so a last number of 57
            ' yields 58.
            lDocRetVal = bs.Current("tempDocNo") + 1
        Else
            lDocRetVal = 0
        End If
        bs.Dispose()

        ' DoTrans marks the transaction as open so the shared error path rolls back only when
        ' there is something to roll back.
        Trx = MyCn.BeginTransaction
        DoTrans = True

        ' CancelProc has already logged its own error at ErrLevel+1, so a negative result skips
        ' ErrX and goes straight to rollback.
        If CancelProc(lDocRetVal, ErrLevel + 1, Trx) < 0 Then GoTo ErrRollback
        Trx.Commit()
        DoTrans = False
        pf.CancelResult = True
        Q = "صورتحساب با سند شماره " & CShort(lDocRetVal) & " لفو گرديد."
        Msg(Q, MsgBoxStyle.OkOnly)
        Me.Close()
        Exit Sub

ErrX:
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                Q = "CmdSave: Unknown Error! "
                PushErr(Q, ErrLevel)
            End If
        End If
' Reached both by falling through from ErrX and by the GoTo above; every failure adds a final
' message before QueryErrors is called.
ErrRollback:
        If DoTrans Then
            Trx.Rollback()
            DoTrans = False
        End If
        Q = "CmdSAve: Can't Complete The Operations!"
        PushErr(Q, ErrLevel)
        QueryErrors(False)


    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()

    End Sub

    Private Sub frmFactCancel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub frmFactCancel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mseCancelDate.Text = sdate()
    End Sub
    ''' <summary>
    ''' Returns 0 once Fact_Cancel has run and -1 otherwise; any error is logged at the given
    ''' ErrLevel and the function falls out still returning -1. It never commits or rolls back,
    ''' which is left to the caller.
    ''' </summary>
    Public Function CancelProc(ByRef NtempDocNo As Short, ByRef ErrLevel As Short, ByVal OwnTrans As IDbTransaction) As Short

        On Error GoTo ErrX

        Dim Q As String
        Dim Cmd As SqlCommand

        CancelProc = -1

        Q = "EXEC Fact_Cancel @FinancYear , @TempDocNo , @NtempDocNo , @TypeNo , @FactNo , @CancelDesc , @UserCode , @CancelDateNum , @CancelDate , @UserCode2"
        ' The command joins the caller's transaction, so OwnTrans must be a SqlTransaction on a
        ' SqlConnection or the casts fail.
        Cmd = New SqlCommand(Q, CType(OwnTrans.Connection, SqlConnection), CType(OwnTrans, SqlTransaction))
        Cmd.CommandTimeout = 200
        Cmd.Parameters.AddWithValue("@FinancYear", objYear.Financyear)
        Cmd.Parameters.AddWithValue("@TempDocNo", pf.TempDocNo.Text)
        Cmd.Parameters.AddWithValue("@NtempDocNo", NtempDocNo)
        Cmd.Parameters.AddWithValue("@TypeNo", pf.typeNo)
        Cmd.Parameters.AddWithValue("@FactNo", pf.FactNo.Text)
        Cmd.Parameters.AddWithValue("@CancelDesc", txtCancelDesc.Text)
        Cmd.Parameters.AddWithValue("@UserCode", MyUserCode)
        Cmd.Parameters.AddWithValue("@CancelDateNum", DtoN(mseCancelDate.Text))
        Cmd.Parameters.AddWithValue("@CancelDate", mseCancelDate.Text)
        Cmd.Parameters.AddWithValue("@UserCode2", MyUserCode)
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        CancelProc = 0
        Exit Function
ErrX:
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                Q = "CmdSave: Unknown Error! "
                PushErr(Q, ErrLevel)
            End If
        End If

    End Function
    Private Sub Text1_GotFocus()
    End Sub
    Private Sub Text1_LostFocus()
    End Sub

    Private Sub txtCancelDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCancelDesc.Enter
        System.Windows.Forms.SendKeys.Send("%{right}")
    End Sub


    Private Sub txtCancelDesc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCancelDesc.Leave
        System.Windows.Forms.SendKeys.Send("%{left}")
    End Sub

End Class
