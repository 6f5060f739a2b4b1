' Runs the closing of profit-and-loss accounts for the current financial year through a single
' stored procedure, using two account pickers, a document date and a from/to date range. The
' account code boxes share one pattern: Enter or leaving the box looks the code up in
' A_AstAccIdent and fills the description, or clears both boxes if no row matches. Load sets
' thisYear and defaults, and every later query and the save call depend on it. Save validates the
' inputs, asks for confirmation, runs the procedure inside a transaction on MyCn, and shows the
' document number it returns.
Imports DevExpress.XtraEditors
Imports JMPUB
Imports JMPUB.Pub1

Friend Class frmSoodZianAnbashteDoc
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Financial year taken from objYear on Load; used in every year-scoped query and passed as the
	''' first procedure argument.
	''' </summary>
	Private thisYear As Short

	Private Sub AstAccCode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AstAccCode.Enter
		AstAccCode.SelectAll()
	End Sub

	''' <summary>
	''' Wired to both the code box and its description box, so F2 opens the search from either one;
	''' the Enter lookup always reads the code box.
	''' </summary>
	Private Sub AstAccCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccCode.KeyDown, AstAccDesc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		Dim Rs As DataTable

		If KeyCode = System.Windows.Forms.Keys.Enter And Trim(AstAccCode.Text) <> "" Then
			' Val turns the text into a number, so "12ab" becomes 12 and the condition is
			' "AstAccCode = 12"; non-numeric text becomes 0.
			Rs = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text))
			If (Rs.Rows.Count = 0) Then
				AstAccCode.Text = ""
				AstAccDesc.Text = ""
			Else
				AstAccDesc.Text = CStr(Rs.Rows(0).Item("AstAccDesc"))
			End If
		End If

		If (eventArgs.KeyCode = System.Windows.Forms.Keys.F2) Then
			Call DscSrch(enmSearchCode.SearchSanadForm, AstAccCode, AstAccDesc, CallTypeEnum.Search, "")
		End If

	End Sub

    ''' <summary>
    ''' Same behaviour as the first account picker, but for the second account, which is passed as
    ''' the last procedure argument.
    ''' </summary>
    Private Sub AstAccAnbashteCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccAnbashteCode.KeyDown, AstAccAnbashteDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim Rs As DataTable

        If KeyCode = System.Windows.Forms.Keys.Enter And Trim(AstAccAnbashteCode.Text) <> "" Then
            Rs = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccAnbashteCode.Text))
            If (Rs.Rows.Count = 0) Then
                AstAccAnbashteCode.Text = ""
                AstAccAnbashteDesc.Text = ""
            Else
                AstAccAnbashteDesc.Text = CStr(Rs.Rows(0).Item("AstAccDesc"))
            End If
        End If

        If (eventArgs.KeyCode = System.Windows.Forms.Keys.F2) Then
            Call DscSrch(enmSearchCode.SearchSanadForm, AstAccAnbashteCode, AstAccAnbashteDesc, CallTypeEnum.Search, "")
        End If

    End Sub

    Private Sub AstAccCode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AstAccCode.Leave

		Dim Rs As DataTable

		' An empty box skips the lookup, so the user can clear the field without it being
		' refilled.
		If Trim(AstAccCode.Text) = "" Then
			Exit Sub
		End If
		Rs = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccCode.Text))
		If (Rs.Rows.Count = 0) Then
			AstAccCode.Text = ""
			AstAccDesc.Text = ""
		Else
			AstAccDesc.Text = CStr(Rs.Rows(0).Item("AstAccDesc"))
		End If
	End Sub
	''' <summary>
	''' Leave counterpart for the second account, with the same clear-on-miss rule.
	''' </summary>
	Private Sub AstAccAnbashteCode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AstAccAnbashteCode.Leave

        Dim Rs As DataTable

        If Trim(AstAccAnbashteCode.Text) = "" Then
            Exit Sub
        End If
        Rs = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(AstAccAnbashteCode.Text))
        If (Rs.Rows.Count = 0) Then
            AstAccAnbashteCode.Text = ""
            AstAccAnbashteDesc.Text = ""
        Else
            AstAccAnbashteDesc.Text = CStr(Rs.Rows(0).Item("AstAccDesc"))
        End If
    End Sub

    ''' <summary>
    ''' Validation order matters: account, document date, range, then confirmation. The transaction
    ''' is opened only after every check has passed, so an early Exit Sub never leaves a transaction
    ''' open.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click

        Dim locDeg As Short = 1
        Dim InTransaction As Boolean = False 'indicates a transaction is currently pending
        Dim Rs As DataTable

        Dim RS2 As DataTable
        Dim MyTrans As SqlClient.SqlTransaction
        Dim cmd As String
        Dim MsgStr As String
        Dim MsgFlag As MsgBoxStyle
        Dim ErrObj As ErrObject
        Dim tmpflg As Boolean

        On Error GoTo ErrorHandler

        'تكميل فرم
        If Trim(AstAccCode.Text) = "" Then
            MsgStr = "كد معين را وارد كنيد"
            MsgFlag = MsgBoxStyle.OkOnly
            Call Message.Msg(MsgStr, MsgFlag)
            AstAccCode.Focus()
            Exit Sub
        End If

        'كنترل تاريخ سند
        Rs = SQLLib.UseX("A_FinancYearInf", "financYear = " & thisYear)

        ' DtoN turns the date text into a number that is compared with the numeric startDate and
        ' endDate of this year, so the document must fall inside the year, bounds included.
        If DateConvert.DtoN(EDocDate.Text) > Rs.Rows(0).Item("endDate") Or DateConvert.DtoN(EDocDate.Text) < Rs.Rows(0).Item("startDate") Then
            MsgStr = "تاريخ سند نادرست است"
            MsgFlag = MsgBoxStyle.OkOnly
            Call Message.Msg(MsgStr, MsgFlag)
            EDocDate.Focus()
            Exit Sub
        End If

        ' A negative DtoN result is rejected as an unparsable date; equal from and to dates are
        ' allowed.
        If ((DateConvert.DtoN(MskFromDate.Text) > DateConvert.DtoN(MskToDate.Text)) Or (DateConvert.DtoN(MskFromDate.Text) < 0) Or (DateConvert.DtoN(MskToDate.Text) < 0)) Then
            MsgStr = "تاريخ شروع و پایان نادرست است"
            MsgFlag = MsgBoxStyle.OkOnly
            Call Message.Msg(MsgStr, MsgFlag)
            EDocDate.Focus()
            Exit Sub
        End If

        ' A filled document number means a document already exists, so the user is warned that the
        ' earlier document will be removed before the procedure runs again.
        If Trim(EDocNo.Text) <> "" Then
            MsgStr = "در صورت ادامه عمليات سند سود و زيان قبلي حذف خواهند شد. آيا مايل به ادامه كار هستيد"
            MsgFlag = MsgBoxStyle.YesNo
            If (Message.Msg(MsgStr, MsgFlag) <> MsgBoxResult.Yes) Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        Else
            MsgStr = "آيا مطمئن هستيد؟"
            MsgFlag = MsgBoxStyle.YesNo
            If (Message.Msg(MsgStr, MsgFlag) <> MsgBoxResult.Yes) Then Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        'جلوگيري از اجراي كليك يك دكمه دوبار
        cmdSave.Enabled = False

        ' InTransaction tells the error handler whether there is anything to roll back.
        MyTrans = MyCn.BeginTransaction
        InTransaction = True

        ' Arguments in order: year (quoted), first account, document date, user, existing document
        ' number, from date, to date, second account. A blank document number goes in as Val("") =
        ' 0.
        cmd = "A_spSoodZianAnbashteDoc '" & thisYear & "' , " & Val(AstAccCode.Text) & " , " & DateConvert.DtoN(EDocDate.Text) & " , " & _
            MyUserCode & " , " & Val(EDocNo.Text) & " , " & DateConvert.DtoN(MskFromDate.Text) & " , " & DateConvert.DtoN(MskToDate.Text) & _
            " , " & Val(AstAccAnbashteCode.Text)

        RS2 = SQLLib.SelectX(cmd, MyTrans, "", True, 10)

        ' A closeDocNo of zero or less from the procedure is treated as failure and goes through
        ' the same rollback path as a runtime error.
        If RS2.Rows(0).Item("closeDocNo") <= 0 Then
            GoTo ErrorHandler
        End If

        MyTrans.Commit()
        MsgStr = "اتمام عمليات"
        MsgFlag = MsgBoxStyle.OkOnly
        Call Message.Msg(MsgStr, MsgFlag)

        ' Shows the year and the new document number, so a second save asks for confirmation
        ' before replacing this document.
        EYear.Text = CStr(thisYear)
        EDocNo.Text = RS2.Rows(0).Item("closeDocNo")

        cmdSave.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

' Re-enables the button first so the form stays usable whatever the classification below finds.
ErrorHandler:

        cmdSave.Enabled = True
        ErrObj = Err()

        tmpflg = False
        ' Tries the database error check, then the VB error check, and only when neither
        ' recognises the error does it push a generic message at level locDeg.
        If SQLLib.CheckAdoErr(ErrObj, locDeg, tmpflg) = False Then
            If SQLLib.CheckVBErr(locDeg) = False Then 'Not MyCn Runtime Nor VB Runtime
                MsgStr = "CmdSave: Unknown Error! "
                Call SQLLib.PushErr(MsgStr, locDeg)

            End If
        End If

        If InTransaction = True Then
            MyTrans.Rollback()
            InTransaction = False
        End If
        tmpflg = False
        Call DevTools.QueryErrors(tmpflg)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs the next financial year to be defined and a numeric document number. It then opens a
    ''' transaction on MyCn, commits it and reports success; an error rolls back and reports
    ''' failure.
    ''' </summary>
    Private Sub cmdSaveDocNo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSaveDocNo.Click

        Dim Rs As DataTable
        Dim MyTrans As SqlClient.SqlTransaction
        Dim MsgStr As String
        Dim MsgFlag As MsgBoxStyle

        ' For example, thisYear 1400 requires a row for 1401.
        Rs = SQLLib.UseX("A_FinancYearInf", "financYear = " & thisYear + 1)

        If Rs.Rows.Count = 0 Then
            MsgStr = "ابتدا بايد سال مالي " & thisYear + 1 & " را تعريف كنيد"
            MsgFlag = MsgBoxStyle.OkOnly
            Call Message.Msg(MsgStr, MsgFlag)
            Exit Sub
        End If

        If Not IsNumeric(EDocNo.Text) Then
            MsgStr = "شماره سند را وارد كنيد."
            MsgFlag = MsgBoxStyle.OkOnly
            Call Message.Msg(MsgStr, MsgFlag)
            EDocNo.Focus()
            Exit Sub
        End If

        MsgStr = "آيا مطمئن هستيد؟"
        MsgFlag = MsgBoxStyle.YesNo
        If (Message.Msg(MsgStr, MsgFlag) <> MsgBoxResult.Yes) Then Exit Sub

        On Error GoTo ErrorHandler
        MyTrans = MyCn.BeginTransaction
        MyTrans.Commit()
        MsgStr = ".ثبت انجام شد"
        MsgFlag = MsgBoxStyle.OkOnly
        Call Message.Msg(MsgStr, MsgFlag)
        Exit Sub

