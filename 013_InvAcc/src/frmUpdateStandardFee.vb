' Lists goods and their receipts/deliveries from database views. In three modes set by outcall, it
' applies or reverts standard fee changes, prices receipts/deliveries at standard fee, or issues
' accounting documents for them. outcall creates three local SQL Server temp tables (#Good,
' #tmpidRD, #idrds), sets up the mode's controls and opens the dialog. cmdRet_Click fills the grid
' from the mode's view, and the user checks rows in column 0. The commit and restore handlers
' write the checked goods codes or receipt/delivery ids into those temp tables, then call a stored
' procedure that reads them. FormClosed drops the tables again; CallType, the movable column
' indexes and openGoodCounter are shared by the handlers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports JMPUB

Friend Class frmUpdateStandardFee
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Fixed grid column indexes. Column 0 holds each row's check box, which every selection loop
	''' reads. The goods code and receipt/delivery columns are fields rather than constants because
	''' FlxRedrow swaps them between columns 1 and 2.
	''' </summary>
	Const clSelectFlag As Short = 0
	Const clGoodName As Short = 3
	Const clStandardFee As Short = 4
	Const clMatShare As Short = 5
	Const clwageShare As Short = 6
	Const clOverShare As Short = 7
	Const clAutoUpdate As Short = 8
	Const clidRD As Short = 9
	Const clpGoodName As Short = 10


	''' <summary>
	''' Suffix that docGen_valid shows after the count returned by INA_fnSTDChangeDocCheck.
	''' </summary>
	Const msgNewDocs As String = "عدد رسيد/تحويل انبار در سيستم وجود دارد كه ارزيابي استاندارد آنها نيازمند صدور سند حسابداري مي باشد."

	''' <summary>
	''' Number of outline groups the user has expanded. fglist_AfterCollapse shows the
	''' receipt/delivery column only while this is above zero, and cmdRet_Click resets it to 0 after
	''' each reload.
	''' </summary>
	Dim openGoodCounter
	''' <summary>
	''' Column of the goods code, normally 1 and set to 2 by FlxRedrow when FlxMode_ is False. A row
	''' whose value here is empty is a detail row belonging to the goods row above it.
	''' </summary>
	Dim clGoodCode As Short
	Dim clRecDlv As Short
	Dim childFlag As Boolean
	''' <summary>
	''' True when an opnFlex option other than the first is selected; FlxRedrow is the only reader.
	''' </summary>
	Dim FlxMode_ As Boolean
	''' <summary>
	''' Mode set by outcall. Mode 1 uses INA_spSTDChangeCommit and INA_spSTDChangeRestore, mode 2
	''' uses INA_spSTDSelfUpdate, and mode 3 uses INA_spDocControlDocGen and INA_spSTDChangeUndo.
	''' </summary>
	Dim CallType As Short

	Public Sub RecDlvDscValid()
	End Sub

	''' <summary>
	''' Builds a quoted SQL literal by doubling embedded single quotes, so the code AB'1 becomes
	''' 'AB''1'. Nothing is treated as an empty value.
	''' </summary>
	Private Function SqlText(ByVal value As String) As String
		If value Is Nothing Then value = ""
		Return "'" & value.Replace("'", "''") & "'"
	End Function


	''' <summary>
	''' Must be called to open the form, because the commit, restore and close handlers all read the
	''' temp tables created here. #-prefixed tables are local temporary tables visible only to the
	''' creating session, so later statements depend on SQLLib running them in that same session.
	''' </summary>
	Sub outcall(ByRef pCallType As Short)
		Dim sqlStatement As String
		Dim ErrorCode As Short

		On Error GoTo err_
		' Each table is dropped if present before it is created, so reopening the form in the same
		' session starts with empty tables.
		sqlStatement = " If exists (select * from dbo.sysobjects where id = object_id(N'[#Good]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  Drop Table [#Good] "
		sqlStatement = sqlStatement & " CREATE TABLE #Good ( financYear char(5) , GoodCode varchar(20) )"
		' Here only results below -1 count as failure, whereas the click handlers treat any result
		' below 0 as failure.
		If SQLLib.executeX(sqlStatement, , , , , ErrorCode) < -1 Then GoTo err_
		sqlStatement = " If exists (select * from dbo.sysobjects where id = object_id(N'[#tmpidRD]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  Drop Table [#tmpidRD] "
		sqlStatement = sqlStatement & " CREATE TABLE #tmpidRD ( idRD bigint)"
		If SQLLib.executeX(sqlStatement, , , , , ErrorCode) < -1 Then GoTo err_
		sqlStatement = " If exists (select * from dbo.sysobjects where id = object_id(N'[#idrds]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  Drop Table [#idrds] "
		sqlStatement = sqlStatement & " CREATE TABLE #idrds ( idrd bigint NOT NULL,note varchar(500) NULL,momOpCode smallint NULL,DocDesc nvarchar(500) NULL) "
		If SQLLib.executeX(sqlStatement, , , , , ErrorCode) < -1 Then GoTo err_

		' Stored before the caption switch because every later handler branches on CallType.
		CallType = pCallType


		Select Case CallType
			Case 1
				Me.Text = "اعمال تغييرات نرخهاي استاندارد"
			Case 2
				Me.SkinlblInvCode.Visible = True
				Me.InvCode.Visible = True
				Me.Text = "قيمت گذاري رسيد تحويلها با نرخ استاندارد"
				Me.cmdRestoreChange.Visible = False
				Me.cmdCommitChange.Text = "ارزيابي"
				' In mode 2 the restore button is hidden, and the commit button moves into its
				' place.
				Me.cmdCommitChange.Left = Me.cmdRestoreChange.Left

			Case 3
				Me.SkinlblDocDate.Visible = True
				Me.mseDocDate.Visible = True
				' Only mode 3 shows opnForm. Option 0 makes the document procedure receive Nulls
				' for the date, system and user, while option 1 enables the date box.
				Me.opnForm(0).Visible = True
				Me.opnForm(1).Visible = True
				Me.Text = "بررسي ر/ ت هاي داراي قيمت گذاري استاندارد و فاقد سند"
				Me.cmdRestoreChange.Text = "برگشت تغيير نرخ اعمال شده"
				Me.cmdCommitChange.Text = "صدور سند"
		End Select


		Me.txtFinancYear.Text = Pub1.objYear.Financyear

		Me.dcmGoodCat.DataSource = SQLLib.UseX("I_vwGoodCatCombo")
		' -1 stands for no category; cmdRet_Click adds a catCode filter only when the selected
		' value differs from -1.
		Me.dcmGoodCat.SelectedValue = CStr(-1)

		' Hidden columns still carry data. clidRD holds the receipt/delivery id read by the mode 3
		' commit and by double-click, and clAutoUpdate is read by findSlcAutoUpdateRow.
		Me.fglist.ColHidden(clAutoUpdate) = True
		Me.fglist.ColHidden(clpGoodName) = True
		Me.fglist.ColHidden(clGoodName) = True
		Me.fglist.ColHidden(clidRD) = True

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Me.Cursor = System.Windows.Forms.Cursors.Default

		childFlag = False
		' Load assigns the same index again when ShowDialog raises it; the outline setup below
		' needs the value before that.
		clGoodCode = 1

		With Me.fglist
			' The tree is drawn in column 1, so it sits on the goods code only while clGoodCode is
			' 1.
			.OutlineCol = clGoodCode
			.OutlineBar = C1.Win.C1FlexGrid.Classic.OutlineBarSettings.flexOutlineBarCompleteLeaf
			.Ellipsis = C1.Win.C1FlexGrid.Classic.EllipsisSettings.flexEllipsisEnd
			.GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridNone
			.TreeColor = Color.Black
		End With

		' ShowDialog blocks until the form closes, so err_ only reports failures from table
		' creation or setup.
		Me.ShowDialog()
		Exit Sub
err_:
		MsgBox(Err.Description)

	End Sub

	''' <summary>
	''' Refreshes the current row from INA_vwStandardFee for its goods code. If no row with
	''' updateControl = 1 remains, the grid row is removed; otherwise the fee, share and autoUpdate
	''' cells are rewritten from the first result.
	''' </summary>
	Sub backCallFromStandardFee()

		Dim RSo As DataTable
		Dim sqlStatement As String

		' The year is inserted without quotes, so the text box must hold a number;
		' txtFinancYear_KeyPress filters its keys in number mode.
		sqlStatement = "financYear = " & Me.txtFinancYear.Text
		sqlStatement = sqlStatement & " and GoodCode = " & SqlText(Me.fglist.TextMatrix(Me.fglist.Row, clGoodCode))
		sqlStatement = sqlStatement & " and updateControl = 1"


		RSo = SQLLib.UseX("INA_vwStandardFee", sqlStatement)

		If RSo.Rows.Count = 0 Then
			Me.fglist.RemoveItem(Me.fglist.Row)
		Else
			Me.fglist.TextMatrix(Me.fglist.Row, clStandardFee) = RSo.Rows(0).Item("StandardFee")
			Me.fglist.TextMatrix(Me.fglist.Row, clMatShare) = RSo.Rows(0).Item("matShare")
			Me.fglist.TextMatrix(Me.fglist.Row, clwageShare) = RSo.Rows(0).Item("WageShare")
			Me.fglist.TextMatrix(Me.fglist.Row, clOverShare) = RSo.Rows(0).Item("overShare")
			Me.fglist.TextMatrix(Me.fglist.Row, clAutoUpdate) = RSo.Rows(0).Item("autoUpdate")
		End If
		RSo.Dispose()

	End Sub


	''' <summary>
	''' Writes "1" or "0" into column 0 for every data row, calling DoEvents per row so the window
	''' keeps repainting. Checking enables the commit button, but unchecking leaves the button
	''' states as they are.
	''' </summary>
	Private Sub Check3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check3.CheckStateChanged
		Dim i As Integer
		Dim UPPERROW As Short

		If Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
			System.Windows.Forms.Application.DoEvents()
			UPPERROW = 1
			For i = UPPERROW To Me.fglist.Rows - 1
				System.Windows.Forms.Application.DoEvents()
				Me.fglist.TextMatrix(i, clSelectFlag) = "1"
			Next i
			Me.cmdCommitChange.Enabled = True
		Else
			UPPERROW = 1
			For i = UPPERROW To Me.fglist.Rows - 1
				System.Windows.Forms.Application.DoEvents()
				Me.fglist.TextMatrix(i, clSelectFlag) = "0"
			Next i
		End If

	End Sub


	''' <summary>
	''' Clears the temp tables, fills them from the checked rows according to CallType, then runs
	''' the mode's stored procedure, which reads those tables. On success the grid is reloaded
	''' through cmdRet_Click.
	''' </summary>
	Private Sub cmdCommitChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommitChange.Click

		Dim sqlStatement, linqrdids As String
		Dim i, affectedRows As Integer
		Dim selitem As Short
		Dim txt As String
		Dim blnHasSelected As Boolean

		On Error GoTo err_
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		selitem = 1

		' The button is disabled to block a second click while statements run; both the success
		' path and sqlerr enable it again.
		Me.cmdCommitChange.Enabled = False

		' Clearing first stops rows from an earlier commit in the same session from being
		' processed again.
		sqlStatement = "delete from #tmpIDRD "
		If SQLLib.executeX(sqlStatement, , , , , selitem + 1) < 0 Then GoTo sqlerr

		sqlStatement = "delete from #idRDs"
		If SQLLib.executeX(sqlStatement, , , , , selitem + 1) < 0 Then GoTo sqlerr

		sqlStatement = "delete from #good"
		If SQLLib.executeX(sqlStatement, , , , , selitem + 1) < 0 Then GoTo sqlerr

		Select Case CallType
			Case 1
				' One #Good row is written per checked goods row. INA_spSTDChangeCommit receives
				' only the year and takes its goods list from #Good.
				For i = 1 To Me.fglist.Rows - 1
					If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked Then

						txt = "insert into #Good (financYear , GoodCode) values ( " & Me.txtFinancYear.Text & " , " & SqlText(Me.fglist.TextMatrix(i, clGoodCode)) & ")"

						If SQLLib.executeX(txt, , , , , selitem + 1) < 0 Then GoTo sqlerr
					End If
				Next

				sqlStatement = "INA_spSTDChangeCommit " & Me.txtFinancYear.Text

				affectedRows = CInt(SQLLib.executeX(sqlStatement, , , , , selitem + 1))

				If affectedRows < 0 Then
					GoTo sqlerr
				End If

			Case 2
				For i = 1 To Me.fglist.Rows - 1
					If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked Then

						txt = "insert into #Good (financYear , GoodCode) values ( " & Me.txtFinancYear.Text & " , " & SqlText(Me.fglist.TextMatrix(i, clGoodCode)) & ")"

						If SQLLib.executeX(txt, , , , , selitem + 1) < 0 Then GoTo sqlerr
					End If
				Next


				' Mode 2 builds the same #Good list, but passes the year to INA_spSTDSelfUpdate as
				' a quoted string.
				sqlStatement = "INA_spSTDSelfUpdate '" & Me.txtFinancYear.Text & "'"
				affectedRows = CInt(SQLLib.executeX(sqlStatement, , , , , selitem + 1) < 0)
				If affectedRows < 0 Then
					GoTo sqlerr
				End If

			' The grid lists each goods row followed by its detail rows, which have an empty goods
			' code. blnHasSelected carries the goods row's check state down to its details. For
			' example, Good A checked with RD 10 and 11, then Good B unchecked with RD 12, inserts
			' only ids 10 and 11.
			Case 3
				blnHasSelected = False
				For i = 1 To Me.fglist.Rows - 1

					If Me.fglist.TextMatrix(i, clGoodCode) <> "" Then
						If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
							blnHasSelected = True
						Else
							blnHasSelected = False
						End If
					Else
						If blnHasSelected = True Then
							txt = "insert into #tmpIDRD (idRD) values ( " & Me.fglist.TextMatrix(i, clidRD) & ")"
							If SQLLib.executeX(txt, , , , , selitem + 1) < 0 Then GoTo sqlerr
						End If
					End If
				Next

				' Keeps only chosen ids that INA_vwRDSTDEstimatedNoDocIDRDs lists, with DISTINCT
				' removing duplicates, and copies their momOpCode and DocDesc into #idRDs for the
				' document procedure.
				txt = " insert into #idRDs (idrd , momOpCode ,DocDesc ) " & _
					  " select distinct t.idRD , t.momOpCode , t.DocDesc " & _
					  " from #tmpIDRD inner join INA_vwRDSTDEstimatedNoDocIDRDs t on t.idRD = #tmpIDRD.idRD "
				If SQLLib.executeX(txt, , , , , selitem + 1) < 0 Then GoTo sqlerr

				' Builds the three trailing arguments: either three Nulls, or the document date
				' converted by DtoN, the system code and the current user code.
				linqrdids = IIf(Me.opnForm(0).Checked = True, "Null,Null,Null", JMPUB.DateConvert.DtoN(Me.mseDocDate.Text) & "," & CStr(JMPUB.Pub1.objConnect.SystemCode) & "," & CStr(JMPUB.Pub1.MyUserCode))

				txt = "  exec INA_spDocControlDocGen '" & VB.Trim(Me.txtFinancYear.Text) & "'," & linqrdids


				' After a failed document run, the error path is taken only when #idrds holds
				' exactly one row; with any other count, execution continues to the reload.
				If SQLLib.executeX(txt, , , , , selitem + 1) < 0 Then
					If SQLLib.UseX("#idrds", , , , selitem + 1).Rows.Count = 1 Then
						GoTo sqlerr
					End If
				End If

		End Select

		' Reloading shows the new state and clears all check marks through deselectAll.
		Me.cmdRet_Click(Me.cmdRet, New System.EventArgs())
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCommitChange.Enabled = True

		Exit Sub

