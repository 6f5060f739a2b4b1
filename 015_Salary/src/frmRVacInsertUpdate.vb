' Loads, edits, saves and deletes per-person rows of P_BuyRVac for one year and month, shown in
' the vsfQ_RVac grid. Retrieve fills the grid from dbo.P_fnRVac using the year in txtYear and the
' month picked in cbmonth. Grid edits recompute dependent amounts and set the row's flag column,
' and Save writes each flagged row as an insert or an update. The column constants, the Collock
' lock array and UserAcR tie the handlers together, and Load must run first because it fills the
' month list, the year and UserAcR.
Option Strict Off
Option Explicit On
Imports JMPUB.ComboBox
Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data
Friend Class frmRVacInsertUpdate
	Inherits DevExpress.XtraEditors.XtraForm
	'--------------------------------------------------------------------------------
	'    WARNING! DO NOT MODIFY THIS FILE'S NAME PROPERTY IN THE PROPERTIES WINDOW.
	'--------------------------------------------------------------------------------
	Private UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Indexed by grid column; BeforeEdit cancels editing of any column set True here, which Load
    ''' does for Pcode, family and DocNoDocYear.
    ''' </summary>
    Private Collock(9) As Boolean
    Private IsChanged As Boolean
    ''' <summary>
    ''' Grid column positions used by every handler; changing the grid layout means changing these,
    ''' and AfterEdit also uses 5 to 8 directly.
    ''' </summary>
    Const clRowId As Short = 0
    Const clFlg As Short = 1
    Const clPcode As Short = 2
    Const clfamily As Short = 3
    Const clActDayYear As Short = 4
    Const clRVacAmount As Short = 5
    Const clFixSalary As Short = 6
    Const clHSalary As Short = 7
    Const clRVacPrice As Short = 8
    Const clDocNoDocYear As Short = 9
    Const clOrderId As Short = 10
    Const clCostCode As Short = 11
    Const clWrate As Short = 12
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim StrWhere1 As String
        Dim StrWhere2 As String
        If Not UserAcR.IsDel Then
            Call Message.eMsg(Message.enmMssg.NoAccess)
            Exit Sub
        End If
        ' Column 3 is the family column, so the confirmation shows the person's name for the
        ' current row.
        If Message.Msg("آيا مي خواهيد پرسنل " & vsfQ_RVac.TextMatrix(vsfQ_RVac.Row, 3) & " حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' A row with a document number is never deleted or changed; the same check guards DelAll
        ' and Save.
        If vsfQ_RVac.TextMatrix(vsfQ_RVac.Row, clDocNoDocYear).Trim <> "" Then
            MsgBox("به دلیل موجود بودن سند مالی حذف یا اصلاح امکان پذیر نیست")
            Exit Sub
        End If
        StrWhere1 = "Delete From P_BuyRVac where Pcode = " & vsfQ_RVac.TextMatrix(vsfQ_RVac.Row, 2)
        ' Str adds a leading space for positive numbers, e.g. month index 0 gives " 1", which SQL
        ' accepts.
        StrWhere2 = " Yeeaar = " & CStr(Val(txtYear.Text)) & " And Moonth = " & Str(cbmonth.SelectedIndex + 1)
        Call SQLLib.ExecuteX(StrWhere1 & " And " & StrWhere2)
        ' Reloads the grid so the deleted person disappears and the view matches the database.
        Call Tools.ReportFGOLE("Select * from dbo.P_fnRVac(" & CStr(Val(txtYear.Text)) & "," & cbmonth.SelectedIndex + 1 & ")", vsfQ_RVac, StrWhere2, False, True)
    End Sub
    Private Sub cmdDelAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelAll.Click
        Dim i As Integer
        Dim StrWhere As String
        Dim StrSql As String
        If Not UserAcR.IsDel Then
            Call Message.eMsg(Message.enmMssg.NoAccess)
            Exit Sub
        End If
        ' Row 0 is the header, so data rows run from 1; one documented row blocks the whole
        ' month's delete.
        For i = 1 To vsfQ_RVac.Rows - 1
            If vsfQ_RVac.TextMatrix(i, clDocNoDocYear).Trim <> "" Then
                MsgBox("به دلیل موجود بودن سند مالی حذف یا اصلاح امکان پذیر نیست")
                Exit Sub
            End If
        Next
        If Message.Msg("آيا براي حذف همه ركوردها مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        StrWhere = "Yeeaar = " & CStr(Val(txtYear.Text)) & " And Moonth = " & Str(cbmonth.SelectedIndex + 1)
        StrSql = "Delete from P_BuyRVac where " & StrWhere
        Call SQLLib.ExecuteX(StrSql)
        Call Tools.ReportFGOLE("Select * from dbo.P_fnRVac(" & CStr(Val(txtYear.Text)) & "," & cbmonth.SelectedIndex + 1 & ")", vsfQ_RVac, StrWhere, False, True)
    End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
    End Sub
    Private Sub cmdRetrieve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetrieve.Click
        Dim StrSql As String
        Dim Value As Boolean
        ' An empty year or month clears the grid down to its header row instead of querying.
        If txtYear.Text = "" Or cbmonth.Text = "" Then vsfQ_RVac.Rows = 1 : Exit Sub
        StrSql = " Yeeaar = " & CStr(Val(txtYear.Text)) & " And Moonth = " & Str(cbmonth.SelectedIndex + 1)
        Value = Tools.ReportFGOLE("Select * from dbo.P_fnRVac(" & CStr(Val(txtYear.Text)) & "," & cbmonth.SelectedIndex + 1 & ")", vsfQ_RVac, StrSql)
        ' ReportFGOLE returns False when the query fails, and the SQL error is then recorded
        ' through PushErr.
        If Value = False Then PushErr(SqlErrorDesc, SqlError)
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' Any runtime error, including the FormatException from SqlNumber on a non-numeric cell,
        ' jumps to the failure message; rows already written before that point stay written.
        On Error GoTo Err_cmdSave_Click
        Dim Str1 As String
        Dim Str2, Str3, Str4, str5, str6, str7, str8, str9, str10 As String
        Dim SqlTab As DataTable
        Dim i, RecordExist As Integer
        Dim xFlg As Short
        Dim WhereStr As String
        Dim StrMonth, StrYear, StrInsert, StrUpdate As String
        For i = 1 To vsfQ_RVac.Rows - 1
            ' Checked before the access check, so even a user with write rights cannot save a
            ' month that has any documented row.
            If vsfQ_RVac.TextMatrix(i, clDocNoDocYear).Trim <> "" Then
                MsgBox("به دلیل موجود بودن سند مالی حذف یا اصلاح امکان پذیر نیست")
                Exit Sub
            End If
        Next
        If Not UserAcR.IsWrite Then
            Call Message.eMsg(Message.enmMssg.NoAccess)
            Exit Sub
        End If
        StrMonth = CStr(cbmonth.SelectedIndex + 1)
        StrYear = CStr(Val(txtYear.Text))
        RecordExist = vsfQ_RVac.Rows - 1
        For i = 1 To RecordExist
            ' Only rows whose flag column is True are saved; AfterEdit and ChkSellAll set that
            ' flag.
            If vsfQ_RVac.Item(i, 1) = True Then
                Str1 = SqlNumber(vsfQ_RVac.TextMatrix(i, clPcode))
                Str2 = vsfQ_RVac.TextMatrix(i, clfamily)
                Str4 = SqlNumber(vsfQ_RVac.TextMatrix(i, clRVacAmount))
                Str3 = SqlNumber(vsfQ_RVac.TextMatrix(i, clActDayYear))
                str5 = SqlNumber(vsfQ_RVac.TextMatrix(i, clFixSalary))
                str6 = SqlNumber(vsfQ_RVac.TextMatrix(i, clRVacPrice))
                str7 = SqlNumber(vsfQ_RVac.TextMatrix(i, clOrderId))
                str8 = SqlNumber(vsfQ_RVac.TextMatrix(i, clCostCode))
                str9 = vsfQ_RVac.TextMatrix(i, clWrate)
                xFlg = IIf(vsfQ_RVac.Item(i, clFlg) = True, 1, 0)
                str10 = vsfQ_RVac.TextMatrix(i, clRVacPrice)
                ' Looks the person up by PCode, year and month to decide between insert and
                ' update, e.g. PCode 25 in month 3 of year 1400 matches only that one row.
                WhereStr = "PCode = " & Str(CDbl(Str1)) & " and Yeeaar = " & Str(CDbl(StrYear)) & " and Moonth = " & Str(CDbl(StrMonth))
                SqlTab = SQLLib.UseX("P_BuyRVac", WhereStr)
                If SqlTab.Rows.Count = 0 Then
                    ' New rows start with document, credit fields set to NULL and Flg 1.
                    StrInsert = "INSERT INTO dbo.P_BuyRVac (Flg,Yeeaar, Moonth, Pcode, ActDayYear, FixSalary, RVacAmount, RVacPrice, DocYear, DocNo, CredAst, CredDetail, OrderId, CostCode)"
                    StrInsert = StrInsert & " values(" & 1 & ","
                    StrInsert = StrInsert & StrYear & "," & StrMonth & "," & Str1 & "," & Str3
                    StrInsert = StrInsert & "," & str5 & "," & Str4 & "," & str6 & ",NULL,NULL,NULL,NULL," & str7 & "," & str8 & ")"
                    If SQLLib.ExecuteX(StrInsert) < 0 Then GoTo Err_cmdSave_Click
                Else
                    StrUpdate = "Update dbo.P_BuyRVac set "
                    StrUpdate = StrUpdate & "ActDayYear = " & Str3 & " , "
                    StrUpdate = StrUpdate & "RVacAmount = " & Str4 & " , "
                    StrUpdate = StrUpdate & "FixSalary= " & str5 & " , "
                    StrUpdate = StrUpdate & "RVacPrice = " & str6 & " , "
                    ' An update clears the document number and year, zeroes CredAst and
                    ' CredDetail, and sets Flg back to 1.
                    StrUpdate = StrUpdate & "DocYear = NULL , "
                    StrUpdate = StrUpdate & "DocNo = NULL,"
                    StrUpdate = StrUpdate & "CredAst = 0,"
                    StrUpdate = StrUpdate & "CredDetail = 0,"
                    StrUpdate = StrUpdate & "OrderId = " & str7 & ","
                    StrUpdate = StrUpdate & "Flg = " & (1) & ","
                    StrUpdate = StrUpdate & "CostCode = " & str8 & " Where " & WhereStr
                    ' A negative result from ExecuteX is treated as a failed statement and stops
                    ' the loop at that row.
                    If SQLLib.ExecuteX(StrUpdate) < 0 Then GoTo Err_cmdSave_Click
                End If
            End If
        Next
	    Message.Msg("ثبت با موفقيت انجام شد")
	    Exit Sub
Err_cmdSave_Click:
	    Message.Msg("ثبت انجام نشد")
    End Sub
    ''' <summary>
    ''' Parses the text with the invariant culture and returns it in round-trip form, so only a
    ''' plain number reaches the SQL text; e.g. " 12.50 " becomes "12.5", while Nothing, "" or
    ''' "1,200" throw FormatException.
    ''' </summary>
    Private Function SqlNumber(ByVal Text As String) As String
        Dim Number As Double
        If Text Is Nothing OrElse Not Double.TryParse(Text.Trim, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, Number) Then
            Throw New FormatException()
        End If
        Return Number.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub frmGiftInsertUpdate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Twelve names in order, so SelectedIndex + 1 is the month number 1 to 12 used in every
        ' query.
        cbmonth.Items.Add("فروردين")
        cbmonth.Items.Add("ارديبهشت")
        cbmonth.Items.Add("خرداد")
        cbmonth.Items.Add("تير")
        cbmonth.Items.Add("مرداد")
        cbmonth.Items.Add("شهريور")
        cbmonth.Items.Add("مهر")
        cbmonth.Items.Add("آبان")
        cbmonth.Items.Add("آذر")
        cbmonth.Items.Add("دي")
        cbmonth.Items.Add("بهمن")
        cbmonth.Items.Add("اسفند")
        Dim IntMoonth As Short
        Dim SqlTab As DataTable
        Tools.CFP(Me)
        vsfQ_RVac.Rows = 1
        ' Reads the current user's rights for this form; the Del and Write handlers check them
        ' before acting.
        Me.UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 841)
        SqlTab = SQLLib.UseX("P_constant")
        With SqlTab
            If .Rows.Count <> 0 Then
                ' The default year comes from the first row of P_constant; an empty table leaves
                ' txtYear blank so Retrieve only clears the grid.
                txtYear.Text = .Rows(0)("CYear")
            Else
                Message.Msg("Data Error.  Constant is empty")
            End If
        End With
        Collock(clPcode) = True
        Collock(clfamily) = True
        Collock(clDocNoDocYear) = True
        ' These columns stay hidden but are still read by Save from the grid cells.
        vsfQ_RVac.ColHidden(clOrderId) = True
        vsfQ_RVac.ColHidden(clCostCode) = True
        vsfQ_RVac.ColHidden(clCostCode) = True
        vsfQ_RVac.ColHidden(clWrate) = True
    End Sub
    Private Sub vsfQ_Gift_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfQ_RVac.AfterEdit
        Dim i As Short
        i = vsfQ_RVac.Row
        ' Any edit sets the row's flag so Save picks the row up.
        vsfQ_RVac.TextMatrix(i, 1) = 1
        If eventArgs.Col = clRVacAmount Or eventArgs.Col = clHSalary Then
            ' Editing the amount or the hourly value recomputes both: FixSalary is HSalary times
            ' 220, e.g. 50000 gives 11000000, and RVacPrice is RVacAmount times HSalary rounded to
            ' a whole number, e.g. 10 times 50000 gives 500000.
            vsfQ_RVac.TextMatrix(eventArgs.Row, clFixSalary) = Str(Math.Round(Val(vsfQ_RVac.TextMatrix(eventArgs.Row, clHSalary)) * 220, 6))
            vsfQ_RVac.TextMatrix(eventArgs.Row, clRVacPrice) = Str(Math.Round(Val(vsfQ_RVac.TextMatrix(eventArgs.Row, clRVacAmount)) * Val(vsfQ_RVac.TextMatrix(eventArgs.Row, clHSalary)), 0))
        Else
            ' Editing FixSalary (column 6) works backwards: HSalary becomes FixSalary divided by
            ' 220, e.g. 11000000 gives 50000, then RVacPrice is recomputed from it.
            If eventArgs.Col = 6 Then
                vsfQ_RVac.TextMatrix(eventArgs.Row, 7) = Str(Math.Round(Val(vsfQ_RVac.TextMatrix(eventArgs.Row, 6)) / 220, 6))
                vsfQ_RVac.TextMatrix(eventArgs.Row, 8) = Str(Math.Round(Val(vsfQ_RVac.TextMatrix(eventArgs.Row, 5)) * Val(vsfQ_RVac.TextMatrix(eventArgs.Row, 7)), 0))
            End If
        End If
    End Sub
    Private Sub vsfQ_Gift_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfQ_RVac.BeforeEdit
        ' Cancelling here keeps locked columns read-only, so identifiers and document numbers
        ' cannot be typed over.
        If Collock(eventArgs.Col) Then
            eventArgs.Cancel = True
        End If
    End Sub

    Private Sub ChkSellAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSellAll.CheckedChanged
        For i As Int32 = 1 To vsfQ_RVac.Rows - 1
            ' Inverts each row's flag rather than copying the checkbox state, so rows already
            ' flagged become unflagged.
            vsfQ_RVac.Item(i, 1) = Not vsfQ_RVac.Item(i, 1)
        Next
    End Sub
End Class