ErrorHandler:
        MyTrans.Rollback()
        MsgStr = ".خطا در ثبت"
        MsgFlag = MsgBoxStyle.OkOnly
        Call Message.Msg(MsgStr, MsgFlag)

    End Sub

    Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EDocDate.Enter
        EDocDate.SelectAll()
    End Sub

    Private Sub EDocNo_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EDocNo.Enter
        EDocNo.SelectAll()
    End Sub

    ''' <summary>
    ''' Looks the document up by the year shown in EYear and its temporary number. A miss resets the
    ''' date to the empty mask pattern, so no stale date is left.
    ''' </summary>
    Private Sub EDocNo_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EDocNo.Leave

        Dim Rs As DataTable

        If Trim(EDocNo.Text) = "" Then Exit Sub

        Rs = SQLLib.UseX("A_AccDocuments", "FinancYear = " & EYear.Text & " and TempDocNo = " & Val(EDocNo.Text))
        If Rs.Rows.Count > 0 Then
            EDocDate.Text = CStr(Rs.Rows(0).Item("strDocDate"))
        Else
            EDocDate.Text = "____/__/__"

        End If

    End Sub

    ''' <summary>
    ''' Every key on the form goes to Tools.MoveHandle.
    ''' </summary>
    Private Sub frmSoodZianAnbashteDoc_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Financial year, caption and defaults are set up here, before any handler can run a query.
    ''' </summary>
    Private Sub frmSoodZianAnbashteDoc_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        Dim Rs As DataTable, Rs2 As DataTable

        Call Tools.CFP(Me)
        txtFinancYear.Text = objYear.Financyear
        thisYear = objYear.Financyear

        Text = "بستن حسابهاي سود و زياني سال " & thisYear

        EYear.Text = CStr(thisYear)

        Rs = SQLLib.UseX("A_FinancYearInf", "FinancYear = " & thisYear)
        ' If the year is not defined, saving stays disabled and none of the defaults below are
        ' loaded.
        If Rs.Rows.Count = 0 Then
            cmdSave.Enabled = False
            Exit Sub
        End If

        EYear.Text = CStr(thisYear)

        ' An existing document with operation code 702 in this year fills in its number and date,
        ' so Save treats the run as a replacement. Otherwise the number is blank and the date is
        ' today.
        Rs2 = SQLLib.UseX("A_AccDocuments", "FinancYear = " & thisYear & " and DocOpCode = 702")
        If Rs2.Rows.Count = 0 Then
            EDocNo.Text = ""
            EDocDate.Text = curDate
        Else
            EDocNo.Text = CStr(Rs2.Rows(0).Item("TempDocNo"))
            EDocDate.Text = CStr(Rs2.Rows(0).Item("strDocDate"))
        End If

        ' The default first account comes from z_config.CloseAst. The inner join returns no row if
        ' that code has no entry in A_AstAccIdent, and then the boxes stay empty.
        Rs = SQLLib.SelectX("select CloseAst,AstAccDesc from z_config c inner join A_AstAccIdent a on c.closeAst = a.AstAccCode")
        If Rs.Rows.Count > 0 Then
            AstAccCode.Text = CStr(Rs.Rows(0).Item("CloseAst"))
            AstAccDesc.Text = CStr(Rs.Rows(0).Item("AstAccDesc"))
        End If

    End Sub
End Class
