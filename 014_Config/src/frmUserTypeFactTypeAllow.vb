' Shows a grid of permission rows, each with a system code, a group code, a type number and an
' Allow flag, and saves the flags to I_UserTypeFactTypeAllow. On load, backCall fills the grid
' from Dsc_Srch.BackCallQuery and merges the repeated key columns. Only the Allow column can be
' edited, either cell by cell or with the two set-all buttons. cmdSave writes every row in one
' transaction, choosing insert or update from a hidden marker column.
Imports JMPUB

Friend Class frmUserTypeFactTypeAllow
	
	''' <summary>
	''' Column indices into flxList.
	''' </summary>
	Const clُId As Short = 0
	Const clُSysCode As Short = 1
	Const clGroupCode As Short = 2
	Const clGroupDesc As Short = 3
    Const clRDType As Short = 4
	Const clBaseCode As Short = 5
	Const clAllow As Short = 6
	Const clRecordExists As Short = 7
	
	Private Wait As Boolean
	Private changed As Boolean
	
	Sub backCall(ByVal query As String)
		With flxList
			' Painting stays off while the grid is filled, merged and sized, and is turned back on
			' at the end.
			.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            ReportFGOLE(" ( " & query & " ) document ", flxList, "", False, True, False, -1, 1, Nothing, "")
            .set_MergeCol(clُSysCode, True)
			.set_MergeCol(clGroupCode, True)
			.set_MergeCol(clGroupDesc, True)
            .set_MergeCol(clRDType, True)
			.AutoSize(clُSysCode, .Cols - 1)
			.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
		End With
	End Sub

	Private Sub chkMerge_Click()
		flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
		flxList.set_MergeCol( - 1, True)
		flxList.Refresh()
	End Sub
	
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim i As Short
		Dim SQL As String
		Dim needTrans As Boolean
		Dim tr As SqlClient.SqlTransaction
		
        ' Any runtime error jumps to the handler, which then falls through into the rollback path.
        ' A CLng failure on non-numeric text in a key cell is one such error.
        On Error GoTo Err_Renamed
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim ErrLevel As Short = 1
		With flxList
            tr = MyCn.BeginTransaction()
            needTrans = True
            ' Every row from 1 onward is written, not only the edited ones.
            For i = 1 To .Rows - 1
                ' A blank marker means the row has no table record yet, so it is inserted. Any
                ' other value leads to an update keyed on syscode, UserTypeCode and TypeNo.
                If Trim(.get_TextMatrix(i, clRecordExists)) = "" Then
                    ' IIf converts the Allow text to Boolean, so "-1" is stored as 1 and "0" is
                    ' stored as 0.
                    SQL = "insert into   I_UserTypeFactTypeAllow(syscode,UserTypeCode,TypeNo,allow) " & _
                    " values(" & CLng(Trim(.get_TextMatrix(i, clُSysCode))) & "," & _
                        CLng(Trim(.get_TextMatrix(i, clGroupCode))) & "," & _
                        CLng(Trim(.get_TextMatrix(i, clRDType))) & "," & _
                        Trim(IIf(.get_TextMatrix(i, clAllow), "1", "0")) & ")"
                Else
                    SQL = " Update I_UserTypefactTypeAllow set Allow=" & Trim(IIf(.get_TextMatrix(i, clAllow), "1", "0"))
                    SQL = SQL & " where SysCode=" & CLng(Trim(.get_TextMatrix(i, clُSysCode))) & " and  UserTypeCode="
                    SQL = SQL & CLng(Trim(.get_TextMatrix(i, clGroupCode))) & " and TypeNo = " & CLng(Trim(.get_TextMatrix(i, clRDType)))
                End If
                ' A negative result aborts the loop, and the rows already written are rolled back.
                If ExecuteX(SQL, False, 200, False, True, ErrLevel + 1, tr) < 0 Then
                    GoTo Fail_Renamed
                End If
            Next i
            Me.Cursor = System.Windows.Forms.Cursors.Default
            tr.Commit()
            ' Cleared right after commit so that a later error does not try to roll back a
            ' committed transaction.
            needTrans = False
            ' Rows are marked as existing only after commit, so the next save updates them instead
            ' of inserting them again.
            For i = 1 To .Rows - 1
                If Trim(.get_TextMatrix(i, clRecordExists)) = "" Then .set_TextMatrix(i, clRecordExists, "1")
            Next i
            MsgBox("ثبت با موفقيت انجام شد")
        End With
        
        Exit Sub
        
Err_Renamed: 
		MsgBox(Err.Description)
		If CheckAdoErr(Err, ErrLevel, False) = False Then
			If CheckVBErr(ErrLevel) = False Then
				PushErr("CmdSave: Unknown Error! ", ErrLevel)
			End If
		End If
' Reached from a failed statement or from the error handler. needTrans tells whether the
' transaction is still open.
Fail_Renamed:
		If needTrans Then
            tr.Rollback()
            needTrans = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' Closing is blocked while Wait is set.
		If Wait Then
			Exit Sub
		End If
		Me.Close()
	End Sub
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim i As Short
		With flxList
			For i = 1 To .Rows - 1
				' "0" is saved as 0 for every row.
				.set_TextMatrix(i, clAllow, "0")
			Next i
		End With
		changed = True
	End Sub
	
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Dim i As Short
		With flxList
			For i = 1 To .Rows - 1
				' CStr(-1) gives "-1", which is saved as 1.
				.set_TextMatrix(i, clAllow, CStr(-1))
			Next i
		End With
		changed = True
	End Sub
	
	Private Sub flxList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.BeforeEdit
		' Only the Allow column can be edited, so the key values that save reads stay as loaded.
		If Not e.Col = clAllow Then e.Cancel = True
	End Sub
	
	Private Sub flxList_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		changed = True
	End Sub
	
	Private Sub flxList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxList.KeyDown
		changed = True
	End Sub
	
	Private Sub frmUserTypeFactTypeAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		changed = False
		Wait = False

        Dim ReportGenerator As frmReportGenerator = New frmReportGenerator
        ' ReportGenerator was just created with New, so backCall always runs.
        If Not IsNothing(ReportGenerator) Then backCall(Dsc_Srch.BackCallQuery)
        flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
        ' Hides the id column and the marker column that cmdSave reads.
        flxList.set_ColHidden( 0, True)
		flxList.set_ColHidden( 7, True)
    End Sub

    Private Sub frmUserTypeFactTypeAllow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub
End Class
