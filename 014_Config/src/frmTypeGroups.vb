' Maintains the TypeGroups table (a code and a name per row) through the flxAssetPlace grid. Row 0
' is the header, so data runs from row 1. Load passes the grid to ReportFGOLE with the TypeGroups
' name and hides the Id column. Saving checks for duplicate codes, then updates rows that have an
' Id and inserts rows without one, all in one transaction. Save and delete each commit their own
' transaction and then rerun Load so the grid is read again.
Imports Config.DevTools
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Friend Class frmTypeGroups
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes. The hidden Id column decides in PostData whether a row is updated by Id
    ''' or inserted as new.
    ''' </summary>
    Const clPlaceCode As Short = 0
    Const clPlaecName As Short = 1
    Const clId As Short = 2
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' The control-array index picks the action: 0 closes, 1 saves, 2 deletes the current row
        ' after a Yes answer, and 3 adds a row. For delete, Rows = 1 means only the header exists.
        Select Case cmdAction.GetIndex(eventSender)
            Case 0
                Me.Close()
            Case 1
                PostData()
            Case 2
                If flxAssetPlace.Rows = 1 Then
                    Exit Sub
                End If
                If (MsgBox("آيا حذف گروه مذكور حذف شود؟", MsgBoxStyle.YesNo, "حذف گروه") = MsgBoxResult.No) Then
                    Exit Sub
                End If
                Deletetype((flxAssetPlace.Row))
            Case 3
                NewGroup()
        End Select

    End Sub

    Private Sub flxAssetPlace_KeyPressEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxAssetPlace.KeyPressEdit

        ' KeyAscii is passed to PrgKeyPress and read back afterwards. Zero cancels the keystroke,
        ' and any other value replaces the typed character. The code column uses the numbers-only
        ' mode.
        Dim KeyAscii As Integer = AscW(eventArgs.KeyChar)
        With flxAssetPlace
            Select Case (eventArgs.Col)
                Case clPlaceCode
                    PrgKeyPress(KeyAscii, mduRS.KeyMode.NumbersOly)
                Case clPlaecName
                    PrgKeyPress(KeyAscii)
            End Select
        End With
        If KeyAscii = 0 Then eventArgs.Handled = True Else eventArgs.KeyChar = ChrW(KeyAscii)
    End Sub

    Private Sub frmTypeGroups_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim localErrors As Boolean
        On Error GoTo ErrHand
        Dim ErrorNo As Short = 1
        CFP(Me)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A False result skips CompExit and goes straight to the error reporting at ErrLabel.
        If Not ReportFGOLE(" TypeGroups ", flxAssetPlace, "", False, True, False, -1, ErrorNo, Nothing, "") Then GoTo ErrLabel
CompExit:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Runs after every successful load, including the reloads after save and delete.
        flxAssetPlace.ColHidden(clId) = True
        Exit Sub
' The error is classified by CheckAdoErr and then CheckVBErr. Execution then falls through into
' ErrLabel, so the general failure message is always pushed as well.
ErrHand:
        Dim NOErr As ErrObject = Err
        localErrors = False
        If Not CheckAdoErr(NOErr, ErrorNo, localErrors) Then
            If Not CheckVBErr(ErrorNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrorNo)
            End If
        End If
