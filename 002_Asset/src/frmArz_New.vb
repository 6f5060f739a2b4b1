' Edits the rows of table A_Arz in the fglist grid and writes them back to the database. Load
' fills the grid, adds a blank trailing row, copies each ACode into a hidden backup column, and
' makes sure exactly one row carries the base flag, storing that fix in a transaction. Grid edits
' mark rows in the hidden control column. Save inserts or updates only edited rows, keeps one base
' row in the table, commits and reloads. Delete hides unsaved rows or deletes stored ones, all
' over the shared connection Pub1.MyCn.
Imports JMPUB

Friend Class frmArz_New

    ''' <summary>
    ''' Column indexes into fglist; the grid is filled from A_Arz by Tools.ReportFGOLE, so the
    ''' columns are expected to come back in this order.
    ''' </summary>
    Const clBaseFlag As Short = 0
    Const clACode As Short = 1
    Const clAName As Short = 2
    Const clAPrice As Short = 3
    Const clLatinAName As Short = 4
    Const clBaseRate As Short = 5
    Const clChangeDate As Short = 6
    ''' <summary>
    ''' Row state used across the form: "" for a loaded, unchanged row, "E" after any edit, "D" for
    ''' a deleted row, "TMP" for the blank row kept at the bottom.
    ''' </summary>
    Const clControl As Short = 7
    ''' <summary>
    ''' Holds the ACode the row was loaded with; an empty value marks a row that does not yet exist
    ''' in the table.
    ''' </summary>
    Const clBackup_Code As Short = 8
    ''' <summary>
    ''' Filled in Load; its IsWrite decides whether save and delete may touch the database.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        ' حذف ارز مورد نظر
        ' ---------------------------------------

        Dim i As Short
        Dim SQL As String
        Dim Success As Boolean
        Dim ErrLevel As Short = 1

        On Error GoTo ErrHnd
        ' A row never saved is only marked "D" and hidden, so save skips it and nothing is sent to
        ' the database; this path runs before the permission check.
        If fglist.TextMatrix(fglist.Row, clBackup_Code) = "" Then
            fglist.TextMatrix(fglist.Row, clControl) = "D"
            fglist.RowHidden(fglist.Row) = True
            Exit Sub
        End If

        If Not UserAcR.IsWrite Then
            MsgBox("اجازه ثبت نداريد")
            Exit Sub
        End If

        i = MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        ' 7 is the value MsgBox returns for No.
        If i = 7 Then Exit Sub

        ' آماده سازي فيلدها  و اجراي کد
        ' --------------------------------
        SQL = "Delete From A_Arz Where ACode=" & SqlNumber(fglist.TextMatrix(fglist.RowSel, 1))

        Dim mycomm As SqlClient.SqlTransaction
        ' Success = True means the transaction is open and must be rolled back if the code reaches
        ' ExitSub.
        mycomm = Pub1.MyCn.BeginTransaction
        Success = True
        ' A negative result from ExecuteX counts as failure; ExitSub then rolls back and reports
        ' that the currency is in use and cannot be deleted.
        If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
        mycomm.Commit()
        ' Cleared after the commit so no later path tries to roll back a committed transaction.
        Success = False
        fglist.RowHidden(fglist.RowSel) = True
        fglist.TextMatrix(fglist.Row, clControl) = "D"
        Exit Sub

ErrHnd:
        ' Runtime errors are first matched as database errors, then as VB errors, otherwise queued
        ' as unknown, and control falls through into ExitSub.
        If SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
        ElseIf SQLLib.CheckVBErr(ErrLevel) Then
        Else
            ' شناسايي نشده است
            SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If

