' Lists the documents returned by a search query in a grouped grid, lets the user tick rows, and
' deletes the ticked documents one at a time through a stored procedure on a background worker.
' Load passes the query to backCall, which wraps it in a batch that adds error descriptions from a
' #idAutoDocs table when one is found and fills fglist. arrangeGrid then groups the rows by DocNo
' under collapsed subtotal rows and stores in each row's RowData the index of its group row. The
' tick column is changed by grid edits, by the chkForm pair and by selectAll/deselectAll, and
' deleteValid enables cmdDelete only while at least one row is ticked. cmdDelete locks the form
' and starts the worker, DoWork deletes each document in its own transaction via ExecuteX and
' stops at the first failure, and RunWorkerCompleted unlocks the form and reports the outcome.
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid
Imports JMPUB
Friend Class frmDocDelete
    ''' <summary>
    ''' Column indices into fglist; column 0 holds the per-row tick, and the RD_UID, IdAutoDoc and
    ''' gp_uid columns are hidden by arrangeGrid once the data is loaded.
    ''' </summary>
    Const clSelectFlag As Short = 0
    Const clDocNo As Short = 1
    Const clRDTypedsc As Short = 2
    Const clInvCode As Short = 3
    Const clRDNo As Short = 4
    Const clItemRow As Short = 5
    Const clGoodCode As Short = 6
    Const clGoodName As Short = 7
    Const clCountUnit As Short = 8
    Const clAmount As Short = 9
    Const clFee As Short = 10
    Const clPrice As Short = 11
    Const clRD_UID As Short = 12
    Const clIdAutoDoc As Short = 13
    Const clErrDesc As Short = 14
    Const clgp_uid As Short = 15
    Public pf As frmReportGenerator
    ''' <summary>
    ''' Ticks column 0 of every data row whose RD_UID cell is empty, leaves the other rows
    ''' unchanged, then refreshes the delete button.
    ''' </summary>
    Sub selectAll()
        Dim i As Integer
        For i = 1 To fglist.Rows - 1
            If fglist.TextMatrix(i, clRD_UID) = "" Then

                fglist.Cell(CellPropertySettings.flexcpChecked, i, clSelectFlag, i, clSelectFlag) = System.Enum.Parse(GetType(CellCheckedSettings), "flexChecked")
            End If
        Next
        deleteValid()
    End Sub
    ''' <summary>
    ''' Clears the tick on all data rows with one range assignment from row 1 to the last row; the
    ''' Rows &gt; 1 guard avoids an invalid range when only the header row exists.
    ''' </summary>
    Sub deselectAll()
        If fglist.Rows > 1 Then
            fglist.Cell(CellPropertySettings.flexcpChecked, 1, clSelectFlag, fglist.Rows - 1, clSelectFlag) = System.Enum.Parse(GetType(CellCheckedSettings), "flexUnchecked")
        End If
        deleteValid()
    End Sub
    ''' <summary>
    ''' Enables cmdDelete when at least one data row is ticked; with no data rows the loop does not
    ''' run and the button is disabled.
    ''' </summary>
    Sub deleteValid()
        Dim i As Integer
        Dim bItem As Boolean
        bItem = False
        For i = 1 To fglist.Rows - 1
            If (fglist.Cell(CellPropertySettings.flexcpChecked, i, clSelectFlag) = CheckEnum.Checked) Then
                bItem = True
            End If
        Next i
        cmdDelete.Enabled = bItem
    End Sub

    ''' <summary>
    ''' Handler for the two-box control array: index 0 ticks rows and index 1 clears them. It does
    ''' not read the new CheckState, so clearing a box runs the same branch as ticking it.
    ''' </summary>
    Private Sub chkForm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkForm.CheckStateChanged
        Dim index As Integer = chkForm.GetIndex(CType(eventSender, System.Windows.Forms.CheckBox))
        Dim i As Integer
        Dim myFg As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Me.fglist
        With myFg
            For i = 1 To .Rows - 1
                Select Case index
                    Case 0
                        ' RowData holds the index of the row's group row, set by arrangeGrid, and
                        ' the text "-1" marks the cell as ticked. A row is ticked only if that
                        ' index is positive and the group row's own RowData is also positive. For
                        ' example, row 7 with RowData 5, where row 5 holds 5, is ticked, while a
                        ' row above the first subtotal keeps RowData 0 and is cleared.
                        If (.RowData(i) > 0) Then
                            If fglist.RowData(.RowData(i)) > 0 Then
                                .TextMatrix(i, 0) = "-1"
                                Me.cmdDelete.Enabled = True
                            Else
                                .TextMatrix(i, 0) = "0"
                            End If
                        Else
                            .TextMatrix(i, 0) = "0"
                        End If
                    Case 1
                        ' Only ticked cells are changed, but the delete button is disabled on
                        ' every pass.
                        If .TextMatrix(i, 0) = "-1" Then .TextMatrix(i, 0) = "0"
                        Me.cmdDelete.Enabled = False

                End Select
            Next i
        End With
        ' Clears the other box so the two act as alternatives; this assignment raises that box's
        ' CheckStateChanged only if its state actually changes.
        Select Case index
            Case 0
                chkForm(1).CheckState = 0
            Case 1
                chkForm(0).CheckState = 0
        End Select

    End Sub

    ''' <summary>
    ''' After confirmation, disables every input so the grid stays fixed while the worker reads it.
    ''' It scales the progress bar to row indices, because DoWork reports row numbers and Maximum is
    ''' Rows - 1. It also suspends redraw and starts BackgroundWorker1; RunWorkerCompleted undoes
    ''' all of this.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        If Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim IsWarning As Boolean = False
        With fglist
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Me.PrgInsDelDoc.Visible = True
            Me.cmdDelete.Enabled = False
            Me.cmdExit.Enabled = False
            Me.fglist.Enabled = False
            Me._chkForm_0.Enabled = False
            Me._chkForm_1.Enabled = False
            Me.lblDesc.ForeColor = System.Drawing.Color.Red
            Me.lblDesc.Text = "در حال حذف اسناد"
            Me.PrgInsDelDoc.Minimum = 0
            Me.PrgInsDelDoc.Maximum = fglist.Rows - 1
            fglist.Redraw = RedrawSettings.flexRDNone
            BackgroundWorker1.RunWorkerAsync()
        End With

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Subtotal inserts a total row at each change of DocNo, with one pass averaging the DocNo
    ''' column and one summing Price. Each subtotal row is collapsed, set to outline level 2 and
    ''' coloured, and every row's RowData gets the index of the latest subtotal row at or above it.
    ''' For example, subtotal rows at 1 and 4 give rows 1-3 RowData 1 and rows from 4 on RowData 4.
    ''' </summary>
    Sub arrangeGrid()
        Dim i As Integer
        Dim currentOutline As Integer = 0
        With Me.fglist
            ' Redraw stays off while rows are inserted and restyled, and is restored at the end.
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone

            CType(Me.fglist, C1FlexGridBase).Subtotal(AggregateEnum.Average, clDocNo, clDocNo, clDocNo)
            CType(Me.fglist, C1FlexGridBase).Subtotal(AggregateEnum.Sum, clDocNo, clDocNo, clPrice)

            For i = 1 To .Rows - 1
                If .IsSubtotal(i) Then
                    currentOutline = i
                    .IsCollapsed(i) = True
                    .RowOutlineLevel(i) = 2
                    .Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1) = System.Drawing.Color.Orchid

                End If
                .RowData(i) = currentOutline

            Next
            .ColHidden(clgp_uid) = True

            .ColHidden(clRD_UID) = True
            .ColHidden(clIdAutoDoc) = True

            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End With


    End Sub
    Sub backCall(ByVal query As String)
        On Error GoTo Err_Handler
        Dim i As Integer = 1
        Dim qstr As String
        Dim bError As Boolean
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.fglist.OutlineCol = 1
        Me.fglist.OutlineBar = OutlineBarSettings.flexOutlineBarComplete
        Me.fglist.GridLines = GridStyleSettings.flexGridNone
        qstr = "DECLARE @F TABLE(DocNo varchar(30) ,RecDlvTypeDsc VARCHAR(50),invCode SMALLINT,RDNo INT ,ItemRow INT,GoodCode VARCHAR(20),GoodName VARCHAR(200),RD_UID BIGINT,idAutoDoc BIGINT,GP_UID BIGINT,Amount Decimal,Fee Float,Price Float,CountUnit varchar(50))"
        qstr &= "INSERT INTO @F(DocNo,RecDlvTypeDsc,invCode,RDNo,ItemRow,GoodCode,GoodName,RD_UID,idAutoDoc,GP_UID,Price,Amount,Fee,CountUnit) "
        qstr &= " Select DocNo,RecDlvTypeDsc,invCode,RDNo,ItemRow,GoodCode,GoodName,RD_UID,idAutoDoc,GP_UID,Price,Amount,Fee,CountUnit From (" & query & ") T"
        qstr &= " If Exists ( Select id From dbo.sysobjects where id = object_id(N'[dbo].[#idAutoDocs]') and OBJECTPROPERTY(id, N'IsUserTable') = 1) " _
            & " Select T.*, A.ErrDesc from @F T Left Outer Join #idAutoDocs A On T.IdAutoDoc = A.IdAutoDoc " _
            & " Order   By  docNo , RecDlvTypeDsc, InvCode, RDNo , itemRow " _
            & " Else " _
            & " Select T.*, Null as ErrDesc From @F T " _
            & " Order   By  docNo , RecDlvTypeDsc, InvCode, RDNo , itemRow"

        ' A False result skips arrangeGrid and jumps to L1 to show the queued errors.
        bError = ReportFGOLE(qstr, Me.fglist)
        If Not bError Then GoTo L1
        arrangeGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

' A runtime error is first offered to CheckAdoErr and then to CheckVBErr, and a generic entry is
' pushed only when neither recognises it. Every path then falls into L1, which shows the queued
' errors and restores the cursor.
Err_Handler:
        If Not CheckAdoErr(Err, i, False) Then
            If Not CheckVBErr(i) Then
                PushErr("CmdSave: Unknown Error! ", i)
            End If
        End If
L1:
        QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frmDocDelete_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub
    ''' <summary>
    ''' Editing the tick on a row whose ItemRow cell is blank copies its value to every later row
    ''' with the same trimmed DocNo, so one edit ticks or clears a whole document. The scan runs to
    ''' the end of the grid rather than stopping at the group boundary.
    ''' </summary>
    Private Sub fglist_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.AfterEdit
        Dim myFg As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Me.fglist
        Dim i As Integer
        With myFg
            Select Case e.Col
                Case 0

                    If Trim(myFg.TextMatrix(e.Row, clItemRow)) = "" Then
                        For i = e.Row + 1 To myFg.Rows - 1
                            If Trim(myFg.TextMatrix(i, clDocNo)) = Trim(myFg.TextMatrix(e.Row, clDocNo)) Then
                                myFg.TextMatrix(i, clSelectFlag) = myFg.TextMatrix(e.Row, clSelectFlag)
                            End If
                        Next
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only column 0 can be edited, and the edit is also refused when the row's RowData, or the
    ''' RowData of the row it points to, is negative.
    ''' </summary>
    Private Sub fglist_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fglist.BeforeEdit
        With Me.fglist
            If EventArgs.Col <> 0 Then
                EventArgs.Cancel = True
                Exit Sub
            End If
            If .RowData(EventArgs.Row) < 0 Then
                EventArgs.Cancel = True
            ElseIf .RowData(.RowData(EventArgs.Row)) < 0 Then
                EventArgs.Cancel = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' A click in column 0 below the header refreshes the delete button; a click on the header cell
    ''' itself is ignored.
    ''' </summary>
    Private Sub fglist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fglist.Click
        With Me.fglist
            If .MouseCol = 0 And .MouseRow = 0 Then Exit Sub
            If .MouseCol = 0 Then
                deleteValid()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the grid from the query held in Dsc_Srch.BackCallQuery.
    ''' </summary>
    Private Sub frmDocDelete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim vFrm As New frmReportGenerator

        If Not IsNothing(vFrm) Then
            backCall(Dsc_Srch.BackCallQuery)
        End If
    End Sub


    ''' <summary>
    ''' Walks every row and deletes only ticked rows that carry an IdAutoDoc. Each deletion runs in
    ''' its own transaction on Pub1.MyCn, so documents deleted before a failure stay committed.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        For i As Integer = 1 To fglist.Rows - 1
            If fglist.Cell(CellPropertySettings.flexcpChecked, i, clSelectFlag) = CheckEnum.Checked And fglist.TextMatrix(i, clIdAutoDoc) <> "" Then
                Dim tr As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction
                Dim qstr As String
                Dim result As Integer
                Dim idAutoDoc As Long
                ' If the cell text does not parse, TryParse leaves idAutoDoc at 0 and 0 is passed
                ' to the procedure.
                Long.TryParse(Trim(fglist.TextMatrix(i, clIdAutoDoc)), idAutoDoc)
                qstr = "INA_spDeleteDocWithIdRD " & idAutoDoc.ToString()

                result = Me.ExecuteX(qstr, True, ErrLevel:=1, OwnTrans:=tr)
                ' ExecuteX returns -2 or a negated SQL error number on failure, while -1 is the
                ' usual result when no row count is reported, so only values below -1 count as
                ' errors. For example, SQL error 547 returns -547, which rolls back this row's
                ' transaction, flags cancellation and leaves the loop.
                If result < -1 Then
                    Me.BackgroundWorker1.CancelAsync()
                    e.Cancel = True
                    tr.Rollback()
                    PushErr("خطا در حذف اسناد")

                    DevTools.QueryErrors()
                    Exit For
                End If
                tr.Commit()
                ' The value reported is the row index rather than a percentage; it fits the bar
                ' because cmdDelete_Click set Maximum to Rows - 1.
                Me.BackgroundWorker1.ReportProgress(i)
            End If
        Next i
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Me.PrgInsDelDoc.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Re-enables every control that cmdDelete_Click disabled and turns redraw back on. An
    ''' exception from DoWork is queued and shown, and the label reports failure after an exception
    ''' or a cancellation and success otherwise.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.PrgInsDelDoc.Visible = False
        Me.cmdDelete.Enabled = True
        Me.cmdExit.Enabled = True
        Me.fglist.Enabled = True
        Me._chkForm_0.Enabled = True
        Me._chkForm_1.Enabled = True
        fglist.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        If e.Error IsNot Nothing Then
            PushErr(e.Error.Message)
            QueryErrors()
        End If
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            Me.lblDesc.Text = "خطا در حذف اسناد"
        Else
            Me.lblDesc.ForeColor = System.Drawing.Color.Purple
            Me.lblDesc.Text = "حذف انجام شد"
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs a non-query command and returns the affected-row count, using SqlClient on Pub1.MyCn or
    ''' ODBC on Pub1.MyCn2 when UseSecondCnn is set. A closed connection is opened and
    ''' CreateTemporaries is called before the command runs. When OwnTrans is given, the command
    ''' joins that transaction and the caller commits or rolls back.
    ''' </summary>
    Function ExecuteX(ByRef [cmd] As String, Optional ByRef [MsgFlag] As Boolean = False, _
    Optional ByRef [pTimeOut] As Integer = 200, Optional ByRef [UseSecondCnn] As Boolean = False, _
    Optional ByRef [cmdMsgFlag] As Boolean = True, Optional ByRef [ErrLevel] As Integer = 0, Optional ByRef [OwnTrans] As IDbTransaction = Nothing) As Integer
        ' The shared SQLError and SQLErrorDesc are reset so an earlier failure does not linger,
        ' and a success sets SQLError to 0 again.
        SQLError = CInt("0")
        SQLErrorDesc = ""
        Err.Clear()

        On Error GoTo ErrLbl
        Dim CurrentDataAdapterX As Data.Odbc.OdbcDataAdapter
        Dim CurrentCommandX As Data.Odbc.OdbcCommand
        Dim CurrentConnectionX As Data.Odbc.OdbcConnection
        Dim CurrentDataAdapter As SqlClient.SqlDataAdapter
        Dim CurrentCommand As SqlClient.SqlCommand
        Dim CurrentConnection As SqlClient.SqlConnection
        Dim [Worked] As Integer
        If UseSecondCnn Then
            If Pub1.MyCn2.State <> ConnectionState.Open Then
                Pub1.MyCn2.Open()
                CreateTemporaries()
            End If
            CurrentConnectionX = Pub1.MyCn2
            CurrentDataAdapterX = New Data.Odbc.OdbcDataAdapter
            If OwnTrans Is Nothing Then
                CurrentCommandX = New Data.Odbc.OdbcCommand([cmd], CurrentConnectionX)
            Else
                CurrentCommandX = New Data.Odbc.OdbcCommand([cmd], CurrentConnectionX, OwnTrans)
            End If
            ' The ODBC command has no timeout; the SqlClient command uses pTimeOut, or 0 (no
            ' limit) when pTimeOut is zero or negative.
            CurrentCommandX.CommandTimeout = 0
            [Worked] = CurrentCommandX.ExecuteNonQuery()
            CurrentDataAdapterX.Dispose()
            CurrentCommandX.Dispose()
        Else
            If Pub1.MyCn.State <> ConnectionState.Open Then
                Pub1.MyCn.Open()
                CreateTemporaries()
            End If
            CurrentConnection = Pub1.MyCn
            CurrentDataAdapter = New SqlClient.SqlDataAdapter
            If OwnTrans Is Nothing Then
                CurrentCommand = New SqlClient.SqlCommand([cmd], CurrentConnection)
            Else
                CurrentCommand = New SqlClient.SqlCommand([cmd], CurrentConnection, OwnTrans)
            End If
            CurrentCommand.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            [Worked] = CurrentCommand.ExecuteNonQuery()
            CurrentCommand.Dispose()
            CurrentDataAdapter.Dispose()
        End If
        SQLError = CInt("0")
        Return [Worked]

