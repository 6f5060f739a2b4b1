' Shows a modal picker of report chapters and returns the chosen report id to shared module state.
' outcall loads flxReports from the given view, pre-ticks the first row and opens the dialog. The
' grid handlers keep a single row ticked and copy that row's id into mduRS.ReportId_ and
' glbintChapFile. OK writes the id of the ticked row, and Cancel writes -1.
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Imports JMPUB.DtCtrl
Imports System.Data.SqlClient
Imports JMPUB.SqlLib

Partial Friend Class frmRDCHAP
    Inherits DevExpress.XtraEditors.XtraForm

    Public pf As System.Windows.Forms.Form

    'C1FlexGrid column identifiers
    Private Const clRow As Short = 0
    Private Const clSelected As Short = 1
    Private Const clChapDsec As Short = 2
    Private Const clReportId As Short = 3
    Private strTypeNo As String
    Private strRDType As String

    Public Sub outcall(ByRef ViewNameRDChap As String, ByRef RDType As Short, ByRef RecDlvType As Short)

        strTypeNo = RecDlvType
        strRDType = RDType

        ' The view name is wrapped in parentheses and aliased T, so it is passed as a derived
        ' table expression.
        If ReportFGOLE("(" & Trim(ViewNameRDChap) & ") T", _
                        flxReports) Then

            ' Ticking row 1 ensures OK returns an id even if the user never touches the grid.
            flxReports.Item(1, 1) = True
            Me.ShowDialog()
        Else
            ' On load failure the dialog is never shown, so ReportId_ keeps whatever value it had.
            MsgBox(Err.Description)
        End If

    End Sub

    Private Sub frmRDCHAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call CFP(Me)
        ' The id column is hidden but still read by every handler that returns a selection.
        flxReports.ColHidden(clReportId) = True

    End Sub

    Private Sub flxReports_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxReports.AfterEdit
        Dim lngRow As Integer
        With flxReports
            ' "-1" is the text of a ticked checkbox; clearing the other rows keeps the choice
            ' single.
            If Trim((.Item(eventArgs.Row, clSelected))) = "-1" Then
                With flxReports
                    For lngRow = 1 To .Rows - 1
                        If lngRow <> eventArgs.Row Then .Item(lngRow, 1) = "0"
                    Next lngRow
                End With
            End If
            ' A blank id cell becomes "0" rather than an empty string.
            mduRS.ReportId_ = IIf(Trim((.Item(eventArgs.Row, clReportId))) <> "", Trim((.Item(eventArgs.Row, clReportId))), "0")

        End With
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Dim lngRow As Integer
        With flxReports
            For lngRow = 1 To .Rows - 1
                ' If several rows were ticked, the last one in grid order wins.
                If .Item(lngRow, 1) = True Then mduRS.ReportId_ = .Item(lngRow, clReportId)
            Next lngRow
        End With
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        ' -1 tells the caller the dialog was cancelled.
        mduRS.ReportId_ = -1
        Me.Close()
    End Sub

    Private Sub flxReports_AfterRowColChange(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxReports.AfterRowColChange

        ' Moving to a row unticks every data row and then ticks the new one, so row selection
        ' drives the check.
        flxReports.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 1, flxReports.Rows - 1, 1) = 0
        flxReports.TextMatrix(EventArgs.NewRange.r1, clSelected) = True
        glbintChapFile = Trim(flxReports.TextMatrix(EventArgs.NewRange.r1, clReportId))

    End Sub

    Private Sub flxReports_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxReports.MouseUp
        Call Application.DoEvents()
    End Sub

End Class
