' Searches accounting document articles by financial year, date range, account ranges, article
' text, amount and a checked inventory list, then shows the matches in a grid with debit and
' credit totals and can open a chosen document. Load fills the defaults and the inventory list,
' and the Enter key moves focus from field to field until Value, whose Enter handler validates the
' criteria, fills default bounds, runs the AF22_P2 procedure and binds the result. SetState moves
' between entry state 1 and result state 4 by enabling or disabling controls, and cmdNew returns
' the form to entry. outcall is a second entry point: it preloads criteria, sets OutcallDates so
' Load keeps them, and shows the form modally. The shared JMPUB.Pub1.HelpFlag, set when an account
' field gets focus, decides which lookup the help buttons open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Namespace RP
Friend Class frmSearchDocument
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Current screen state: 1 while criteria are entered, 4 once results are shown, and 3 only
	''' briefly inside outcall so that SetState(1) takes the 31 path.
	''' </summary>
	Dim Cstate As Short
	''' <summary>
	''' Becomes True only in outcall, before ShowDialog raises Load, so that Load keeps the dates
	''' passed in instead of overwriting them with defaults.
	''' </summary>
	Dim OutcallDates As Boolean
	
	''' <summary>
	''' Encodes a transition as old state times 10 plus new state: 1 to 4 gives 14, 4 to 1 gives 41,
	''' and 3 to 1 gives 31. Asking for the current state returns at once. Any other pair shows a
	''' message, but Cstate is still set to the new value.
	''' </summary>
	Public Sub SetState(ByRef n_state As Short)
		
		Dim stateCode As Short
		
		If Me.Cstate = n_state Then Exit Sub
		
		stateCode = CShort(Me.Cstate * 10 + n_state)
		
		Select Case stateCode
			
			' After a search the criteria are locked, so Value cannot raise another search until
			' cmdNew returns the form to state 1.
			Case 14 ' From Search To Delete
				'Data Entry Section
                FinancYear.Enabled = False
				SDocDate.Enabled = False
				EDocDate.Enabled = False
				Article.Enabled = False
				Value.Enabled = False
				FromAsstant.Enabled = False
				ToAsstant.Enabled = False
				FromDetail.Enabled = False
				ToDetail.Enabled = False
				
				'Action Buttons
				AnalyseGrid.Enabled = True
				cmdShowDoc.Enabled = True
				cmdNew.Enabled = True
				
			' Back from results, every criteria field is enabled again, including year and dates,
			' and the result actions are disabled.
			Case 41
				'Data Entry Section
                FinancYear.Enabled = True
				SDocDate.Enabled = True
				EDocDate.Enabled = True
				'Action Buttons
				cmdNew.Enabled = False
				Article.Enabled = True
				Value.Enabled = True
				FromAsstant.Enabled = True
				ToAsstant.Enabled = True
				FromDetail.Enabled = True
				ToDetail.Enabled = True
				'Action Buttons
				cmdShowDoc.Enabled = False
				AnalyseGrid.Enabled = False
				
				
			' Reached only from outcall. Year, dates and account ranges stay fixed to the caller's
			' values, and only Article and Value stay editable for narrowing the search.
			Case 31
				'Data Entry Section
                FinancYear.Enabled = False
				SDocDate.Enabled = False
				EDocDate.Enabled = False
				'Action Buttons
				cmdNew.Enabled = True
				Article.Enabled = True
				Value.Enabled = True
				FromAsstant.Enabled = False
				ToAsstant.Enabled = False
				FromDetail.Enabled = False
				ToDetail.Enabled = False
				'Action Buttons
				cmdShowDoc.Enabled = True
				AnalyseGrid.Enabled = True
				
			Case Else 
				' Not Important
				MsgBox(" Error in SetState = " & Str(stateCode))
				
		End Select
		
		Me.Cstate = n_state
		
	End Sub
	
	''' <summary>
	''' Clears only the results, the totals and the description. The criteria fields keep their
	''' values, so a new search starts from the previous ones.
	''' </summary>
	Public Sub clrForm()
		adcArticleAnalyseSource.DataSource = Nothing
		SumDebt.Text = " "
		SumCred.Text = " "
		ArticleDesc.Text = ""
	End Sub
	
	Private Sub adcArticleAnalyseSource_CurrentItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adcArticleAnalyseSource.CurrentItemChanged
		' clrForm sets DataSource to Nothing, which can raise this event, so both checks stop a
		' read from a missing row.
		If adcArticleAnalyseSource.DataSource IsNot Nothing AndAlso adcArticleAnalyseSource.Current IsNot Nothing Then ArticleDesc.Text = CStr(adcArticleAnalyseSource.Current("ArticleDesc"))
	End Sub
	
	Private Sub frmSearchDocument_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
	End Sub
	
	''' <summary>
	''' Sets the state to 1, copies the working financial year into the hidden year fields and fills
	''' the inventory checklist. When the form was opened through outcall, it leaves the passed
	''' dates alone.
	''' </summary>
	Private Sub frmSearchDocument_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		JMPUB.Tools.CFP(Me)
		Dim MoreButton As Boolean = False
		
		
		
		Cstate = 1
		
		FinancYear.Text = JMPUB.Pub1.objYear.Financyear
		SFinYear.Text = FinancYear.Text
		EFinYear.Text = FinancYear.Text
		' Only the month/day part is held in the date fields, and the year is prefixed at search
		' time. The start therefore defaults to the first day of the year.
		If Not OutcallDates Then SDocDate.Text = "/01/01"
		
		
		Dim ExtraWhere As String = ""
        ' Non-developer users see only the distinct inventories allowed for their user type and
        ' system code with AllowFlag 1. Developers see every Inventory row.
        If JMPUB.Pub1.objConnect.DeveloperFlag = False Then
            ExtraWhere = ExtraWhere & " AND UserTypeCode = " & JMPUB.Pub1.objConnect.UserTypeCode & " AND  SysCode  = " & JMPUB.Pub1.objConnect.SystemCode & " AND AllowFlag = 1"
            Dim Command As String = " select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass from I_LimitInvUserType L where L.UserTypeCode = " & JMPUB.Pub1.objConnect.UserTypeCode & " AND  L.SysCode  = " & JMPUB.Pub1.objConnect.SystemCode & " AND L.AllowFlag = 1  "
            Dim X As DataTable = JMPUB.SQLLib.SelectX(Command)
            If X.Rows.Count > 0 Then
                For Each r As DataRow In X.Rows
                    ' Each item stores DetailCode as its value and shows InvName, checked by
                    ' default. The checked values become ChkComboInv.EditValue, which is passed to
                    ' the search.
                    Dim it As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(r("DetailCode"), r("InvName"), CheckState.Checked, True, Nothing)
                    ChkComboInv.Properties.Items.Add(it)
                Next
            End If
        Else
            Dim X As DataTable = JMPUB.SQLLib.SelectX("select  InvCode,InvName,[Address],InvType,DetailCode,invClass from Inventory")
            If X.Rows.Count > 0 Then
                For Each r As DataRow In X.Rows
                    Dim it As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(r("DetailCode"), r("InvName"), CheckState.Checked, True, Nothing)
                    ChkComboInv.Properties.Items.Add(it)
                Next
            End If
        End If

		
		' The last 6 characters of the current date, which matches the length of the month/day
		' part that the year is prefixed to.
		If Not OutcallDates Then EDocDate.Text = VB.Right(JMPUB.Pub1.curDate, 6)
		
		
	End Sub

    Private Sub FinancYear_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
        FinancYear.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter validates the year. An empty year, or one that IsNormal rejects, exits before the
    ''' focus move below, so the user stays on the field.
    ''' </summary>
    Private Sub FinancYear_KeyDown(ByVal eventSender As Object, ByVal eventArgs As Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = Windows.Forms.Keys.Enter Then
            If Len(Trim(FinancYear.Text)) = 0 Then
                MsgBox("سال مالي را واردكنيد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Not JMPUB.Tools.IsNormal(FinancYear.Text) Then
                MsgBox("سال مالي بايد عدد صحيح بزرگترازصفرباشد", MsgBoxStyle.RetryCancel)
                FinancYear.Text = ""
                Exit Sub
            End If

        End If

        If KeyCode = Windows.Forms.Keys.Enter Then SDocDate.Focus()
    End Sub

    Private Sub Article_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Article.Enter
        cmdHelp.Visible = False
        cmdHelp1.Visible = False
        Article.SelectAll()
    End Sub

    Private Sub Article_KeyDown(ByVal eventSender As Object, ByVal eventArgs As Windows.Forms.KeyEventArgs) Handles Article.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = Windows.Forms.Keys.Enter Then Value.Focus()
    End Sub

    ''' <summary>
    ''' Puts the main form's status bar back to the company text, because the account fields changed
    ''' it to a key hint.
    ''' </summary>
    Private Sub frmSearchDocument_FormClosed(ByVal eventSender As Object, ByVal eventArgs As Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub

    Private Sub SDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
        SDocDate.SelectAll()
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
        EDocDate.SelectAll()
    End Sub

    ''' <summary>
    ''' Shows the F2 hint, sets HelpFlag to 3 so cmdHelp1 opens the detail lookup for this field,
    ''' and swaps which help button is visible.
    ''' </summary>
    Private Sub FromDetail_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FromDetail.Enter
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain("F2: حسابهاي تفصيل")
        JMPUB.Pub1.HelpFlag = 3
        cmdHelp.Visible = False
        cmdHelp1.Visible = True
        FromDetail.SelectAll()
    End Sub

    Private Sub FromDetail_KeyDown(ByVal eventSender As Object, ByVal eventArgs As Windows.Forms.KeyEventArgs) Handles FromDetail.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F2 calls the same handler as the help button, so the lookup is chosen by the HelpFlag
        ' that Enter set.
        If KeyCode = Windows.Forms.Keys.F2 Then cmdHelp1_Click(cmdHelp1, New System.EventArgs())
        If KeyCode = Windows.Forms.Keys.Enter Then ToDetail.Focus()
    End Sub

    ''' <summary>
    ''' Text that IsNormal rejects becomes 0, and the value is padded to 6 digits, for example "42"
    ''' becomes "000042" and bad text becomes "000000".
    ''' </summary>
    Private Sub FromDetail_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FromDetail.Leave
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
        If Not JMPUB.Tools.IsNormal(FromDetail.Text) Then
            FromDetail.Text = "0"
        End If
        FromDetail.Text = VB6.Format(FromDetail.Text, "000000")

    End Sub

    Private Sub ToDetail_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ToDetail.Enter
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain("F2: حسابهاي تفصيل")
        ' HelpFlag 4 sends cmdHelp1 to the detail lookup that fills ToDetail.
        JMPUB.Pub1.HelpFlag = 4
        cmdHelp.Visible = False
        cmdHelp1.Visible = True
        ToDetail.SelectAll()
    End Sub

    Private Sub ToDetail_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ToDetail.Leave
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
        ' An empty upper bound becomes 999999999, the search's own default. Invalid text is
        ' cleared, and the search then widens it the same way.
        If Len(Trim(ToDetail.Text)) = 0 Then ToDetail.Text = 999999999
        If Not JMPUB.Tools.IsNormal(ToDetail.Text) Then
            ToDetail.Text = ""
        Else
            ' Valid input is padded to at least 6 digits, for example "42" becomes "000042". The
            ' search pads it again to 9 digits.
            ToDetail.Text = VB6.Format(ToDetail.Text, "000000")
        End If

    End Sub

    Private Sub ToDetail_KeyDown(ByVal eventSender As Object, ByVal eventArgs As Windows.Forms.KeyEventArgs) Handles ToDetail.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = Windows.Forms.Keys.F2 Then cmdHelp1_Click(cmdHelp1, New System.EventArgs())
        If KeyCode = Windows.Forms.Keys.Enter Then ChkComboInv.Focus()
    End Sub

    Private Sub AnalyseGrid_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles AnalyseGrid.Enter
        cmdHelp.Visible = False
		cmdHelp1.Visible = False
    End Sub

    Private Sub AnalyseGrid_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AnalyseGrid.MouseDoubleClick
		cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
    End Sub

    Private Sub AnalyseGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AnalyseGrid.KeyDown
        If e.KeyCode = Keys.Enter Then cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Opens the current grid row's document in frmDocumentRecodring, passing the year and the
    ''' row's TempDocNo as an integer. With no rows it does nothing. Double-clicking the grid and
    ''' pressing Enter in the grid both come here.
    ''' </summary>
    Private Sub cmdShowDoc_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Click
        If adcArticleAnalyseSource.Count > 0 Then
            Dim frm As New frmDocumentRecodring
            frm.outcall(FinancYear.Text, CInt(adcArticleAnalyseSource.Current("TempDocNo")), -1, "", Me, 0)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        ' Clearing comes before the state change. From state 4 this is the 41 transition that
        ' re-enables the criteria. If the state is already 1, SetState returns at once.
        clrForm()
        SetState(1)
        Article.Focus()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub adcArticleAnalyse_Reposition()

        If adcArticleAnalyseSource.Count = 0 Then Exit Sub

    End Sub

    Private Sub cmdhelp_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' HelpFlag 1 and 2 come from entering FromAsstant and ToAsstant. Any other value does
        ' nothing here.
        Select Case JMPUB.Pub1.HelpFlag
            Case 1
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.Asst, FromAsstant, Nothing, JMPUB.Pub1.CallTypeEnum.ByFilters, "", 0, 0, 0, DevTools.DataLoadType.Common)
                FromAsstant.Focus()
            Case 2
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.Asst, ToAsstant, Nothing, JMPUB.Pub1.CallTypeEnum.ByFilters, "", 0, 0, 0, DevTools.DataLoadType.Common)
                ToAsstant.Focus()
        End Select
    End Sub

    Private Sub cmdHelp1_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp1.Click
        ' HelpFlag 3 and 4 come from entering FromDetail and ToDetail. The lookup writes into that
        ' field, and focus is returned to it.
        Select Case JMPUB.Pub1.HelpFlag
            Case 3
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.Detail, FromDetail, Nothing, JMPUB.Pub1.CallTypeEnum.ByFilters, "", 0, 0, 0, DevTools.DataLoadType.Common)
                FromDetail.Focus()
            Case 4
                Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.Detail, ToDetail, Nothing, JMPUB.Pub1.CallTypeEnum.ByFilters, "", 0, 0, 0, DevTools.DataLoadType.Common)
                ToDetail.Focus()
        End Select
    End Sub

    Private Sub SDocDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SDocDate.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then EDocDate.Focus()
    End Sub

    Private Sub EDocDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then FromAsstant.Focus()
    End Sub

    ''' <summary>
    ''' Dates are cut to their last 6 characters, the month/day part. Cstate is set to 3 first so
    ''' that SetState(1) runs case 31.
    ''' </summary>
    Public Overloads Sub outcall(ByVal FDate As String, ByVal TDate As String, ByVal FAst As String, ByVal TAst As String, ByVal FDet As String, ByVal TDet As String)

        JMPUB.Tools.CFP(Me)
        Dim MoreButton As Boolean = False

        Cstate = 3
        FinancYear.Text = JMPUB.Pub1.objYear.Financyear
        SFinYear.Text = FinancYear.Text
        EFinYear.Text = FinancYear.Text
        SDocDate.Text = VB.Right(FDate, 6)
        EDocDate.Text = VB.Right(TDate, 6)
        FromAsstant.Text = FAst
        ToAsstant.Text = TAst
        FromDetail.Text = FDet
        ToDetail.Text = TDet

        SetState(1)
        ' Must be set before ShowDialog, because ShowDialog raises Load, which checks this flag
        ' before it writes default dates.
        OutcallDates = True
        Me.ShowDialog()

    End Sub

    Private Sub Value_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Value.Enter
        cmdHelp.Visible = False
        cmdHelp1.Visible = False
        Value.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs the search when Enter is pressed in Value. The checks run in order (year, dates,
    ''' default bounds, digits, ranges, amount), and the first one that fails shows a message and
    ''' stops with focus on the offending field.
    ''' </summary>
    Private Sub Value_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Value.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Windows.Forms.Keys.Enter Then
        Else
            Exit Sub
        End If

        If Len(Trim(FinancYear.Text)) = 0 Then
            MsgBox("سال مالي را واردكنيد", MsgBoxStyle.OkOnly)
            FinancYear.Focus()
            Exit Sub
        End If

        ' A non-empty year shorter than 4 characters is refused here, before IsNormal checks its
        ' value.
        If Len(FinancYear.Text) < 4 Then
            MsgBox("سال مالي بايد عدد صحيح 4 رقمي باشد", MsgBoxStyle.RetryCancel)
            FinancYear.Focus()
            Exit Sub
        End If

        If Not JMPUB.Tools.IsNormal(FinancYear.Text) Then
            MsgBox("سال مالي بايد عدد صحيح بزرگترازصفرباشد", MsgBoxStyle.RetryCancel)
            FinancYear.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        Dim StartDate, EndDate As Integer
        SFinYear.Text = FinancYear.Text
        EFinYear.Text = FinancYear.Text
        ' The year is prefixed to the month/day text, for example the year followed by "/01/01". A
        ' negative result from DtoN is treated as an invalid date.
        StartDate = JMPUB.DateConvert.DtoN(SFinYear.Text & SDocDate.Text)
        EndDate = JMPUB.DateConvert.DtoN(EFinYear.Text & EDocDate.Text)

        If StartDate < 0 Then
            MsgBox("تاريخ ابتداصحيح نيست", MsgBoxStyle.OkOnly)
            SDocDate.Focus()
            Exit Sub
        End If
        If EndDate < 0 Then
            MsgBox("تاريخ انتهاصحيح نيست", MsgBoxStyle.OkOnly)
            EDocDate.Focus()
            Exit Sub
        End If
        ' Equal dates are allowed, so a single-day range passes.
        If StartDate > EndDate Then
            MsgBox("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.OkOnly)
            EDocDate.Focus()
            Exit Sub
        End If
        ' Empty bounds are widened to the full range: asst 000001 to 9999999, detail 000000 to
        ' 999999999.
        If Len(Trim(FromAsstant.Text)) = 0 Then
            FromAsstant.Text = 1
            FromAsstant.Text = VB6.Format(FromAsstant.Text, "000000")
        End If
        If Len(Trim(ToAsstant.Text)) = 0 Then ToAsstant.Text = 9999999
        If Len(Trim(FromDetail.Text)) = 0 Then
            FromDetail.Text = 0
            FromDetail.Text = VB6.Format(FromDetail.Text, "000000")
        End If
        If Len(Trim(ToDetail.Text)) = 0 Then ToDetail.Text = 999999999
        ' Always padded to 9 digits, even when the value came from ToDetail_Leave, for example
        ' "123456" becomes "000123456".
        ToDetail.Text = VB6.Format(ToDetail.Text, "000000000")

        ' Uses IsDigitsOnly rather than IsNormal, so signs, decimal points and separators are
        ' refused here even when the value is numeric.
        If Not IsDigitsOnly(FromAsstant.Text) Then
            MsgBox("شماره حساب معين بايد عدد صحيح باشد", MsgBoxStyle.RetryCancel)
            FromAsstant.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If Not IsDigitsOnly(ToAsstant.Text) Then
            MsgBox("شماره حساب معين بايد عدد صحيح باشد", MsgBoxStyle.RetryCancel)
            ToAsstant.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If Not IsDigitsOnly(FromDetail.Text) Then
            MsgBox("شماره حساب تفصيل بايد عدد صحيح باشد", MsgBoxStyle.RetryCancel)
            FromDetail.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If Not IsDigitsOnly(ToDetail.Text) Then
            MsgBox("شماره حساب تفصيل بايد عدد صحيح باشد", MsgBoxStyle.RetryCancel)
            ToDetail.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Compares with Val, so the padding does not matter: "000050" against "9999999" compares
        ' 50 with 9999999.
        If Val(FromAsstant.Text) > Val(ToAsstant.Text) Then
            MsgBox("شماره حساب معين ابتدابايدازشماره حساب معين انتها كوچكترباشد", MsgBoxStyle.OkOnly)
            FromAsstant.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If Val(FromDetail.Text) > Val(ToDetail.Text) Then
            MsgBox("شماره حساب تفصيل ابتدابايد ازشماره حساب تفصيل انتها كوچكترباشد", MsgBoxStyle.OkOnly)
            FromDetail.Focus()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The amount is optional. When given, it must be numeric, and its value after
        ' PriceUnFormat must not be below zero.
        If VB.Trim(Value.Text) <> "" Then
            If Not IsNumeric(Value.Text) Then
                MsgBox("مبلغ بايد مقدار عددي باشد")
                Exit Sub
            End If
            If Val(JMPUB.Tools.PriceUnFormat(Value.Text)) < 0 Then
                MsgBox("مبلغ بايد بزرگتر از/مساوي با صفر باشد")
                Exit Sub
            End If
        End If

        Dim sql As String
        ' Arguments in order: asst range, detail range, quoted year, start and end dates as
        ' numbers, -1, article or null, amount or null, and the quoted checked inventory list.
        ' Single quotes in the quoted values are doubled.
        sql = "AF22_P2 " & Trim(FromAsstant.Text) & " , " & Trim(ToAsstant.Text) & " , "
        sql = sql & Trim(FromDetail.Text) & " , " & Trim(ToDetail.Text) & " , '"
        sql = sql & Replace(Trim(FinancYear.Text), "'", "''") & "' , "
        sql = sql & Str(StartDate) & " , " & Str(EndDate) & " , "
        sql = sql & Str(-1)

        If Article.Text = "" Then
            sql = sql & " , null "
        Else
            sql = sql & " , '" & Replace(Article.Text, "'", "''") & "' "
        End If

        If Trim(Value.Text) = "" Then
            sql = sql & " , null, "
        Else
            sql = sql & ", " & JMPUB.Tools.PriceUnFormat(Value.Text) & ","
        End If

        sql = sql & "'" & Replace(CStr(ChkComboInv.EditValue), "'", "''") & "'"


        ' An empty result keeps the form in state 1, so the user can change the criteria and press
        ' Enter again.
        adcArticleAnalyseSource.DataSource = JMPUB.SQLLib.SelectX(sql)
        If adcArticleAnalyseSource.Count = 0 Then
            MsgBox("سندي با اين شرايط وجود ندارد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ArticleDesc.Text = adcArticleAnalyseSource(0)("ArticleDesc")
        SumDebt.Text = 0
        SumCred.Text = 0

        ' The totals come from running the same query a second time. Each sum is kept as formatted
        ' text and parsed back each time round, for example 1500 then 2500 gives "1,500" and then
        ' "4,000".
        Dim r As New DataTableReader(JMPUB.SQLLib.SelectX(sql))
        Do While r.Read
            SumDebt.Text = FormatNumber(CDbl(SumDebt.Text) + Val(r("DebtPrice")), 0)
            SumCred.Text = FormatNumber(CDbl(SumCred.Text) + Val(r("CredPrice")), 0)
        Loop

        adcArticleAnalyseSource.Position() = 0
        AnalyseGrid.DataSource = adcArticleAnalyseSource
        ' From state 1 this is the 14 transition, which locks the criteria and enables the grid
        ' and the show button.
        SetState(CShort("4"))
        cmdNew.Focus()

    End Sub

    Private Sub FromAsstant_DropDownOpened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromAsstant.DropDownOpened
        ' The drop-down form is cast to frmAccTreeview and limited to Level2 accounts before it is
        ' shown.
        FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview
        frm = FromAsstant.DropDownForm
        frm._Type = JMPUB.Pub1.EnmAccLevel.Level2
    End Sub

    Private Sub FromAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Enter
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain("F2: حسابهاي معين")
        JMPUB.Pub1.HelpFlag = 1
        cmdHelp.Visible = True
        cmdHelp1.Visible = False
        FromAsstant.SelectAll()
    End Sub

    Private Sub FromAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromAsstant.Formatting
        ' Shows the stored value as it is, with no display formatting.
        e.Text = e.Value
    End Sub

    Private Sub FromAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromAsstant.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ToAsstant.Focus()
            Case Keys.F2
                FromAsstant.OpenDropDown()
        End Select
    End Sub

    Private Sub FromAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Leave
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
        ' An empty lower bound becomes 1. Text that IsNormal rejects is cleared, and the search
        ' then sets it to 000001.
        If Len(Trim(FromAsstant.Text)) = 0 Then FromAsstant.Text = 1
        If Not JMPUB.Tools.IsNormal(FromAsstant.Text) Then
            FromAsstant.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub ToAsstant_DropDownOpened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToAsstant.DropDownOpened
        ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview
        frm = ToAsstant.DropDownForm
        frm._Type = JMPUB.Pub1.EnmAccLevel.Level2
    End Sub

    Private Sub ToAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Enter
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain("F2: حسابهاي معين")
        JMPUB.Pub1.HelpFlag = 2
        cmdHelp.Visible = True
        cmdHelp1.Visible = False
        ToAsstant.SelectAll()
    End Sub

    Private Sub ToAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToAsstant.Formatting
        e.Text = e.Value
    End Sub

    Private Sub ToAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToAsstant.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                FromDetail.Focus()
            Case Keys.F2
                ToAsstant.OpenDropDown()
        End Select
    End Sub

    Private Sub ToAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Leave
        Dim frm As frmMain
        frm = Windows.Forms.Application.OpenForms.Item("frmMain")
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
        ' This default matches the 9999999 the search uses.
        If Len(Trim(ToAsstant.Text)) = 0 Then ToAsstant.Text = 9999999
        If Not JMPUB.Tools.IsNormal(ToAsstant.Text) Then
            ToAsstant.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the checklist popup instead of moving on. Focus continues to Article only when
    ''' the control is left.
    ''' </summary>
    Private Sub ChkComboInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkComboInv.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                ChkComboInv.ShowPopup()
            Case Else
        End Select
    End Sub

    Private Sub ChkComboInv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComboInv.Leave
        Me.Article.Focus()
    End Sub

    Private Sub ChkComboInv_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ChkComboInv.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter
        End Select
    End Sub

    ''' <summary>
    ''' Focus returns to the year field each time the form is activated, not only the first time.
    ''' </summary>
    Private Sub frmSearchDocument_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        FinancYear.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only for a non-empty string made of 0 to 9 after trimming. For example " 0012 "
    ''' passes, while "-5", "1.5" and "" fail, and Nothing also fails.
    ''' </summary>
    Private Function IsDigitsOnly(ByVal s As String) As Boolean
        If s Is Nothing Then Return False
        s = Trim(s)
        If s.Length = 0 Then Return False
        For Each c As Char In s
            If c < "0"c OrElse c > "9"c Then Return False
        Next
        Return True
    End Function
End Class
End Namespace
