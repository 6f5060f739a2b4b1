' Replaces one numeric detail-account code with another through the CodeChange stored procedure.
' On load, the form fetches the user's access right and closes without read access; otherwise it
' centres itself on the main form. The replace button validates both codes, checks
' A_DetailAccIdent for the current and new codes, then runs the procedure inside a transaction on
' Pub1.MyCn. Any failure jumps to ErrHandler, which queues error messages, rolls back an
' uncommitted transaction and shows the queued errors.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports JMPUB
Partial Friend Class frmChangeDetailCode
    Inherits DevExpress.XtraEditors.XtraForm

    '------------------------------------------------------------------------------------
	'تعريف متغيرهاي عمومي كه در سراسر فرم وجود دارند
	'------------------------------------------------------------------------------------
	
	'متغير دسترزي كاربران
	Dim UserAcR As Pub1.typAccess
    Private Sub exit_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exit_Renamed.Click
        Me.Close()
    End Sub

    Private Sub frmChangeDetailCode_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim frm As frmMain

        '------------------------------------------------------------------------------------
        'دسترسي كاربر به فرم - اگر حداقل حق خواندن اطلاعات فرم را نداشت از فرم خارج شده و از اجراي
        'برنامه جاري كه ارسال آن به اين فرم انجام شده به دليل عدم دسترسي صرفنظر مي شود
        '   - در صورت دسترسي كاربر حق دسترسي او در متغير جاري كالاس اكسس ساز ذخيره مي شود
        '------------------------------------------------------------------------------------
        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 2001)
        ' Without read right the form closes here, before centring, so no replacement can be
        ' started from it.
        If UserAcR.IsRead = False Then
            Me.Close()
            Exit Sub
        End If
        '------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------
        'فرم را نسبت به فرم اصلي حركت مي دهيم
        '------------------------------------------------------------------------------------
        frm = CType(System.Windows.Forms.Application.OpenForms("frmMain"), frmMain)
        ' The main form is looked up among open forms by the name frmMain, and this form is
        ' centred on it with zero offsets.
        mduRS.SetFormToCenter(frm, Me, 0, 0)
        '------------------------------------------------------------------------------------

    End Sub

    Private Sub replace_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles replace_Renamed.Click
        Dim dvDetailAccount As DataView
        Dim mState As Boolean
		Dim myTrans As SqlTransaction
        Dim mLevel As Short
        Dim mstrsql As String
		mLevel = 1
		' The read right is checked again so the button does nothing when access is missing.
		If UserAcR.IsRead = False Then Exit Sub
		
		' Both codes are trimmed and must be numeric because they are concatenated unquoted into
		' the filter and the Exec statement below; for example "12a" is rejected here.
		If Not IsNumeric(VB.Trim(currentDetailCode.Text)) Or Not IsNumeric(VB.Trim(newDetailCode.Text)) Then
            MsgBox("كد تفصيل مقدار عددي است")
			Exit Sub
		End If
		
        '------------------------------------------------------------------------------------
        ' Check Current Detail Code Exist
        '------------------------------------------------------------------------------------


        dvDetailAccount = New DataView(SQLLib.UseX("A_DetailAccIdent", "detailAccCode=" & VB.Trim(currentDetailCode.Text), Nothing, "", 0, 200, False, 3600))


        ' No matching row means the current code does not exist, so there is nothing to replace.
        If Not (dvDetailAccount.Count > 0) Then
            MsgBox("كد فعلي وجود ندارد", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '-----------------------------------------------------------------------
        ' Check Replace Detail Is Already Exist
        '------------------------------------------------------------------------------------
        dvDetailAccount = New DataView(SQLLib.UseX("A_DetailAccIdent", "detailAccCode=" & VB.Trim(newDetailCode.Text), Nothing, "", 0, 200, False, 3600))


        ' An existing new code is not treated as an error; the user is asked, and any answer other
        ' than Yes stops the operation.
        If dvDetailAccount.Count > 0 Then
            If MsgBox("كد جديد وجود دارد.آيا ادامه مي دهيد؟", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        '-----------------------------------------------------------------------
        ' Change Globlal Detail
        '------------------------------------------------------------------------------------

        On Error GoTo ErrHandler
        Cursor.Current = Cursors.WaitCursor
        myTrans = Pub1.MyCn.BeginTransaction
        ' mState records that the transaction is open, so ErrHandler rolls back only while it is
        ' still uncommitted.
        mState = True
        ' For current code 1001 and new code 2002 this builds " Exec CodeChange 1001 , 2002,1".
        mstrsql = " Exec CodeChange " & VB.Trim(currentDetailCode.Text) & " , " & VB.Trim(newDetailCode.Text) & ",1"
        ' A return value of -1 is treated as a failure and goes to the same handler as a raised
        ' error.
        If SQLLib.ExecuteX(mstrsql, False, 200, False, True, mLevel, Nothing) = -1 Then
            GoTo ErrHandler
        End If

        myTrans.Commit()
        ' Cleared after the commit so that a later error cannot attempt a rollback of committed
        ' work.
        mState = False
        MsgBox("جايگزيني انجام شد", MsgBoxStyle.Information)

        Cursor.Current = Cursors.Default
        dvDetailAccount.Dispose()
        Exit Sub

ErrHandler:

        ' The ADO error is checked first, then the VB error; if neither is recognised, a generic
        ' message is pushed. The final message below is always added before QueryErrors displays
        ' the queue.
        If Not SQLLib.CheckAdoErr(Err, mLevel, False) Then
            If Not SQLLib.CheckVBErr(mLevel) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", mLevel)
            End If
        End If

        If mState Then
            myTrans.Rollback()
            mState = False
        End If


        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", mLevel)
        DevTools.QueryErrors(False)


        Cursor = Cursors.Default

    End Sub
End Class