' Tries an ADO error check, then a VB error check, and pushes a generic message if neither
' matched. Execution then continues into sqlerr, which shows the queued errors and restores the
' cursor and button.
err_:
		If Not SQLLib.checkADOerr(Err, selitem) Then
			If Not SQLLib.checkVBerr(selitem) Then
				sqlStatement = "CmdSave: Unknown Error! "
				Call SQLLib.pushErr(sqlStatement, selitem)
			End If
		End If

sqlerr:
		sqlStatement = "CmdSave: Can't Complete The Operations!"
		Call SQLLib.pushErr(sqlStatement, selitem)
		Call DevTools.QueryErrors()
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCommitChange.Enabled = True

	End Sub

	''' <summary>
	''' Scans rows after afterRow and returns the first one that is checked and has autoUpdate 1, or
	''' -1 if there is none. Passing the previous result continues the scan; the default 0 starts at
	''' the first data row.
	''' </summary>
	Public Function findSlcAutoUpdateRow(Optional ByVal afterRow As Object = 0) As Short
		Dim i As Integer
		findSlcAutoUpdateRow = -1
		For i = afterRow + 1 To Me.fglist.Rows - 1
			If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked And Me.fglist.ValueMatrix(i, clAutoUpdate) = 1 Then
				findSlcAutoUpdateRow = i
				Exit For
			End If
		Next i
	End Function

	''' <summary>
	''' After a Yes answer, runs INA_spSTDChangeDocGen inside a transaction on Pub1.MyCn. A failure
	''' rolls everything back and shows the queued errors; success commits and refreshes the alert
	''' frames through docGen_valid.
	''' </summary>
	Private Sub cmdDocGenerate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDocGenerate.Click
		Dim trnsDoc As SqlTransaction
		Dim sqlStatement As String

		sqlStatement = "آيا مايليد اسناد مربوط به تفيير نرخ استاندارد صادر شوند؟"
		If Not JMPUB.Message.Msg(sqlStatement, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub


		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		trnsDoc = Pub1.MyCn.BeginTransaction


		sqlStatement = "INA_spSTDChangeDocGen " & Me.txtFinancYear.Text & " , " & JMPUB.DateConvert.DtoN(Me.mseDocDate.Text)

		' Passing trnsDoc makes the procedure run inside that transaction, so Rollback undoes
		' whatever it wrote.
		If SQLLib.executeX(sqlStatement, , , , , 1, trnsDoc) < -1 Then
			sqlStatement = "خطا در صدور اسناد استاندارد"
			Call SQLLib.pushErr(sqlStatement, 1)

			Pub1.PossibleErrors = "FetchAccItemsData"
			Call SQLLib.storeArray(Pub1.MyCn, Pub1.PossibleErrors)

			trnsDoc.Rollback()
			Call DevTools.QueryErrors()
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		trnsDoc.Commit()
		Call docGen_valid()
		Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' Reads a single count for the year from INA_fnSTDChangeDocCheck. A positive count shows
	''' fraNewDoc with the count before msgNewDocs and defaults the document date to SQLLib.ssDate.
	''' Zero shows fraNoDoc instead, and an empty result changes nothing.
	''' </summary>
	Public Sub docGen_valid()
		Dim RSo As DataTable

		RSo = SQLLib.selectX("select dbo.INA_fnSTDChangeDocCheck(" & Me.txtFinancYear.Text & ")")
		If RSo.Rows.Count > 0 Then
			If RSo.Rows(0).Item(0) > 0 Then
				Me.SkinlblNewDocAlert.Text = RSo.Rows(0).Item(0) & " " & msgNewDocs
				Me.mseDocDate.Text = SQLLib.ssDate
				Me.fraNewDoc.Visible = True
				Me.fraNoDoc.Visible = False
			Else
				Me.fraNewDoc.Visible = False
				Me.fraNoDoc.Visible = True
			End If
		End If

	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub


	''' <summary>
	''' In mode 1 each checked good is restored by its own INA_spSTDChangeRestore call, and a
	''' failure reports that good and moves on to the next. In mode 3, #Good is rebuilt and
	''' INA_spSTDChangeUndo runs in one transaction, so it either commits or rolls back as a whole.
	''' Every path that does not exit early ends with a reload.
	''' </summary>
	Private Sub cmdRestoreChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreChange.Click
		Dim i As Integer
		Dim response As MsgBoxResult
		Dim errorNum As Short
		Dim sqlStatement As String
		Dim trnsUndo As SqlTransaction

		Select Case CallType
			Case 1
				For i = 1 To Me.fglist.Rows - 1

					If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, clSelectFlag) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
						sqlStatement = "INA_spSTDChangeRestore " & Me.txtFinancYear.Text & " , " & SqlText(Me.fglist.TextMatrix(i, clGoodCode))
						If SQLLib.executeX(sqlStatement, , , , , 1) < 0 Then
							sqlStatement = "خطا در برگشت تغييرات نرخ استاندارد كالاي " & Me.fglist.TextMatrix(i, clGoodCode)
							Call SQLLib.pushErr(sqlStatement, 1)
							Call DevTools.QueryErrors()
						End If
					End If
				Next i

			Case 3
				trnsUndo = Pub1.MyCn.BeginTransaction
				' #Good is cleared inside the same transaction, so the undo sees only the goods
				' checked now.
				SQLLib.executeX("delete from #Good", , , , , , trnsUndo)

				For i = 1 To Me.fglist.Rows - 1

					If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, clSelectFlag) = C1.Win.C1FlexGrid.CheckEnum.Checked Then

						sqlStatement = "insert into #Good (financYear , GoodCode) values ( " & Me.txtFinancYear.Text & " , " & SqlText(Me.fglist.TextMatrix(i, clGoodCode)) & ")"
						SQLLib.executeX(sqlStatement, , , , , , trnsUndo)
					End If
				Next i

				sqlStatement = "INA_spSTDChangeUndo "

				If SQLLib.executeX(sqlStatement, , , , , 1, trnsUndo) < -1 Then
					sqlStatement = "خطا در برگشت آخرين نرخ استاندار اعمال شده "
					Call SQLLib.pushErr(sqlStatement, 1)
					trnsUndo.Rollback()
					Call DevTools.QueryErrors()
					Me.Cursor = System.Windows.Forms.Cursors.Default
					Exit Sub
				Else
					trnsUndo.Commit()
				End If

		End Select


		Me.cmdRet_Click(Me.cmdRet, New System.EventArgs())
	End Sub

	''' <summary>
	''' Enables commit and restore when at least one data row is checked in column 0; the loop stops
	''' at the first checked row it finds.
	''' </summary>
	Public Sub CommitRestoreValid()
		Dim i As Short
		Dim flCheck As Boolean

		flCheck = False
		i = 1
		Do While Not flCheck And i < Me.fglist.Rows
			If Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
				flCheck = True
			End If
			i = i + 1
		Loop

		Me.cmdCommitChange.Enabled = flCheck
		Me.cmdRestoreChange.Enabled = flCheck

	End Sub

	''' <summary>
	''' Turns the flat view result of modes 2 and 3 into an outline. Goods rows become nodes, the
	''' detail rows after them become level 2, every node is collapsed, and the cursor moves to row
	''' 1, column 1. It relies on each goods row coming before its details.
	''' </summary>
	Public Sub arrangeGrid()
		Dim lastIndex
		Dim i As Short

		lastIndex = 0

		For i = 1 To Me.fglist.Rows - 1

			If Me.fglist.TextMatrix(i, clGoodCode) = "" Then

				Me.fglist.IsSubtotal(i) = True
				Me.fglist.RowOutlineLevel(i) = 2
			Else
				If lastIndex <> 0 Then
					Me.fglist.Select(lastIndex, 1, i - 1, Me.fglist.Cols - 1)
				End If
				lastIndex = i

				Me.fglist.Select(i, 1, i, Me.fglist.Cols - 1)
				Me.fglist.IsSubtotal(i) = True
				' The level equals clGoodCode, which is 1 in the default layout, so goods rows sit
				' one level above their level-2 details.
				Me.fglist.RowOutlineLevel(i) = clGoodCode
			End If
		Next i

		If lastIndex <> 0 Then
			Me.fglist.Select(lastIndex, 1, Me.fglist.Rows - 1, Me.fglist.Cols - 1)
		End If

		For i = 1 To Me.fglist.Rows - 1
			If Me.fglist.IsSubtotal(i) Then
				Me.fglist.IsCollapsed(i) = True
			End If
		Next i

		If Me.fglist.Rows > 1 Then
			Me.fglist.Row = 1
			Me.fglist.Col = 1
		End If

	End Sub

	''' <summary>
	''' Reloads the grid from the view chosen by CallType, filtered by year and optionally by
	''' category. Redraw is switched off during the load and back on afterwards.
	''' </summary>
	Private Sub cmdRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRet.Click
		Dim sqlStatement As String
		Dim wasWaiting As Boolean


		On Error GoTo err_

		' cmdCommitChange_Click sets the wait cursor before calling this handler, and the flag
		' stops the reload from resetting it too early.
		If Me.Cursor Is System.Windows.Forms.Cursors.WaitCursor Then 'Prevent Nested Wait Cursor!
			wasWaiting = True
		Else
			wasWaiting = False
		End If

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		sqlStatement = "financYear = " & Me.txtFinancYear.Text

		If Not CDbl(Me.dcmGoodCat.SelectedValue) = -1 Then
			sqlStatement = sqlStatement & " and catCode = " & Me.dcmGoodCat.SelectedValue
		End If


		Me.fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
		' Keeps only the header row before the view fills the grid.
		Me.fglist.Rows = 1
		Me.txtGoodName.Text = ""


		Select Case CallType
			Case 1
				sqlStatement = sqlStatement & " and updateControl = 1"

				Call JMPUB.Tools.ReportFGOLE("INA_vwStandardFee", Me.fglist, sqlStatement & " order by catCode ,GoodCode")
				If Me.fglist.Rows > 1 Then
					Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, 1, 1, Me.fglist.Rows - 1, Me.fglist.Cols - 1) = System.Drawing.Color.AliceBlue
					Me.fglist.Select(1, 1, Me.fglist.Rows - 1, Me.fglist.Cols - 1)
				Else
					' An empty result still leaves one blank data row; BeforeEdit refuses to edit
					' it because its goods code is empty.
					Me.fglist.Rows = 2
				End If

			Case 2

				' With a number typed, rows with a null InvNo or that number are kept; input 12.7
				' becomes 12 through Val and Fix. With the box empty the condition becomes InvNo =
				' InvNo, which keeps every row. Sorting GoodCode descending within pGoodCode puts
				' a goods row before details that have an empty or null code, the order
				' arrangeGrid expects.
				sqlStatement = sqlStatement & " And  (InvNo is Null Or InvNo = " & IIf(VB.Trim(Me.InvCode.Text) <> "", CStr(Fix(Val(VB.Trim(Me.InvCode.Text)))), "InvNo") & " ) order by pGoodCode Asc, GoodCode Desc "

				Call JMPUB.Tools.ReportFGOLE("INA_vwBatchSTDEstimate", Me.fglist, sqlStatement)
				Call arrangeGrid()

				If Not Me.fglist.Rows > 1 Then Me.fglist.Rows = 2
			Case 3
				sqlStatement = sqlStatement & " order by pGoodCode Asc, GoodCode Desc "
				Call JMPUB.Tools.ReportFGOLE("INA_vwBatchSTDDoc", Me.fglist, sqlStatement)
				Call arrangeGrid()

				If Not Me.fglist.Rows > 1 Then Me.fglist.Rows = 2


		End Select

		openGoodCounter = 0
		' Outside mode 3 the receipt/delivery column starts hidden, and fglist_AfterCollapse shows
		' it once a group is opened.
		If Not CallType = 3 Then Me.fglist.ColHidden(clRecDlv) = True


		Call deselectAll()


		Me.fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
		If Not wasWaiting Then Me.Cursor = System.Windows.Forms.Cursors.Default

		Call CommitRestoreValid()

		Me.fglist.Focus()

		Exit Sub
