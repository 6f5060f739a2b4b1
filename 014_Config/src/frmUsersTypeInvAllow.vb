' Shows user-type and inventory allow flags in a grid and writes edited flags back to the
' database. Rows are filled through JMPUB.Tools.ReportFGOLE, either from the query handed over at
' load or from I_UserTypeInvAllow filtered by CondStr and the Check1 box. The column constants
' index the grid for every handler. The changed flag is set by grid clicks, keys and the bulk
' check buttons, and reloading or closing first offers to save through cmdSave_Click.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports JMPUB

Friend Class frmUsersTypeInvAllow
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Grid column indexes; handlers treat row 1 as the first data row.
	''' </summary>
	Const clUserTypeCode As Short = 1
	Const clUserTypeDesc As Short = 2
	Const clAllowFlag As Short = 3
	Const clInvCode As Short = 4
    Const clInvName As Short = 5
    Const clSysCode As Short = 6
	Private changed As Boolean
    ''' <summary>
    ''' Filter text passed with the reload and the pre-save lookup; empty means no filter.
    ''' </summary>
    Private CondStr As String = ""
    Public Sub backCall(ByVal query As String)
        ' Wraps the query as a derived table aliased document, sorted so rows of one user type sit
        ' together for merging.
        Call JMPUB.Tools.ReportFGOLE(" ( " & query & " ) document Order By UserTypeCode", vsfGoodList)
    End Sub
	Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
		
		' A blank inventory code in row 1 is taken as an empty grid, so nothing is reloaded.
		If vsfGoodList.TextMatrix(1, clInvCode) = "" Then
			Exit Sub
		End If
		
		
		If changed = True Then
            Dim msg1 As String = "تغييرات ثبت شود؟"
            If Msg(msg1, MsgBoxStyle.YesNo) = vbYes Then
				cmdSave_Click(cmdSave, New System.EventArgs())
			End If
		End If
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim strQuery As String = "I_UserTypeInvAllow"
		

        ' With CondStr empty and Check1 checked the condition is "AllowFlag = 1"; with CondStr "X"
        ' it is "X and AllowFlag = 1"; unchecked leaves CondStr alone.
        Call JMPUB.Tools.ReportFGOLE(strQuery, vsfGoodList, CondStr & IIf(CondStr = "" Or Check1.CheckState <> System.Windows.Forms.CheckState.Checked, "", " and ") & IIf(Check1.CheckState = System.Windows.Forms.CheckState.Checked, "AllowFlag = 1", ""))
        Me.Cursor = System.Windows.Forms.Cursors.Default
		
		' The grid now matches the database, so no edits are pending.
		changed = False
		
	End Sub
	
	Private Sub Check2_Click()
		
		If vsfGoodList.TextMatrix(1, clInvCode) = "" Then
			Exit Sub
		End If
		
		vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, 1, clAllowFlag, vsfGoodList.Rows - 1, clAllowFlag) = False
		changed = True
		
	End Sub
	
	Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged
		
		' Toggles on each state change rather than following the check state, so a checked box can
		' mean merging is off.
		If vsfGoodList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeNever Then
			vsfGoodList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
		Else
			vsfGoodList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeNever
		End If
		
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		If changed = True Then
            Dim msg1 As String = "تغييرات ثبت شود؟"
            If Msg(msg1, MsgBoxStyle.YesNo) = vbYes Then
				cmdSave_Click(cmdSave, New System.EventArgs())
			End If
		End If
        Me.Close()
		
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		If vsfGoodList.TextMatrix(1, clInvCode) = "" Then
			Exit Sub
		End If
		
		
		' Unticks the allow column from row 1 to the last row in one range call.
		vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, clAllowFlag, vsfGoodList.Rows - 1, clAllowFlag) = C1.Win.C1FlexGrid.CheckEnum.Unchecked
		changed = True
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim Sel As String = "I_UserTypeInvAllowV"
        Dim EDt As String = CondStr
        Dim rs As System.Data.DataTable
        Dim r As Short
        Dim s As String
        Dim failed As Boolean = False
        ' If the lookup returns no rows, nothing is written and changed stays as it was.
        rs = SQLLib.UseX(Sel, EDt)
		If rs.Rows.Count = 0 Then
			Exit Sub
		End If
        rs.Dispose()
        For r = 1 To vsfGoodList.Rows - 1
            ' One UPDATE per grid row; values are unquoted, so the keys are compared as numbers,
            ' e.g. row InvCode 5, type 2, sys 1 ticked gives AllowFlag =1 WHERE InvCode = 5 AND
            ' UserTypeCode = 2 AND sysCode = 1.
            s = "UPDATE I_UserTypeInvAllowV SET " & "AllowFlag =" & IIf(vsfGoodList.Item(r, clAllowFlag), 1, 0)
            s = s & " WHERE  InvCode = " & Trim(vsfGoodList.TextMatrix(r, clInvCode)) & " AND UserTypeCode = " & vsfGoodList.TextMatrix(r, clUserTypeCode) & " AND sysCode = " & vsfGoodList.TextMatrix(r, clSysCode)
            ' A negative result marks failure but the loop goes on, so other rows are still
            ' written and changed stays true.
            If SQLLib.ExecuteX(s) < 0 Then
                MsgBox("ثبت نشد")
                failed = True
            End If
        Next

        If Not failed Then
            Msg("ثبت شد")
            changed = False
        End If
		
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		
		If vsfGoodList.TextMatrix(1, clInvCode) = "" Then
			Exit Sub
		End If
		
		' Ticks the allow column from row 1 to the last row in one range call.
		vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, clAllowFlag, vsfGoodList.Rows - 1, clAllowFlag) = 1
		changed = True
		
	End Sub
	
    Private Sub frmUsersTypeInvAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmReportGenerator1 As New frmReportGenerator
        If Not IsNothing(frmReportGenerator1) Then
            backCall(Dsc_Srch.BackCallQuery)
        End If
        changed = False

        ' Hidden but still read when building each UPDATE.
        vsfGoodList.ColHidden(clInvCode) = True
        vsfGoodList.MergeCol(clUserTypeCode) = True

        vsfGoodList.MergeCol(clUserTypeDesc) = True
    End Sub

    Private Sub frmUsersTypeInvAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    ''' <summary>
    ''' Any click marks the grid dirty, even without an edit.
    ''' </summary>
    Private Sub vsfGoodList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfGoodList.Click
        changed = True
    End Sub

    Private Sub vsfGoodList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles vsfGoodList.KeyDown
        changed = True
    End Sub
End Class
