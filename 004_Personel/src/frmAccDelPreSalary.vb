' Lists draft salary orders for a range of personnel codes, lets the user tick rows, and then
' deletes the ticked drafts or confirms them into salary orders, depending on RepNo. On
' activation, RepNo picks the access right to load and the captions. Pressing Enter in Pcode2
' fills the grid. cmdOK checks the write right and that at least one row is ticked, asks for
' confirmation, and then hands off to Del_Salary or Export_Salary. Confirmation runs every ticked
' row inside one shared transaction, and a row that fails can be skipped or can abort the whole
' batch.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmAccDelPreSalary
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' 2 means delete, and any other value means confirm. It must be set before the form is
	''' activated, because Activated reads it to choose access right 823 or 822.
	''' </summary>
	Public RepNo As Short ' 2:DEL ,3:CMD
	
	''' <summary>
	''' A row counts as ticked in cmdAll, cmdOK and Del_Salary when the text of its column 1 equals
	''' this value.
	''' </summary>
	Const FgChecked As String = "True"
	

    Dim UserAcR As JMPUB.Pub1.typAccess
	
	''' <summary>
	''' Starts at 1 because row 0 is the header row.
	''' </summary>
	Private Sub CmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click
		Dim j As Integer
		
		For J = 1 To fgPreSal.Rows - 1
            fgPreSal.set_TextMatrix(J, 1, FgChecked)
		Next J

	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
		Dim J As Integer
		Dim TrueExist As Boolean
		
		If Not UserAcR.IsWrite Then
			JMPUB.Message.Msg("شما اجازه اصلاحات نداريد", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		TrueExist = False
		' Only the existence of a ticked row matters, so the scan stops at the first one.
		For J = 1 To fgPreSal.Rows - 1
			If fgPreSal.get_TextMatrix(J, 1) = FgChecked Then
				TrueExist = True
				Exit For
			End If
		Next J
		If Not TrueExist Then
			MsgBox("لطفأ ابتدا رديف مورد نظر خود را انتخاب نماييد.")
			Exit Sub
		End If
		
		If RepNo = 2 Then
			If MsgBox("آيا احكام پيش نويسي را كه انتخاب كرده ايد حذف شوند ؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				Del_Salary()
			End If
		Else
			If MsgBox("آيا احكام پيش نويسي را كه انتخاب كرده ايد, تاييد شوند؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				Export_Salary()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Each ticked row sends its own DELETE, keyed on the personnel code in column 2, with no
	''' transaction. An error jumps to the message, so rows deleted before it stay deleted and the
	''' button stays enabled.
	''' </summary>
	Private Sub Del_Salary()
		Dim J As Integer
		Dim stSql As String
		On Error GoTo ErrHandler
		
		Err.Clear()
		
		For J = 1 To fgPreSal.Rows - 1
			If fgPreSal.get_TextMatrix(J, 1) = FgChecked Then
				stSql = "DELETE  FROM P_PreSalaryOrder WHERE Pcode=" & Trim(fgPreSal.get_TextMatrix(J, 2))
				JMPUB.SQLLib.ExecuteX(stSql, False, 200, False, True, 0, Nothing)
			End If
		Next J
		' Stays disabled until a fresh load through Pcode2 finds at least one row.
		CmdOk.Enabled = False
		Exit Sub
ErrHandler: 
		MsgBox(Err.Description)
	End Sub
	
	Private Sub Export_Salary()
		Dim R As Integer
		Dim rst As DataTable
		Dim rs As DataTable
		Dim rst1 As DataTable
		Dim SMsg As String
		Dim cnt As Short
		Dim Ret As Integer
        Dim TrCn As SqlClient.SqlTransaction
        Dim Res As Integer

		' Nothing is committed until after the loop. Answering No at any failed row rolls back
		' every row confirmed before it as well.
		TrCn = JMPUB.Pub1.MyCn.BeginTransaction
		cnt = 0
		fgPreSal.Refresh()
		For R = 1 To fgPreSal.Rows - 1
			If fgPreSal.get_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, R, 1) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
				
				On Error GoTo ErrHandler1
                ' The last computed year and month are packed as year*100+month. For example, a
                ' last computation of year 5, month 7 gives 507, and a row for year 5, month 6
                ' gives 506. Since 507 >= 506, the row is rejected.
                rst = JMPUB.SQLLib.UseX("P_CA_LastFish", " Pcode = " & fgPreSal.get_TextMatrix(R, 2), TrCn, "", 0, 200, False, 3600)
                If rst.Rows.Count > 0 Then
                    If rst.Rows(0).Item("Yeeaar") * 100 + rst.Rows(0).Item("Moonth") >= fgPreSal.get_TextMatrix(R, 10) * 100 + fgPreSal.get_TextMatrix(R, 11) Then
                        SMsg = " براي ماه " & fgPreSal.get_TextMatrix(R, 10) & "/" & fgPreSal.get_TextMatrix(R, 11) & "محاسبه حقوق انجام شده است.ماه محاسبه را اصلاح كنيد. "
                        GoTo ErrHandler1
                    End If
                End If
                ' The procedure receives the row's year and month (columns 10 and 11) and 2. A
                ' result of 1 rejects the row.
                rs = JMPUB.SQLLib.SelectX("P_CheckState " + fgPreSal.get_TextMatrix(R, 10) + " , " + fgPreSal.get_TextMatrix(R, 11) + " , 2 ", TrCn, "", True, 0, 200, False, False, 3600)
                If rs.Rows(0).Item("res") = 1 Then
                    SMsg = "ثبت احكام براي اين ماه بسته شده است. امكان تائيد وجود ندارد"
                    GoTo ErrHandler1
                End If

                'اگر حكم منجر به معوقه باشد
                If fgPreSal.get_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, R, 12) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    'وجود احكام قبلي چك ميشود
                    rst1 = JMPUB.SQLLib.UseX("P_salaryorderdelay(" + fgPreSal.get_TextMatrix(R, 10) + "," + fgPreSal.get_TextMatrix(R, 11) + ")", "pcode=" + fgPreSal.get_TextMatrix(R, 2), TrCn, "", 0, 200, False, 3600)
                    ' When column 12 is ticked, any existing delayed order for this person blocks
                    ' confirmation.
                    If rst1.Rows.Count > 0 Then
                        SMsg = "به علت وجود احكام منجر به معوقه ديگري  امكان تائيد اين حكم وجود ندارد"
                        GoTo ErrHandler1
                    End If
                End If

                'براي هر نفر به طور جداگانه دستور درج حكم اجرا مي شود
                'براي اينكه اگر براي يك نفر خطا بر گشت داشته باشد بقيه عمل تاييد حكم را انجام بدهند
                Err.Clear()
                ' A negative return is turned into a raised error so that it reaches the same
                ' handler as the checks above.
                Ret = JMPUB.SQLLib.ExecuteX("P_spInsertSalaryOrder " + Trim(fgPreSal.get_TextMatrix(R, 2)), False, 200, False, True, 0, TrCn)
                If Ret < 0 Then
                    Err.Raise(JMPUB.SQLLib.SqlError, , " Sql Error " & Err.Description)
                End If
				
				' Only rows that got through every check are counted for the final message.
				cnt = cnt + 1
                GoTo NextStep
