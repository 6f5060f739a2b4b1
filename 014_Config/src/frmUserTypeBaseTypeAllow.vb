' Loads a grid of allow flags keyed by system code, group code and base type number, and saves
' them to I_UserTypeBaseTypeAllow. On load, Dsc_Srch.BackCallQuery and the grid go to
' Tools.ReportFGOLE. Hidden column 0 marks rows that already exist, so save updates marked rows
' and inserts the others, all in one transaction. Bulk buttons and direct edits change column 6,
' the only editable column.
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.Pub1


Friend Class frmUserTypeBaseTypeAllow
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes; the methods use the matching literals 0 to 6 instead.
    ''' </summary>
    Const clُOldExists As Short = 0
    Const clُSysCode As Short = 1
    Const clGroupCode As Short = 2
    Const clGroupDesc As Short = 3
    Const clBaseCode As Short = 4
    Const clBaseName As Short = 5
    Const clAllow As Short = 6
    Dim Wait As Boolean
    ''' <summary>
    ''' Set True by any grid click, key press or bulk flag change.
    ''' </summary>
    Dim changed As Boolean
    Public Sub backCall(ByVal query As String)

        Tools.ReportFGOLE(" ( " & query & " ) document ", flxList)
    End Sub
    ''' <summary>
    ''' Toggles between no merging (0) and row-restricted merging.
    ''' </summary>
    Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged
        If flxList.MergeCells = 0 Then
            flxList.MergeCells = MergeSettings.flexMergeRestrictRows
        Else
            flxList.MergeCells = 0
        End If
        flxList.Refresh()
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim i As Short
        Dim SQL As String
        Dim IsTrans As Boolean
        ' Errs is passed to ExecuteX and to the error helpers.
        Dim Errs As Short = 1
        Dim MyTrans As SqlClient.SqlTransaction

        On Error GoTo ErrorHandler

        Cursor = Cursors.WaitCursor
        With flxList
            MyTrans = MyCn.BeginTransaction()
            IsTrans = True

            ' Starts at 1 to skip the header row.
            For i = 1 To .Rows - 1
                ' A non-empty column 0 means the row already exists, so it gets an UPDATE;
                ' otherwise it gets an INSERT.
                If Trim(.get_TextMatrix(i, 0)) <> "" Then
                    SQL = "Update I_UserTypeBaseTypeAllow set AllowFlag="
                    ' The cell text is converted to Boolean, so "-1" gives "1" and "0" gives "0".
                    ' Key cells are concatenated unquoted.
                    SQL = SQL & Trim(IIf(.get_TextMatrix(i, 6), "1", "0"))
                    SQL = SQL & " where SysCode=" & Trim(.get_TextMatrix(i, 1)) & " and  UserTypeCode="
                    SQL = SQL & Trim(.get_TextMatrix(i, 2)) & " and TypeNo=" & Trim(.get_TextMatrix(i, 4))
                Else
                    SQL = " Insert Into I_UserTypeBaseTypeAllow ( SysCode, UserTypeCode, TypeNo, AllowFlag ) "
                    SQL = SQL & " Values ( " & Trim(.get_TextMatrix(i, 1)) & "," & Trim(.get_TextMatrix(i, 2)) & ","
                    SQL = SQL & Trim(.get_TextMatrix(i, 4)) & "," & Trim(IIf(.get_TextMatrix(i, 6), "1", "0")) & " )"
                End If

                ' A negative result stops the loop and rolls back every row written in this save.
                If SQLLib.ExecuteX(SQL, False, , , , Errs, MyTrans) < 0 Then GoTo CancelTrans
            Next i
        End With

        Cursor = Cursors.Default
        ' Inserted rows are marked only after the commit succeeds, so a failed save leaves them to
        ' be inserted again.
        MyTrans.Commit()
        IsTrans = False
        For i = 1 To flxList.Rows - 1
            If Trim(flxList.get_TextMatrix(i, 0)) = "" Then flxList.set_TextMatrix(i, 0, "1")
        Next i
        MsgBox("ثبت با موفقيت انجام شد")
        Exit Sub
' The message is shown and the error classified, then control falls through into CancelTrans.
ErrorHandler:
        MsgBox(Err.Description)
        If Not SQLLib.CheckAdoErr(Err, Errs) Then
            If Not SQLLib.CheckVBErr(Errs) Then SQLLib.PushErr("CmdSave: Unknown Error! ", Errs)
        End If
CancelTrans:
        ' IsTrans prevents a rollback before BeginTransaction or after Commit.
        If IsTrans Then
            MyTrans.Rollback()
            IsTrans = False
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Errs)
        DevTools.QueryErrors()
        Cursor = Cursors.Default
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim i As Short

        With flxList
            For i = 1 To .Rows - 1
                ' Clears every flag; a save writes these as 0.
                .set_TextMatrix(i, 6, "0")
            Next i
        End With
        changed = True
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim i As Short

        With flxList
            For i = 1 To .Rows - 1
                ' "-1" converts to True, so a save writes these as 1.
                .set_TextMatrix(i, 6, "-1")
            Next i
        End With
        changed = True
    End Sub
    Private Sub flxList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.BeforeEdit
        ' Blocks editing in every column except the allow flag.
        If e.Col <> 6 Then e.Cancel = True
    End Sub
    Private Sub flxList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxList.Click
        changed = True
    End Sub
    Private Sub flxList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxList.KeyDown
        changed = True
    End Sub
    Private Sub frmUserTypeBaseTypeAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        changed = False
        Wait = False

        Dim fRep As New frmReportGenerator
        ' fRep is created with New just before the check, so backCall runs on every load.
        If Not (IsNothing(fRep)) Then backCall(Dsc_Srch.BackCallQuery)

        With flxList
            ' Columns 1 to 5 merge equal neighbouring cells; column 0 stays hidden.
            .MergeCells = MergeSettings.flexMergeRestrictRows
            .set_ColHidden(0, True)
            .set_MergeCol(1, True)
            .set_MergeCol(2, True)
            .set_MergeCol(3, True)
            .set_MergeCol(4, True)
            .set_MergeCol(5, True)
        End With
    End Sub
    Private Sub frmUserTypeBaseTypeAllow_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Wait is set False only in Load.
        If Wait Then Exit Sub
    End Sub
End Class
