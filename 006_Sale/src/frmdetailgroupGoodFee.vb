' Maintains a fee for each good within each detail group in G_DetailGroupGoodFee, keyed by group
' id and good code. The form switches between a browse mode and an entry mode through
' cmdIns_Click. In browse mode the grid bound through adcDetailGroupGoodFeeSource fills the
' editors via CurrentChanged. In entry mode the grid is hidden and codes are typed in.
' RetdetailGroup and RetGood turn typed codes into names, and RetdetailGroup also sets the shared
' GroupId. cmdSave_Click then inserts or updates, and cmdDel_Click deletes inside a transaction.
' Callers open the form with outcall, whose Show raises Load, so access rights are read before the
' data is bound.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.UserAccess
Imports JMPUB.Message
Imports JMPUB.Tools

Friend Class frmdetailgroupGoodFee
	Inherits DevExpress.XtraEditors.XtraForm

	Dim FirstFloaded As Boolean
	''' <summary>
	''' TempGoodCode and TempGroupCode keep the codes shown when entry mode starts; only
	''' TempGoodCode is read back, to decide whether cancelling restores the saved grid position.
	''' RecCount holds a row count as text, e.g. "3", bumped through Val and Str after each insert.
	''' </summary>
	Dim TempGoodCode, TempGroupCode, RecCount As String
	''' <summary>
	''' Database key of the current group; assigned only when a lookup finds a row, and used by
	''' every duplicate check, save and delete condition.
	''' </summary>
	Dim GroupId As Short

	''' <summary>
	''' Grid position saved when entry mode begins and restored when it is cancelled.
	''' </summary>
	Dim Pos As Integer
	''' <summary>
	''' Rights read once in the Load handler; IsWrite gates saving and IsDel gates deleting.
	''' </summary>
	Dim UserAcR As typAccess


	Public Sub RetdetailGroup(ByRef groupCode As TextBox, ByRef groupname As TextBox)

		Dim DT As DataTable
		If Trim(groupCode.Text) = "" Then
			groupname.Text = ""
			Exit Sub
		End If

		' Val reduces the text to a number and Str adds a leading sign space, so "12a" is looked
		' up as " 12" and non-numeric text as group 0.
		DT = UseX("A_detailGroup", " GroupCode = " & Str(Val(groupCode.Text)))
		If DT.Rows.Count > 0 Then
			groupname.Text = DT.Rows(0).Item("groupname")
			GroupId = DT.Rows(0).Item("GroupId")
		Else
			groupCode.Text = ""
			groupname.Text = ""
		End If

	End Sub

	Public Sub RetGood(ByRef GoodCode As TextBox, ByRef GoodName As TextBox)

		Dim DT As DataTable
		If Trim(GoodCode.Text) = "" Then
			GoodName.Text = ""
			Exit Sub
		End If

		' Single quotes are doubled so a code such as O'B stays inside the SQL string literal.
		DT = UseX("Good", " GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "'")
		If DT.Rows.Count > 0 Then
			GoodName.Text = DT.Rows(0).Item("GoodName")
		Else
			GoodCode.Text = ""
			GoodName.Text = ""
		End If

	End Sub

	Private Sub GoodCode_Valid()
		Dim DT As DataTable

		' The group lookup reruns only while the group box is editable, as in entry mode; in
		' browse mode GroupId comes from the current grid row.
		If Groupcode.Enabled Then RetdetailGroup(Groupcode, GroupName)
		If Len(Groupcode.Text) = 0 Then Exit Sub
		GoodCode.Text = Trim(GoodCode.Text)
		If Len(GoodCode.Text) = 0 Then Exit Sub

		' The same condition text is rebuilt by cmdSave_Click and DeleteF.
		cond = " GroupId = " & Str(GroupId) & " and  GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "'"
		DT = UseX("G_DetailgroupGoodFee", cond)
		With DT
			' An existing pair puts the form back into browse mode with the grid filtered to that
			' pair, so the stored fee is edited instead of a duplicate being entered.
			If .Rows.Count > 0 Then
				cmdIns.Text = "اضافه"
				If Groupcode.Visible Then
					Fee.Text = .Rows(0).Item("Fee")
				End If

				' Grows the form by the grid height; cmdIns_Click shrinks it with the mirrored
				' expression, so grows and shrinks must stay paired or the form drifts in size.
				Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcDetailGroupGoodFee.Height, VB6.ScaleMode.Characters)))
				adcDetailGroupGoodFee.Visible = True
				cmdSave.Enabled = False
				Groupcode.Enabled = False
				GoodCode.Enabled = False
				cmdDel.Enabled = True

				adcDetailGroupGoodFeeSource.DataSource = UseX("G_DetailGroupGoodFee", cond)

			End If
		End With
	End Sub

	Private Sub adcDetailGroupGoodFeeSource_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles adcDetailGroupGoodFeeSource.CurrentChanged

		' A failing assignment, such as a null column into a text box, is skipped and the
		' remaining boxes are still filled.
		On Error Resume Next
		Dim DT As DataTable

		With adcDetailGroupGoodFeeSource
			If .Count > 0 Then
				GoodCode.Text = .Current("GoodCode")
				RetGood(GoodCode, GoodName)

				' The group is looked up by id so the group box shows the code that matches the
				' row's GroupId.
				GroupId = .Current("GroupId")
				DT = UseX("A_detailGroup", " GroupId = " & Str(GroupId))
				If DT.Rows.Count > 0 Then
					Groupcode.Text = DT.Rows(0).Item("groupCode")
					GroupName.Text = DT.Rows(0).Item("groupname")
				Else
					Groupcode.Text = ""
					GroupName.Text = ""
				End If

				Fee.Text = .Current("Fee")
			End If
		End With
	End Sub

	Private Sub fee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fee.Enter
		Fee.SelectAll()
	End Sub

	Private Sub GroupId_Change()
	End Sub

	Private Sub GroupCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Groupcode.Leave

	End Sub
    Public Sub outcall()

        Dim dt As DataTable

        MyBase.Show()
        CFP(Me)

        adcDetailGroupGoodFeeSource.DataSource = UseX("G_DetailGroupGoodFee")

        If adcDetailGroupGoodFeeSource.Count Then
            adcDetailGroupGoodFeeSource.MoveFirst()
        End If

        If adcDetailGroupGoodFeeSource.Count > 0 Then

            ' Only RecCount is taken from this; the row then returns to the first record.
            adcDetailGroupGoodFeeSource.MoveLast()
            RecCount = adcDetailGroupGoodFeeSource.Count

            adcDetailGroupGoodFeeSource.MoveFirst()
        Else
            ' With no rows, the add/cancel handler runs at once; which branch it takes depends on
            ' cmdIns's current caption.
            adcDetailGroupGoodFee.Text = "0"

            cmdDel.Enabled = False
            cmdIns_Click(cmdIns, New System.EventArgs())

        End If


    End Sub
	Private Sub frmdetailgroupGoodFee_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load



		UserAcR = AccessRight(0, 0, 901)


	End Sub

	Private Sub frmdetailgroupGoodFee_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
	End Sub

	Private Sub GoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Enter
		Dim frmM As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
		frmMain.SetsbMain("F2:  جستجو روي نام کالا")
	End Sub

	Private Sub GoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodCode.KeyDown

		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves the modifier bits as 1 for Shift, 2 for Ctrl and 4
		' for Alt, so Ctrl+Enter gives 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim DT As DataTable

		Select Case KeyCode
		Case System.Windows.Forms.Keys.Enter

			' Enter resolves the name, then checks whether the group and good pair already exists,
			' before moving to the fee.
			RetGood(GoodCode, GoodName)
			GoodCode_Valid()
			Fee.Focus()

			Exit Sub
		End Select


		' Keys other than Enter go to the shared navigation helper.
		DevTools.MoveHandleKey(KeyCode)
	End Sub

	Private Sub GoodCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Leave

		Dim frmM As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
		frmMain.SetsbMain("F2:  جستجو روي نام کالا")

	End Sub

	Private Sub GoodName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodName.Enter
		GoodName.SelectAll()
	End Sub

	Private Sub groupCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Groupcode.Enter
		Groupcode.SelectAll()
	End Sub

	Private Sub GoodName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GoodName.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		' Any typed character enables save; a KeyChar of zero is swallowed.
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub GroupCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Groupcode.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub groupCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Groupcode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim DT As DataTable

		Select Case KeyCode
		Case System.Windows.Forms.Keys.Enter
			RetdetailGroup(Groupcode, GroupName)
			GoodCode.Focus()

			Exit Sub
		End Select


		DevTools.MoveHandleKey(KeyCode)
	End Sub

	Private Sub fee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Fee.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub fee_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fee.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Unlike the code boxes, every key in the fee box, Enter included, goes to MoveHandle.
		MoveHandle(KeyCode)
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

		If Not UserAcR.IsWrite Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        End If

        Dim GoodCode_Renamed As String
		Dim db1 As DataTable
		Dim txt As String
		Dim ret As Integer

		' Refreshes the name and GroupId from the typed code, so a code that no longer matches is
		' cleared and fails the next check.
		If Groupcode.Enabled Then RetdetailGroup(Groupcode, GroupName)
		If Len(Trim(Groupcode.Text)) = 0 Then
			Msg("کدگروه راوارد کنيد")
			Groupcode.Focus()
			Exit Sub
		End If

		If Len(Trim(GoodCode.Text)) = 0 Then
			Msg("کدکالاراوارد کنيد")
			GoodCode.Focus()
			Exit Sub
		End If

		' The fee must be numeric and nonzero; "abc" and "0" both stop here.
		If Not IsNumeric(Fee.Text) OrElse CDbl(Fee.Text) = 0 Then
			Msg("نرخ کالاراواردکنيد")
			Fee.Focus()
			Exit Sub
		End If

		' Save stays disabled after this point until a keystroke in one of the editors enables it
		' again.
		cmdSave.Enabled = False
		GoodCode_Renamed = GoodCode.Text
		cond = " GroupId = " & Str(GroupId) & " and  GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "'"
		' This lookup chooses between INSERT and UPDATE, so saving an existing pair in entry mode
		' updates its fee rather than adding a row.
		db1 = UseX("G_DetailGroupGoodFee", cond)

		With adcDetailGroupGoodFeeSource
			If db1.Rows.Count = 0 Then
				' GroupId and Fee go in as quoted text; Str always uses a period and a sign space,
				' so group 7 and fee 1250.5 are sent as ' 7' and ' 1250.5'.
				txt = "INSERT INTO G_DetailGroupGoodfee(GroupId , GoodCode , Fee) " & _
				" Values( '" & Str(GroupId) & "' , '" & Replace(GoodCode.Text, "'", "''") & "' , '" & Str(CDbl(Fee.Text)) & "' )"
				ret = ExecuteX(txt)
				If ret < 0 Then
					MsgBox("ذخيره نشددوباره سعي کنيد")

				Else
					' For example, "3" becomes " 4".
					RecCount = Str(Val(RecCount) + 1)

					cmdDel.Enabled = True
					adcDetailGroupGoodFee.Visible = True
					Groupcode.Enabled = False
					GoodCode.Enabled = False

					Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcDetailGroupGoodFee.Height, VB6.ScaleMode.Characters)))
					cmdIns.Text = "اضافه"

					' Reloads every row, which drops the pair filter set by GoodCode_Valid.
					adcDetailGroupGoodFeeSource.DataSource = UseX("G_DetailGroupGoodfee")
				End If

			Else
				' In browse mode the bound row gets the new price first, so ResetBindings shows it
				' without a reload.
				If cmdIns.Text = "اضافه" Then .Current("Fee") = Fee.Text
				' The WHERE clause uses the key values read back into db1 rather than the editors.
				txt = "UPDATE G_DetailGroupGoodfee SET Fee =" & Str(CDbl(Fee.Text)) & " WHERE groupId =" & db1.Rows(0).Item("groupId") & " AND  goodCode ='" & Replace(db1.Rows(0).Item("goodCode").ToString(), "'", "''") & "'"
				ret = ExecuteX(txt)
				If ret < 0 Then

				Else
					' On success the bound row is redrawn and the handler returns; only a failed
					' update reaches the message and full reload below.
					.ResetBindings(False)
					Exit Sub
				End If
				MsgBox(Err.Description)
				adcDetailGroupGoodFeeSource.DataSource = UseX("G_DetailGroupGoodfee")
				cmdIns.Focus()

			End If
		End With


	End Sub

	Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
		If cmdIns.Text = "اضافه" Then
			' Position and codes are saved so that cancelling can return to the same row.
			Pos = adcDetailGroupGoodFeeSource.Position
			TempGoodCode = GoodCode.Text
			TempGroupCode = Groupcode.Text

			cmdIns.Text = "انصراف"

			GoodCode.Text = ""
			GoodName.Text = ""
			Fee.Text = 0
			Groupcode.Text = ""
			GroupName.Text = ""

			' Shrinks by the grid height; this mirrors the cancel branch below and the grows in
			' GoodCode_Valid and cmdSave_Click.
			Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.FromPixelsY(adcDetailGroupGoodFee.Height, VB6.ScaleMode.Characters)))

			adcDetailGroupGoodFee.Visible = False
			cmdSave.Enabled = True
			GoodCode.Enabled = True
			Groupcode.Enabled = True
			cmdDel.Enabled = False
			Groupcode.Focus()
		Else
			cmdIns.Text = "اضافه"
			Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcDetailGroupGoodFee.Height, VB6.ScaleMode.Characters)))
			adcDetailGroupGoodFee.Visible = True
			cmdSave.Enabled = False
			GoodCode.Enabled = False
			Groupcode.Enabled = False
			' Position is -1 when the grid has no current row, and then delete stays disabled.
			If adcDetailGroupGoodFeeSource.Position >= 0 Then
				cmdDel.Enabled = True
			Else
				cmdDel.Enabled = False
			End If
			' The saved position is restored only if a good code was showing when entry mode
			' began.
			If Len(TempGoodCode) > 0 Then
				adcDetailGroupGoodFeeSource.Position = Pos
				cmdIns.Focus()
			End If
		End If
	End Sub

	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		Dim OwnTrans As SqlClient.SqlTransaction

		If Not UserAcR.IsDel Then
			MsgBox("اجازه حذف نداريد")
			Exit Sub
		End If

		If Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
			Exit Sub
		End If
		Cursor = Cursors.WaitCursor
		' The transaction goes to DeleteF, and the caller commits it only when DeleteF returns
		' True and rolls it back otherwise.
		OwnTrans = MyCn.BeginTransaction
		If Me.DeleteF(OwnTrans) Then
			OwnTrans.Commit()
			Msg(4)
		Else
			OwnTrans.Rollback()
			Msg(5)
		End If

		Cursor = Cursors.Default
	End Sub
	Private Function DeleteF(ByVal OwnTrans As IDbTransaction) As Boolean
		Dim ret As Integer
		DeleteF = False
		Dim Deleteins As Boolean = True
		On Error GoTo cginameerror
		' In browse mode GroupId and the good box follow the current grid row, so the current
		' record is the one removed.
		cond = " groupId = " & Str(GroupId) & " And GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "'"

		ret = ExecuteX(" Delete G_DetailGroupGoodFee WHERE  " & cond, , , , , , OwnTrans)
		If ret < 0 Then
			MsgBox("خطا")
			Exit Function
		End If
		' The grid is reloaded and moved to the first row before the caller commits.
		adcDetailGroupGoodFeeSource.DataSource = UseX("G_DetailGroupGoodFee", "")
		adcDetailGroupGoodFeeSource.MoveFirst()

		DeleteF = True
		Exit Function

cginameerror:
		Select Case Err.Number
			' This code returns False, so the caller rolls back. Any other error shows a message
			' and also returns False.
			Case -2147217900
				Deleteins = False
				Msg("اين كد در سيستم استفاده شده است")
				Exit Function
			' This code falls through to Resume Next, which continues after the failing statement,
			' so the function can still return True.
			Case 3426

			Case Else
				MsgBox(" Error " & Str(Err.Number) & "Occured.")
				Exit Function
		End Select
		Resume Next

	End Function

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		' The form closes only when the confirmation is not answered No.
		If Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
			Me.Close()
	End Sub
	Private Sub adcDetailgroupGoodFee_Validate(ByRef Action As Short, ByRef save As Short)
		Select Case Action
			Case 6 To 7
				save = -1
			Case Else
				save = 0
		End Select
	End Sub

End Class
