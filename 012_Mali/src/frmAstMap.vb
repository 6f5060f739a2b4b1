' Edits the A_AstMap table in the flxAst grid, where each row pairs an account code and an
' alternate account code with a detail class and/or a detail code. LoadData fills the grid through
' ReportFGOLE and builds drop-down lists from A_AstAccIdent and A_DetailClass. The grid events
' call FindDsc, which shows the description of the current cell's code and blanks unknown codes.
' Saving deletes all of A_AstMap and inserts the qualifying grid rows inside one transaction, then
' calls LoadData again.
#Region "Imports"
Option Strict Off
Option Explicit On

Imports JMPUB
#End Region

Partial Friend Class frmAstMap
#Region "Consts"
	''' <summary>
	''' Column indexes into flxAst. Column 0 holds the row number written by the Insert and Delete
	''' key handling, and column 5 is hidden in LoadData.
	''' </summary>
	Const clRow As Short = 0
	Const clAstCode As Short = 1
	Const clDetailClass As Short = 2
	Const clDetailcode As Short = 3
	Const clAlternate As Short = 4
	Const clDetailDsc As Short = 5
#End Region

#Region "Atributes"
	''' <summary>
	''' Drop-down list strings of the form "|code&lt;Tab&gt;text|code&lt;Tab&gt;text". They keep
	''' their previous value when the query returns no rows.
	''' </summary>
	Private ComboStrCls As String
	Private ComboStrAst As String
#End Region

#Region "Methods"

