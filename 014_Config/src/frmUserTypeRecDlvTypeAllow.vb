''' <summary>
''' Loads per-user-type allow flags into flxList through backCall, lets the user change only the
''' Allow column, and writes the grid back to I_UserTypeRecDlvTypeAllow in one transaction. The
''' column constants index the grid by position, so they assume the query returns its columns in
''' that order. In cmdSave, the hidden RecordExists column decides whether each row is inserted or
''' updated. After a commit that column is filled in, so a later save updates those rows instead of
''' inserting them again.
''' </summary>
Friend Class frmUserTypeRecDlvTypeAllow
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables and Constant"

    ''' <summary>
    ''' Grid column positions; Id and RecordExists are hidden in Load but still hold data.
    ''' </summary>
    Const clُId As Short = 0
    Const clُSysCode As Short = 1
    Const clGroupCode As Short = 2
    Const clGroupDesc As Short = 3
    Const clRDType As Short = 4
    Const clBaseCode As Short = 5
    Const clBaseName As Short = 6
    Const clAllow As Short = 7
    Const clRecordExists As Short = 8

    Dim Wait, changed As Boolean
#End Region

#Region "CallBack"

    ''' <summary>
    ''' Wraps the caller's query as a derived table named document, fills flxList with it, then
    ''' turns on merging for the key columns so that repeated system, group and type values show as
    ''' single cells.
    ''' </summary>
    Public Sub backCall(ByVal query As String)
        Dim Flx_comb As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Dim query1 As String
        Dim FoundRecord As Boolean

        Me.Show()
        Debug.Print(query)

        Flx_comb = Me.flxList
        ' Drawing is suspended while the grid fills and is restored only after the merge settings
        ' are applied.
        Flx_comb.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone

        query1 = " ( " & query & " ) document "
        JMPUB.Tools.ReportFGOLE(query1, Me.flxList, "", False, True, False, -1, 1, Nothing, "")

        Flx_comb.MergeCol(clُSysCode) = True
        Flx_comb.MergeCol(clGroupCode) = True
        Flx_comb.MergeCol(clGroupDesc) = True
        Flx_comb.MergeCol(clRDType) = True
        Flx_comb.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        Flx_comb = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Merges every column, but only within runs of rows.
    ''' </summary>
    Private Sub chkMerge_Click()

        Me.flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
        Me.flxList.MergeCol(-1) = True
        Me.flxList.Refresh()

    End Sub

    ''' <summary>
    ''' Saves every grid row, not only the edited ones, inside a single transaction. Any failed
    ''' statement rolls back all rows.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        On Error GoTo err_cmdSave
        Me.Cursor = Cursors.WaitCursor

        Dim Ssql As String
        Dim Counter As Short
        Dim ErrNumber As Short = 1
        Dim IsTransStarted As Boolean
        Dim SqlTrans As SqlClient.SqlTransaction

        With flxList
            IsTransStarted = True : SqlTrans = JMPUB.Pub1.MyCn.BeginTransaction()
            For Counter = 1 To .Rows - 1
                ' An empty RecordExists cell means the row has no database record yet, so an
                ' INSERT is built. Otherwise an UPDATE is keyed on SysCode, UserTypeCode, RDType
                ' and RecDlvType.
                If Trim(.TextMatrix(Counter, clRecordExists)) = vbNullString Then
                    Ssql = " insert into   I_UserTypeRecDlvTypeAllow(syscode,UserTypeCode,RDType,RecDlvType,allow) " &
                                            " values(" & Trim(.TextMatrix(Counter, clُSysCode)) & "," & Trim(.TextMatrix(Counter, clGroupCode)) & "," &
                                            Trim(.TextMatrix(Counter, clRDType)) & "," & Trim(.TextMatrix(Counter, clBaseCode)) & "," &
                                            Trim(IIf(.TextMatrix(Counter, clAllow), "1", "0")) & ")"
                Else
                    Ssql = " Update I_UserTypeRecDlvTypeAllow " &
                       "set Allow=" & Trim(IIf(.TextMatrix(Counter, clAllow), "1", "0"))
                    Ssql = Ssql & " where SysCode=" & Trim(.TextMatrix(Counter, clُSysCode)) & " and " &
                           " UserTypeCode=" & Trim(.TextMatrix(Counter, clGroupCode))
                    Ssql = Ssql & " and RDType = " & Trim(.TextMatrix(Counter, clRDType)) & " and " &
                           "RecDlvType=" & Trim(.TextMatrix(Counter, clBaseCode))
                End If

                ' A negative result from ExecuteX skips the VB error reporting and jumps straight
                ' to the rollback.
                If JMPUB.SQLLib.ExecuteX(Ssql, False, 200, False, True, ErrNumber + 1, SqlTrans) < 0 Then
                    GoTo err_cmdSave1
                End If

            Next Counter
        End With
        Me.Cursor = Cursors.Default

        ' RecordExists is marked only after the commit succeeds, so a rolled-back save leaves the
        ' rows still flagged for insert.
        SqlTrans.Commit() : IsTransStarted = False
        For Counter = 1 To flxList.Rows - 1
            If Trim(flxList.TextMatrix(Counter, clRecordExists)) = vbNullString Then flxList.TextMatrix(Counter, clRecordExists) = "1"
        Next Counter
        MsgBox("ثبت با موفقيت انجام شد")
        Exit Sub

' Reports the runtime error, then falls through into err_cmdSave1, so the rollback runs on both
' failure paths.
err_cmdSave:
        MsgBox(Err.Description)
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNumber, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNumber) Then Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNumber)
        End If
err_cmdSave1:
        If IsTransStarted Then
            SqlTrans.Rollback() : IsTransStarted = False
        End If
        Call JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrNumber)
        Call DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Wait Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears Allow on every row. The "0" string converts to False, so a later save writes 0.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim p As Short
        With flxList
            For p = 1 To .Rows - 1
                .TextMatrix(p, clAllow) = "0"
            Next p
        End With
        changed = True
    End Sub

    ''' <summary>
    ''' Sets Allow on every row. For example, "-1" converts to True in cmdSave's IIf, which writes
    ''' 1.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim p As Short
        With flxList
            For p = 1 To .Rows - 1
                .TextMatrix(p, clAllow) = "-1"
            Next p
        End With

        changed = True
    End Sub

    ''' <summary>
    ''' Cancels editing on every column except Allow, so users can change only the flag.
    ''' </summary>
    Private Sub flxList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.BeforeEdit
        If e.Col <> clAllow Then e.Cancel = True
    End Sub

    Private Sub flxList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxList.Click
        changed = True
    End Sub

    Private Sub flxList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxList.KeyDown
        changed = True
    End Sub

    Private Sub frmUserTypeRecDlvTypeAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        changed = False
        Wait = False

        JMPUB.Tools.CFP(Me)

        ' Merging is restricted by columns here, and backCall later chooses which columns merge.
        flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
        flxList.ColHidden(clُId) = True
        flxList.ColHidden(clRecordExists) = True
    End Sub

    Private Sub frmUserTypeRecDlvTypeAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
End Class
