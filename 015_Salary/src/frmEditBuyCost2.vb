' Edits the per-person cost amounts stored in P_BuyCost for one month and financial year. The
' fgList grid shows these amounts next to each person's name from P_Personel. Fill_FGlist loads
' the rows. A hidden status column tracks each row's state: 0 is unchanged, 1 is a changed cost
' and 2 is a new row. fgList_AfterEdit and InsertKeyDown set it. cmdSave_Click turns status 1 rows
' into UPDATEs and status 2 rows into INSERTs, then resets every status to 0. Cancel_Edit reads
' the same column to ask before any action that would discard pending rows, and totSum refreshes
' txtSum after grid changes.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB

Friend Class frmEditBuyCost2
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Const , variable"
	''' <summary>
	''' Grid column indexes. Row 0 is the header, so data rows start at 1. clCostAmount_Old keeps
	''' the loaded amount for change detection and clStatus holds the row state; both are hidden on
	''' load.
	''' </summary>
	Const clRow As Short = 0
	Const clCode As Short = 1
	Const clFamily As Short = 2
	Const clActDay As Short = 3
	Const clCostAmount As Short = 4
    Const clCostAmount_Old As Short = 5
    Const clStatus As Short = 6

#End Region

	Private Sub cmbMoonth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMoonth.TextChanged
		fgList.Focus()
	End Sub

	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Call Delete_FGlist()
		fgList.Focus()
		fgList.Focus()
	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
		' Cancel_Edit returns False only when rows have pending changes and the user declines to
		' discard them.
		If Cancel_Edit = False Then Exit Sub
		Me.Close()
	End Sub

	''' <summary>
	''' Unlocks the month and year inputs, which Insert or a successful retrieve disable, so another
	''' period can be chosen. The grid is cleared to its header row.
	''' </summary>
	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		If Cancel_Edit = False Then Exit Sub

		cmbMoonth.Enabled = True
		txtFinancyear.Enabled = True
		cmdRetreive.Enabled = True
		txtSum.Text = 0
		fgList.Rows = 1
		fgList.Focus()
	End Sub

	''' <summary>
	''' Reloads the grid for the selected period. The period inputs stay locked only when at least
	''' one row came back, so an empty result still lets the user pick another period.
	''' </summary>
	Private Sub cmdRetreive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetreive.Click
		If Cancel_Edit = False Then Exit Sub
		fgList.Rows = 1
		Call Fill_FGlist()
		If fgList.Rows > 1 Then
			cmbMoonth.Enabled = False
			txtFinancyear.Enabled = False
			cmdRetreive.Enabled = False
		End If
		fgList.Focus()
		CmdSave.Enabled = True
	End Sub

	''' <summary>
	''' Saves every pending row, each in its own transaction. Status 1 gets an UPDATE of CostAmount
	''' and status 2 gets an INSERT. Because each row commits separately, a failure midway leaves
	''' earlier rows saved and rolls back only the failing one.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSave.Click
		On Error GoTo L0

		Dim Index As Short = 1
		Dim nResult As Integer
		Dim Trans As SqlTransaction

        ' Stops before any SQL if a row has an empty, non-numeric or negative code.
        If Allow_Insert() = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        '______________________________
        Dim Update_Tran As Boolean
		Dim Sql As String
		With fgList
            For i As Short = 1 To .Rows - 1

                If .get_TextMatrix(i, clStatus) = 1 Then

                    '--Update-------------------------------------------
                    Sql = "update P_BuyCost set CostAmount = " & Str(Val(.get_TextMatrix(i, clCostAmount)))
                    ' The combobox SelectedIndex is stored directly as the month number; index 0
                    ' is the no-month choice that the Insert key rejects.
                    Sql = Sql & " where pcode = " & IIf(.get_TextMatrix(i, clCode) = "", -1, Str(Val(.get_TextMatrix(i, clCode)))) & " and Moonth = "
                    Sql = Sql & Str(Me.cmbMoonth.SelectedIndex) & " and Yeeaar = " & Str(Val(Me.txtFinancyear.Text))

                    Trans = Pub1.MyCn.BeginTransaction
                    Update_Tran = True
                    nResult = SQLLib.ExecuteX(Sql, False, 200, False, True, Index + 1, Trans)

                    If nResult < 0 Then GoTo L1

                    Update_Tran = False
                    Trans.Commit()
                    '_______________________________

                End If

                If .get_TextMatrix(i, clStatus) = 2 Then 'insert

                    ' New rows store only year, month, code and cost; ActDay, FixSalary, OrderId
                    ' and the yearly columns are written as 0. For example, code 105 with cost
                    ' 2500 in month 3 gives values (year, 3, 105, 0, 0, 2500, 0, 0, 0, 0, 0).
                    Sql = " insert into p_buycost(Yeeaar, Moonth, Pcode, ActDay, FixSalary, " & _
                    " CostAmount, OrderId,  CostToYear,"
                    Sql = Sql & "CostFromYear, CostYear, ActDayYear) " & _
                    " values ( " & Str(Val(txtFinancyear.Text)) & " , "
                    Sql = Sql & cmbMoonth.SelectedIndex & " , " & _
                    IIf(.get_TextMatrix(i, clCode) = "", -1, Str(Val(.get_TextMatrix(i, clCode)))) & " , "
                    Sql = Sql & 0 & " , " & 0 & " , "
                    Sql = Sql & IIf(.get_TextMatrix(i, clCostAmount) = "", 0, Str(Val(.get_TextMatrix(i, clCostAmount)))) & " , "

                    Sql = Sql & 0 & " , " & 0 & " , "
                    Sql = Sql & 0 & " , " & 0 & " , " & 0 & " ) "

                    Trans = Pub1.MyCn.BeginTransaction
                    Update_Tran = True

                    nResult = SQLLib.ExecuteX(Sql, False, 200, False, True, Index + 1, Trans)

                    If nResult < 0 Then GoTo L1

                    Update_Tran = False
                    Trans.Commit()

                End If

            Next 'i
        End With 'fglist

        '____________________________
        'set status to 0 for key update
        Call Changhe_Status_0()
        '-----------------------------------
        Cursor = Cursors.Default

        ' Reached only after every pending row has committed. Save stays disabled until the next
        ' retrieve enables it.
        Msg("ثبت انجام شد", MsgBoxStyle.OkOnly)
		Me.CmdSave.Enabled = False
		Me.fgList.Focus()
		Exit Sub

' Runtime errors land here and are recorded through SQLLib. Execution then reaches L1 either way,
' since a True result from CheckAdoErr falls through.
L0:
		If SQLLib.CheckAdoErr(Err, Index, False) = False Then
			If SQLLib.CheckVBErr(Index) = False Then
				SQLLib.PushErr("CmdSave: Unknown Error! ", Index)
			End If
			GoTo L1
		End If

' Also reached directly when ExecuteX returns a negative result.
L1:
        If Update_Tran = True Then
            Update_Tran = False
            Trans.Rollback()
        End If

        Dim res As Boolean
        QueryErrors(res)

        Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Flags a row as changed when its cost differs from the loaded copy in clCostAmount_Old, and
	''' tints the cost cell. Editing the cost back to the loaded value restores the row color from
	''' the code cell and clears the flag. Rows with status 2 keep that status either way, since
	''' they have no record to update. For a new row the old copy is empty, so any typed amount
	''' counts as a change.
	''' </summary>
	Private Sub fgList_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        With fgList
            If .get_TextMatrix(eventArgs.Row, clCostAmount) <> .get_TextMatrix(eventArgs.Row, clCostAmount_Old) Then
                .set_Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, clCostAmount, eventArgs.Row, clCostAmount, RGB(255, 149, 149))

                If .get_TextMatrix(eventArgs.Row, clStatus) <> 2 Then .set_TextMatrix(eventArgs.Row, clStatus, 1)
            Else
                .set_Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, clRow, eventArgs.Row, clCostAmount, _
                          .get_Cell(CellPropertySettings.flexcpBackColor, eventArgs.Row, clCode, eventArgs.Row, clCode))

                If .get_TextMatrix(eventArgs.Row, clStatus) <> 2 Then .set_TextMatrix(eventArgs.Row, clStatus, 0)
            End If

            ' Only a code typed into a new row is looked up; Find_Personel fills in the name or
            ' clears the code. The status test reads the grid's current row, not eventArgs.Row.
            If eventArgs.Col = clCode And .get_TextMatrix(eventArgs.Row, clCode) <> "" And .get_TextMatrix(.Row, clStatus) = 2 Then
                Call Find_Personel(.get_TextMatrix(eventArgs.Row, clCode), .get_TextMatrix(.Row, clRow))
            End If

        End With 'fglist

        txtSum.Text = totSum()
	End Sub
	''' <summary>
	''' Existing rows allow editing only the cost column, so the code of a saved record cannot
	''' change. New rows (status 2) allow every column, including the code.
	''' </summary>
	Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit

		If eventArgs.Col <> clCostAmount Then
			eventArgs.Cancel = True
		Else
			eventArgs.Cancel = False
		End If

		If fgList.get_TextMatrix(eventArgs.Row, clStatus) = "2" Then
			eventArgs.Cancel = False
		End If

	End Sub

	Private Sub fgList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.Click
		cmdDelete.Enabled = True
	End Sub

	Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
		' F2 in the code column opens the search form. If a code was picked, the code and its
		' description are copied into the row and checked by Find_Personel.
		If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
			If fgList.Col = 1 Then
				Call (New frmDescSearch).outcall(10, "")
				If Dsc_Srch.fvpCode <> 0 Then
					fgList.set_TextMatrix(fgList.Row, 1, Dsc_Srch.fvpCode)
					fgList.set_TextMatrix(fgList.Row, 2, Dsc_Srch.fvpDesc)
					Call Find_Personel(fgList.get_TextMatrix(fgList.Row, 1), fgList.get_TextMatrix(fgList.Row, 0))
				End If

			End If
		End If

		' Insert adds a row only once a month (index above 0) and a year are set. The period
		' inputs are then locked, so the INSERT uses the period the rows were entered for.
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Insert Then
			If cmbMoonth.SelectedIndex = 0 Then
				MsgBox("لطفا ماه را انتخاب كنيد", MsgBoxStyle.Information)
				cmbMoonth.Focus()
				Exit Sub
			ElseIf txtFinancyear.Text = "" Then
				MsgBox("لطفا سال مالي را وارد كنيد", MsgBoxStyle.Information)
				txtFinancyear.Focus()
				Exit Sub
			End If

			Call InsertKeyDown()
			If fgList.Rows > 1 Then
				cmbMoonth.Enabled = False
				txtFinancyear.Enabled = False
			End If
			' Puts the cursor in the code column of the new row and scrolls that row into view if
			' needed.
			fgList.Col = 1
			fgList.Row = fgList.Rows - 1
			If fgList.get_RowIsVisible(fgList.Row) = False Then
				fgList.TopRow = fgList.Row
			End If

		ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Enter And fgList.Col <> clCostAmount Then

            ' Enter steps one column right and stops at the last column. In the cost column the
            ' key is left to the grid.
            If fgList.Col + 1 < fgList.Cols Then
                fgList.Col = fgList.Col + 1
            End If


        ElseIf fgList.Rows >= 2 And eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            ' Requires at least one data row besides the header.
            Call DeleteKeyDown()
            fgList.Focus()
        End If


    End Sub




    Private Sub fgList_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fgList.KeyDownEdit
        Me.fgList_KeyDown(Me.fgList, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Shift))
    End Sub
    Private Sub frmEditBuyCost2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Me.fgList.Focus()
    End Sub

    ''' <summary>
    ''' Defaults to month index 1 and the financial year from objYear. The cost column shows
    ''' thousands separators.
    ''' </summary>
    Private Sub frmEditBuyCost2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CntFrm(Me)
        Me.cmbMoonth.SelectedIndex = 1
        Me.txtFinancyear.Text = objYear.Financyear
        fgList.ColHidden(clCostAmount_Old) = True
        fgList.ColHidden(clStatus) = True
        fgList.ColFormat(clCostAmount) = "#,###"

    End Sub