' Records the error text and defaults the result to -2, then replaces it with the ODBC ErrorCode
' or the negated SqlException number. The adapter and command are disposed only when both were
' created. The optional message box can include the command text, and the error is queued one
' level deeper than ErrLevel. Control falls through to End Function, so the value set here is what
' the caller receives.
ErrLbl:
        SQLError = -1
        SQLErrorDesc = Err.Description
        ExecuteX = -2
        If UseSecondCnn Then
            If Not (CurrentDataAdapterX Is Nothing Or CurrentCommandX Is Nothing) Then
                CurrentDataAdapterX.Dispose()
                CurrentCommandX.Dispose()
            End If
            If TypeOf Err.GetException Is Data.Odbc.OdbcException Then
                ExecuteX = CType(Err.GetException, Data.Odbc.OdbcException).ErrorCode
            End If
        Else
            If Not (CurrentDataAdapter Is Nothing Or CurrentCommand Is Nothing) Then
                CurrentDataAdapter.Dispose()
                CurrentCommand.Dispose()
            End If
            If TypeOf Err.GetException Is SqlClient.SqlException Then
                ExecuteX = -1 * CType(Err.GetException, _
                SqlClient.SqlException).Number
            End If
        End If
        If MsgFlag Then
            Dim [msgstring] As String
            [msgstring] = Err.Description & IIf(cmdMsgFlag = False, _
            "", vbCr & vbCr & " Command : " & [cmd] & vbCr & " Errore Code : " & Str(Err.Number))
            MsgBox(msgstring, MsgBoxStyle.OkOnly, "Errore in ExecuteX ")
        End If
        If Not CheckAdoErr(Err, ErrLevel + 1, False) Then
            If Not CheckVBErr(ErrLevel + 1) Then
                PushErr("Unknown Error! ", ErrLevel + 1)
                PushErr("", ErrLevel + 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Asks for an .xlsx path, starting in My Documents, and saves the grid including its fixed
    ''' header cells; cancelling the dialog writes nothing. Errors are queued at level 0 and shown
    ''' at once.
    ''' </summary>
    Private Sub CmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExportExcel.Click
        On Error GoTo Err_Handler
        Dim i As Integer
        Dim sfd As New SaveFileDialog
        Dim fileName As String = ""
        sfd.Filter = "Excel files (*.xlsx)|*.xlsx"
        sfd.Title = "ذخیره فایل اکسل"
        sfd.DefaultExt = "xlsx"
        sfd.OverwritePrompt = True
        sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        sfd.RestoreDirectory = True    ' restore the current directory
        If sfd.ShowDialog = DialogResult.OK Then
            fileName = sfd.FileName
            fglist.SaveExcel(fileName, FileFlags.IncludeFixedCells)

        End If
        sfd.Dispose()
L1:
        Exit Sub
Err_Handler:
        If Not CheckAdoErr(Err, i, False) Then
            If Not CheckVBErr(i) Then
                PushErr("CmdSave: Unknown Error! ", i)
            End If
        End If
        QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub



End Class
