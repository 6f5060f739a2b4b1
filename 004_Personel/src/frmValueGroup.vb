' Shows staff with their work, sickness and vacation balances in an editable grid and writes
' changed balances back to P_Personel. The load handler and Recovery_Form build a grouped query
' joining P_Personel to P_Action and pass it to ReportFG_ThisForm, which fills every named grid
' column from the result column of the same name. Edits set the hidden flag column 13 to EDIT, the
' buttons add or hide rows flagged ADD or DELETE, and Save_Form sends one UPDATE per EDIT row in a
' single transaction, then reloads the grid.
Option Explicit On
Imports JMPUB
Imports AxCrystal
Imports C1.Win.C1FlexGrid
Friend Class frmValueGroup
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column positions. The save and edit handlers use the bare numbers 5, 7, 11, 12 and 13,
    ''' which match clUWork, clUDiese, clRVac, clLastVac and clFlag, so any reordering must change
    ''' those numbers too.
    ''' </summary>
    Const clRowId As Short = 0
    Const clPCode As Short = 1
    Const clName As Short = 2
    Const clEmployDate As Short = 3
    Const clLeaveDate As Short = 4
    Const clUWork As Short = 5
    Const clUWorkDays As Short = 6
    Const clUDiese As Short = 7
    Const clTotalWork As Short = 8
    Const clTotalWorkDays As Short = 9
    Const clUVacs As Short = 10
    Const clRVac As Short = 11
    Const clLastVac As Short = 12
    Const clFlag As Short = 13
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Command1 is a control array, and the index of the clicked button selects the action.
        Dim Index As Short = Command1.GetIndex(eventSender)

        Select Case Index
            Case 0
                Me.Close()
            Case 1
                Call Save_Form()
            Case 2
                Call Recovery_Form()
            Case 3
                ' Adds an empty row, makes it current and flags it ADD. An edit to the row later
                ' overwrites the flag with EDIT.
                fgList.Rows = fgList.Rows + 1
                fgList.Row = fgList.Rows - 1
                fgList.TextMatrix(fgList.Row, 13) = "ADD"
                fgList.Refresh()
            Case 4
                ' The row is only hidden and flagged here. It stays in the grid until the next
                ' reload, and Save_Form issues no statement for DELETE rows.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, 13) = "DELETE"
        End Select
    End Sub
    Private Sub Save_Form()
        On Error GoTo Err

        Dim TSql As String
        Dim t_ErrLevel As Short
        Dim RowIt As Integer
        ' Stays True until Commit succeeds, so the handler rolls back only a transaction that is
        ' still open. Errors from the message box or the reload after the commit leave the
        ' committed data alone.
        Dim TrnFlag As Boolean = True
        Dim MyTrn As SqlClient.SqlTransaction

        MyTrn = MyCn.BeginTransaction()
        With fgList
            For RowIt = 1 To .Rows - 1
                ' Rows are chosen by their flag. NOEDIT rows and ADD rows are passed over, and
                ' rows with an empty flag (added with the Insert key and never edited) match no
                ' branch.
                If .TextMatrix(RowIt, 13) = "NOEDIT" Then

                ElseIf .TextMatrix(RowIt, 13) = "EDIT" And .TextMatrix(RowIt, clPCode) <> "" Then
                    ' The cell texts are pasted straight into the SQL text. A single non-numeric
                    ' value raises error 13, which jumps to Err and rolls back every row already
                    ' updated in this pass.
                    If Not (IsNumeric(.TextMatrix(RowIt, 5)) And IsNumeric(.TextMatrix(RowIt, 7)) And IsNumeric(.TextMatrix(RowIt, 11)) And IsNumeric(.TextMatrix(RowIt, 12)) And IsNumeric(.TextMatrix(RowIt, clPCode))) Then
                        Err.Raise(13)
                    End If
                    TSql = "UPDATE P_Personel SET  UWork=" & .TextMatrix(RowIt, 5) & ",  UDisease=" & .TextMatrix(RowIt, 7) & ",  RVac=" & .TextMatrix(RowIt, 11) & ",  LastVac=" & .TextMatrix(RowIt, 12) & " WHERE  PCode=" & .TextMatrix(RowIt, clPCode)
                    ' The update runs on MyTrn, so nothing becomes visible until the commit after
                    ' the loop.
                    SQLLib.ExecuteX(TSql, False, , , True, , MyTrn)
                ElseIf .TextMatrix(RowIt, 13) = "ADD" Then
                End If
            Next
        End With
        MyTrn.Commit()
        TrnFlag = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' The reload resets every flag to NOEDIT, so rows saved now are not sent again.
        Call Recovery_Form()
        Exit Sub
Err:
        If SQLLib.CheckAdoErr(Err, t_ErrLevel) = False Then
            If SQLLib.CheckVBErr(t_ErrLevel) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", t_ErrLevel)
            End If
        End If
        If TrnFlag Then
            MyTrn.Rollback()
            TrnFlag = False
        End If

        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", t_ErrLevel)
        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Recovery_Form()
        ' Cuts the grid back to its header row before refilling it. ReportFG_ThisForm is called
        ' without Append, so it writes from row 1 anyway.
        fgList.Rows = 1

        Dim temp As String

        ' The day columns divide by 7.333 and round to two places, e.g. UWork 22 gives
        ' round(22/7.333,2) = 3.0. ChkAll unchecked limits the list to rows with a NULL
        ' idLeaveCause.
        temp = "SELECT  P.Pcode,P.fname + ' ' +P.Lname AS Name,dbo.ntod(P.LeaveDate) AS LeaveDateStr,P.EmployDatestr,round(P.totalWork,2)  as totalWork ,round(P.totalWork / 7.333,2) as totalWorkDays  ,P.UWork,round(P.UWork/7.333,2) AS UWorkDays,P.UDisease,P.LastVac,P.RVac,sum(A.VacWiths) AS UVacWiths,'NOEDIT' as Flag From P_Personel  P LEFT OUTER JOIN P_Action A ON P.Pcode = A.Pcode " & IIf(ChkAll.Checked = True, "", " WHERE  P.idLeaveCause Is NULL ") & " GROUP BY P.Pcode, P.Lname, P.Fname, P.EmployDatestr,P.UWork, P.UDisease,P.LeaveDate,P.LastVac,P.RVac,totalWork "
        Call ReportFG_ThisForm(temp, fgList)

    End Sub
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' Any completed edit marks the row for saving, even if the value did not change.
        fgList.TextMatrix(e.Row, 13) = "EDIT"

    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' PCode and Name are locked once a row has a PCode. Only new rows with an empty PCode can
        ' have them typed in.
        If e.Col = 1 Or e.Col = 2 Then
            If fgList.TextMatrix(e.Row, 1) <> "" Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        If e.KeyCode = Keys.Insert Then
            fgList.Rows = fgList.Rows + 1
            ' Scrolls to the new row and selects it. Unlike button 3, this leaves the flag cell
            ' empty.
            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
        End If

    End Sub

    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
        ' Only column 12 (LastVac) filters keys. A KeyAscii of 0 from PrgKeyPress swallows the
        ' keystroke, otherwise the possibly changed character is used.
        If e.Col = 12 Then
            Dim KeyAscii As Integer = AscW(e.KeyChar)
            Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.kmNumeric)
            If KeyAscii = 0 Then e.Handled = True Else e.KeyChar = ChrW(KeyAscii)
        End If

    End Sub
    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim tempFrm As Form
        Dim temp As String
        tempFrm = Me
        Tools.CntFrm(tempFrm)
        ' Columns are filled by name, not by position, so this select list may use a different
        ' column order from Recovery_Form's.
        temp = "SELECT  P.Pcode,P.fname + ' ' +P.Lname AS Name,dbo.ntod(P.LeaveDate) AS LeaveDateStr,P.EmployDatestr ,P.UWork,round(P.UWork/7.333,2) AS UWorkDays,P.UDisease,P.LastVac,P.totalWork,P.totalWork / 7.334 as totalWorkDays,P.RVac,sum(A.VacWiths) AS UVacWiths,'NOEDIT' as Flag From P_Personel  P LEFT OUTER JOIN P_Action A ON P.Pcode = A.Pcode " & IIf(ChkAll.Checked = True, "", " WHERE  P.idLeaveCause Is NULL ") & " GROUP BY P.Pcode, P.Lname, P.Fname, P.EmployDatestr,P.UWork, P.UDisease,P.LeaveDate,P.LastVac,P.RVac,P.totalWork "
        Call ReportFG_ThisForm(temp, fgList)
        With fgList
            ' Hides the flag column that the save logic reads.
            .ColHidden(13) = True
        End With
    End Sub

    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean

        On Error GoTo err_
        Dim rtn As Boolean = False
        Dim RowNo As Short
        Dim RS As DataTable
        Dim Tsql As String
        Dim Inr, Count As Integer, KeyName As String

        If Append = False Then
            RowNo = 0
        Else
            ' With Append the new rows start after the existing ones. Otherwise filling starts at
            ' row 1, below the header.
            RowNo = CShort(VSList.Rows - 1)
        End If
        If TableNameFlag Then
            ' Both branches build the same text. A non-empty Cluase is added after " Where ", so
            ' viewName must not already end in a WHERE.
            Tsql = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            Tsql = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If
        If pTimeOut >= 0 Then
        End If
        If UseSecondCnn Then
            RS = SQLLib.SelectX(Tsql, , , True, , , True, False, 3600)
        Else
            RS = SQLLib.SelectX(Tsql, , , True, , , False, False, 3600)
        End If
        ' Sizes the grid for all records. For example, three records without Append give 4 rows,
        ' data goes into rows 1 to 3, Count ends at 4 and the final Rows = Count keeps 4.
        VSList.Rows = RS.Rows.Count + RowNo + 1
        Count = 1 + RowNo
        For Each RowItm As DataRow In RS.Rows
            For Inr = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(Inr).Name) <> "" Then
                    ' A column named RowId gets the running grid row number and is not read from
                    ' the result. Unnamed columns are left untouched.
                    If Trim(VSList.ColumnCollection(Inr).Name) = "RowId" Then
                        VSList(Count, Inr) = Count
                    Else
                        ' NULL values become empty text, and everything else is trimmed string
                        ' text.
                        If Not IsDBNull(RowItm(Trim(VSList.ColumnCollection(Inr).Name))) Then
                            KeyName = Trim(CType(RowItm(Trim(VSList.ColumnCollection(Inr).Name)), String))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, Count, Inr, Count, Inr) = KeyName
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, Count, Inr, Count, Inr) = ""
                        End If
                    End If
                End If
            Next
            Count = Count + 1
        Next
        RS.Dispose()
        VSList.Rows = Count
        Return True

err_:
        If ErrLevel > 0 Then
            If SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
                If SQLLib.CheckVBErr(ErrLevel) = False Then
                    SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            ' Inr is the column being filled when the error occurred, so the message names the
            ' grid column whose result field could not be read.
            SQLLib.PushErr("Field ( " & Trim(VSList.ColKey(Inr)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        ' rtn is never set to True, so any error returns False. Both callers ignore the result.
        Return rtn
    End Function

    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        On Error GoTo err_
        Dim ErrLevel As Integer
        Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()
        Dim SaveStr As String = ""

        ' From here failures in the dialog are skipped without a message.
        On Error Resume Next
        saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
        saveFileDialog.Title = "ذخیره فایل اکسل"
        saveFileDialog.DefaultExt = "xlsx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.RestoreDirectory = True

        ' Cancelling the dialog skips the export and simply disposes the dialog.
        If (saveFileDialog.ShowDialog() = DialogResult.OK) Then
            SaveStr = saveFileDialog.FileName
            ' Restores the normal handler so that a failed save is reported.
            On Error GoTo err_
            ' IncludeFixedCells puts the header row in the workbook as well.
            Me.fgList.SaveExcel(SaveStr, FileFlags.OpenXml + FileFlags.IncludeFixedCells)
        End If

        saveFileDialog.Dispose()

        Exit Sub
err_:
            ' ErrLevel is never assigned, so 0 is passed to the error helpers.
            If SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
                If SQLLib.CheckVBErr(ErrLevel) = False Then
                    SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If

            DevTools.QueryErrors()
            Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub
End Class
