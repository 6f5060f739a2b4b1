' Lists the goods of one inventory for a financial year and month, lets the user tick which to
' count or add rows by hand, then numbers the ticked rows with tags and inserts them into
' I_InvVerify. Load fills the inventory list and calls CreateFilter, which builds the base query
' in Dsc_Srch.fvpDesc; cmdShow appends a stock filter and ordering and fills fgList through
' ReportFGOLE. tagNoGen numbers rows onward from the highest stored tag for the period, and
' cmdSave runs it and SaveFG inside one transaction so that both commit or roll back together.
' Grid editing is gated by collock, row1 and the row's TagNo. Info and GoodDubl are re-run after
' changes to refresh the totals and the duplicate highlighting.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports JMPUB

Friend Class frmInvVerify_Generate
    Inherits System.Windows.Forms.Form


    Dim rs1 As DataTable
    ''' <summary>
    ''' Index of the row most recently appended by CmdIns. It stays 0, which is the header row,
    ''' until a row is inserted, so StartEdit and the Enter check in KeyDown match no data row
    ''' before then.
    ''' </summary>
    Dim row1 As Integer
    ''' <summary>
    ''' Per-column edit locks indexed by grid column, with 21 slots (0 to 20). Load sets every
    ''' column from 1 on to True except clCountFlag, and StartEdit lets a locked column be edited
    ''' only on row1.
    ''' </summary>
    Dim collock(20) As Boolean
    Dim ColFlags(20) As Boolean
    ''' <summary>
    ''' Set by init to the highest stored TagNo for the chosen year, month and inventory, or 0 when
    ''' there is none.
    ''' </summary>
    Dim startTag As Integer
    ''' <summary>
    ''' Inventory table bound to cmbInv as its data source; it is loaded once in Load.
    ''' </summary>
    Dim RSInv As DataTable

    ''' <summary>
    ''' Column indexes of fgList. Several handlers use the raw numbers 1, 2, 8, 9, 10 and 12, which
    ''' equal clTagNo, clGoodCode, clBatchDesc, clBatch, clBatchYear and clAttenFlag, so a change to
    ''' the grid layout must update both the constants and those literals.
    ''' </summary>
    Const clIdRow As Short = 0
    Const clTagNo As Short = 1
    Const clGoodCode As Short = 2
    Const clGoodName As Short = 3
    Const clCountUnit As Short = 4
    Const clStock As Short = 5
    Const clCountFlag As Short = 6
    Const clFee As Short = 7
	Const clBatchDesc As Short = 8
	Const clBatch As Short = 9
	Const clBatchYear As Short = 10
    Const clSerialNoBatch As Short = 11
    Const clAttenFlag As Short = 12
	'Column No
	Const COL_CONDITIONFLAG As Short = 0
	Const COL_PERSIAN_NAME As Short = 1

    Const COL_OPERAND1 As Short = 4
    Const COL_CONDITION As Short = 13
    Const COL_PERSIANCONDITION As Short = 14
    ''' <summary>
    ''' Filter values sent to the report generator in rows 4 and 5 of its field grid and read back
    ''' by backCall. Load starts them at "%" and 0.
    ''' </summary>
    Private GoodCode_ As String
    Private BatchFlag_ As Short

    ''' <summary>
    ''' One generator instance lives as long as the form, so ActiveFilter and backCall work on the
    ''' same reportField grid.
    ''' </summary>
    Public reportGenerator As New frmReportGenerator

    ''' <summary>
    ''' Wraps a value as a SQL string literal and doubles any single quote inside it, so O'Neil
    ''' becomes 'O''Neil'.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Writes "-1" (VB True) or "0" into CountFlag for every data row, then calls Info. Info counts
    ''' a row when the absolute value of its flag is 1, so a "-1" row is counted. Redraw is off
    ''' during the loop so the grid paints once.
    ''' </summary>
    Private Sub chkSelectAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelectAll.CheckStateChanged
        Dim Indx As Integer


        Me.Cursor = Cursors.WaitCursor
        fgList.Redraw = Classic.RedrawSettings.flexRDNone

        With fgList
            If chkSelectAll.CheckState = System.Windows.Forms.CheckState.Checked Then
                For Indx = 1 To .Rows - 1
                    .TextMatrix(Indx, clCountFlag) = "-1"
                Next
            Else
                For Indx = 1 To .Rows - 1
                    .TextMatrix(Indx, clCountFlag) = "0"
                Next
            End If
        End With

        Info()


        fgList.Redraw = Classic.RedrawSettings.flexRDDirect
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the filter dialog; the dialog's results come back through backCall.
    ''' </summary>
    Private Sub cmdFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFilter.Click
        ActiveFilter()

    End Sub

	''' <summary>
	''' Needs a chosen inventory. The code builds the header columns and values that SaveFG puts in
	''' front of each row, then starts a transaction on MyCn. It runs tagNoGen and then SaveFG
	''' (keyed on GoodCode, TagNo and CountFlag) inside that transaction. A failure in either step
	''' rolls back every insert made by both.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click


		Dim strErrMsg As String
		Dim SaveStr As String
		Dim DefGoodCode As Integer
		Dim SaveStrNames, SaveStrValues As String
		Dim myTrans As SqlTransaction


		If cmbInv.SelectedIndex = -1 Then
            MsgBox("انبار را انتخاب كنيد.")
			Exit Sub
		End If

		SaveStr = ""

		If cmbInv.SelectedIndex = -1 Then
			JMPUB.Message.eMsg(JMPUB.Message.enmMssg.Req_Inventory, MsgBoxStyle.OkOnly)
			cmbInv.Focus()
			Exit Sub
		End If

		SaveStr = " InvCode = " & cmbInv.SelectedValue


		Err.Clear()
		On Error GoTo L0
		' An empty goods code becomes the "%" wildcard in the text box before saving.
		If txtGoodCode.Text = "" Then

			txtGoodCode.Text = "%"
			DefGoodCode = 1

		End If

		SaveStrNames = "FinancYear , Month , InvCode  , Todate , strToDate"
		' The values follow the order of SaveStrNames. The month is SelectedIndex + 1, so index 2
		' with InvCode 7 gives "<year> , 3 , 7 , null , null", and Todate and strToDate always go
		' in as SQL null.
		SaveStrValues = (Financyear.Text & " , " & CStr(Month_Renamed.SelectedIndex + 1) & " , ") & cmbInv.SelectedValue & " , " & "null" & " , " & "null" & ""

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		' The transaction starts before tagNoGen so that the tag inserts and SaveFG's inserts form
		' a single unit. If tagNoGen returns False, control jumps to L0, which rolls back.
		myTrans = MyCn.BeginTransaction
		If Not tagNoGen(myTrans) Then GoTo L0

		If Not SaveFG("I_InvVerify", fgList, SaveStrNames, SaveStrValues, "GoodCode", "TagNo", "CountFlag", OwnTrans:=myTrans) Then
			MsgBox("براي اين كالا ها تگ صادر شده است ")
			Me.Cursor = Cursors.Default
			myTrans.Rollback()
			Exit Sub
		End If

		myTrans.Commit()

		' After the commit, init reloads startTag for the period, and the grid is cut back to its
		' header row.
		init()

		Me.Cursor = System.Windows.Forms.Cursors.Default
		MsgBox("اتمام عمليات")
		init()
		fgList.Rows = 1

		Exit Sub