err_:
		sqlStatement = Err.Description & "خطا در بازيابي .مجدد سعي كنيد"
		Call JMPUB.Message.Msg(sqlStatement)
		If Not wasWaiting Then Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' For each goods row, queries INA_vwRecDlvUsingGoodSTD and inserts one level-2 row per result
	''' directly below it. Because each insert goes to i + 1, the results end up in reverse order.
	''' With two results at goods row 1, they fill rows 2–3 and the next goods row is 4.
	''' </summary>
	Public Sub addRecDlvs()

		Dim sqlStatement As String

		Dim i As Integer
		Dim RSRecDlv As DataTable
		Dim row As DataRow


		i = 1

		While i < Me.fglist.Rows

			sqlStatement = "GoodCode = " & SqlText(Me.fglist.TextMatrix(i, clGoodCode)) & " and financYear = " & Pub1.objYear.Financyear

			RSRecDlv = SQLLib.UseX("INA_vwRecDlvUsingGoodSTD", sqlStatement)
			Me.fglist.IsSubtotal(i) = True
			Me.fglist.RowOutlineLevel(i) = 1


			For Each row In RSRecDlv.Rows
				Me.fglist.AddItem("", i + 1)

				Me.fglist.RowOutlineLevel(i + 1) = 2
				Me.fglist.IsSubtotal(i + 1) = True

				Me.fglist.TextMatrix(i + 1, clpGoodName) = row.Item("pGoodName")
				Me.fglist.TextMatrix(i + 1, clRecDlv) = row.Item("RecDlvDsc")
				Me.fglist.TextMatrix(i + 1, clidRD) = row.Item("idRD")
			Next row

			' The end row is clamped to the last grid row.
			Me.fglist.Select(i, 1, IIf(i + RSRecDlv.Rows.Count + 1 > Me.fglist.Rows - 1, Me.fglist.Rows - 1, i + RSRecDlv.Rows.Count + 1), Me.fglist.Cols - 1)


			i = i + RSRecDlv.Rows.Count + 1
		End While
		For i = 1 To Me.fglist.Rows - 1
			If Me.fglist.IsSubtotal(i) Then
				Me.fglist.IsCollapsed(i) = True

			End If
		Next i
		If Me.fglist.Rows > 1 Then
			Me.fglist.Row = 1
			Me.fglist.Col = 1
		End If
	End Sub

	''' <summary>
	''' Passes each key through the shared number-mode key filter.
	''' </summary>
	Private Sub dcmGoodCat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dcmGoodCat.KeyPress
		Dim KeyAscii As Integer = AscW(e.KeyChar)
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.kmNumber)
	End Sub

	''' <summary>
	''' Expanding a node adds one to openGoodCounter and collapsing subtracts one, so the
	''' receipt/delivery column stays visible while any group is open.
	''' </summary>
	Private Sub fglist_AfterCollapse(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.AfterCollapse
		Dim cs As Boolean

		cs = True

		If eventArgs.Row < 0 Then Exit Sub


		If Not Me.fglist.IsCollapsed(eventArgs.Row) Then
			openGoodCounter = openGoodCounter + 1
		Else
			If Me.fglist.IsCollapsed(eventArgs.Row) = cs Then
				openGoodCounter = openGoodCounter - 1
			End If
		End If

		If openGoodCounter > 0 Then
			Me.fglist.ColHidden(clRecDlv) = False
		Else
			Me.fglist.ColHidden(clRecDlv) = True

		End If
	End Sub

	''' <summary>
	''' A check change on a goods row is copied into column 0 of the following detail rows, up to
	''' the next goods row, so the mode 3 commit and restore see the same state.
	''' </summary>
	Private Sub fglist_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.AfterEdit
		Dim i As Short
		If EventArgs.Row = 0 And EventArgs.Col = 0 Then
			MsgBox("ss")
		End If
		If EventArgs.Col = 0 Then
			For i = EventArgs.Row + 1 To Me.fglist.Rows - 1
				If VB.Trim(Me.fglist.TextMatrix(i, clGoodCode)) = "" Then
					Me.fglist.TextMatrix(i, 0) = Me.fglist.TextMatrix(EventArgs.Row, 0)
				Else
					Exit For
				End If
			Next i
		End If
	End Sub

	Private Sub fglist_AfterRowColChange(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fglist.AfterRowColChange
		If EventArgs.OldRange.r1 <> EventArgs.NewRange.r1 Then
			Me.txtGoodName.Text = Me.fglist.TextMatrix(EventArgs.NewRange.r1, clpGoodName)
		End If
	End Sub

	''' <summary>
	''' Only column 0 of goods rows can be edited; editing of detail rows and of all other columns
	''' is cancelled.
	''' </summary>
	Private Sub fglist_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.BeforeEdit
		If EventArgs.Col <> 0 Or Me.fglist.TextMatrix(EventArgs.Row, clGoodCode) = "" Then
			EventArgs.Cancel = True
		Else
		End If
	End Sub

	''' <summary>
	''' A click in column 0 below the header re-evaluates the command buttons; a click on the header
	''' cell does nothing.
	''' </summary>
	Private Sub fglist_Click(ByVal sender As Object, ByVal EventArgs As System.EventArgs) Handles fglist.Click

		If Me.fglist.MouseCol = 0 And Me.fglist.MouseRow = 0 Then
		ElseIf Me.fglist.MouseCol = 0 Then
			Call CommitRestoreValid()
		End If

	End Sub

	Public Sub selectAll()
		Dim i As Integer
		For i = 1 To Me.fglist.Rows - 1
			If Me.fglist.TextMatrix(i, clGoodCode) <> "" Then
				Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 0, i, 0) = C1.Win.C1FlexGrid.CheckEnum.Checked
			End If
		Next i
		Call CommitRestoreValid()
	End Sub


	''' <summary>
	''' Unchecks column 0 of every data row, which also disables commit and restore through
	''' CommitRestoreValid.
	''' </summary>
	Public Sub deselectAll()
		If Me.fglist.Rows > 1 Then
			Me.fglist.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 0, Me.fglist.Rows - 1, 0) = C1.Win.C1FlexGrid.CheckEnum.Unchecked
		End If
		Call CommitRestoreValid()
	End Sub


	''' <summary>
	''' On a detail row, looks up its receipt/delivery in goodRecDlvH by idRD and opens it in view
	''' mode. On a goods row, after a MenuAccess check, opens frmStandardFee for that good and
	''' passes this form.
	''' </summary>
	Private Sub fglist_DoubleClick(ByVal sender As Object, ByVal EventArgs As System.EventArgs) Handles fglist.DoubleClick
		Dim RecDlvPre As frmGoodInOut
		Dim rsRD As DataTable
		Dim msg As String

		On Error GoTo err_
		If Me.fglist.Rows < 2 Then Exit Sub

		RecDlvPre = New frmGoodInOut

		If Me.fglist.TextMatrix(Me.fglist.Row, clGoodCode) = "" Then
			rsRD = SQLLib.UseX("goodRecDlvH", " idRD = " & Me.fglist.TextMatrix(Me.fglist.Row, clidRD))
			If rsRD.Rows.Count = 0 Then
				msg = "خطا در پيدا كردن رسيد/تحويل"
				JMPUB.Message.Msg(msg)
				Exit Sub
			End If

			Call RecDlvPre.outcall(Pub1.CallTypeEnum.RecDlvView, rsRD.Rows(0).Item("RDType"), 0, rsRD.Rows(0).Item("Financyear"), rsRD.Rows(0).Item("RDNo"), rsRD.Rows(0).Item("InvCode"), True)
			Exit Sub
		End If

		If Not JMPUB.Tools.MenuAccess(0, 0, 110) Then Exit Sub
		Pub1.SystemID = 3
		Call New frmStandardFee().outcall(Me, Val(Pub1.objYear.Financyear), Me.fglist.TextMatrix(Me.fglist.Row, clGoodCode))

		Exit Sub
err_:
		MsgBox(Err.Description)
		Me.Enabled = True

	End Sub

	Private Sub fgList_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fglist.Enter
		If Me.fglist.Rows > 1 And Me.fglist.Row > 0 Then
			Me.txtGoodName.Text = Me.fglist.TextMatrix(Me.fglist.Row, clpGoodName)
		Else
			Me.txtGoodName.Text = ""
		End If
	End Sub

	''' <summary>
	''' Space toggles column 0 by converting its text with CBool and writing back True or False,
	''' then re-evaluates the buttons.
	''' </summary>
	Private Sub fglist_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fglist.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Space Then
			Me.fglist.TextMatrix(Me.fglist.Row, 0) = CStr(Not CBool(Me.fglist.TextMatrix(Me.fglist.Row, 0)))
			Call CommitRestoreValid()
		End If
	End Sub


	''' <summary>
	''' Sets the default layout, with goods code in column 1 and receipt/delivery in column 2,
	''' matching FlxRedrow when FlxMode_ is True.
	''' </summary>
	Private Sub frmUpdateStandardFee_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim MainFrm As frmMain = CType(System.Windows.Forms.Application.OpenForms("frmMain"), frmMain)
		JMPUB.mduRS.SetFormToCenter(MainFrm, Me, 0, 900)
		clGoodCode = 1
		clRecDlv = 2
	End Sub

	''' <summary>
	''' Drops the temp tables created in outcall; any error jumps to err_ and the form closes
	''' anyway.
	''' </summary>
	Private Sub frmUpdateStandardFee_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Dim sqlStatement As String
		Dim ErrorCode As Short
		Dim i As Integer

		On Error GoTo err_

		sqlStatement = "drop table #idRDs "
		i = SQLLib.executeX(sqlStatement, , , , , ErrorCode)

		sqlStatement = "drop table #Good "
		SQLLib.executeX(sqlStatement)
		sqlStatement = "drop table #tmpidRD "
		If SQLLib.executeX(sqlStatement, , , , , ErrorCode) < 0 Then Exit Sub
		Exit Sub
err_:
		Exit Sub
	End Sub


	''' <summary>
	''' PrgKeyPress may change KeyAscii. The changed value is written back, and 0 marks the key as
	''' rejected, so Handled suppresses it.
	''' </summary>
	Private Sub InvCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles InvCode.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.kmNumber)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub


	''' <summary>
	''' Records the chosen layout in FlxMode_ and reloads the grid; FlxRedrow is not called here.
	''' </summary>
	Private Sub opnFlex_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnFlex.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = opnFlex.GetIndex(CType(eventSender, System.Windows.Forms.RadioButton))
			With Me.fglist
				Select Case Me.opnFlex(0).Checked
					Case False
						FlxMode_ = True
					Case True
						FlxMode_ = False
				End Select
			End With

			Call cmdRet_Click(Me.cmdRet, New System.EventArgs())

		End If
	End Sub


	''' <summary>
	''' The document date can be entered only when opnForm(1) is selected, matching the date
	''' argument built in cmdCommitChange_Click.
	''' </summary>
	Private Sub opnForm_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnForm.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = opnForm.GetIndex(CType(eventSender, System.Windows.Forms.RadioButton))
			If Me.opnForm(1).Checked Then
				Me.SkinlblDocDate.Enabled = True
				Me.mseDocDate.Enabled = True
			Else
				Me.SkinlblDocDate.Enabled = False
				Me.mseDocDate.Enabled = False
			End If
		End If
	End Sub

	''' <summary>
	''' Swaps the goods code and receipt/delivery columns between 1 and 2 and rewrites their
	''' headers, widths, visibility and ColKey names. Every handler that uses clGoodCode or clRecDlv
	''' then follows the new positions.
	''' </summary>
	Public Sub FlxRedrow()
		With Me.fglist
			If Not FlxMode_ Then
				clGoodCode = 2
				clRecDlv = 1
				.TextMatrix(0, clGoodCode) = "كد كالا"
				.TextMatrix(0, clRecDlv) = "رسيد/تحويل"
				.ColWidth(clGoodCode) = 1000
				.ColWidth(clRecDlv) = 4000
				.ColHidden(clGoodCode) = True
				.ColHidden(clRecDlv) = False
			ElseIf FlxMode_ Then
				clGoodCode = 1
				clRecDlv = 2
				.TextMatrix(0, clGoodCode) = "كد كالا"
				.TextMatrix(0, clRecDlv) = "رسيد/تحويل"
				.ColWidth(clGoodCode) = 1000
				.ColWidth(clRecDlv) = 4000
				.ColHidden(clGoodCode) = False
				.ColHidden(clRecDlv) = True
			End If
			.ColKey(clGoodCode) = "GoodCode"
			.ColKey(clRecDlv) = "RecDlvDsc"
		End With
	End Sub

	''' <summary>
	''' Same number-mode filter as InvCode, so the year, which is placed unquoted into SQL filters,
	''' holds only accepted keys.
	''' </summary>
	Private Sub txtFinancYear_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFinancYear.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.kmNumber)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
