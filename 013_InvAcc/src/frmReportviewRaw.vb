' Runs a query through SQLLib.SelectX and shows the resulting table read-only in a FlexGrid in a
' modal window, labelling the header row and sizing the columns before display. outcall must run
' first: it stores the title and caller references, binds the grid through rsQuerySource and then
' blocks in ShowDialog. The button handlers act on that filled grid, either printing with the
' stored title, exporting to XML or Excel, merging equal cells, or closing the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports JMPUB
Friend Class frmReportviewRaw
    Inherits DevExpress.XtraEditors.XtraForm
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' Set by outcall and later used by Command1_Click as the printed page title.
    ''' </summary>
    Dim reportTitle As String
    Dim specialViewForm As Form
    Dim callerForm As frmReportGenerator
    Private Const TYP_VW_or_FUNC As Short = 0
    Private Const TYP_SP As Short = 1
    ''' <summary>
    ''' ViewType picks the header source: TYP_SP takes names from the result's own columns, any
    ''' other value takes them from columnName. Any error jumps to SQLErr, so the form is not shown.
    ''' </summary>
    Public Sub outcall(ByVal queryStr As String, ByRef columnName() As String, Optional ByVal caption As String = "", Optional ByRef pReportTitle As String = "", Optional ByRef viewForm As Form = Nothing, Optional ByRef repGenForm As frmReportGenerator = Nothing, Optional ByRef ViewType As Short = 0)
        On Error GoTo SQLErr
        Me.txtMessageShow.Visible = True
        Dim iCol As Integer
        Dim rsTmp As New DataTable
        Dim ErrCnt As Short
        ErrCnt = 1
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.txtQuery.Text = queryStr
        specialViewForm = viewForm
        callerForm = repGenForm
        Me.reportTitle = pReportTitle
        System.Windows.Forms.Application.DoEvents()
        Select Case ViewType
            Case TYP_VW_or_FUNC
                System.Windows.Forms.Application.DoEvents()
                ' This branch passes ErrCnt + 1, which is 2, to SelectX, while the TYP_SP branch
                ' passes 0.
                rsTmp = SQLLib.SelectX(queryStr, Nothing, "", True, ErrCnt + 1, 0, False, False, 3600)
                Me.rsQuerySource.DataSource = rsTmp
                ' SelectX signals failure through a negative SqlError, and Err.Raise turns that
                ' into a jump to SQLErr.
                If SQLLib.SqlError < 0 Then Err.Raise(1)

            Case TYP_SP
                System.Windows.Forms.Application.DoEvents()
                rsTmp = SQLLib.SelectX(queryStr, Nothing, "", True, 0, 0, False, False, 3600)
                Me.rsQuerySource.DataSource = rsTmp
                If SQLLib.SqlError < 0 Then Err.Raise(1)

        End Select
        If Me.rsQuerySource.Count = 0 Then Me.txtMessageShow.Text = "اطلاعاتي  موجود نمي باشد"
        rsQuerySource.AllowNew = False
        ' Adds one row for the fixed header row and one column for the fixed leftmost column, so
        ' 10 rows by 4 columns gives an 11 by 5 grid.
        Me.viewGrid.Rows = rsTmp.Rows.Count + 1
        Me.viewGrid.Cols = rsTmp.Columns.Count + 1
        Me.viewGrid.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShowAndMove
        Me.viewGrid.DataSource = Me.rsQuerySource
        'Set column header values
        If ViewType <> TYP_SP Then
            iCol = 0
            ' Headers are written by position, entry i going to grid column i + 1, so columnName
            ' must follow the query's column order.
            For iCol = 0 To UBound(columnName)
                Me.viewGrid.set_TextMatrix(0, iCol + 1, columnName(iCol))
            Next iCol
        Else
            ' A BindingSource over a DataTable exposes a DataView as its List, which is what this
            ' cast relies on.
            Dim dataView As DataView = CType(Me.rsQuerySource.List, DataView)

            For iCol = 0 To dataView.Table.Columns.Count - 1
                System.Windows.Forms.Application.DoEvents()
                Me.viewGrid.set_TextMatrix(0, iCol + 1, dataView.Table.Columns(iCol).ColumnName)
            Next iCol
        End If
        If caption <> "" Then
            Me.Text = caption
        End If
        System.Windows.Forms.Application.DoEvents()
        Me.viewGrid.AutoSizeMode = C1.Win.C1FlexGrid.Classic.AutoSizeSettings.ColWidth
        ' Sizes columns 1 through the last, leaving fixed column 0 alone.
        Me.viewGrid.AutoSize(1, Me.viewGrid.Cols - 1, True, 20)

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The message set for an empty result stays visible only when no rows came back.
        Me.txtMessageShow.Visible = (Me.rsQuerySource.Count = 0)
        ' Blocks until the user closes the form, so outcall returns only after viewing ends.
        Me.ShowDialog()
        Exit Sub

SQLErr:
        ' Checks for an ADO error first, then a VB error, and only pushes the generic message when
        ' neither matched.
        If Not SQLLib.CheckAdoErr(Err, ErrCnt, False) Then
            If Not SQLLib.CheckVBErr(ErrCnt) Then Call SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCnt)
        End If
        Me.txtMessageShow.Visible = False
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Print failures are ignored without any message.
        On Error Resume Next
        viewGrid.PrintGrid(reportTitle, True, 300, 300, 300)
    End Sub

    Private Sub ExpXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExpXML.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        On Error Resume Next

        Dim so As New SaveFileDialog
        Dim sfile As String = ""
        so.Filter = "XML files (*.XML)|*.XML"
        so.Title = "ذخیره فایل XML"
        so.DefaultExt = "XML"
        so.OverwritePrompt = True
        so.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        so.RestoreDirectory = True
        ' With Resume Next active, a WriteXml failure is caught only by the Err.Number check after
        ' it, and disposal and cursor reset still run.
        If (so.ShowDialog() = DialogResult.OK) Then
            sfile = so.FileName
            viewGrid.WriteXml(sfile)
            If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
        so.Dispose()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub



    Private Sub mergeCheck_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mergeCheck.CheckStateChanged
        ' Only the checked state acts, and unchecking leaves any merging in place.
        If mergeCheck.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The case-insensitive comparer lets cells that differ only in letter case count as
            ' equal for merging, and MergeCol(-1) applies it to every column.
            Me.viewGrid.CustomComparer = New System.Collections.CaseInsensitiveComparer
            Me.viewGrid.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.RestrictRows
            Me.viewGrid.MergeCol(-1) = True
            Me.viewGrid.Refresh()
        End If
    End Sub

    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        On Error GoTo ExpErr
        Dim ErrCnt As Integer
        Dim so As New SaveFileDialog
        Dim sfile As String = ""
        so.Filter = "Excel files (*.xlsx)|*.xlsx"
        so.Title = "ذخیره فایل اکسل"
        so.DefaultExt = "xlsx"
        so.OverwritePrompt = True
        so.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        so.RestoreDirectory = True
        If (so.ShowDialog() = DialogResult.OK) Then
            sfile = so.FileName
            ' IncludeFixedCells writes the header row and fixed column into the workbook as well.
            viewGrid.SaveExcel(sfile, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or CType(128, C1.Win.C1FlexGrid.FileFlags))
        End If
        so.Dispose()
        Exit Sub

ExpErr:
        ' ErrCnt is never assigned here, so the error helpers receive 0.
        If Not SQLLib.CheckAdoErr(Err, ErrCnt, False) Then
            If Not SQLLib.CheckVBErr(ErrCnt) Then Call SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCnt)
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub returnButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles returnButton.Click
        ' Closing the form ends the ShowDialog call inside outcall.
        Me.Close()
    End Sub

End Class