ErrLabel:
        If localErrors Then
            localErrors = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrorNo)
        localErrors = False
        DevTools.QueryErrors(localErrors)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False for an empty grid, or at the first pair of rows whose trimmed codes match.
    ''' Blank codes also count as equal, so rows 3 and 4 both left blank would block the save with a
    ''' message naming 3 and 4.
    ''' </summary>
    Function AllowPost() As Boolean
        Dim i As Integer
        Dim k As Integer
        AllowPost = True
        With flxAssetPlace
            If .Rows = 1 Then
                AllowPost = False
                Exit Function
            End If
            For i = 1 To .Rows - 1
                For k = i + 1 To .Rows - 1
                    If Trim$(.TextMatrix(i, clPlaceCode)) = Trim$(.TextMatrix(k, clPlaceCode)) Then
                        AllowPost = False
                        MsgBox("رديف هاي:" & i & " و " & k & "داراي كد برابر ميباشند.")
                        Exit Function
                    End If
                Next
            Next i
        End With
    End Function
    Sub PostData()
        Dim lbRollback As Boolean
        Dim SQLx As String
        On Error GoTo ErrHand
        ' Validation runs before BeginTransaction, so a rejected save leaves no transaction open.
        If Not AllowPost() Then Exit Sub
        Dim ErrorNo As Short = 1

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim TTAsset As SqlClient.SqlTransaction
        TTAsset = Pub1.MyCn.BeginTransaction
        ' lbRollback is True only while the transaction is open. The error path therefore rolls
        ' back at most once and never after Commit.
        lbRollback = True
        Dim i As Integer
        With flxAssetPlace
            For i = 1 To .Rows - 1
                ' A row whose code and name are both blank is skipped. A row with only one of them
                ' filled aborts the whole save and rolls it back.
                If (Trim$(.TextMatrix(i, clPlaceCode)) <> "" Or Trim$(.TextMatrix(i, clPlaecName)) <> "") Then
                    If Trim$(.TextMatrix(i, clPlaceCode)) = "" Then
                        MsgBox("كد رديف:" & i & " وارد نشده است")
                        TTAsset.Rollback()
                        lbRollback = False
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                    If Trim$(.TextMatrix(i, clPlaecName)) = "" Then
                        MsgBox("نام رديف:" & i & " وارد نشده است")
                        TTAsset.Rollback()
                        lbRollback = False
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                    ' The code goes through CLng, so text like "12a" raises an error that lands in
                    ' ErrHand and rolls back. Single quotes in the name are doubled, so A'B is
                    ' sent as 'A''B'.
                    If Trim$(.TextMatrix(i, clId)) <> "" Then
                        SQLx = "Update TypeGroups Set TGCode = " & CLng(Trim(.TextMatrix(i, clPlaceCode))) & " , TGName='" & Replace(.TextMatrix(i, clPlaecName), "'", "''") & "'"
                        SQLx = SQLx & " Where Id = " & CLng(Trim$(.TextMatrix(i, clId)))
                    Else
                        SQLx = " Insert Into TypeGroups (TGCode , TGname) Values(" & CLng(Trim(.TextMatrix(i, clPlaceCode))) & ",'" & Replace(Trim$(.TextMatrix(i, clPlaecName)), "'", "''") & "')"
                    End If
                    ' A negative result from ExecuteX counts as failure and jumps to ErrLabel,
                    ' which rolls back every statement already run in this save.
                    If ExecuteX(SQLx, False, 200, False, True, ErrorNo, TTAsset) < 0 Then GoTo ErrLabel
                End If
            Next i
        End With
        lbRollback = False
        TTAsset.Commit()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("تغييرات ثبت شد")
        ' Reloading re-reads the table, so newly inserted rows come back with whatever the load
        ' now supplies in the Id column.
        frmTypeGroups_Load(Me, New System.EventArgs())
        Exit Sub
ErrHand:
        Dim NOErr As ErrObject = Err
        Dim localErrors As Boolean
        localErrors = False
        If Not CheckAdoErr(NOErr, ErrorNo, localErrors) Then
            If Not CheckVBErr(ErrorNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrorNo)
            End If
        End If
ErrLabel:
        If lbRollback Then
            TTAsset.Rollback()
            lbRollback = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrorNo)
        localErrors = False
        QueryErrors(localErrors)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' The row is removed by TGCode, not by Id, so every table row sharing that code is deleted. A
    ''' row with a blank code returns without touching the database.
    ''' </summary>
    Sub Deletetype(ByRef Row_ As Integer)
        Dim lbRollback As Boolean
        Dim SQLx As String
        On Error GoTo ErrHand
        Dim ErrorNo As Short = 1

        If Trim$(flxAssetPlace.TextMatrix(Row_, clPlaceCode)) = "" Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim TTAsset As SqlClient.SqlTransaction
        TTAsset = Pub1.MyCn.BeginTransaction
        lbRollback = True
        SQLx = " Delete from TypeGroups where TGCode = " & CLng(Trim(flxAssetPlace.TextMatrix(Row_, clPlaceCode)))
        If ExecuteX(SQLx, False, 200, False, True, ErrorNo, TTAsset) < 0 Then GoTo ErrLabel
        lbRollback = False
        TTAsset.Commit()
        frmTypeGroups_Load(Me, New System.EventArgs())
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
ErrHand:
        Dim NOErr As ErrObject = Err
        Dim localErrors As Boolean
        localErrors = False
        If Not CheckAdoErr(NOErr, ErrorNo, localErrors) Then
            If Not CheckVBErr(ErrorNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrorNo)
            End If
        End If
ErrLabel:
        If lbRollback Then
            TTAsset.Rollback()
            lbRollback = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", ErrorNo)
        localErrors = False
        QueryErrors(localErrors)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Sub NewGroup()
        With flxAssetPlace
            ' A new row is added only when the last row already has a code or only the header
            ' exists. Otherwise the blank last row is reused.
            If Trim$(.TextMatrix(.Rows - 1, clPlaceCode)) <> "" Or .Rows = 1 Then
                .Rows = .Rows + 1
            End If
            .Row = .Rows - 1
            ' With codes 3, 9 and 5 in the grid, the new row gets 10. In an empty grid it gets 1.
            .TextMatrix(.Row, clPlaceCode) = FindMaxInsCode() + 1
        End With
    End Sub

    ''' <summary>
    ''' Scans the non-blank codes and keeps the largest. The running maximum starts at 0, so
    ''' negative codes never win and an empty grid yields 0.
    ''' </summary>
    Function FindMaxInsCode() As Double
        Dim dblCode As Double = 0
        Dim i As Integer
        Dim Code As Integer = 0
        With flxAssetPlace
            For i = 1 To .Rows - 1
                If Trim$(.TextMatrix(i, clPlaceCode)) <> "" Then
                    If CDbl(.TextMatrix(i, clPlaceCode)) > Code Then
                        Code = .TextMatrix(i, clPlaceCode)
                    End If
                End If
            Next
        End With
        dblCode = Code
        FindMaxInsCode = dblCode
    End Function
 End Class