ExitSub:

        If Success Then
            mycomm.Rollback()
            Success = False
        End If
        ' نمايش خطا
        ' ----------------
        SQLLib.PushErr(".اين ارز بدليل استفاده شدن در سيستم قادر به حذف شدن نميباشد ", ErrLevel)
        ' Shows the errors queued by PushErr, including the in-use message added on every failure
        ' path.
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' خروج
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' ثبت
        Dim i, j As Integer
        Dim SQL As String
        Dim Success As Boolean
        Dim ErrLevel As Short

        ' جستجوي موارد ناقص
        If Check_Data_In_Grid() = False Then
            Exit Sub
        End If
        On Error GoTo ErrHnd
        If Not UserAcR.IsWrite Then
            MsgBox("اجازه ثبت نداريد")
            Exit Sub
        End If

        Dim mycomm As SqlClient.SqlTransaction
        mycomm = Pub1.MyCn.BeginTransaction
        Success = True
        j = 0
        ' Row 0 is the header, so data starts at row 1.
        For i = 1 To fglist.Rows - 1
            ' A checked base cell reads "True" after editing and "-1" when set by code; both are
            ' normalized to "-1" and j keeps the last such row, staying 0 if none is flagged.
            If fglist.TextMatrix(i, clBaseFlag) = "True" Or fglist.TextMatrix(i, clBaseFlag) = "-1" Then
                fglist.TextMatrix(i, clBaseFlag) = "-1"
                j = i
            End If
            ' Only rows marked "E" and still visible are written; the base-flag scan above still
            ' runs for the skipped rows.
            If fglist.TextMatrix(i, clControl) = "D" Or fglist.TextMatrix(i, clControl) = "" Or fglist.TextMatrix(i, clControl) = "TMP" Or fglist.RowHidden(i) = True Then GoTo Line_Nex
            ' A row with a backup code already exists, so it is updated by ACode; BeforeEdit locks
            ' ACode on such rows, keeping it equal to the stored key.
            If Trim(fglist.TextMatrix(i, clBackup_Code)) <> "" Then
                ' فيلدها را اصلاح نمودن 
                SQL = "Update A_Arz Set  AName = '" & Replace(fglist.TextMatrix(i, clAName), "'", "''") & "',APrice=" & SqlNumber(fglist.TextMatrix(i, clAPrice)) & ",LatinAName='" & Replace(fglist.TextMatrix(i, clLatinAName), "'", "''") & "',changeDate ='" & Replace(fglist.TextMatrix(i, clChangeDate), "'", "''") & "',BaseFlag= " & IIf(j = i, "1", "0")
                SQL = SQL & ", BaseRate=" & SqlNumber(fglist.TextMatrix(i, clBaseRate)) & " Where ACode=" & SqlNumber(fglist.TextMatrix(i, clACode))
            Else
                ' مقادير جديد ميخواهند اضافه شوند
                SQL = "Insert Into A_Arz(ACode,AName,APrice,LatinAName,changeDate,BaseFlag,BaseRate) "
                ' New rows get their ACode straight from the grid cell, checked as non-empty by
                ' Check_Data_In_Grid.
                SQL = SQL & " Values(" & SqlNumber(fglist.TextMatrix(i, clACode)) & ",'" & Replace(fglist.TextMatrix(i, clAName), "'", "''") & "',"
                SQL = SQL & SqlNumber(fglist.TextMatrix(i, clAPrice)) & ",'" & Replace(fglist.TextMatrix(i, clLatinAName), "'", "''") & "','" & Replace(fglist.TextMatrix(i, clChangeDate), "'", "''") & "',"
                SQL = SQL & IIf(j = i, "1,", "0,")
                SQL = SQL & SqlNumber(fglist.TextMatrix(i, clBaseRate)) & ")"
            End If
            If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
Line_Nex:
        Next
        ' Clears the flag on every other code, including rows not written above; with j pointing
        ' at ACode 5 the statement is "Update A_Arz Set BaseFlag=0 where acode<>5".
        If j <> 0 Then
            SQL = "Update A_Arz Set BaseFlag=0 where acode<>" & SqlNumber(fglist.TextMatrix(j, clACode))
            If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
        End If
        mycomm.Commit()
        Success = False
        JMPUB.Message.Msg("ثبت شد", MsgBoxStyle.OkOnly)
        ' Reloading rebuilds the grid from the table, resetting control and backup columns to
        ' match what was stored.
        frmArz_New_Load(Me, New System.EventArgs)
        Exit Sub

ErrHnd:
        If SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
        ElseIf SQLLib.CheckVBErr(ErrLevel) Then
        Else
            ' شناسايي نشده است
            SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If

