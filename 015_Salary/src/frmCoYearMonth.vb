' Collects a year, a month and code ranges, then runs one of several report files chosen by RepNo.
' The caller sets RepNo before showing the form; Activated uses it for the caption, and the print
' click uses it to pick the report file and build its selection formula. Load reads the user's
' access rights, fills the twelve-item month list and preselects the latest month stored in P_fish
' for the current year. Printing checks the stored rights again, sets the connection and user
' name, and starts the report.
Option Strict Off
Option Explicit On

Imports JMPUB
Friend Class frmCoYearMonth
	Inherits DevExpress.XtraEditors.XtraForm

	Dim cond As String
	''' <summary>
	''' Selects both the caption and the report; cases 5 and 9 to 12 change neither, so the caption
	''' stays unchanged and no report file is assigned.
	''' </summary>
	Public RepNo As Short

    ''' <summary>
    ''' Filled in Load and read again on every print click.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess

    ''' <summary>
    ''' Selecting all text on entry lets typing replace the old code; the other code boxes do the
    ''' same.
    ''' </summary>
    Private Sub FCoCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FCoCode.Enter
        FCoCode.SelectAll()
    End Sub

    Private Sub frmCoYearMonth_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Select Case RepNo
            Case 2
                Me.Text = "ليست حقوق و مزايا"
            Case 6
                Me.Text = " كاركرد پرسنل"
            Case 3
                Me.Text = "ليست پرداخت حقوق"
            Case 4
                Me.Text = "صدور فيش حقوق"
            Case 7
                Me.Text = "ليست ماليات "
            Case 8
                Me.Text = "ليست بيمه"
            Case 14
                Me.Text = "ليست مساعده كاركنان"
            Case 13
                Me.Text = "گزارش مزايا و كسور غير مستمر"
            Case 30
                Me.Text = "گزارش پرداخت حقوق"
            Case 31
                Me.Text = "گزارش پرداخت بانك جهت ديسك"
            Case 5
            Case 9
            Case 10
            Case 11
            Case 12
        End Select
    End Sub

    Private Sub frmCoYearMonth_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmCoYearMonth_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' When read access is missing, only the rest of Load is skipped. The form still opens, so
        ' the print click must check again.
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 816)
        If Not UserAcR.IsRead Then Message.eMsg(Message.enmMssg.enuNoAccess, MsgBoxStyle.OkOnly) : Exit Sub

        Call Tools.CntFrm(Me)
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

        yeeaar.Text = Pub1.CurYear
        ' Rows come back newest month first, so row 0 holds the latest processed month for the
        ' year; a stored Moonth of 7 selects index 6.
        Dim TmpDR As DataTable = SQLLib.UseX("P_fish", " Yeeaar = " & yeeaar.Text & " Order By Moonth" & " Desc ", Nothing, "", 0, 200, False, 3600)
        If (TmpDR.Rows.Count > 0) Then
            Moonth.SelectedIndex = TmpDR.Rows(0)("Moonth") - 1
        Else
            ' With no rows, the month is read from the two characters at position 6 of curDate;
            ' "05" gives index 4.
            Moonth.SelectedIndex = Val(Mid(Pub1.curDate, 6, 2)) - 1
        End If
        ' Falls back to the first month when the derived index is outside the twelve entries.
        If (Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11) Then Moonth.SelectedIndex = 0
    End Sub

    Private Sub FPcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FPcode.Enter
        FPcode.SelectAll()
    End Sub

    ''' <summary>
    ''' Val keeps only the leading number and Str formats it, with a leading space for non-negative
    ''' values. This way a typed value reaches the formula only as a number: "12ab" becomes " 12"
    ''' and an empty box becomes " 0".
    ''' </summary>
    Private Function FormulaNumber(ByVal Text As String) As String
        Return Str(Val(Text))
    End Function
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        ' This check is needed because a refused Load still leaves the form open.
        If Not UserAcR.IsRead Then Message.eMsg(Message.enmMssg.enuNoAccess, MsgBoxStyle.OkOnly) : Exit Sub
        Select Case RepNo
            Case 2
                ' Each filter matches one year and month, and the code bounds are inclusive. The
                ' month number is the list index plus one, so index 2 filters on month " 3".
                Report1.SelectionFormula = " {QR2_001.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR2_001.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR2_001.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR2_001.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report2.rpt"
            Case 6
                Report1.SelectionFormula = " {QR6_001.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR6_001.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR6_001.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR6_001.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report6.rpt"
            Case 3
                Report1.SelectionFormula = " {QR3_001.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR3_001.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR3_001.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR3_001.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report3.rpt"
            Case 4
                Cursor = Windows.Forms.Cursors.WaitCursor
                ' Unlike reports 2, 3, 6, 13 and 14, this filter also limits the cost-code range.
                Report1.SelectionFormula = " {QR4_001.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR4_001.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR4_001.CostCode} >=  " & FormulaNumber(FCoCode.Text) & " And {QR4_001.CostCode} <=  " & FormulaNumber(TCoCode.Text) & " And {QR4_001.PCode} >=  " & FormulaNumber(FPcode.Text) & " And {QR4_001.PCode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report40.rpt"
                ' Rows are sorted by Depcode first and then by Pcode within each department.
                Report1.SortFields(0) = "+{QR4_001.Depcode}"
                Report1.SortFields(1) = "+{QR4_001.Pcode}"
                Cursor = Windows.Forms.Cursors.Default
            Case 13
                Report1.SelectionFormula = " {QR13_01.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR13_01.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR13_01.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR13_01.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report13.rpt"
            Case 14
                Report1.SelectionFormula = " {QR14_01.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR14_01.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR14_01.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR14_01.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report14.rpt"
            Case 30
                Report1.SelectionFormula = " {QR30_01.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR30_01.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR30_01.CostCode} >=  " & FormulaNumber(FCoCode.Text) & " And {QR30_01.CostCode} <=  " & FormulaNumber(TCoCode.Text) & " And {QR30_01.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR30_01.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report30.rpt"
            Case 31
                Report1.SelectionFormula = " {QR31_01.Yeeaar} = " & FormulaNumber(yeeaar.Text) & " And {QR31_01.Moonth} = " & Str(Moonth.SelectedIndex + 1) & " And {QR31_01.CostCode} >=  " & FormulaNumber(FCoCode.Text) & " And {QR31_01.CostCode} <=  " & FormulaNumber(TCoCode.Text) & " And {QR31_01.Pcode} >=  " & FormulaNumber(FPcode.Text) & " And {QR31_01.Pcode} <=  " & FormulaNumber(TPcode.Text)
                Report1.ReportFileName = Pub1.RepPath & "\report31.rpt"
        End Select
        ' Nothing runs when no case above assigned a file name.
        If (Report1.ReportFileName <> "") Then
            Cursor = Windows.Forms.Cursors.WaitCursor
            Report1.Connect = Pub1.objConnect.RepCon
            ' Sends the logged-in user's name to the report as a quoted string formula.
            Report1.Formulas(10) = "UserName ='" & Pub1.MyUserName & "'"
            ' Errors from the report engine are caught here instead of ending the handler. They
            ' are reported below with the engine's own message.
            On Error Resume Next
            Report1.Action = 1
            ' The cursor is restored before the error check, so it is reset even when the report
            ' fails.
            Cursor = Windows.Forms.Cursors.Default
            If Err.Number > 0 Then
                MsgBox(Str(Err.Number) & " = " & Report1.LastErrorString & Err.Description)
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub Moonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Enter
        ' Turning off KeyPreview stops the form-level KeyDown handler from taking keys while the
        ' month list has focus. Moonth_KeyDown then handles Enter itself.
        Me.KeyPreview = False
    End Sub

    Private Sub Moonth_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Then
            ' Enter moves focus from the month list straight to the first cost code.
            FCoCode.Focus()
        End If
    End Sub
    Private Sub Moonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Leave
        ' Restores form-level key handling once focus leaves the month list.
        Me.KeyPreview = True
    End Sub

    Private Sub TCoCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TCoCode.Enter
        TCoCode.SelectAll()
    End Sub
    Private Sub TPcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TPcode.Enter
        TPcode.SelectAll()
    End Sub
End Class