' Restores the cursor, rolls back the open transaction and shows the error number and description.
L0:
		Me.Cursor = System.Windows.Forms.Cursors.Default
		myTrans.Rollback()
		MsgBox(Err.Description & vbCr & " Parameters : " & strErrMsg & vbCr & " Errore Code : " & Err.Number, , "Errore in Execute , Abort transaction")

	End Sub
    ''' <summary>
    ''' Does nothing until an inventory is chosen. It sets the shared cond to the year, month and
    ''' inventory filter, then reads MAX(TagNo) under that filter. isnull turns an empty period into
    ''' 0.
    ''' </summary>
    Public Sub init()
        Dim RsTemp As DataTable = New DataTable
        If cmbInv.SelectedIndex = -1 Then Exit Sub

        cond = " FinancYear = " & Financyear.Text & " AND Month = " & CStr(Month_Renamed.SelectedIndex + 1) & " AND INVCode = " & cmbInv.SelectedValue

        RsTemp = SQLLib.UseX("I_InvVerify", cond, Nothing, "", 0, 200, False, 3600)

        RsTemp = SQLLib.SelectX("select isnull(MAX(TagNo),0) TagNo from I_InvVerify where " & cond, Nothing, "", True, 0, 200, False, False, 3600)
        startTag = CInt(RsTemp.Rows(0).Item("TagNo"))

    End Sub

    ''' <summary>
    ''' Fills VSList from a query and matches grid columns to result columns by column Name. If
    ''' TableNameFlag is False, viewName is used as the whole SQL text and Cluase is ignored, which
    ''' is how cmdShow calls it. There is no error handler here, so a failing query or a missing
    ''' column raises an error in the caller's On Error handler.
    ''' </summary>
    Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Integer = 1, Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean


        Dim StartF, F As Integer
        Dim strSQL As String
        Dim RS As DataTable
        Dim RSData As DataRow

        ReportFGOLE = False

        ' F is the number of data rows kept. With Append False it is 0; with Append and 5 grid
        ' rows (header plus 4), F is 4 and writing starts at row 5.
        If Not Append Then
            F = 0
        Else
            F = VSList.Rows - 1
        End If

        If TableNameFlag Then
            strSQL = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            strSQL = viewName
        End If

        If OrderClause <> "" Then
            strSQL = strSQL & " ORDER BY  " & OrderClause
        End If

		If UseSecondCnn Then
			RS = SQLLib.SelectX(strSQL, Owntrans, "", True, 0, 200, True, False, 3600)
		Else
			RS = SQLLib.SelectX(strSQL, Owntrans, "", True, 0, 200, False, False, 3600)
		End If

		VSList.Redraw = Classic.RedrawSettings.flexRDNone

		' The grid is sized for header, kept rows and result rows before filling, and is set again
		' to StartF when the loop ends.
		VSList.Rows = RS.Rows.Count + F + 1

        StartF = F + 1

        For Each RSData In RS.Rows

            For iCol As Integer = 0 To VSList.Cols - 1

                ' Columns with a blank Name are skipped. A column named RowId gets the running row
                ' number. Any other named column must exist in the result, or DataRow.Item raises
                ' an error.
                If Trim(VSList.ColumnCollection(iCol).Name) <> "" Then

                    If Trim(VSList.ColumnCollection(iCol).Name) = "RowId" Then
                        VSList.Item(StartF, iCol) = StartF
                    ElseIf Not IsDBNull(RSData.Item(Trim(VSList.ColumnCollection(iCol).Name))) Then
                        Dim ScriptExe As String
                        ScriptExe = Trim(RSData.Item(Trim(VSList.ColumnCollection(iCol).Name)))
                        ' Values go in by the grid column's data type. A Boolean cell is checked
                        ' only when the trimmed text is exactly "1", a Decimal column takes the
                        ' value, and any other type takes the text.
                        Select Case System.Type.GetTypeCode(VSList.ColumnCollection(iCol).DataType)
                            Case TypeCode.Boolean
                                VSList.Cell(Classic.CellPropertySettings.flexcpChecked, StartF, iCol, StartF, iCol) = IIf(ScriptExe = "1", CheckEnum.Checked, CheckEnum.Unchecked)
                            Case TypeCode.Decimal
                                VSList.Cell(Classic.CellPropertySettings.flexcpValue, StartF, iCol, StartF, iCol) = ScriptExe

                            Case Else

                                VSList.Cell(Classic.CellPropertySettings.flexcpText, StartF, iCol, StartF, iCol) = ScriptExe
                        End Select
                    Else
                        ' A database null becomes an unchecked box, 0 or empty text, depending on
                        ' the column type.
                        Select Case System.Type.GetTypeCode(VSList.ColumnCollection(iCol).DataType)
                            Case TypeCode.Boolean
                                VSList.Cell(Classic.CellPropertySettings.flexcpText, StartF, iCol, StartF, iCol) = CheckEnum.Unchecked
                            Case TypeCode.Decimal
                                VSList.Cell(Classic.CellPropertySettings.flexcpValue, StartF, iCol, StartF, iCol) = 0
                            Case Else
                                VSList.Cell(Classic.CellPropertySettings.flexcpText, StartF, iCol, StartF, iCol) = ""
                        End Select
                    End If
                End If
            Next
            StartF = StartF + 1
        Next

        RS.Dispose()
        VSList.Rows = StartF

        ReportFGOLE = True

        VSList.Redraw = Classic.RedrawSettings.flexRDDirect
    End Function

    ''' <summary>
    ''' Needs an inventory and a month. It then loads the grid from Dsc_Srch.fvpDesc with a stock
    ''' condition and a fixed order. CmbSockState index 0 adds no condition, 1 adds "Stock &lt;&gt;
    ''' 0" and 2 adds "Stock &lt;= 0".
    ''' </summary>
    Private Sub cmdShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShow.Click

		Dim transStarted As Boolean
		Dim str1, str2 As String
		Dim filterstr As String
		Dim i As Integer

		On Error GoTo L0

		i = 1

		If cmbInv.SelectedIndex = -1 Then
			str2 = ".انبار را وارد كنيد"
			JMPUB.Message.Msg(str2, MsgBoxStyle.OkOnly)
			cmbInv.Focus()
			Exit Sub
		End If

		If Month_Renamed.Text = "" Then
			str2 = ".ماه را وارد كنيد"
			JMPUB.Message.Msg(str2, MsgBoxStyle.OkOnly)
			cmbInv.Focus()
			Exit Sub
		End If

		Me.Cursor = Cursors.WaitCursor
		' Unchecking select-all raises its CheckStateChanged handler when the state changes, which
		' zeroes CountFlag on the current rows before the reload.
		chkSelectAll.CheckState = System.Windows.Forms.CheckState.Unchecked

		filterstr = IIf(CmbSockState.SelectedIndex > 0, IIf(CmbSockState.SelectedIndex = 1, " Where Stock <> 0", "") + IIf(CmbSockState.SelectedIndex = 2, " Where Stock <= 0", ""), "")

		str1 = Trim(Dsc_Srch.fvpDesc) & filterstr & " Order By TagNo , GoodCode , BatchYear , BatchNo "

		' filterstr is already inside str1; passing it as Cluase has no effect because
		' TableNameFlag is False.
		If Not ReportFGOLE(str1, fgList, filterstr, False, False, False, 0) Then GoTo L1

		With fgList
			' Equal good codes and names in adjacent rows merge, so the batch rows of one good
			' appear as a group under the TagNo, GoodCode ordering.
			.MergeCells = Classic.MergeSettings.flexMergeRestrictColumns
			.MergeCol(clGoodCode) = True
			.MergeCol(clGoodName) = True
			If .Rows > 2 Then
				' Column 10 is clBatchYear. If the second data row's batch year is "-1", the batch
				' columns are hidden; with fewer than two data rows their visibility stays as it
				' was. tagNoGen stores -1 as the batch year when the year is hidden or empty.
				If Trim(.TextMatrix(2, 10)) = "-1" Then
					.ColHidden(clBatch) = True
					.ColHidden(clBatchYear) = True
				Else
					.ColHidden(clBatch) = False
					.ColHidden(clBatchYear) = False
				End If
			End If
		End With

		Info()

		Me.Cursor = Cursors.Default

		Exit Sub