#Region "Button"
	''' <summary>
	''' Index 0 closes the form and index 1 saves the grid.
	''' </summary>
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
		On Error GoTo CmdSave_Error
		Dim Index As Short = cmdAction.GetIndex(eventSender)
		Dim ErrLevel As Short = 1
		Dim tr As SqlClient.SqlTransaction
		Dim InTr As Boolean

		Dim sql As String
		Dim i As Short
		Select Case Index
			Case 0
				Close()
				Exit Sub
			Case 1
				Me.Cursor = Cursors.WaitCursor
				' The delete and the inserts share one transaction, so any failure reaches ErrExit
				' and rolls back everything while InTr is still True.
				tr = MyCn.BeginTransaction
				InTr = True
				' The whole table is cleared first, so any grid row that fails the check below is
				' dropped from the table.
				sql = "Delete From A_AstMap "
				If ExecuteX(sql, False, 200, False, True, ErrLevel, tr) < 0 Then GoTo ErrExit
				With flxAst
					For i = 1 To .Rows - 1
						' A row is saved only if its account code and alternate code are filled
						' and it has a detail code or a detail class. For example, 101/blank/7/205
						' is inserted as (101, Null, 7, 205).
						If Trim(.TextMatrix(i, clAstCode)) <> "" And Trim(.TextMatrix(i, clAlternate)) <> "" And (Trim(.TextMatrix(i, clDetailcode)) <> "" Or Trim(.TextMatrix(i, clDetailClass)) <> "") Then
							sql = " Insert Into A_AstMap (Astcode , DetailClass , Detailcode , Alternate)"
							sql = sql & " Values(" & SqlNumber(Trim(.TextMatrix(i, clAstCode))) & ","
							sql = sql & IIf(Trim(.TextMatrix(i, clDetailClass)) = "", " Null ", SqlNumber(Trim(.TextMatrix(i, clDetailClass)))) & ","
							' An empty detail code is stored as 0, not Null.
							sql = sql & IIf(Trim(.TextMatrix(i, clDetailcode)) = "", " 0 ", SqlNumber(Trim(.TextMatrix(i, clDetailcode)))) & ","
							sql = sql & IIf(Trim(.TextMatrix(i, clAlternate)) = "", " Null ", SqlNumber(Trim(.TextMatrix(i, clAlternate)))) & ")"

							' Inserts report errors one level deeper than the delete.
							If ExecuteX(sql, False, 200, False, True, ErrLevel + 1, tr) < 0 Then GoTo ErrExit
						End If
					Next i
				End With
				tr.Commit()
				InTr = False
				LoadData()

				MsgBox("تغييرات ثبت شد.")
				Me.Cursor = Cursors.Default
			Case Else

		End Select
		Exit Sub
' The ADO check runs first, then the VB check, then a generic message, and control falls through
' to the rollback.
CmdSave_Error:
		If Not CheckAdoErr(Err, ErrLevel, False) Then
			If Not CheckVBErr(ErrLevel) Then
				PushErr("CmdSave: Unknown Error! ", ErrLevel)
			End If
		End If
ErrExit:
		If InTr Then tr.Rollback() : InTr = False
		DevTools.QueryErrors(False)
		Me.Cursor = Cursors.Default
	End Sub

#End Region

	''' <summary>
	''' Checks the edited code and shows its description.
	''' </summary>
	Private Sub flxAst_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxAst.AfterEdit
		FindDsc(eventArgs.Col, Trim(flxAst.TextMatrix(eventArgs.Row, eventArgs.Col)))
	End Sub

	''' <summary>
	''' Shows the description of the cell that now has focus.
	''' </summary>
	Private Sub flxAst_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxAst.AfterRowColChange
		FindDsc(eventArgs.NewRange.c1, Trim(flxAst.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)))
	End Sub

	Private Sub flxAst_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxAst.KeyDown
		Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
		Dim i As Short

		With flxAst
			Select Case KeyCode
				' A new row is added only if the last row has its account code, detail class and
				' detail code filled. Either way, focus moves to the last row. For example, with
				' Rows=3 and a complete last row, Rows becomes 4 and column 0 of row 3 gets "3".
				Case System.Windows.Forms.Keys.Insert
					If .Rows >= 1 Then
						If Trim(.TextMatrix(.Rows - 1, clAstCode)) <> "" And Trim(.TextMatrix(.Rows - 1, clDetailClass)) <> "" And Trim(.TextMatrix(.Rows - 1, clDetailcode)) <> "" Then
							.Rows = .Rows + 1
						End If
					End If
					.Row = .Rows - 1
					.RowSel = .Rows - 1
					.TopRow = .Rows - 1
					.TextMatrix(.Row, 0) = .Row
					.Col = 1
				Case System.Windows.Forms.Keys.Delete
					' Rows=2 means a header plus one data row, so that row is cleared instead of
					' removed, which keeps one editable row.
					If .Rows = 2 Then
						.TextMatrix(.Rows - 1, clAstCode) = ""
						.TextMatrix(.Rows - 1, clDetailClass) = ""
						.TextMatrix(.Rows - 1, clDetailcode) = ""
						.TextMatrix(.Rows - 1, clAlternate) = ""
					ElseIf .Rows > 2 Then
						' Rows below the current row are shifted up over it, then the last row is
						' dropped. For example, with Rows=5 and Row=2, rows 3 and 4 move to rows 2
						' and 3, and Rows becomes 4.
						For i = .Row To .Rows - 2
							.TextMatrix(i, 0) = i
							.TextMatrix(i, clAstCode) = .TextMatrix(i + 1, clAstCode)
							.TextMatrix(i, clDetailClass) = .TextMatrix(i + 1, clDetailClass)
							.TextMatrix(i, clDetailcode) = .TextMatrix(i + 1, clDetailcode)
							.TextMatrix(i, clAlternate) = .TextMatrix(i + 1, clAlternate)
						Next i
						.Rows = .Rows - 1
					Else

					End If
				Case Else

			End Select
		End With
	End Sub

	''' <summary>
	''' PrgKeyPress sets KeyAscii to 0 for keys it rejects, and Handled then stops those keys. The
	''' mode name suggests digits and a dot.
	''' </summary>
	Private Sub flxAst_KeyPressEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxAst.KeyPressEdit
		Dim KeyAscii As Integer = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, KeyMode.tNumAndDot)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

	Private Sub frmAstMap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim fMain As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
		SetFormToCenter(fMain, Me, 0, 0)
		LoadData()
	End Sub

	Public Sub LoadData()
		Dim ErrLevel As Short = 1
		On Error GoTo LoadData_Error
		Me.Cursor = Cursors.WaitCursor
		Dim bs As New BindingSource
		With flxAst
			' Redraw stays off while the grid is refilled and is turned back on in both the
			' success path and the error path.
			.Redraw = 0
			.ColHidden(5) = True
			If ReportFGOLE(" A_AstMap ", flxAst, "", False, True, False, -1, 1, Nothing, "") = False Then GoTo ErrExit
			.Redraw = 1

			bs.DataSource = SelectX("SELECT AstAccCode AS ComboCode, ltrim(RTRIM(AstAccDesc)) AS ComboText FROM A_AstAccIdent Order By AstAccCode", Nothing, "", True, 0, 200, False, False, 3600)

			If bs.Count > 0 Then
				ComboStrAst = ""
				bs.MoveFirst()
				' Walks the binding source from the first row until Position reaches the last row.
				' The loop is entered only when Count > 0.
				Do
					ComboStrAst = ComboStrAst & "|" & bs.Current("ComboCode") & vbTab & bs.Current("ComboText")
					If bs.Position = bs.Count - 1 Then Exit Do
					bs.MoveNext()
				Loop
			End If

			' The same account list feeds both the account-code column and the alternate column.
			.ColComboList(clAstCode) = ComboStrAst
			.ColComboList(clAlternate) = ComboStrAst
			bs.DataSource = SelectX(" SELECT     ClassCode as ComboCode, ltrim(rtrim(ClassDesc))  as ComboText FROM   A_DetailClass Order By ClassCode", Nothing, "", True, 0, 200, False, False, 3600)
			If bs.Count > 0 Then
				ComboStrCls = ""
				bs.MoveFirst()
				Do
					ComboStrCls = ComboStrCls & "|" & bs.Current("ComboCode") & vbTab & bs.Current("ComboText")
					If bs.Position = bs.Count - 1 Then Exit Do
					bs.MoveNext()
				Loop
			End If

			.ColComboList(clDetailClass) = ComboStrCls

		End With
		Me.Cursor = Cursors.Default
		Exit Sub
LoadData_Error:
		If Not CheckAdoErr(Err, ErrLevel, False) Then
			If Not CheckVBErr(ErrLevel) Then
				PushErr("CmdSave: Unknown Error! ", ErrLevel)
			End If
		End If
' Reached from the error handler or when ReportFGOLE returns False.
ErrExit:
		PushErr("CmdSAve: Can't Complete The Operations!", ErrLevel)
		flxAst.Redraw = 1
		DevTools.QueryErrors(False)
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' A blank code clears the description box. An account code that is not found only clears the
	''' description box. For the alternate, class and detail columns, a missing code blanks that
	''' column in the grid's current row and shows a message.
	''' </summary>
	Public Sub FindDsc(ByRef Col_ As Integer, ByRef Code_ As String)

		If Trim(Code_) = "" Then
			txtDetailDsc.Text = ""
			Exit Sub
		End If

		Dim DvP As DataView
		With flxAst

			Select Case Col_
				Case clAstCode
					DvP = New DataView(SelectX("Select AstAccDesc from A_AstAccIdent where AstAccCode=" & SqlNumber(Trim(Code_)), Nothing, "", True, 0, 200, False, False, 3600))
					If DvP.Count > 0 Then
						txtDetailDsc.Text = Trim(DvP(0)("AstAccDesc"))
					Else
						txtDetailDsc.Text = ""
					End If
					DvP = Nothing
				Case clAlternate
					DvP = New DataView(SelectX("Select AstAccDesc from A_AstAccIdent where AstAccCode=" & SqlNumber(Trim(Code_)), Nothing, "", True, 0, 200, False, False, 3600))
					If DvP.Count = 0 Then
						.TextMatrix(.Row, Col_) = ""
						MsgBox("كد معين مورد نظر پيدا نشد")
					Else
						txtDetailDsc.Text = Trim(DvP(0)("AstAccDesc"))
					End If
					DvP = Nothing
				Case clDetailClass
					DvP = New DataView(SelectX("Select ClassDesc from A_DetailClass where ClassCode=" & SqlNumber(Trim(Code_)), Nothing, "", True, 0, 200, False, False, 3600))
					If DvP.Count = 0 Then
						.TextMatrix(.Row, Col_) = ""
						MsgBox("طبقه مورد نظر پيدا نشد")
					Else
						txtDetailDsc.Text = Trim(DvP(0)("ClassDesc"))
					End If
					DvP = Nothing
				Case clDetailcode
					DvP = New DataView(SelectX("Select DetailAccDesc from A_DetailAccIdent where DetailAccCode=" & SqlNumber(Trim(Code_)), Nothing, "", True, 0, 200, False, False, 3600))
					If DvP.Count = 0 Then
						.TextMatrix(.Row, Col_) = ""
						MsgBox("كد تفصيلي مورد نظر پيدا نشد")
					Else
						txtDetailDsc.Text = Trim(DvP(0)("DetailAccDesc"))
					End If
					DvP.Dispose()
				Case Else

			End Select
		End With
	End Sub

	''' <summary>
	''' Returns the text unchanged when it parses as an invariant-culture decimal with an optional
	''' sign and point, otherwise " Null ". For example, "12.5" stays "12.5" and "1,2" becomes "
	''' Null ". Only numeric text is therefore concatenated into the SQL.
	''' </summary>
	Private Function SqlNumber(ByVal value As String) As String
		Dim number As Decimal
		If Decimal.TryParse(value, System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, number) Then Return value
		Return " Null "
	End Function


#End Region

End Class
