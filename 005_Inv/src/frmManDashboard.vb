' Maintains dashboard rows for the current system code, shown in grdManDashboards. Save and
' delete, started by buttons or by the Insert and Delete keys, act on the selected grid row. Each
' runs its SQL inside a transaction on MyCn and rolls back on failure. After a commit, both call
' OutCall to reload the grid. All handlers report errors through the shared CheckAdoErr, PushErr
' and QueryErrors routines.
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib

Friend Class frmManDashboard

    Dim FirstFloaded As Boolean
    Dim UserAcR As typAccess

#Region " Form_Load"

	''' <summary>
	''' Loading the form does not fill the grid, because OutCall is not called here.
	''' </summary>
	Private Sub frmBranches_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CntFrm(Me)
	End Sub

#End Region

#Region " Grid Events "

    ''' <summary>
    ''' The keys go through the button handlers, so the same confirmation prompt and transaction
    ''' logic run for keyboard and mouse.
    ''' </summary>
    Private Sub BranchGrid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdManDashboards.KeyDown
        Select Case e.KeyCode
            Case Keys.Insert
                cmdIns_Click(cmdIns, New System.EventArgs())
            Case Keys.Delete
                cmdDel_Click(cmdDel, New System.EventArgs())
        End Select
    End Sub

#End Region

    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        Dim FuncName As String
        Dim sqlstr As String
        Dim tran As SqlClient.SqlTransaction
        Dim Retint As Long
        Dim ErrCode As Integer
        Dim Num1 As String

        ' Nothing runs on an empty grid; otherwise grdManDashboards.Row is taken as the row to
        ' save.
        If grdManDashboards.Rows = 0 Then Exit Sub
        FuncName = "آیا تغییرات داشبورد " & grdManDashboards.TextMatrix(grdManDashboards.Row, 1) & ":" & grdManDashboards.TextMatrix(grdManDashboards.Row, 2) & "  اعمال گردد ؟ "

        If JMPUB.Message.Msg(FuncName, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ViewErr

        tran = MyCn.BeginTransaction

        ' Doubling single quotes keeps the cell text as one SQL literal, so O'Neil is sent as
        ' O''Neil.
        Num1 = Replace(grdManDashboards.TextMatrix(grdManDashboards.Row, 5), "'", "''")

        ' Column 1 goes first, then column 6 and column 2 as quoted text, columns 3 and 4 as
        ' numbers, column 5 as text, and a constant 0. Str(Val(...)) turns non-numeric text into
        ' 0, and "12" into " 12" with a leading space, which is harmless after a comma.
        sqlstr = "dbo.Z_DashboardSave " & Str(Val(grdManDashboards.TextMatrix(grdManDashboards.Row, 1))) & ",'" & Replace(grdManDashboards.TextMatrix(grdManDashboards.Row, 6), "'", "''") _
                & "','" & Replace(grdManDashboards.TextMatrix(grdManDashboards.Row, 2), "'", "''") & "'," & Str(Val(grdManDashboards.TextMatrix(grdManDashboards.Row, 3))) & "," & Str(Val(grdManDashboards.TextMatrix(grdManDashboards.Row, 4))) _
                & ",'" & Num1 & "',0"

        Retint = ExecuteX(sqlstr, vbFalse, , vbFalse, vbTrue, , tran)

        ' A negative result is treated as failure, so the handler below can roll back the open
        ' transaction.
        If Retint < 0 Then GoTo ViewErr

        tran.Commit()
        tran = Nothing

        ' The grid is reloaded only after the commit, so it shows the saved state.
        OutCall()

        MsgBox("وضعیت ذخیره شد")
        Me.Cursor = Cursors.Default
        Exit Sub
ViewErr:
        If Not CheckAdoErr(Err, ErrCode, vbFalse) Then
            If Not CheckVBErr(ErrCode) Then
                FuncName = "CmdSave: Unknown Error! " & SqlErrorDesc
                PushErr(FuncName, ErrCode)
            End If
        End If

        ' tran is Nothing if BeginTransaction itself failed or once committed, so Rollback is skipped.
        If Not tran Is Nothing Then
            tran.Rollback()
        End If
        QueryErrors(vbFalse)
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim FuncName As String
        Dim sqlstr As String
        Dim tran As SqlClient.SqlTransaction
        Dim Retint As Long
        Dim ErrCode As Integer

        If grdManDashboards.Rows = 0 Then Exit Sub

        FuncName = "آيا مي خواهيد حذف شود؟"

        If JMPUB.Message.Msg(FuncName, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ViewErr

        tran = MyCn.BeginTransaction

        ' The key comes from column 1, the same column sent as the first argument when saving. An
        ' empty or non-numeric cell becomes reportId=0.
        sqlstr = " DELETE FROM z_dashboards WHERE reportId=" & Str(Val(grdManDashboards.TextMatrix(grdManDashboards.Row, 1)))

        ' Unlike the save call, this passes ErrCode to ExecuteX, so the handler receives any code
        ' it sets.
        Retint = ExecuteX(sqlstr, , , , vbTrue, ErrCode, tran)

        If Retint < 0 Then GoTo ViewErr

        tran.Commit()
        tran = Nothing

        OutCall()
        MsgBox("حذف ردیف انچام شد ")
        Me.Cursor = Cursors.Default
        Exit Sub
ViewErr:
        If Not CheckAdoErr(Err, ErrCode, vbFalse) Then
            If Not CheckVBErr(ErrCode) Then
                FuncName = "CmdSave: Unknown Error! " & SqlErrorDesc
                PushErr(FuncName, ErrCode)
            End If
        End If

        If Not tran Is Nothing Then
            tran.Rollback()
        End If
        QueryErrors(vbFalse)
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Sub OutCall()
        Dim FuncName As String
        Dim rsT As DataTable
        Dim Retint As Integer
        Dim ErrCode As Integer
        Me.Cursor = Cursors.WaitCursor

        rsT = SelectX("SELECT * FROM Z_Dashboards Where SysCode=" & objConnect.SystemCode.ToString, , "OrderNo")

        ' The grid is filled from Z_Dashboards, filtered to the current objConnect.SystemCode.
        Retint = ReportFGOLE("Z_Dashboards", Me.grdManDashboards, "SysCode=" & objConnect.SystemCode.ToString, False, True, False, -1, 1, Nothing, "")

        ' Only results below -1 count as errors here, so a return of -1 still goes on to numbering
        ' the rows.
        If Retint < -1 Then GoTo ViewErr

        insertRowNumberOLE(grdManDashboards)
        Me.Cursor = Cursors.Default
        Exit Sub
ViewErr:
        If Not CheckAdoErr(Err, ErrCode, vbFalse) Then
            If Not CheckVBErr(ErrCode) Then
                FuncName = "CmdLoad: Unknown Error! "
                PushErr(FuncName, ErrCode)
            End If
        End If
        QueryErrors(vbFalse)
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to cmdRetMain. It passes the work to
    ''' frmMain.AddDashboard, then shows a confirmation message.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetMain.Click
        frmMain.AddDashboard()
        MsgBox("وضعیت بازیابی شد")
    End Sub
End Class