#Region "Methods"
    ''' <summary>
    ''' Loads the P_BuyCost rows of the selected period, joined with P_Personel for a "Lname -
    ''' Fname" name and sorted by that name. A person appears only if present in both tables.
    ''' </summary>
    Public Sub Fill_FGlist()
        Dim Sql As String
        Sql = "SELECT     LTRIM(RTRIM(P.Lname)) + ' - '+ LTRIM(RTRIM(P.Fname))  AS Family , "
        Sql = Sql & "PB.Pcode , PB.ActDay, PB.CostAmount     FROM        P_Personel  P "
        Sql = Sql & "Inner Join   P_BuyCost PB   ON  P.Pcode =   PB.Pcode  where Moonth = "
        Sql = Sql & Str(Me.cmbMoonth.SelectedIndex) & " and Yeeaar = " & Str(Val(Me.txtFinancyear.Text))
        Sql = Sql & " order by family"

        Dim Tbl As DataTable
        Tbl = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
        Dim nn As Short

        With fgList
            If Tbl.Rows.Count > 0 Then
                nn = 1
                .Redraw = RedrawSettings.flexRDNone
                ' With n records the grid needs n + 1 rows because of the header, and record nn -
                ' 1 fills grid row nn. Redraw is off while filling.
                .Rows = Tbl.Rows.Count + 1
                Do While nn < .Rows
                    .set_TextMatrix(nn, 0, nn)
                    .set_TextMatrix(nn, 1, IIf(IsDBNull(Tbl.Rows(nn - 1)("Pcode")), "", Tbl.Rows(nn - 1)("Pcode")))
                    .set_TextMatrix(nn, 2, IIf(IsDBNull(Tbl.Rows(nn - 1)("Family")), "", Tbl.Rows(nn - 1)("Family")))
                    .set_TextMatrix(nn, 3, IIf(IsDBNull(Tbl.Rows(nn - 1)("ActDay")), "", Tbl.Rows(nn - 1)("ActDay")))
                    ' The cost goes into both the visible and the hidden old column, so
                    ' fgList_AfterEdit starts from equal values and every row starts at status 0.
                    .set_TextMatrix(nn, 4, IIf(IsDBNull(Tbl.Rows(nn - 1)("CostAmount")), "", Tbl.Rows(nn - 1)("CostAmount")))
                    .set_TextMatrix(nn, 5, IIf(IsDBNull(Tbl.Rows(nn - 1)("CostAmount")), "", Tbl.Rows(nn - 1)("CostAmount")))
                    .set_TextMatrix(nn, 6, 0)
                    nn = nn + 1
                Loop
                .Redraw = RedrawSettings.flexRDDirect
            Else
                ' No records leaves only the header row.
                .Rows = 1
            End If
        End With

        txtSum.Text = totSum()

    End Sub


    ''' <summary>
    ''' Appends an empty row numbered with its own index and flagged with status 2, so saving
    ''' inserts it.
    ''' </summary>
    Private Sub InsertKeyDown()
        With fgList
            .Rows = .Rows + 1
            .set_TextMatrix(.Rows - 1, clRow, .Rows - 1)
            .set_TextMatrix(.Rows - 1, clStatus, 2)
        End With
    End Sub

    Private Sub DeleteKeyDown()
        Call Delete_FGlist()
    End Sub

    ''' <summary>
    ''' Removes the current row. A status 2 row exists only in the grid, so it is dropped and the
    ''' rows renumbered with no SQL. A saved row needs confirmation, with No as the default, and is
    ''' then deleted by code, month and year in one transaction.
    ''' </summary>
    Private Sub Delete_FGlist()

        With fgList
            ' Row 0 is the header, so there is nothing to delete.
            If .Row < 1 Then Exit Sub
            If .get_TextMatrix(fgList.Row, clStatus) = 2 Then
                fgList.RemoveItem(.Row)
                Call Fill_Row()
                Exit Sub
            Else
                If MsgBox("آيا براي حذف مطمئن هستيد ؟", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End With

        On Error GoTo L0

        Dim Index As Short = 1
        Dim nResult As Integer
        Dim Trans As SqlTransaction

        Cursor = Cursors.WaitCursor

        '--delete-----------------------------------------
        Dim Delete_Tran As Boolean
        Dim Sql As String

        ' CDbl raises a runtime error on a non-numeric code, and the L0 handler catches it.
        Sql = "delete P_BuyCost where Pcode = " & Str(CDbl(fgList.get_TextMatrix(fgList.Row, clCode)))
        Sql = Sql & " and Moonth = " & Str(Me.cmbMoonth.SelectedIndex)
        Sql = Sql & " and Yeeaar = " & Str(Val(Me.txtFinancyear.Text))

        Trans = Pub1.MyCn.BeginTransaction
        Delete_Tran = True
        nResult = SQLLib.ExecuteX(Sql, False, 200, False, True, Index + 1, Trans)

        If nResult < 0 Then GoTo L1

        Delete_Tran = False
        Trans.Commit()
        '_______________________________
        Cursor = Cursors.Default
        ' Reloading replaces every grid row with database values and resets all statuses to 0, so
        ' unsaved edits on other rows are not kept.
        Call Fill_FGlist()
        Exit Sub


' Same error path as in cmdSave_Click: report the error, roll back an open transaction, then show
' the errors.
L0:
        If SQLLib.CheckAdoErr(Err, Index, False) = False Then
            If SQLLib.CheckVBErr(Index) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Index)
            End If
            GoTo L1
        End If

L1:
        If Delete_Tran = True Then
            Delete_Tran = False
            Trans.Rollback()
        End If

        Dim res As Boolean
        QueryErrors(res)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Renumbers the row column after a removal and refreshes the total. For example, removing row
    ''' 2 of 4 turns 1, 3, 4 into 1, 2, 3. Find_Personel relies on these numbers to tell rows apart.
    ''' </summary>
    Private Sub Fill_Row()
        With fgList
            Dim i As Short
            i = 1
            Do While i < .Rows
                .set_TextMatrix(i, 0, i)
                i = i + 1
            Loop
        End With
        txtSum.Text = totSum()
    End Sub

    ''' <summary>
    ''' Code arrives as grid text and is converted because Option Strict is off. If the person
    ''' exists, the code is rejected when another row already holds it; that row is named in the
    ''' message, and the current code and name are cleared. row_ is the current row's number from
    ''' the row column and keeps the row from matching itself. For example, with 105 in row 1,
    ''' entering 105 in row 3 reports row 1.
    ''' </summary>
    Private Sub Find_Personel(ByRef Code As Integer, ByRef row_ As Short)
        Dim Tbl As DataTable
        Dim Sql As String
        Sql = "SELECT  LTRIM(RTRIM(P.Lname)) + ' - '+ LTRIM(RTRIM(P.Fname))  AS Family  "
        Sql = Sql & "FROM P_Personel  P where pcode = " & Code

        Tbl = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)

        If Tbl.Rows.Count > 0 Then
            Dim PCode As Integer
            Dim i As Short
            PCode = fgList.get_TextMatrix(fgList.Row, clCode)
            i = 1
            Do While i < fgList.Rows
                If Val(fgList.get_TextMatrix(i, clCode)) = PCode And fgList.get_TextMatrix(i, clRow) <> row_ Then
                    Sql = "شخص مورد نظر شما در رديف " & i & " مي باشد"
                    Msg(Sql, MsgBoxStyle.Critical)
                    fgList.set_TextMatrix(fgList.Row, 1, "")
                    fgList.set_TextMatrix(fgList.Row, 2, "")
                    Exit Sub
                End If
                i = i + 1
            Loop
            fgList.set_TextMatrix(fgList.Row, clFamily, IIf(Tbl.Rows(0)("Family") = "", "", Tbl.Rows(0)("Family")))
        Else
            Sql = "شخص مورد نظر وجود ندارد"
            Msg(Sql, MsgBoxStyle.Critical)
            fgList.set_TextMatrix(fgList.Row, clFamily, "")
            fgList.set_TextMatrix(fgList.Row, clCode, "")
        End If


    End Sub

    ''' <summary>
    ''' After a save every row counts as stored, so Cancel_Edit stops prompting.
    ''' </summary>
    Private Sub Changhe_Status_0()
        With fgList
            Dim i As Short
            i = 1
            Do While i <= .Rows - 1
                .set_TextMatrix(i, clStatus, 0)
                i = i + 1
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Sums the cost column over the data rows, treating empty cells as 0. For example, 1500, empty
    ''' and 2500 give 4000.
    ''' </summary>
    Function totSum() As Double
        Dim nTotSum As Double
        Dim c As Short
        nTotSum = 0
        With fgList
            c = 1
            Do While c <= .Rows - 1
                nTotSum = nTotSum + IIf(.get_TextMatrix(c, clCostAmount) = "", 0, Val(.get_TextMatrix(c, clCostAmount)))
                c = c + 1
            Loop
        End With

        Return nTotSum

    End Function
    ''' <summary>
    ''' Returns False at the first row whose code is empty, non-numeric or negative. It first shows
    ''' that row number and moves the cursor to the row's code cell. An empty grid passes.
    ''' </summary>
    Private Function Allow_Insert() As Boolean
        Allow_Insert = True
        With fgList
            Dim j As Short
            j = 1
            Do While j <= .Rows - 1
                If .get_TextMatrix(j, clCode) = "" Or Not IsNumeric(.get_TextMatrix(j, clCode)) Or Val(.get_TextMatrix(j, clCode)) < 0 Then

                    Dim strMsg As String = "لطفا كد رديف " & Str(j) & " اصلاح كنيد "
                    Msg(strMsg, MsgBoxStyle.OkOnly)
                    .TopRow = j : .Focus() : .Row = j : .Col = 1
                    Allow_Insert = False
                    Exit Function
                End If
                j = j + 1
            Loop
        End With

    End Function

    ''' <summary>
    ''' True when no row has a status above 0 or when the user agrees to discard. The question is
    ''' asked once, at the first pending row, and No (the default button) returns False.
    ''' </summary>
    Private Function Cancel_Edit() As Boolean
        Cancel_Edit = True
        With fgList
            Dim i As Short
            i = 1
            Do While i <= .Rows - 1
                If .ValueMatrix(i, clStatus) > 0 Then

                    If MsgBox("آيا از تغييرات صرفنظر مي كنيد", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "هشدار") = MsgBoxResult.No Then
                        Cancel_Edit = False
                        Exit Function
                    Else
                        Exit Do
                    End If

                End If
                i = i + 1
            Loop
        End With

    End Function

    ''' <summary>
    ''' Reformats the total as a price whenever its text changes, including every assignment from
    ''' totSum.
    ''' </summary>
    Private Sub txtSum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSum.TextChanged
        txtSum.Text = Tools.PriceFormat(txtSum.Text)
    End Sub

#End Region

End Class
