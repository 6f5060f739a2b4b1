' Fills the form's grid from a database query and shows it as a modal dialog with a message, with
' an Excel export of the grid. Outcal is the entry point: it sets the title, passes its query text
' to ReportFGOLE, keeps the loaded row count and then opens the dialog. ReportFGOLE builds the
' SQL, fetches a DataTable and copies each value into the grid column whose Name matches a result
' column. Errors during loading leave redraw restored and are reported through the JMPUB error
' stack or a message box.
Partial Friend Class frmRequestMaliat
    Private UserAcR As JMPUB.Pub1.typAccess
    'TEMPORARY ACCESS RIGHT OF USER
    Dim flagboolean As Boolean
    Dim loop_index As Short
    ''' <summary>
    ''' Set after a successful load to the grid row count minus the single header row.
    ''' </summary>
    Dim total As Short
    ''' <summary>
    ''' Keeps the year passed to Outcal.
    ''' </summary>
    Private _yeeaar As String


    Public Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As System.Data.IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean
        '=====================
        '31/11/2008
        '=====================
        Dim SelectRst As DataTable
        Dim I, ErrColNo, CurRow As Integer
        Dim FixRows As Short
        Dim ColArray As Integer
        Dim IntBuffer As Integer
        Dim sSql As String
        Dim InsCaller, FixValueStr As String
        Dim ValueStr As String
        Dim bRes As Boolean
        '------
        On Error GoTo ErrorHandler
        bRes = False

        '------------

        If Append = True Then
            ' With Append and a grid of 5 rows, FixRows is 4, so the first new record goes to row
            ' 5 after the existing ones.
            FixRows = VSList.Rows - 1
        Else
            FixRows = 0
        End If
        If TableNameFlag = True Then
            ' For viewName "V" and Cluase "A=1" this gives " Select * From V Where A=1"; an empty
            ' Cluase adds no Where part.
            sSql = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            sSql = viewName
        End If

        If OrderClause <> "" Then
            sSql = sSql & " ORDER BY  " & OrderClause
        End If

        If UseSecondCnn = True Then
            ' The two calls differ only in the seventh argument, taken from UseSecondCnn; a
            ' timeout that is not positive is sent as 0.
            SelectRst = JMPUB.SQLLib.SelectX(sSql, Owntrans, "", True, 0, CInt(IIf(pTimeOut > 0, pTimeOut, 0)), True, False, 3600)
        Else
            SelectRst = JMPUB.SQLLib.SelectX(sSql, Owntrans, "", True, 0, CInt(IIf(pTimeOut > 0, pTimeOut, 0)), False, False, 3600)
        End If

        ' Drawing stays off while cells are filled and is turned back on both on success and in
        ' the error handler.
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ' Row 0 is the header, so the size is header plus kept rows plus one row per record.
        VSList.Rows = SelectRst.Rows.Count + FixRows + 1
        CurRow = FixRows + 1
        For Each VaSrRow As DataRow In SelectRst.Rows
            '-----------------------------
            For ColArray = 0 To VSList.Cols - 1
                ' Columns with a blank Name are skipped; any other Name must exist in the result,
                ' or the lookup fails and control jumps to ErrorHandler.
                If (Trim(VSList.ColumnCollection(ColArray).Name) <> "") Then
                    If Trim(VSList.ColumnCollection(ColArray).Name) = "RowId" Then
                        ' RowId gets the grid row number, so with Append the numbering continues
                        ' after the kept rows.
                        VSList(CurRow, ColArray) = CurRow
                    Else
                        ' Null values become empty text; other values are converted to strings and
                        ' trimmed.
                        If Not IsDBNull(VaSrRow(Trim(VSList.ColumnCollection(ColArray).Name))) Then
                            ValueStr = Trim(CStr(VaSrRow(Trim(VSList.ColumnCollection(ColArray).Name))))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, CurRow, ColArray, CurRow, ColArray) = ValueStr
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, CurRow, ColArray, CurRow, ColArray) = ""
                        End If
                    End If
                End If
            Next ColArray
            CurRow = CurRow + 1
        Next VaSrRow

        SelectRst.Dispose()
        VSList.Rows = CurRow
        bRes = True
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        ReportFGOLE = bRes
        Exit Function
ErrorHandler:
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        ' An ErrLevel of 0 or less shows only a message box; otherwise the error is pushed along
        ' with the key of the column being filled when it happened.
        If ErrLevel > 0 Then
            If Not JMPUB.SQLLib.CheckAdoErr(Err(), ErrLevel, False) Then
                If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
            JMPUB.SQLLib.PushErr("Field ( " & Trim(VSList.ColKey(ColArray)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        ReportFGOLE = bRes
    End Function
    ''' <summary>
    ''' Both call types pass Qu as the view name with a timeout of 0, so it runs as "Select * From"
    ''' plus Qu; any other CallType_ loads nothing before the dialog opens.
    ''' </summary>
    Public Sub Outcal(ByVal CallType_ As Short, ByVal yeeaar As String, ByVal FDate As Integer, ByVal TDate As Integer, ByVal title As String, ByVal msg As String, Optional ByVal Qu As String = "")
        Dim Where_ As String = ""
        _yeeaar = yeeaar
        Me.Text = title
        Select Case CallType_

            Case 1
                Where_ = Qu
                If (ReportFGOLE(Where_, fgList, , , , , 0)) Then total = fgList.Rows - 1

            Case 2
                Where_ = Qu
                If (ReportFGOLE(Where_, fgList, , , , , 0, , , )) Then total = fgList.Rows - 1
        End Select
        ' An empty result leaves only the header, so one blank row is added to keep a data line in
        ' the grid.
        If fgList.Rows = 1 Then fgList.Rows = 2
        Me.Text1.Text = msg
        Me.ShowDialog()
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub

    Private Sub frmOrderTest_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The Enter key (code 13) is handed to MoveHandle.
        If KeyCode = 13 Then JMPUB.Tools.MoveHandle(KeyCode)
    End Sub


    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        Dim theDialog As System.Windows.Forms.SaveFileDialog
        Dim xfile As String
        theDialog = New SaveFileDialog
        xfile = ""
        ' Errors do not throw here; the Err check after SaveExcel turns a failed save into a
        ' message box.
        On Error Resume Next
        theDialog.Filter = "Excel files (*.xls)|*.xls"
        theDialog.Title = "ذخیره فایل اکسل"
        theDialog.DefaultExt = "xls"
        theDialog.OverwritePrompt = True
        theDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        theDialog.RestoreDirectory = True
        If theDialog.ShowDialog() = DialogResult.OK Then
            xfile = theDialog.FileName
            Err.Clear()
            ' AsDisplayed writes the cells as they appear in the grid.
            fgList.SaveExcel(xfile, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End If
        theDialog.Dispose()
    End Sub
End Class