' Reports the error through CheckAdoErr, then CheckVBErr, then a generic PushErr, and falls
' through to L1.
L0:
		If Not CheckAdoErr(Err, i, False) Then
			If Not CheckVBErr(i) Then
				PushErr("CmdSave: Unknown Error! ", i)
			End If
		End If

' Also reached when ReportFGOLE returns False. It pushes a final message and shows the queued
' errors with QueryErrors.
L1:
		If transStarted Then
			transStarted = False
		End If

		PushErr("CmdSave: Can't Complete The Operations!", i)

		QueryErrors(False)

		Me.Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Numbers and inserts tags. The steps are: clear column filters, read the highest tag for the
	''' period, ask before issuing again, mark duplicates, and stop if a visible batch column has
	''' gaps. It then inserts every ticked, untagged row that has a good code. It works inside
	''' OwnTrans when one is given. It returns False if the user declines, if a check or insert
	''' fails, or if the period had no tags and no row received one.
	''' </summary>
	Private Function tagNoGen(Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean

		Dim transStarted As Boolean
		Dim SelctStr As String
		Dim SaveStr As String
		Dim Indx, iCol, i As Integer
		Dim tagNo1 As Double
		Dim bk, bm As String
		Dim LastGoodCode, DblGood As String

		On Error GoTo L0

		i = 1

		tagNoGen = False

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		' Clearing the filters brings back rows a column filter had hidden, so the loops below see
		' every row.
		For iCol = 1 To fgList.Cols - 1
			fgList.ClearFilter(iCol)
		Next

		SelctStr = "Select Isnull(Max(TagNo),0) as TagNo from I_InvVerify where Financyear ='" & Trim(Financyear.Text) & "' and InvCode =" & cmbInv.SelectedValue & " and [Month] =" & CStr(Month_Renamed.SelectedIndex + 1)
		' New tags continue from the stored maximum; a maximum of 40 makes the first new tag 41.
		tagNo1 = SQLLib.SelectX(SelctStr, OwnTrans, "", True, i + 1, 200, False, False, 3600).Rows(0)("TagNo")

		If tagNo1 > 0 Then
			If MsgBox("برای انبار فوق تگ صادر شده است آیا تگ مجددا صادرگردد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
				Me.Cursor = Cursors.Default
				Return False
			End If
		End If

		' GoodDubl runs before the checks so that the yellow marking reflects the current rows.
		GoodDubl()

		' The batch check applies only while the batch column is visible. Each row missing a batch
		' number or year adds its good code to the message, and any such row stops the run before
		' any insert.
		If fgList.ColumnCollection.Item(clBatch).IsVisible Then
			DblGood = ""
			For Indx = 1 To fgList.Rows - 1
				If fgList.TextMatrix(Indx, clBatch).Trim = "" Or fgList.TextMatrix(Indx, clBatchYear).Trim = "" Then
					DblGood = DblGood & fgList.TextMatrix(Indx, clGoodCode) & " - "
				End If
			Next
			If DblGood.Trim <> "" Then
				Me.Cursor = Cursors.Default
				MsgBox("کالاهای " & DblGood & " بچ درست معرفی نشده است ثبت انجام نشد")
				Return False
			End If
		End If
		With fgList

			Dim DblSaveStr(fgList.Rows - 1) As Boolean
			fgList.Redraw = Classic.RedrawSettings.flexRDNone
			For Indx = 1 To .Rows - 1
				If CType(fgList.Cell(Classic.CellPropertySettings.flexcpBackColor, Indx, 1, Indx, 1), Color) = Color.Yellow Or fgList.TextMatrix(Indx, clBatch).Trim = "" Or fgList.TextMatrix(Indx, clBatchYear).Trim = "" Or fgList.TextMatrix(Indx, clBatchDesc).Trim = "" Then
					DblSaveStr(Indx) = True
				End If
			Next

			LastGoodCode = ""
			For Indx = 1 To .Rows - 1

				' Only rows with CountFlag true, an empty TagNo and a good code are numbered. Rows
				' that already have a tag keep it, so issuing again only numbers rows added since.
				If .Item(Indx, clCountFlag) = True And Trim(.TextMatrix(Indx, clTagNo)) = "" And Trim(.TextMatrix(Indx, clGoodCode)) <> "" Then

					tagNo1 = tagNo1 + 1

					.TextMatrix(Indx, clTagNo) = CStr(tagNo1)
					' FindSerialGood first looks for a grid row of the same good that already has
					' a serial, so batches of one good tagged in the same pass share one serial.
					.TextMatrix(Indx, clSerialNoBatch) = CStr(FindSerialGood(Indx, OwnTrans))

					' The batch number is Null when its column is hidden, 0 when it is empty, and
					' otherwise quoted text. The batch year is -1 when hidden or empty.
					If .ColHidden(clBatch) Then
						bk = "Null"
					Else
						bk = IIf(Trim(.TextMatrix(Indx, clBatch)) = "", "0", SqlText(Trim(.TextMatrix(Indx, clBatch))))
					End If

					If .ColHidden(clBatchYear) Or .TextMatrix(Indx, clBatchYear) = "" Then
						bm = "-1"
					Else
						bm = SqlText(Trim(.TextMatrix(Indx, clBatchYear)))
					End If

					SaveStr = " Insert Into I_InvVerify (FinancYear ,Month , InvCode , TagNo , GoodCode , BatchNo , BatchYear,AttenFlag,SerialNoBatch,Stock ) Values("
					SaveStr = SaveStr & "'" & Trim(Financyear.Text) & "'," & CStr(Month_Renamed.SelectedIndex + 1) & "," & cmbInv.SelectedValue & "," & CStr(tagNo1) & "," & SqlText(Trim(.TextMatrix(Indx, clGoodCode)))
					' AttenFlag is 1 when the grid cell is True. Serial and stock are written from
					' the grid values as they stand.
					SaveStr = SaveStr & "," & bk & "," & bm & "," & IIf(fgList.Item(Indx, clAttenFlag) = True, "1", "0") & "," & fgList.Item(Indx, clSerialNoBatch).ToString & "," & fgList.Item(Indx, clStock).ToString & ")"

					' A negative result from ExecuteX is treated as failure; the code jumps to L1
					' and the function returns False, leaving any rollback to the caller's
					' transaction.
					If SQLLib.ExecuteX(SaveStr, False, 200, False, True, i + 1, OwnTrans) < 0 Then
						fgList.Redraw = Classic.RedrawSettings.flexRDDirect
						GoTo L1
					End If
				End If

				LastGoodCode = .Item(Indx, clGoodCode).ToString
			Next


		End With

		fgList.Redraw = Classic.RedrawSettings.flexRDDirect
		Me.Cursor = Cursors.Default

		' tagNo1 is still 0 here only if the period had no tags and no row qualified.
		If tagNo1 = 0 Then
			MsgBox("هیچ موردی جهت صدور تگ انتخاب نشده است", MsgBoxStyle.Critical)
			Return False
		End If

		tagNoGen = True
		MsgBox("تگها توليد شده اند")

		Exit Function
' Restores the cursor and redraw and returns False after the error chain.
L0:

		Me.Cursor = System.Windows.Forms.Cursors.Default

		fgList.Redraw = Classic.RedrawSettings.flexRDDirect

		tagNoGen = False

		If Not CheckAdoErr(Err, i, False) Then
			If Not CheckVBErr(i) Then
				PushErr("CmdSave: Unknown Error! ", i)
			End If
		End If

L1:
		If transStarted Then
			transStarted = False
		End If

		PushErr("CmdSave: Can't Complete The Operations!", i)

		QueryErrors(False)

		Me.Cursor = Cursors.Default

	End Function

	''' <summary>
	''' Calls tagNoGen with no transaction object, unlike cmdSave, which passes its own transaction.
	''' </summary>
	Private Sub cmdTagGen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagGen.Click
		If Not tagNoGen() Then
			MsgBox("تگها تولید نشد")
		End If
	End Sub

    ''' <summary>
    ''' Loads the inventory list and picks its first code, then sets the year and month index 11.
    ''' The combo handler is called directly so the filter text is built at once. Every column
    ''' except CountFlag is locked, and the batch and AttenFlag columns are hidden.
    ''' </summary>
    Private Sub frmInvVerify_Generate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i1 As Integer

        CFP(Me)
        RSInv = SQLLib.UseX("InventoryI", "", Nothing, "", 0, 200, False, 3600)

        If RSInv.Rows.Count > 0 Then
            cmbInv.DataSource = RSInv
            cmbInv.SelectedValue = RSInv.Rows(0).Item("InvCode")
        End If

        Financyear.Text = objYear.Financyear
        Month_Renamed.SelectedIndex = 11
        cmbInv_TextChanged(cmbInv, New System.EventArgs())

        row1 = 0
        For i1 = 1 To fgList.Cols - 1
            collock(i1) = True
        Next
        collock(clCountFlag) = False
        fgList.ColumnCollection(clCountFlag).AllowEditing = True

        GoodCode_ = "%"
        BatchFlag_ = 0

        CreateFilter()


        With fgList

            .ColHidden(clBatch) = True
            .ColHidden(clBatchYear) = True

            .ColHidden(clAttenFlag) = True


        End With
        ' The month is cleared at the end, so cmdShow asks for one before it loads anything.
        Month_Renamed.SelectedIndex = -1
        CmbSockState.SelectedIndex = 0
        fgList.Editable = Classic.EditableSettings.flexEDKbd
        fgList.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

    End Sub
    Private Sub optAddTags_Click()
        cmdTagGen.Enabled = False
        cmdSave.Enabled = False
    End Sub

    Private Sub optReplaceTags_Click()
        cmdTagGen.Enabled = False
        cmdSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows how many rows are ticked and what percentage of total Fee×Stock they hold. For
    ''' example, rows (fee 10, stock 5, ticked) and (fee 2, stock 25, unticked) give a total of 100
    ''' and a ticked value of 50, so the ratio is 50. A zero total is replaced by 1 to avoid
    ''' dividing by zero, and the ratio then shows 0.
    ''' </summary>
    Private Sub Info()
        Dim rows As Integer
        Dim TempStock, TempStockVal, TempValueOperand1 As Double

        For rows = 1 To fgList.Rows - 1
            TempValueOperand1 = TempValueOperand1 + fgList.ValueMatrix(rows, clFee) * fgList.ValueMatrix(rows, clStock)
            If Math.Abs(fgList.ValueMatrix(rows, clCountFlag)) = 1 Then
                TempStockVal = TempStockVal + fgList.ValueMatrix(rows, clFee) * fgList.ValueMatrix(rows, clStock)
                TempStock = TempStock + 1
            End If
        Next

        txtCount.Text = CStr(TempStock)
        TempValueOperand1 = IIf(TempValueOperand1 = 0, 1, TempValueOperand1)
        txtRatio.Text = CStr(Math.Round((TempStockVal / TempValueOperand1 * 100), 2))
    End Sub

    ''' <summary>
    ''' Hides only the batch number column (not the year) while SerialCheck is checked, then resizes
    ''' the columns.
    ''' </summary>
    Private Sub SerialCheck_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SerialCheck.CheckStateChanged
        fgList.ColHidden(clBatch) = IIf(SerialCheck.CheckState = CheckState.Checked, True, False)
        fgList.AutoSize(clIdRow, fgList.Cols - 1)

    End Sub
    ''' <summary>
    ''' Disables the form and opens the report generator. It writes year, month, inventory, good
    ''' code and batch flag into rows 1 to 5 of its field grid. Columns 4 and 13 get the raw value,
    ''' and column 14 gets the row's display name followed by the value. The form stays disabled
    ''' until backCall re-enables it.
    ''' </summary>
    Public Sub ActiveFilter()

		Dim rpField As Classic.C1FlexGridClassic
		Dim clsRep As ClsReports

		Me.Enabled = False
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        reportGenerator.outcall(313, True, "اعمال فيلتر براي شمارش انبارگرداني", Me, "", True, "", False)
        reportGenerator.txtDesc.Text = Trim(txtFilter.Text)

        rpField = reportGenerator.reportField
        rpField.TextMatrix(1, 13) = Trim(Financyear.Text)
        rpField.TextMatrix(1, 4) = Trim(Financyear.Text)
        rpField.TextMatrix(1, 14) = rpField.TextMatrix(1, COL_PERSIAN_NAME) & " " & Trim(Financyear.Text)

        rpField.TextMatrix(2, 13) = CStr(Month_Renamed.SelectedIndex + 1)
        rpField.TextMatrix(2, 4) = CStr(Month_Renamed.SelectedIndex + 1)
        rpField.TextMatrix(2, 14) = rpField.TextMatrix(2, COL_PERSIAN_NAME) & " " & Trim(Month_Renamed.Text)

        rpField.TextMatrix(3, 13) = CStr(cmbInv.SelectedValue)
        rpField.TextMatrix(3, 4) = CStr(cmbInv.SelectedValue)
        rpField.TextMatrix(3, 14) = rpField.TextMatrix(3, COL_PERSIAN_NAME) & " " & Trim(cmbInv.Text)

        rpField.TextMatrix(4, 13) = Trim(GoodCode_)
        rpField.TextMatrix(4, 4) = Trim(GoodCode_)
        rpField.TextMatrix(4, 14) = rpField.TextMatrix(4, COL_PERSIAN_NAME) & " " & Trim(GoodCode_)

        rpField.TextMatrix(5, 13) = CStr(BatchFlag_)
        rpField.TextMatrix(5, 4) = CStr(BatchFlag_)
        rpField.TextMatrix(5, 14) = rpField.TextMatrix(5, COL_PERSIAN_NAME) & " " & CStr(BatchFlag_)

        ' Bolds rows 1 to 3, which hold year, month and inventory.
        rpField.Cell(Classic.CellPropertySettings.flexcpFontBold, 1, 0, 3, rpField.Cols - 1) = True

        clsRep = New ClsReports
        clsRep.makeRepTitle(reportGenerator.reportField, reportGenerator.reportTitle)

    End Sub

    ''' <summary>
    ''' Called when the generator returns. If the condition differs from the shown filter text, it
    ''' updates the text and reloads the grid through cmdShow. That reload runs before the values
    ''' from column 4 are copied back into the controls below.
    ''' </summary>
    Public Sub backCall(ByRef pDetFilter As String)
        Dim fg As Classic.C1FlexGridClassic


        If Trim(Me.txtFilter.Text) <> Trim(Dsc_Srch.fvpCond) Then
            txtFilter.Text = Dsc_Srch.fvpCond
            cmdShow_Click(Me.cmdShow, New System.EventArgs())
        End If

        fg = reportGenerator.reportField
        Financyear.Text = Trim(fg.TextMatrix(1, 4))
        ' The month is stored 1-based, so "3" selects index 2.
        Month_Renamed.SelectedIndex = Trim(CDbl(fg.TextMatrix(2, 4)) - 1)
        cmbInv.SelectedValue = Trim(fg.TextMatrix(3, 4))
        GoodCode_ = Trim(fg.TextMatrix(4, 4))
        BatchFlag_ = CShort(fg.TextMatrix(5, 4))

        Me.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the readable filter text and the base query over dbo.Inv_fnINVVerify. The query uses
    ''' the year from objYear, the month number, the inventory code and a "%" good pattern, and it
    ''' is aliased so cmdShow can append WHERE and ORDER BY. A month index of -1 passes 0. The text
    ''' must be rebuilt after the month or inventory changes, which the Leave and TextChanged
    ''' handlers do.
    ''' </summary>
    Sub CreateFilter()

        txtFilter.Text = "سال مالي " & Trim(Financyear.Text)
        txtFilter.Text = txtFilter.Text & " و كد انبار " & cmbInv.Text
        txtFilter.Text = txtFilter.Text & " و ماه " & Month_Renamed.Text
        txtFilter.Text = txtFilter.Text & " و كد كالا % "


        Dsc_Srch.fvpDesc = "select  FinancYear, InvCode , GoodCode , GoodName , CountUnit, batchdesc , BatchNo, BatchYear, Stock, CountFlag, StandardFee, SaleFee, AvgFee, Fee2, Fee3, StockStandardFee, StockSaleFee, StockAvgFee, StockFee2, StockFee3, RDUse , TagNo , AttenFlag , SerialNoBatch  from dbo.Inv_fnINVVerify('" & Trim(objYear.Financyear) & "'"
        Dsc_Srch.fvpDesc = Dsc_Srch.fvpDesc & "," & CStr(Month_Renamed.SelectedIndex + 1)
        Dsc_Srch.fvpDesc = Dsc_Srch.fvpDesc & "," & cmbInv.SelectedValue
        Dsc_Srch.fvpDesc = Dsc_Srch.fvpDesc & ",'" & "%" & "'"
        Dsc_Srch.fvpDesc = Dsc_Srch.fvpDesc & ") Inv_vuINVVerify  "
    End Sub
    ''' <summary>
    ''' With no inventory selected, it warns and clears the filter text; otherwise it rebuilds the
    ''' filter.
    ''' </summary>
    Private Sub cmbInv_TextChanged(sender As Object, e As System.EventArgs) Handles cmbInv.TextChanged
        Me.Cursor = Cursors.WaitCursor
        If cmbInv.SelectedIndex = -1 Then
            MsgBox("انبار را انتخاب كنيد.")
            txtFilter.Text = ""
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            CreateFilter()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' After a good code (column 2) is typed, FindGoodDesc fills the name and unit, and the row is
    ''' removed if the code is unknown. Once the code, batch and year of an untagged row are all
    ''' filled, GoodStock is checked. If there is no matching row, the user chooses between removing
    ''' the row and keeping it with AttenFlag (column 12) set True, which tagNoGen saves as 1.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit


        If e.Col = 2 And fgList.Item(e.Row, 2) <> "" Then
            If Not FindGoodDesc() Then
                fgList.RemoveItem(e.Row)
                e.Cancel = True
                Exit Sub

            End If
        End If
        If (e.Col = 9 Or e.Col = 2 Or e.Col = 10) And (Trim(fgList.TextMatrix(e.Row, 2)) <> "" And Trim(fgList.TextMatrix(e.Row, 9)) <> "" And Trim(fgList.TextMatrix(e.Row, 10)) <> "") Then
            Dim rs_ As DataTable

            ' An empty TagNo marks a row the user added, not one loaded from the query.
            If fgList.TextMatrix(e.Row, 9) <> "" And fgList.TextMatrix(e.Row, 1) = "" Then
                rs_ = SQLLib.SelectX("Select * From GoodStock Where GoodCode=" & SqlText(fgList.TextMatrix(e.Row, 2)) & " AND  BatchNo = " & SqlText(fgList.TextMatrix(e.Row, 9)) & " AND BatchYear=" & SqlText(fgList.TextMatrix(e.Row, 10)), Nothing, "", True, 0, 200, False, False, 3600)
                If rs_.Rows.Count = 0 Then
                    If MsgBox(" کالای " & fgList.TextMatrix(e.Row, 2) & " بچ " & fgList.TextMatrix(e.Row, 9) & " در سیستم نه گردش داشته نه موجودی آیا تگ صادر گردد ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then
                        fgList.Item(e.Row, 12) = True
                        fgList.RemoveItem(e.Row)
                        e.Cancel = True
                        Exit Sub
                    Else
                        fgList.Item(e.Row, 12) = True
                        e.Cancel = False
                    End If
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Picks the serial for a row's good. It first reuses the serial of the first grid row with
    ''' that good code that has one. Next it uses a serial already stored for that good in the
    ''' period. Otherwise it returns the period's maximum plus 1, or 1 when the grouped query
    ''' returns no rows; a stored maximum of 7 gives 8. Passing OwnTrans lets it read rows inserted
    ''' earlier in the same transaction.
    ''' </summary>
    Private Function FindSerialGood(ByVal _row As Integer, ByVal OwnTrans As SqlTransaction) As Integer
        Dim RS As DataTable
        Dim i As Integer
        Dim [cStr] As String
        FindSerialGood = 0

        i = fgList.FindRow(fgList.Item(_row, clGoodCode), 1, clGoodCode, True)
        If i > 0 And Trim(fgList.TextMatrix(i, clSerialNoBatch)) <> "" Then
            Return fgList.ValueMatrix(i, clSerialNoBatch)
        End If
        If OwnTrans Is Nothing Then
            [cStr] = "Select SerialNoBatch   from I_InvVerify where Financyear ='" & Trim(Financyear.Text) & "' and InvCode =" & cmbInv.SelectedValue & " and [Month] =" & CStr(Month_Renamed.SelectedIndex + 1) & " And GoodCode = " & SqlText(fgList.TextMatrix(_row, clGoodCode))
            RS = SQLLib.SelectX([cStr], Nothing, "", True, 0, 200, False, False, 3600)
        Else
            [cStr] = "Select SerialNoBatch   from I_InvVerify where Financyear ='" & Trim(Financyear.Text) & "' and InvCode =" & cmbInv.SelectedValue & " and [Month] =" & CStr(Month_Renamed.SelectedIndex + 1) & " And GoodCode = " & SqlText(fgList.TextMatrix(_row, clGoodCode))
            RS = SQLLib.SelectX([cStr], OwnTrans, "", True, 0, 200, False, False, 3600)
        End If

        If RS.Rows.Count > 0 Then
            Return CInt(RS.Rows(0)("SerialNoBatch"))

        End If
        If OwnTrans Is Nothing Then
            [cStr] = "Select Isnull(Max(SerialNoBatch),0) as MaxTagSerialNoBatch from I_InvVerify where Financyear ='" & Trim(Financyear.Text) & "' and InvCode =" & cmbInv.SelectedValue & " and [Month] =" & CStr(Month_Renamed.SelectedIndex + 1) & " Group By Financyear,InvCode"
            RS = SQLLib.SelectX([cStr], Nothing, "", True, 0, 200, False, False, 3600)
        Else
            [cStr] = "Select Isnull(Max(SerialNoBatch),0) as MaxTagSerialNoBatch from I_InvVerify where Financyear ='" & Trim(Financyear.Text) & "' and InvCode =" & cmbInv.SelectedValue & " and [Month] =" & CStr(Month_Renamed.SelectedIndex + 1) & " Group By Financyear,InvCode"
            RS = SQLLib.SelectX([cStr], OwnTrans, "", True, 0, 200, False, False, 3600)
        End If

        If RS.Rows.Count > 0 Then
            FindSerialGood = RS.Rows(0)("MaxTagSerialNoBatch") + 1
        Else
            FindSerialGood = 1
        End If
        RS.Dispose()

    End Function
    ''' <summary>
    ''' Uses the grid's current row rather than a row argument, and overwrites the shared cond. When
    ''' the good is found, its name and count unit go into columns 3 and 4; otherwise it shows a
    ''' message and returns False.
    ''' </summary>
    Private Function FindGoodDesc() As Boolean
        Dim RS As DataTable

        FindGoodDesc = False

        cond = "GoodCode = " & SqlText(fgList.TextMatrix(fgList.Row, 2))

        RS = SQLLib.UseX("Good", cond, Nothing, "", 0, 200, False, 3600)

        If RS.Rows.Count > 0 Then
            fgList.TextMatrix(fgList.Row, 3) = Trim(NullCheck(RS.Rows(0)("GoodName"), ""))
            fgList.TextMatrix(fgList.Row, 4) = Trim(NullCheck(RS.Rows(0)("CountUnit"), ""))
        Else
            JMPUB.Message.Msg("كد كالا پيدا نشد", MsgBoxStyle.OkOnly)
            fgList.Focus()
            Exit Function
        End If

        FindGoodDesc = True

    End Function

    ''' <summary>
    ''' Ignores moves that involve an invalid range. A row with no TagNo unlocks good code,
    ''' CountFlag, batch and year for editing, while a tagged row locks every listed column.
    ''' Duplicates are recoloured after each move.
    ''' </summary>
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange

        If Not e.NewRange.IsValid Or Not e.OldRange.IsValid Then
            e.Cancel = True
            Exit Sub
        End If

        If Trim(fgList.TextMatrix(e.NewRange.r1, 1)) = "" Then
            fgList.ColumnCollection(clTagNo).AllowEditing = False
            fgList.ColumnCollection(clGoodCode).AllowEditing = True
            fgList.ColumnCollection(clGoodName).AllowEditing = False
            fgList.ColumnCollection(clCountFlag).AllowEditing = True
            fgList.ColumnCollection(clBatch).AllowEditing = True
            fgList.ColumnCollection(clBatchYear).AllowEditing = True
            fgList.ColumnCollection(clStock).AllowEditing = False
            fgList.ColumnCollection(clFee).AllowEditing = False
            fgList.ColumnCollection(clCountUnit).AllowEditing = False
        Else
            fgList.ColumnCollection(clTagNo).AllowEditing = False
            fgList.ColumnCollection(clGoodCode).AllowEditing = False
            fgList.ColumnCollection(clGoodName).AllowEditing = False
            fgList.ColumnCollection(clStock).AllowEditing = False
            fgList.ColumnCollection(clCountFlag).AllowEditing = False
            fgList.ColumnCollection(clBatch).AllowEditing = False
            fgList.ColumnCollection(clBatchYear).AllowEditing = False
            fgList.ColumnCollection(clFee).AllowEditing = False
            fgList.ColumnCollection(clCountUnit).AllowEditing = False
        End If
        GoodDubl()
    End Sub

    ''' <summary>
    ''' When the cursor leaves a filled batch (column 9) or batch description (column 8) cell of an
    ''' untagged row, the value is checked against G_GoodBatch. An unknown value shows a message,
    ''' cancels the move, clears the cell and reopens the editor.
    ''' </summary>
    Private Sub fgList_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.BeforeRowColChange

        If e.OldRange.IsValid And e.NewRange.IsValid Then

            If Trim(fgList.TextMatrix(e.OldRange.r1, 1)) = "" And fgList.TextMatrix(e.OldRange.r1, 9) <> "" And e.OldRange.c1 = 9 Then
                Dim rs_ As DataTable
                rs_ = SQLLib.SelectX("Select * From G_GoodBatch Where GoodCode=" & SqlText(fgList.TextMatrix(e.OldRange.r1, 2)) & " AND  BatchNo = " & SqlText(fgList.TextMatrix(e.OldRange.r1, 9)), Nothing, "", True, 0, 200, False, False, 3600)
                If rs_.Rows.Count = 0 Then
                    MsgBox(" کالای " & fgList.TextMatrix(e.OldRange.r1, 2) & " بچ " & fgList.TextMatrix(e.OldRange.r1, 9) & " در سیستم موجود نیست ابتدا بچ کالا تعریف گردد  ", MsgBoxStyle.OkOnly, "توجه")
                    e.Cancel = True
                    fgList.EditCell()
                    fgList.Item(e.OldRange.r1, 9) = ""
                    Exit Sub
                End If
            End If
            If Trim(fgList.TextMatrix(e.OldRange.r1, 1)) = "" And fgList.TextMatrix(e.OldRange.r1, 8) <> "" And e.OldRange.c1 = 8 Then
                Dim rs_ As DataTable
                rs_ = SQLLib.SelectX("Select * From G_GoodBatch Where GoodCode=" & SqlText(fgList.TextMatrix(e.OldRange.r1, 2)) & " AND  BatchDsc = " & SqlText(fgList.TextMatrix(e.OldRange.r1, 8)), Nothing, "", True, 0, 200, False, False, 3600)
                If rs_.Rows.Count = 0 Then
                    MsgBox(" کالای " & fgList.TextMatrix(e.OldRange.r1, 2) & "  فروشنده بچ " & fgList.TextMatrix(e.OldRange.r1, 8) & " در سیستم موجود نیست ابتدا بچ کالا تعریف گردد  ", MsgBoxStyle.OkOnly, "توجه")
                    fgList.Item(e.OldRange.r1, 8) = ""
                    e.Cancel = True
                    fgList.EditCell()
                    Exit Sub
                End If
            End If
        End If

    End Sub

    Private Sub fgList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.Enter
        RearangeStatusRibbon("با كليك روي عناوين ستونها مي توانيد ترتيب توليد تگ را عوض نماييد")
    End Sub

    ''' <summary>
    ''' Delete or Backspace removes the current row when its good code is empty.
    ''' </summary>
    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown


        If (EventArgs.KeyCode = System.Windows.Forms.Keys.Delete Or EventArgs.KeyCode = System.Windows.Forms.Keys.Back) And Trim(fgList.TextMatrix(fgList.Row, 2)) = "" Then
            fgList.RemoveItem()
        End If

        ' Enter on the inserted row checks that the good exists and that no earlier row repeats
        ' its good code, batch and year. The loop stops at Rows - 2, so it compares against every
        ' row except the last.
        If (EventArgs.KeyCode = System.Windows.Forms.Keys.Enter Or EventArgs.KeyCode = System.Windows.Forms.Keys.Return) And fgList.Row = row1 Then

            Dim cond1 As String
            cond1 = "goodcode =  " & SqlText(fgList.TextMatrix(row1, 2))

            Dim Rs As DataTable
            Dim indx As Integer

            Debug.Print(cond1)

            Rs = SQLLib.UseX("good", cond1, Nothing, "", 0, 200, False, 3600)
            If Rs.Rows.Count = 0 Then
                MsgBox("چنين كالايي وجود ندارد")
                ' An unknown good leaves "0" in the code cell, and the row stays.
                fgList.TextMatrix(row1, 2) = CStr(0)
                Exit Sub
            End If
            fgList.Redraw = Classic.RedrawSettings.flexRDNone
            For indx = 1 To fgList.Rows - 2
                If (fgList.TextMatrix(row1, 2) = fgList.TextMatrix(indx, 2) AndAlso fgList.TextMatrix(row1, 9) = fgList.TextMatrix(indx, 9)) And fgList.TextMatrix(row1, 10) = fgList.TextMatrix(indx, 10) Then
                    MsgBox("اين کالا با این شماره بچ تكراري است ", MsgBoxStyle.OkOnly, "خطا")
                    ' A duplicate drops the last grid row, which is row1 when no row has been
                    ' added since CmdIns.
                    fgList.Rows = fgList.Rows - 1
                    fgList.Redraw = Classic.RedrawSettings.flexRDDirect
                    Exit Sub
                End If
            Next indx

            fgList.Redraw = Classic.RedrawSettings.flexRDDirect
            Me.Cursor = Cursors.WaitCursor

            cmdTagGen.Enabled = True
            cmdSave.Enabled = True

            Me.Cursor = Cursors.Default

            Info()
        End If

    End Sub

    Private Sub fgList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.Leave
        RearangeStatusRibbon("توضيحات")
    End Sub

	''' <summary>
	''' A locked column can be edited only on the row added by CmdIns.
	''' </summary>
	Private Sub fgList_StartEdit(ByVal eventSender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit

		If collock(e.Col) And e.Row <> row1 Then
			e.Cancel = True
		End If

	End Sub

	Private Sub Month_Renamed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Month_Renamed.Leave

		CreateFilter()

	End Sub
    ''' <summary>
    ''' Appends a row and makes it row1. The defaults are stock 0, fee 0, CountFlag (column 6) True
    ''' and AttenFlag (column 12) True. Editing then starts on the good code column.
    ''' </summary>
    Private Sub CmdIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIns.Click
        fgList.Rows = fgList.Rows + 1
        row1 = fgList.Rows - 1
        fgList.Item(row1, 2) = ""
        fgList.TextMatrix(row1, 1) = ""
        fgList.Item(row1, 2) = ""
        fgList.Item(row1, 3) = ""
        fgList.Item(row1, 5) = 0
        fgList.Item(row1, 6) = True
        fgList.Item(row1, 7) = 0
        fgList.Item(row1, 9) = ""
        fgList.Item(row1, 10) = ""
        fgList.Item(row1, 12) = True
        fgList.Row = row1
        fgList.Col = 2
        fgList.StartEditing(row1, 2)
    End Sub
    ''' <summary>
    ''' Resets every row to white, then compares each pair of rows. A later row that repeats an
    ''' earlier row's good code, batch and year turns yellow, while the first occurrence stays
    ''' white. If rows 3 and 7 match, only row 7 is marked. Rows with all three blank also count as
    ''' matching.
    ''' </summary>
    Private Sub GoodDubl()
        Dim r As Integer
        Dim c As Integer

        fgList.Redraw = Classic.RedrawSettings.flexRDNone
        For r = 1 To fgList.Rows - 1
            fgList.Cell(Classic.CellPropertySettings.flexcpBackColor, r, 1, r, fgList.Cols - 1) = Color.White

        Next

        For r = 1 To fgList.Rows - 1

            For c = r + 1 To fgList.Rows - 1
                If (fgList.TextMatrix(c, 2) = fgList.TextMatrix(r, 2) AndAlso fgList.TextMatrix(c, 9) = fgList.TextMatrix(r, 9)) AndAlso fgList.TextMatrix(c, 10) = fgList.TextMatrix(r, 10) Then
                    fgList.Cell(Classic.CellPropertySettings.flexcpBackColor, c, 1, c, fgList.Cols - 1) = Color.Yellow
                End If
            Next
        Next
        fgList.Redraw = Classic.RedrawSettings.flexRDDirect
    End Sub

    ''' <summary>
    ''' Inserts one row into TableName for each grid row from startRow on. FieldSet and FieldValue
    ''' form the fixed prefix, followed by up to 25 column names in f1…F25 order. A grid with fewer
    ''' than 2 rows returns True without inserting. The first failed insert returns False and leaves
    ''' earlier inserts to the caller's transaction.
    ''' </summary>
    Function SaveFG(ByRef TableName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef FieldSet As String = "", Optional ByRef FieldValue As String = "", Optional ByRef f1 As String = "", Optional ByRef f2 As String = "", Optional ByRef f3 As String = "", Optional ByRef F4 As String = "", Optional ByRef F5 As String = "", Optional ByRef F6 As String = "", Optional ByRef F7 As String = "", Optional ByRef F8 As String = "", Optional ByRef F9 As String = "", Optional ByRef F10 As String = "", Optional ByRef F11 As String = "", Optional ByRef F12 As String = "", Optional ByRef F13 As String = "", Optional ByRef F14 As String = "", Optional ByRef F15 As String = "", Optional ByRef startRow As Integer = 1, Optional ByRef rsRestrict As String = "", Optional ByRef F16 As String = "", Optional ByRef F17 As String = "", Optional ByRef hiddenRowSave As Boolean = True, Optional ByRef useScndCnn As Boolean = False, Optional ByRef F18 As String = "", Optional ByRef F19 As String = "", Optional ByRef ErrLevel As Integer = 0, Optional ByRef F20 As String = "", Optional ByRef F21 As String = "", Optional ByRef F22 As String = "", Optional ByRef F23 As String = "", Optional ByRef F24 As String = "", Optional ByRef F25 As String = "", Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean

        Dim FSet, FValue As String
        Dim BookMark, cnt, RowCount As Integer
        Dim stTempString As String
        Dim RealFieldItem(24) As String
        Dim st As String
        Dim retcmd As Integer

        SQLLib.SqlError = -1

        On Error GoTo L0

        SaveFG = False

        RealFieldItem(0) = f1
        RealFieldItem(1) = f2
        RealFieldItem(2) = f3
        RealFieldItem(3) = F4
        RealFieldItem(4) = F5
        RealFieldItem(5) = F6
        RealFieldItem(6) = F7
        RealFieldItem(7) = F8
        RealFieldItem(8) = F9
        RealFieldItem(9) = F10
        RealFieldItem(10) = F11
        RealFieldItem(11) = F12
        RealFieldItem(12) = F13
        RealFieldItem(13) = F14
        RealFieldItem(14) = F15
        RealFieldItem(15) = F16
        RealFieldItem(16) = F17
        RealFieldItem(17) = F18
        RealFieldItem(18) = F19
        RealFieldItem(19) = F20
        RealFieldItem(20) = F21
        RealFieldItem(21) = F22
        RealFieldItem(22) = F23
        RealFieldItem(23) = F24
        RealFieldItem(24) = F25

        If VSList.Rows < 2 Then
            SaveFG = True
            Exit Function
        End If

        For RowCount = startRow To VSList.Rows - 1
            ' With the default hiddenRowSave True, every row is inserted. Otherwise a row is
            ' skipped only if it is hidden and column 3 of fgList (not VSList) is yellow.
            If hiddenRowSave = True Or VSList.RowHidden(RowCount) = False Or CType(fgList.Cell(Classic.CellPropertySettings.flexcpBackColor, RowCount, 3, RowCount, 3), Color) <> Color.Yellow Then


                FSet = FieldSet
                FValue = FieldValue

                cnt = 0
                Do While True
                    ' Empty name slots are skipped. A column whose cell text is empty is left out
                    ' of both the field list and the value list, so a row with TagNo "" inserts
                    ' only GoodCode and any other filled columns.
                    If Not RealFieldItem(cnt) = "" And Not IsDBNull(RealFieldItem(cnt)) Then
                        If VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt))) <> String.Empty Then
                            FSet = FSet + IIf(FSet = "", "", " , ") + RealFieldItem(cnt)
                            ' Values are formatted by column type. Strings are quoted with single
                            ' quotes doubled, dates use {0:d} in quotes, and Booleans become 1 or
                            ' 0. Anything else becomes 0 when Val gives 0; otherwise its text is
                            ' quoted, so "12" becomes '12'.
                            If System.Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(RealFieldItem(cnt)))) = TypeCode.String Then
                                FValue = FValue & Trim(IIf(FValue = "", "'", " , '") + IIf(IsDBNull(VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt)))), " ", VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt))).Replace("'", "''")) + "' ")
                            ElseIf System.Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(RealFieldItem(cnt)))) = TypeCode.DateTime Then
                                FValue = FValue & Trim(IIf(FValue = "", "'", " , '") + IIf(IsDBNull(VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt)))), " ", String.Format("{0:d}", VSList.Item(RowCount, VSList.ColIndex(RealFieldItem(cnt)))) & "' "))
                            ElseIf System.Type.GetTypeCode(VSList.ColDataType(VSList.ColIndex(RealFieldItem(cnt)))) = TypeCode.Boolean Then
                                FValue = FValue + IIf(FValue = "", "", " , ") + IIf(VSList.Item(RowCount, VSList.ColIndex(RealFieldItem(cnt))) = True, "1", "0")
                            Else
                                FValue = FValue + IIf(FValue = "", "", " , ") + IIf(Val(VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt)))) = 0, "0", SqlText(VSList.TextMatrix(RowCount, VSList.ColIndex(RealFieldItem(cnt)))))
                            End If
                        End If
                    End If
                    cnt = cnt + 1
                    ' cnt covers slots 0 to 24, all 25 names.
                    If cnt > 24 Then Exit Do
                Loop

                ' Built from cmdSave, this gives "Insert Into I_InvVerify ( FinancYear , Month ,
                ' InvCode , Todate , strToDate , GoodCode , TagNo … )" with the matching values.
                st = "Insert Into " & TableName & " ( " & FSet & " )  Values ( " & FValue & " ) "


                retcmd = SQLLib.ExecuteX(st, False, 200, False, False, ErrLevel + 1, OwnTrans)
                If retcmd < 0 Then
                    Exit Function

                End If
            End If
        Next

        SQLLib.SqlError = 0

        SaveFG = True

        Exit Function

L0:

        ' Error 3265 is reported with the name in the slot being processed; other errors go
        ' through CheckAdoErr and CheckVBErr. The function still returns False, since it was set
        ' False at the start.
        If Err.Number = 3265 Then
            stTempString = " FieldItem ( " & RealFieldItem(cnt) & " ) Not Found "

            PushErr(stTempString, ErrLevel)
        Else

            If Not CheckAdoErr(Err, BookMark + 1, False) Then
                CheckVBErr(BookMark + 1)
            End If
        End If

    End Function

End Class
