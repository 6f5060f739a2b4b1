' A form that shows per-user-type module permissions in a grid and writes the Allow column back to
' I_UserTypeBaseModAllow. On load, the grid is handed to ReportFGOLE with the search query, and
' merging is set up. The two bulk buttons overwrite the Allow column. Save then sends one INSERT
' or UPDATE per row inside a single transaction on MyCn. The hidden first column marks rows
' already stored: blank means insert, and save stamps it after commit so the next save updates
' instead.
Imports System.Data.SqlClient
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports VB = Microsoft.VisualBasic
Friend Class frmUserTypeBaseModAllow
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Column indexes into flxList. Column 0 is hidden and only tested for blank or non-blank;
    ''' column 8 holds the allow value as "0" or "-1".
    ''' </summary>
    Const clُOldExists As Short = 0
    Const clُSysCode As Short = 1
    Const clGroupCode As Short = 2
    Const clGroupDesc As Short = 3
    Const clTypeNo As Short = 4
    Const clTypeDsc As Short = 5
    Const clModNo As Short = 6
    Const clModDsc As Short = 7
    Const clAllow As Short = 8
 
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Flips merging on every check change without reading the check state, so the box and the grid
    ''' stay in step only because both start merged.
    ''' </summary>
    Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged
        If flxList.MergeCells = 0 Then
            flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
        Else
            flxList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeNever
        End If
        flxList.Refresh()
    End Sub

    ''' <summary>
    ''' Wraps the query as " ( query ) document " before passing it and the grid to ReportFGOLE.
    ''' </summary>
    Public Sub backCall(ByVal query As String)
        Call JMPUB.Tools.ReportFGOLE(("" + " ( " + query + " ) document "), flxList, "", False, True, False, -1, 1, Nothing, "")
    End Sub
    ''' <summary>
    ''' Clears Allow on every data row. The loop starts at 1 to skip the header row.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim RowN As Short


        With flxList
            For RowN = 1 To .Rows - 1
                .set_TextMatrix(RowN, 8, CStr(0))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets Allow to "-1" on every data row. Save converts that text to True and stores "1".
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim RowN As Short
        With flxList
            For RowN = 1 To .Rows - 1
                .set_TextMatrix(RowN, 8, CStr(-1))
            Next
        End With
    End Sub

 
  
    Private Sub frmUserTypeBaseModAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim frmRptGen As frmReportGenerator

        frmRptGen = New frmReportGenerator
        ' A freshly constructed form is never Nothing, so backCall always runs.
        If Not IsNothing(frmRptGen) Then
            backCall(Dsc_Srch.BackCallQuery)
        End If
        With flxList
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows

            .ColHidden(clُOldExists) = True

            .MergeCol(clُSysCode) = True
            .MergeCol(clGroupCode) = True
            .MergeCol(clGroupDesc) = True
            .MergeCol(clModNo) = True 'bol بود
            .MergeCol(clTypeNo) = True
            .MergeCol(clTypeDsc) = True
            .MergeCol(clModDsc) = True 'bol بود
        End With
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim RowN As Short
        Dim InsOk As Boolean
        Dim tbstruct As System.Data.SqlClient.SqlTransaction
        Dim RetVal As Integer
        Dim VErrPrgLoc As Integer = 1
        Dim QryStr As String
        Dim Cmd As SqlCommand

        On Error GoTo ErrLoc
        Me.Cursor = Cursors.WaitCursor
        With flxList
            'Create the transaction and enlist the command in it.
            tbstruct = MyCn.BeginTransaction()
            InsOk = True
            ' Row 0 is the header. Every data row is written, changed or not.
            For RowN = 1 To .Rows - 1

                'Call submits to insert or update here
                If Trim(.get_TextMatrix(RowN, 0)) <> "" Then
                    'update
                    QryStr = "Update I_UserTypeBaseModAllow set AllowFlag=@AllowFlag"
                    QryStr = QryStr & " where SysCode=@SysCode and " + " UserTypeCode="
                    QryStr = QryStr & "@UserTypeCode and ModNo=@ModNo"
                Else
                    'insert
                    QryStr = " Insert Into I_UserTypeBaseModAllow( SysCode, UserTypeCode, ModNo, AllowFlag ) "
                    QryStr = QryStr & " Values ( @SysCode,@UserTypeCode,"
                    QryStr = QryStr & "@ModNo,@AllowFlag )"
                End If

                ' Each command is enlisted in the same transaction, so one failure rolls back
                ' every earlier row of this save.
                Cmd = New SqlCommand(QryStr, tbstruct.Connection, tbstruct)
                Cmd.CommandTimeout = 200
                Cmd.Parameters.AddWithValue("@SysCode", Trim(.get_TextMatrix(RowN, clُSysCode)))
                Cmd.Parameters.AddWithValue("@UserTypeCode", Trim(.get_TextMatrix(RowN, clGroupCode)))
                Cmd.Parameters.AddWithValue("@ModNo", Trim(.get_TextMatrix(RowN, clModNo)))
                ' The cell text is converted to Boolean: "-1" gives "1" and "0" gives "0".
                Cmd.Parameters.AddWithValue("@AllowFlag", Trim(VB.IIf(.get_TextMatrix(RowN, clAllow), "1", "0")))
                RetVal = Cmd.ExecuteNonQuery()
                Cmd.Dispose()

                ' An UPDATE that matches no row returns 0, not a negative number, so it does not
                ' cancel the save.
                If RetVal < 0 Then
                    GoTo CancelLoc
                End If

            Next
            Me.Cursor = Cursors.Default
            tbstruct.Commit()

            ' Clearing InsOk after commit keeps the error path from rolling back a committed
            ' transaction.
            InsOk = False
            For RowN = 1 To .Rows - 1
                ' Marks newly inserted rows as stored, so a second save on the same rows issues
                ' UPDATEs.
                If Trim(.get_TextMatrix(RowN, 0)) = "" Then .set_TextMatrix(RowN, 0, "1")
            Next
            MsgBox("ثبت با موفقيت انجام شد")

        End With
        Exit Sub
' There is no exit after the error checks, so control falls into CancelLoc, which rolls back only
' while InsOk shows an open transaction.
ErrLoc:
        MsgBox(Err.Description)
        If CheckAdoErr(Err, VErrPrgLoc, False) = False Then
            If CheckVBErr(VErrPrgLoc) = False Then PushErr("CmdSave: Unknown Error! ", VErrPrgLoc)
        End If

CancelLoc:
        If InsOk = True Then
            tbstruct.Rollback()
            InsOk = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", VErrPrgLoc)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmUserTypeBaseModAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
End Class
