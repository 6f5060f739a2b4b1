' Shows per-class debit and credit totals for a date range that the user types, and opens reports
' and detail forms for the rows. LoadData checks both dates, runs the A_DetailClassTot procedure
' and binds the resulting table to adcTotalSource, which dgBallance and the find box use. While it
' binds, it adds up the debit and credit columns and shows the balance with a side label. The Load
' event checks read access first. If access is denied, it sets ExitForm, and Activated then shows
' a message and closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors

Partial Friend Class frmDetClasOverView
	Inherits DevExpress.XtraEditors.XtraForm
	Dim DontClear As Boolean
	''' <summary>
	''' Trimmed text from txtFind, used as the Like pattern for the class-code search.
	''' </summary>
	Dim WhatFind As String
	''' <summary>
	''' Access rights read in Load; only IsRead is checked here.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' Set by Load when the user has no read right, so that Activated closes the form.
	''' </summary>
	Dim ExitForm As Boolean
	''' <summary>
	''' -1 when the first ssdoctype option is checked, otherwise 0; recalculated before each query
	''' or report and passed to both as a parameter.
	''' </summary>
	Public DocType As Short
	
	''' <summary>
	''' Opens the detail form for the selected class, passing the typed date range and the current
	''' row's code and description.
	''' </summary>
	Private Sub Book_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Book.Click
		If adcTotalSource.Count > 0 Then
			Dim OutFrm As New frmDetTarazView
			OutFrm.outcall(SDocDate.Text, EDocDate.Text, adcTotalSource.Current("ClassCode"), adcTotalSource.Current("ClassDesc"))
			System.Windows.Forms.Application.DoEvents()
		End If
	End Sub
	
	Private Sub cmdAstOverView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAstOverView.Click
        ' Does nothing while binding is suspended, because reading rows then would not reflect the
        ' grid.
        If adcTotalSource.IsBindingSuspended = True Then Exit Sub
		If adcTotalSource.Count > 0 Then
			Dim outfrm As New frmAstOverView
            Dim financyear As String
            financyear = JMPUB.Pub1.objYear.Financyear
			' Uses the first row of the source (Item(0)), not the selected one, together with the
			' current financial year.
			outfrm.outcall(financyear, SDocDate.Text, EDocDate.Text, adcTotalSource.Item(0)("AccCode"), adcTotalSource.Item(0)("AccDesc"))
		End If
	End Sub
	
	Private Sub cmdChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChap.Click
		Dim StartDate As Integer
		If ssdoctype(0).Checked Then
			DocType = -1
		Else
			DocType = 0
		End If
		' Built from the first seven characters of the end date (its year and month part) with 01
		' appended, then converted to a number for parameter 7.
		StartDate = JMPUB.DateConvert.DtoN(CStr(VB.Left(EDocDate.Text, 7)) & "01")
		Dim tmpstr As String
		Report1.Connect = JMPUB.Pub1.objConnect.ODBCRepConnect
		Report1.ReportFileName = JMPUB.Pub1.Mali_RepPath & "\..\..\SisRep\A\AR09.rpt"
		Report1.RetrieveDataFiles()
		tmpstr = Report1.get_DataFiles(0)
		' Keeps the table name from the first dot onward and replaces what comes before it with
		' the current database name, so the report reads from the connected database.
		Report1.set_DataFiles(0, Trim(JMPUB.Pub1.objConnect.DatabaseName) & Mid(tmpstr, InStr(1, tmpstr, ".")))
		StartDate = JMPUB.DateConvert.DtoN(CStr(VB.Left(EDocDate.Text, 7)) & "01")
		Report1.set_StoredProcParam(0, JMPUB.Pub1.objYear.Financyear)
		Report1.set_StoredProcParam(1, CStr(JMPUB.DateConvert.DtoN(SDocDate.Text)))
		' Parameters 2 to 5 and 8 to 9 are fixed low and high bounds that the report procedure
		' receives on every run.
		Report1.set_StoredProcParam(2, CStr(1000))
		Report1.set_StoredProcParam(3, CStr(99999))
		Report1.set_StoredProcParam(4, CStr(1))
		Report1.set_StoredProcParam(5, CStr(9999999))
		Report1.set_StoredProcParam(6, CStr(DocType))
		
		Report1.set_StoredProcParam(7, CStr(StartDate))
		Report1.set_StoredProcParam(8, CStr(1))
		Report1.set_StoredProcParam(9, CStr(99999))
		
		Dim CurM As Integer
		Dim LastM As Integer
        ' Month number from characters 6 and 7 of the end date; for example, a month part of 05
        ' gives 5.
        CurM = CInt(VB.Val(VB.Right(VB.Left(EDocDate.Text, 7), 2)))
		' The previous month wraps around the year: for CurM 1 it is 12, and for 5 it is 4.
		' ArrayMonth turns both numbers into month names for formulas 4 and 3.
		LastM = CInt(IIf(Not CurM = 1, CurM - 1, 12))
		Report1.set_Formulas(4, "_CurM= '" & JMPUB.Pub1.ArrayMonth(CurM) & "' ")
		Report1.set_Formulas(3, "_LastM= '" & JMPUB.Pub1.ArrayMonth(LastM) & "' ")
		Report1.set_Formulas(5, "repdate='" & Trim(JMPUB.Pub1.curDate) & "' ")
        Report1.set_Formulas(10, "UserName ='" & JMPUB.Pub1.MyUserName & "'")
		' Setting Action to 1 runs the report with the connection, parameters and formulas set
		' above.
		Report1.Action = 1
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Close()
	End Sub
	
	Private Sub dgBallance_Enter(sender As System.Object, e As System.EventArgs) Handles dgBallance.Enter
        Dim Forma As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        ' Puts a hint in the main form's status bar while the grid has focus.
        Forma.SetsbMain("Enter : تراز معين")
	End Sub
	
	Private Sub dgBallance_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgBallance.KeyDown
	
	End Sub
	
	Private Sub FinancYear_Change()
		
	End Sub
	
	Private Sub frmDetClasOverView_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If ExitForm = True Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.Message17, MsgBoxStyle.OkOnly)
			Close()
		End If
	End Sub
	
	Private Sub frmDetClasOverView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Prepares the form through the shared tools before the access check.
		JMPUB.Tools.CFP(Me)
		JMPUB.Pub1.state = 1
		ExitForm = False
		
		'*********************************************************************************
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), 20, 6)

		If UserAcR.IsRead = False Then
            JMPUB.Message.Msg(17 & "opcode = 6 ", MsgBoxStyle.Exclamation)
			ExitForm = True
			Close()
		Else
            ' The start date defaults to the financial year's start. The end date takes the first
            ' four characters of that date and the last six characters of the current date.
            SDocDate.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
            EDocDate.Text = CStr(VB.Left(JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate), 4)) & CStr(VB.Right(JMPUB.Pub1.curDate, 6))
        End If
	End Sub
	
	Private Sub frmDetClasOverView_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim Forma As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        ' Restores the status bar text that dgBallance_Enter changed.
        Forma.SetsbMain(JMPUB.Pub1.Buyer_Company)
		
	End Sub
	
	
	Private Sub Label5_Click()
	End Sub
	
	Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
		SDocDate.SelectAll()
	End Sub
	
	Private Sub SDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SDocDate.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Moves focus according to the pressed key.
        JMPUB.Tools.MoveHandle((KeyCode))
	End Sub

	Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
		EDocDate.SelectAll()
	End Sub
	
	
	Private Sub EDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Err.Clear()
		' From here on, errors are skipped, so a failure in moving focus or in LoadData does not
		' stop the handler.
		On Error Resume Next
        DevTools.MoveHandleKey((KeyCode))
        ' Enter in the end-date box runs the query directly.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            LoadData()
        End If
	End Sub
	Private Sub SSCommand1_Click()
	End Sub
	
	Private Sub ssdoctype_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssdoctype.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = ssdoctype.GetIndex(eventSender)
		JMPUB.Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.TextChanged
		Dim strs As String
		System.Windows.Forms.Application.DoEvents()
		' Errors in the search are ignored, so a bad pattern or an empty source leaves the grid as
		' it was.
		On Error Resume Next
		WhatFind = Trim(txtFind.Text)
		' No wildcards are added, so the text matches exactly unless the user types Like
		' wildcards.
		strs = "ClassCode Like '" & WhatFind & "'"
		adcTotalSource.MoveFirst()
		' The source is sorted by ClassCode before the search so that positions follow code order.
		adcTotalSource.Sort = "ClassCode"
		adcTotalSource.Find(strs, "Like '" & WhatFind & "'")
		' The grid row is set to one less than the found position, and only when that position is
		' at least 1.
		If adcTotalSource.Position >= 1 Then
			dgBallance.Row = adcTotalSource.Position - 1
		End If
	End Sub
	
	Private Sub txtFind_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFind.Enter
		txtFind.SelectAll()
    End Sub

    Sub LoadData()
        Dim SDocDate1 As Integer
        Dim EDocDate1 As Integer
        Dim SQLDate As String

        ' The checks run in order: both dates must be present, each must convert to a non-negative
        ' number, and the start must not come after the end. The first failing check shows a
        ' message and focuses its box.
        If VB.Len(Trim(SDocDate.Text)) = 0 Then
            JMPUB.Message.Msg("تاريخ ابتداراواردكنيد", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo)
            SDocDate.Focus()
        Else
            If VB.Len(EDocDate.Text) = 0 Then
                JMPUB.Message.Msg("تاريخ انتهاراواردكنيد", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.YesNo)
                EDocDate.Focus()
            Else
                SDocDate1 = JMPUB.DateConvert.DtoN(SDocDate.Text)
                If SDocDate1 < 0 Then
                    JMPUB.Message.Msg("تاريخ ابتداصحيح نيست", MsgBoxStyle.Critical)
                    SDocDate.Focus()
                Else
                    EDocDate1 = JMPUB.DateConvert.DtoN(EDocDate.Text)
                    If EDocDate1 < 0 Then
                        JMPUB.Message.Msg("تاريخ انتهاصحيح نيست", MsgBoxStyle.Critical)
                        EDocDate.Focus()
                    Else
                        If SDocDate1 > EDocDate1 Then
                            JMPUB.Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.Critical)
                            EDocDate.Focus()
                        Else
                            If ssdoctype(0).Checked Then
                                DocType = -1
                            Else
                                DocType = 0
                            End If
                            SQLDate = "A_DetailClassTot "
                            ' VB.Str puts a leading space before positive numbers, so the command
                            ' reads like A_DetailClassTot followed by start, end and DocType,
                            ' separated by commas.
                            SQLDate = SQLDate & VB.Str(SDocDate1) & " , " & VB.Str(EDocDate1) & " , " & DocType
                            System.Windows.Forms.Application.DoEvents()
                            Dim dtTotal As DataTable = JMPUB.SQLLib.SelectX(SQLDate, Nothing, "", True, 0, 200, False, False, 3600)
                            Dim adcTotaltmp As New System.Data.DataTableReader(dtTotal)
                            ' On an empty result, the empty reader is bound and the method exits,
                            ' so the total boxes keep their earlier values.
                            If adcTotaltmp.HasRows = False Then
                                JMPUB.Message.Msg("اطلاعات موجود نيست.", MsgBoxStyle.Exclamation)
                                adcTotalSource.DataSource = adcTotaltmp
                                Exit Sub
                            End If
                            SumDebtPrice.Text = CStr(0)
                            SumCredPrice.Text = CStr(0)
                            While adcTotaltmp.Read
                                ' With Option Strict Off, the box text is turned into a number,
                                ' added to Val of the column and written back as text, which keeps
                                ' a running sum.
                                SumDebtPrice.Text = SumDebtPrice.Text + Val(adcTotaltmp("DebtPrice"))
                                SumCredPrice.Text = SumCredPrice.Text + Val(adcTotaltmp("CredPrice"))
                            End While

                            ' The balance is debit minus credit, shown as its size plus a side
                            ' label. For example, debit 500 and credit 800 give -300, which is
                            ' shown as 300 with the first label.
                            SumRemain.Text = SumDebtPrice.Text - SumCredPrice.Text
                            If SumRemain.Text < 0 Then
                                SumRemain.Text = SumRemain.Text * -1
                                RS.Text = "بس"
                            Else
                                RS.Text = "بد"
                            End If
                            ' The table is bound: the reader has been read to the end by the totals.
                            adcTotalSource.DataSource = dtTotal
                            dgBallance.Focus()

                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub CmdRet_Click(sender As System.Object, e As System.EventArgs) Handles CmdRet.Click
        ' The refresh button runs the same checks and query as pressing Enter in the end-date box.
        LoadData()
    End Sub
End Class