' Reached either by GoTo with SMsg already set, or by a runtime error with SMsg empty, in which
' case the error text is shown instead.
ErrHandler1:
				'چون بي خود ارور نمي داد به اين حالت درآمد
				If SMsg = "" Then SMsg = Err.Description
                Res = MsgBox(SMsg & " - حكم مربوط به پرسنل   " & fgPreSal.get_TextMatrix(R, 2) & "تائيد نشد.آيا براي بقيه ادامه ميدهيد؟ ", MsgBoxStyle.YesNo)
                ' 6 is the Yes result. Any other answer undoes the whole transaction and leaves
                ' without a summary.
                If Res <> 6 Then
                    TrCn.Rollback()
                    Exit Sub
                End If
                Err.Clear()
                ' Resets the active error so the handler can trap again for a later row. The
                ' handler itself is re-armed at the top of each ticked row.
                On Error GoTo -1
                ' Cleared so that a later runtime error is not reported with this row's message.
                SMsg = ""
NextStep:
            End If
		Next R
        ' Commits even when some rows were skipped, and cnt reports only the rows that were
        ' confirmed.
        TrCn.Commit()
		CmdOk.Enabled = False
		MsgBox(" براي " & cnt & " نفر تائيد احكام انجام شد")
	End Sub
	
	''' <summary>
	''' Only the check column can be edited. Starting an edit anywhere else is cancelled by sending
	''' Escape.
	''' </summary>
	Private Sub fgPreSal_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgPreSal.StartEdit
		If e.Col <> 1 Then
			System.Windows.Forms.SendKeys.Send("{Escape}")
		End If
		
	End Sub
	
	Private Sub frmAccDelPreSalary_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If RepNo = 2 Then
			UserAcR = JMPUB.UserAccess.AccessRight(CInt(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 823)
			Me.Text = "حذف حكم پيش نويس"
			CmdOk.Text = "حذف حكم"
		Else
			UserAcR = JMPUB.UserAccess.AccessRight(CInt(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 822)
		End If
	End Sub
	
	Private Sub frmAccDelPreSalary_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		JMPUB.Tools.CntFrm(Me)
		' Column 9 is loaded but kept out of view.
		fgPreSal.set_ColHidden(9, True)

	End Sub
	
	Private Sub Pcode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Pcode1.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim KeyAsciiT As Short = KeyAscii
        JMPUB.Tools.MoveHandle(KeyAsciiT)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	''' <summary>
	''' Any keystroke here empties the grid, so results only reappear after pressing Enter.
	''' </summary>
	Private Sub Pcode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Pcode2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim I As Integer
        Dim rst As Boolean
        Dim KeyAsciiT As Short
        fgPreSal.Rows = 1

        If KeyAscii = 13 Then
            ' Both codes are placed directly into the filter text, so non-numeric input is refused
            ' before the query is built.
            If Not (IsNumeric(Pcode2.Text) And IsNumeric(Pcode1.Text)) Then
                MsgBox("براي كدهاي پرسنلي مقادير عددي وارد كنيد. ")
                Exit Sub
            End If
            rst = JMPUB.Tools.ReportFGOLE("P_vwPreSal", fgPreSal, " Pcode BETWEEN " + Pcode1.Text + " AND " + Pcode2.Text + " ORDER BY Pcode ", False, True, False, -1, 1, Nothing, "")
            If rst = False Then Exit Sub
            For I = 1 To fgPreSal.Rows - 1
                ' Column 0 receives a running row number starting at 1.
                fgPreSal.set_TextMatrix(I, 0, CStr(I))
            Next I
            ' Two rows means the header plus at least one result, which is the only case where the
            ' action buttons are useful.
            If fgPreSal.Rows >= 2 Then
                cmdAll.Enabled = True
                CmdOk.Enabled = True
            Else
                cmdAll.Enabled = False
                CmdOk.Enabled = False
            End If
        End If
        KeyAsciiT = KeyAscii
        JMPUB.Tools.MoveHandle(KeyAsciiT)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
