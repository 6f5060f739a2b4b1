' Reverses a stored gift calculation for one year and month, removing any accounting document
' issued for it. On load, the form checks access rights, fills the month list and reads the
' current year from P_Constant. It then locks the month to the highest month stored in P_Pgift for
' that year; if no month is stored, it disables the return command. The return command opens a
' transaction on MyCn and passes it to Return_Gift, so every delete commits or rolls back
' together.
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Tools

Partial Friend Class FrmGiftRet
    Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Access rights for entry 840, read on load; the return command needs IsWrite.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	Private Sub FrmGiftRet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 840)
		
		Tools.CntFrm(Me)
		
		Application.DoEvents()
		Moonth.Items.Add("فروردين")
		Moonth.Items.Add("ارديبهشت")
		Moonth.Items.Add("خرداد")
		Moonth.Items.Add("تير")
		Moonth.Items.Add("مرداد")
		Moonth.Items.Add("شهريور")
		Moonth.Items.Add("مهر")
		Moonth.Items.Add("آبان")
		Moonth.Items.Add("آذر")
		Moonth.Items.Add("دي")
		Moonth.Items.Add("بهمن")
		Moonth.Items.Add("اسفند")
		
		
		' CurYear is only shown until CYear from the first P_Constant row replaces it.
		yeeaar.Text = CurYear
		Application.DoEvents()
        Dim dt As DataTable
		dt = SQLLib.UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
		If dt.Rows.Count > 0 Then
			yeeaar.Text = CStr(dt.Rows(0).Item("CYear"))
		Else
             MsgBox(" Internal Error. Constant is empty")
		End If
		
		Dim RetQuery As String
		Dim tbl As DataTable
		' isnull turns an empty year into 0, so row 0 always exists. If months 1 to 3 are stored,
		' the maximum is 3, so SelectedIndex becomes 2 and only that latest month can be returned.
		RetQuery = " select isnull(Max(Moonth),0) As Moonth From P_Pgift where Yeeaar= " & yeeaar.Text
		tbl = SQLLib.SelectX(RetQuery, Nothing, "", True, 1, 200, False, False, 3600)
		If tbl.Rows(0).Item("Moonth") > 0 Then
			Moonth.SelectedIndex = tbl.Rows(0).Item("Moonth") - 1
			Moonth.Enabled = False
		Else
			MsgBox("در سال " & yeeaar.Text & "عيدي محاسبه نشده است", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxRight)
			Moonth.Enabled = True
			Moonth.SelectedIndex = 0
			m_RetGift.Enabled = False
		End If
		
	End Sub
	
	Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
	
    Private Sub m_RetGift_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_RetGift.Click
        Dim Err As ErrObject
        Dim ErrNo As Short = 1
        On Error GoTo CmdSaveE
        ' True while the transaction is still open; the cleanup path rolls back only in that case.
        Dim Saved As Boolean
        Dim MyTransaction As SqlTransaction
        If Not UserAcR.IsWrite Then eMsg(enmMssg.NA, MsgBoxStyle.OkOnly) : Exit Sub
        MyTransaction = MyCn.BeginTransaction()
        Saved = True
        If Return_Gift(MyTransaction) Then
            MyTransaction.Commit()
            Saved = False
            Msg("  برگشت محاسبات عيدي با موفقيت انجام شد", MsgBoxStyle.Information)
        Else
            Dim MySql As String
            MySql = " برگشت محاسبات انجام نشد"
            Msg(MySql, MsgBoxStyle.OkOnly)
            MyTransaction.Rollback()
            Saved = False
            ' Saved is already False here, so the shared cleanup only reports errors and does not
            ' roll back a second time.
            GoTo CmdSaveB
        End If
        ' Disabled after commit so the same month cannot be returned twice.
        Me.m_RetGift.Enabled = False
        m_exit.Focus()
        Exit Sub
' Tries the ADO error check first, then the VB check, and falls back to a generic message.
CmdSaveE:
        Err = Information.Err()
        If Not SQLLib.CheckAdoErr(Err, ErrNo, False) Then
            If Not SQLLib.CheckVBErr(ErrNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
CmdSaveB:
        If Saved Then
            MyTransaction.Rollback()
            Saved = False
        End If
        PushErr("CmdReturn: Can't Complete The Operations!", ErrNo)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True only when P_DelGift succeeds; it never commits or rolls back, leaving that to
    ''' the caller's transaction.
    ''' </summary>
    Public Function Return_Gift(ByVal Owntrans As System.Data.IDbTransaction) As Boolean
        Return_Gift = False
        Application.DoEvents()

        Dim dt As DataTable
        Dim MySql As String
        ' The month number is SelectedIndex + 1, e.g. index 2 gives month 3.
        dt = SQLLib.UseX("P_GiftDoc", " Yeeaar = " & yeeaar.Text & " And moonth= " & CStr(Moonth.SelectedIndex + 1), Owntrans, "", 0, 200, False, 3600)
        If dt.Rows.Count > 0 Then
            Dim Mysqlstr As String
            Mysqlstr = " براي عيدي ماه " & Moonth.Text & " سند صادر شده است . آيا ادامه مي دهيد ؟ " & Chr(10) & Chr(13) & "  شماره سند : "
            ' Answering No leaves the result False, so the caller rolls back and reports failure.
            If MsgBox(Mysqlstr & NullCheck(dt.Rows(0)!DocNo, ""), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxRight) = MsgBoxResult.Yes Then
                MySql = "P_spDeleteDoc " & dt.Rows(0)!Docyear & " , " & dt.Rows(0)!DocNo & " ,Default , 3 "
                Debug.Print(MySql)
                If SQLLib.ExecuteX(MySql, False, 200, False, True, 16, Owntrans) < 0 Then
                    PushErr("اشكال در حذف سند !", 0)
                    GoTo CmdSaveB
                End If
            Else
                GoTo CmdSaveB
            End If
        End If

        MySql = "P_DelGift " & yeeaar.Text & " , " & CStr(Moonth.SelectedIndex + 1)
        Debug.Print(MySql)
        ' A negative ExecuteX result counts as failure; otherwise the gift rows are treated as
        ' removed.
        If SQLLib.ExecuteX(MySql, False, 200, False, True, 16, Owntrans) < 0 Then
            PushErr("اشكال در حذف عيدي", 0)
        Else
            Return_Gift = True
        End If
CmdSaveB:
    End Function

End Class
