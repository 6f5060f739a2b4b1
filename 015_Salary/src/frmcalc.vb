' Runs the monthly salary calculation behind a permission check and a pre-check for missing salary
' orders. On first activation it reads the user's rights and gets the pending year and month from
' PF40_V1. Saving first lists, through frmOrderTest, anyone without a salary order for that month
' and stops if there are any. Otherwise it runs calculate_salary.Calc_Pay inside one transaction
' on Pub1.MyCn, committing on success and rolling back on failure or error. Timer1 animates the
' progress bar while the calculation runs.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports JMPUB

Friend Class frmCalc
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Rights for permission 880, filled in on first activation; m_Save_Click reads IsWrite from
    ''' it, so saving relies on activation having run first.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    Public MonthCalc As Short
    Dim Wr As DataTable
    Dim Per_, Con_, Sal_, fis_ As DataTable
    ''' <summary>
    ''' Set True on Load so the setup in Activated runs once, not on every refocus.
    ''' </summary>
    Dim first As Boolean
    '------------------------------------------------------------------------------------
    Private Sub frmCalc_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If first Then
            UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 880)
            ' Leaving here keeps first True, so the access check and load repeat on every later
            ' activation.
            If UserAcR.IsRead = False Then Exit Sub
            Wr = SQLLib.UseX("PF40_V1", "", Nothing, "", 0, 200, False, 3600)
            ' A null year in the first row of PF40_V1 means the new month's work data has not been
            ' entered, so saving is disabled.
            If IsDBNull(Wr.Rows(0).Item("yeeaar")) Then
                mnth.Text = "   "
                m_save.Enabled = False
                Message.Msg("اطلاعات كاركرد ماه جديد وارد نشده است", MsgBoxStyle.OkOnly)
                m_exit.Focus()
            Else
                mnth.Text = Amonth(CInt(Wr.Rows(0).Item("mnth")))
                Yeeaar.Text = Wr.Rows(0).Item("yeeaar")
                ' MonthCalc keeps the numeric month for the queries, while mnth shows its name
                ' through Amonth.
                MonthCalc = Wr.Rows(0).Item("mnth")
            End If
            first = False
        End If
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub frmCalc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        first = True
        Yeeaar.Text = Pub1.CurYear
        Tools.CntFrm(Me)
        ProgressBar1.Value = 0
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    ''''----------------------------------------------------------------------------------------
    ''''                Calculation and Saving Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles m_save.Click
        Dim Msg As String
        Dim CanRollBack As Boolean
        Application.DoEvents()
        Dim Tran As SqlClient.SqlTransaction
        Dim ErrSource As Short : ErrSource = 1
        On Error GoTo Err_Renamed
        Application.DoEvents()
        m_save.Enabled = False
        If Not UserAcR.IsWrite Then
            MsgBox("اجازه ثبت اطلاعات نداريد")
            Exit Sub
        End If
        Application.DoEvents()
        calcmes.Visible = True
        Shape1.Visible = True
        Application.DoEvents()
        ' The year and month are joined straight into the call, and Val returns 0 for non-numeric
        ' year text. Any row returned is a person with no salary order for the month, which blocks
        ' the calculation.
        Dim dt As DataTable = SQLLib.SelectX(" select * from P_OrderCheck( " & Val(Yeeaar.Text) & " , " & MonthCalc & " )", Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            MsgBox("حقوق مبناي بعضي از پرسنل وارد نشده است")
            Dim sMes As String
            sMes = "راه حل ها (يكي انتخاب شود) :" & vbCrLf
            sMes = sMes & "1 -حكم براي افراد فوق وارد شود ( به تاريخ اجرا و ماه محاسبه دقت شود )." & vbCrLf
            sMes = sMes & "2 -افراد فوق منفصل شوند." & vbCrLf
            sMes = sMes & "3 - كاركرد  ماه جاري اين افراد حذف شود."
            Dim FrmTestOrd As New frmOrderTest
            FrmTestOrd.Outcal(1, Yeeaar.Text, MonthCalc, "افراد فاقد حكم حقوقي در ماه جاري ( ماه محاسبه )", sMes, "")
            m_save.Enabled = True
            Exit Sub
        End If
        ' The transaction starts only after the pre-check passes, so the early exits above need no
        ' rollback.
        Tran = Pub1.MyCn.BeginTransaction()
        CanRollBack = True
        Label2.Visible = True
        Application.DoEvents()
        Timer1.Enabled = True
        Application.DoEvents()
        ' Errors inside Calc_Pay are tagged with source 2 (ErrSource + 1). Its writes share Tran,
        ' so they are committed or rolled back together.
        If calculate_salary.Calc_Pay(ErrSource + 1, Tran) = True Then
            Application.DoEvents()
            Tran.Commit()
            CanRollBack = False
            calcmes.Visible = False
            Shape1.Visible = False
            Label2.Visible = False
            Timer1.Enabled = False
            Msg = "محاسبات با موفقيت انجام شد "
            Message.Msg(Msg, MsgBoxStyle.Information)
        Else
            calcmes.Visible = False
            Shape1.Visible = False
            Label2.Visible = False
            Timer1.Enabled = False
            Msg = "محاسبات انجام نشد"
            Message.Msg(Msg, MsgBoxStyle.Exclamation)
            Tran.Rollback()
            ' Clearing the flag stops Ending from rolling back a second time.
            CanRollBack = False
            GoTo Ending
        End If
        m_exit.Focus()
        Exit Sub
Err_Renamed:
        ' A generic message is pushed only when neither SQLLib.CheckAdoErr nor CheckVBErr returns
        ' True.
        If Not SQLLib.CheckAdoErr(Err, ErrSource, False) Then
            If Not SQLLib.CheckVBErr(ErrSource) Then
                Msg = "CmdSave: Unknown Error! "
                SQLLib.PushErr(Msg, ErrSource)
            End If
        End If
' Shared cleanup for both failure and errors: it rolls back any open transaction, shows the queued
' errors and re-enables save for another attempt.
Ending:
        If CanRollBack Then
            Tran.Rollback()
            CanRollBack = False
        End If
        Msg = "CmdSAve: Can't Complete The Operations!"
        SQLLib.PushErr(Msg, ErrSource)
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = False
        calcmes.Visible = False
        Shape1.Visible = False
        Label2.Visible = False
        m_save.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '-> For Showing a ProgressBar
        Application.DoEvents()
        ' The bar cycles rather than tracking real progress. For example, with Minimum 0 and
        ' Maximum 100, it climbs by one each tick and jumps back to 0 on reaching 100.
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            Application.DoEvents()
            ProgressBar1.Value = ProgressBar1.Value + 1
            Me.Refresh()
        End If
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            ProgressBar1.Value = ProgressBar1.Minimum
        End If
    End Sub
End Class