ExitSub:

        If Success Then
            mycomm.Rollback()
            Success = False
        End If
        ' نمايش خطا
        ' ----------------
            DevTools.QueryErrors(False)
            Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub fglist_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.AfterEdit
        With fglist
            Dim i As Integer
            ' Editing the last row with a name filled in adds a new blank "TMP" row; the edited
            ' row itself becomes "E" below, so it will be inserted.
            If eventArgs.Row = .Rows - 1 And .TextMatrix(eventArgs.Row, clAName) <> "" Then
                .Rows = .Rows + 1
                fglist.TextMatrix(.Rows - 1, clControl) = "TMP"
            End If

            ' The chosen base row's rate is forced to 1 and the flag is cleared on every other
            ' grid row; the table follows only on save.
            If eventArgs.Col = clBaseFlag And .TextMatrix(eventArgs.Row, clBaseFlag) = "True" Then .TextMatrix(eventArgs.Row, clBaseRate) = "1"
            If eventArgs.Col = clBaseFlag And .TextMatrix(eventArgs.Row, clBaseFlag) = "True" Then
                For i = 1 To .Rows - 1
                    If (.TextMatrix(i, clBaseFlag) = "True" Or .TextMatrix(i, clBaseFlag) = "-1") And i <> eventArgs.Row Then
                        .TextMatrix(i, clBaseFlag) = "0"
                    End If
                Next
            End If
            If eventArgs.Col = clChangeDate Then
                ' An invalid Farsi date is reported and the cell is emptied; an empty cell is
                ' accepted.
                If Trim(.TextMatrix(eventArgs.Row, eventArgs.Col)) <> "" And Not Tools.IsValidDate((.TextMatrix(eventArgs.Row, eventArgs.Col)), mduRS.enmLanguage.Farsi) Then
                    MsgBox("تاريخ وارده اشتباه است")
                    Tools.IsValidDate(Trim(.TextMatrix(eventArgs.Row, eventArgs.Col)), mduRS.enmLanguage.Farsi)
                    .TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                End If
            End If
        End With
        ' Any edit, in any column, marks the row for saving.
        fglist.TextMatrix(eventArgs.Row, clControl) = "E"
    End Sub

    Private Sub fglist_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.BeforeEdit

        ' ACode of a stored row is its update key, so it cannot be changed.
        If eventArgs.Col = clACode And fglist.TextMatrix(eventArgs.Row, clBackup_Code) <> "" Then eventArgs.Cancel = True
        With fglist
            ' The base row's rate stays at the 1 set when it was chosen.
            If (.TextMatrix(eventArgs.Row, clBaseFlag) = "-1" Or .TextMatrix(eventArgs.Row, clBaseFlag) = "True") And eventArgs.Col = clBaseRate Then eventArgs.Cancel = True
            ' The base flag cannot be cleared directly; it moves only by checking another row,
            ' which keeps one base row in the grid.
            If eventArgs.Col = clBaseFlag And (.TextMatrix(eventArgs.Row, clBaseFlag) = "-1" Or .TextMatrix(eventArgs.Row, clBaseFlag) = "True") Then eventArgs.Cancel = True
            ' A row without a name cannot become the base row.
            If eventArgs.Col = clBaseFlag And .TextMatrix(eventArgs.Row, clAName) = "" Then eventArgs.Cancel = True
        End With
    End Sub

    Private Sub frmArz_New_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' فرم را لود نموده و رنگ زمينه و ولوژي را درست ميکند و فايل آخرين تغييرات را مي خواند
        ' ------------------------------------
        Dim SQL As String
        Dim Success As Boolean
        Dim ErrLevel As Short
        Dim i, Flag As Integer
        Dim mycomm As SqlClient.SqlTransaction


        ' Cutting back to the header row lets a reload after save refill without keeping old rows.
        fglist.Rows = 1
        fglist.ColHidden(clControl) = True
        fglist.ColHidden(clBackup_Code) = True

        On Error GoTo ErrHnd
        Tools.CFP(Me)
        UserAcR = UserAccess.AccessRight(0, 0, 105125)
        ' گريدها و مخزن اطلاعات را برايشان انتخاب نماييد
        ' --------------------------------------
        If Not Tools.ReportFGOLE("A_Arz", fglist, "", False, True, False, -1, ErrLevel + 1, Nothing, "") Then GoTo ExitSub
        fglist.Rows = fglist.Rows + 1
        fglist.TextMatrix(fglist.Rows - 1, clControl) = "TMP"
        Flag = 0
        ' Stops before the new "TMP" row, marking loaded rows unchanged and recording their codes.
        For i = 1 To fglist.Rows - 2
            fglist.TextMatrix(i, clControl) = ""
            fglist.TextMatrix(i, clBackup_Code) = fglist.TextMatrix(i, clACode)
            If fglist.TextMatrix(i, clBaseFlag) = "True" Then
                Flag = Flag + 1
            End If
        Next
        mycomm = Pub1.MyCn.BeginTransaction
        Success = True
        ' Only the rows with "True" are counted; no base row makes row 1 the base, and more than
        ' one resets all and keeps row 1, so two flagged rows end with only row 1 flagged in grid
        ' and table.
        Select Case Flag
            Case 0
                fglist.TextMatrix(1, clBaseFlag) = "-1"
                SQL = "Update A_Arz Set  BaseFlag= " & IIf(fglist.TextMatrix(1, clBaseFlag) = "-1", "1", "0") & " Where ACode=" & SqlNumber(fglist.TextMatrix(1, clACode))
                If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
                Success = False
            Case Is > 1
                For i = 1 To fglist.Rows - 1
                    fglist.TextMatrix(i, clBaseFlag) = "0"
                Next
                fglist.TextMatrix(1, clBaseFlag) = "-1"
                Success = True
                SQL = "Update A_Arz Set  BaseFlag=0 "
                If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
                SQL = "Update A_Arz Set  BaseFlag=1  where Acode=" & SqlNumber(fglist.TextMatrix(1, clACode))
                If SQLLib.ExecuteX(SQL, False, 200, False, True, 0, mycomm) < 0 Then GoTo ExitSub
        End Select
        ' The transaction is committed even when Flag is 1 and no statement ran.
        Success = False
        mycomm.Commit()
        Exit Sub
ErrHnd:
        If SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
        ElseIf SQLLib.CheckVBErr(ErrLevel) Then
        Else
            ' شناسايي نشده است
            SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If
ExitSub:

        If Success Then
            mycomm.Rollback()
            Success = False
        End If
        ' نمايش خطا
        ' ----------------
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub fglist_KeyPressEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fglist.KeyPressEdit
        ' After the filter, 0 in KeyAscii is treated as a rejected key and any other value
        ' replaces the typed character.
        Dim KeyAscii As Integer = AscW(eventArgs.KeyChar)
        With fglist
            Select Case eventArgs.Col
                Case clAPrice, clBaseRate
                    Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.OnlyNumericWithDecPoint)
                Case clChangeDate
                    ' The slash is let through for dates before the digit-only filter applies.
                    If eventArgs.KeyChar = "/" Then Exit Sub
                    Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.OnlyNumeric)
                Case clACode
                    Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.OnlyNumeric)
            End Select
        End With
        If KeyAscii = 0 Then eventArgs.Handled = True Else eventArgs.KeyChar = ChrW(KeyAscii)
    End Sub

    Private Function SqlNumber(ByVal Text As String) As String
        ' Val reads the leading number and gives 0 for empty or non-numeric text; "R" with the
        ' invariant culture keeps a dot as decimal separator, so "12.5abc" becomes "12.5" and ""
        ' becomes "0".
        Return Val(Text).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns False at the first row not marked "D" or "TMP" that lacks a code, name or price, and
    ''' moves the grid's current row there without a message.
    ''' </summary>
    Private Function Check_Data_In_Grid() As Boolean
        Dim i As Integer
        Check_Data_In_Grid = True
        With fglist
            For i = 1 To .Rows - 1
                If .TextMatrix(i, clControl) <> "D" And .TextMatrix(i, clControl) <> "TMP" Then
                    If Trim(.TextMatrix(i, clACode)) = "" Then
                        .Row = i
                        Check_Data_In_Grid = False
                        Exit Function
                    End If
                    If Trim(.TextMatrix(i, clAName)) = "" Then
                        .Row = i
                        Check_Data_In_Grid = False
                        Exit Function
                    End If
                    If Trim(.TextMatrix(i, clAPrice)) = "" Then
                        .Row = i
                        Check_Data_In_Grid = False
                        Exit Function
                    End If
                End If
            Next
        End With
    End Function

End Class
