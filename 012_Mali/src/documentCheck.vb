' Lists account documents in a grid and lets the user set each document's status with three
' mutually exclusive check columns. On load, and again through backCall, a report helper fills the
' grid from a query that is wrapped as a subquery aliased document and sorted by docDate. Ticking
' a status cell clears the other two in that row and writes status 0, 1 or 2 to a_accDocuments.
' The row is found by its hidden temp document number and financial year. A button array applies
' one status to every row in the same way.
Option Explicit On
Friend Class documentCheck
	Inherits System.Windows.Forms.Form
	'        Constants
	Const clNOT_CONTROLED As Short = 7
	''' <summary>
	''' Status columns 7, 8 and 9 stand for docStatus 0, 1 and 2, so subtracting clNOT_CONTROLED
	''' from a column gives its status.
	''' </summary>
	Const clNOT_CONFIRMED As Short = 8
	Const clCONFIRMED As Short = 9
    ''' <summary>
    ''' These key columns are hidden on load but still read to build each update's WHERE clause.
    ''' </summary>
    Const clTempDocNo As Short = 10
    Const clFinancYear As Short = 11

    Const clDOC_NO As Short = 1

    ''' <summary>
    ''' Shows the form first, then reloads the grid from the caller's query, replacing the rows
    ''' shown before.
    ''' </summary>
    Public Sub backCall(ByVal query As String)
        Me.Show()

        JMPUB.Tools.ReportFGOLE(" ( " & query & " ) document order by docDate ", documentInfo, "", False, True, False, -1, 1, Nothing, "")

    End Sub
    Private Sub cmdChangeAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChangeAll.Click
        ' The pressed button's array index is both the docStatus written and the offset from
        ' clNOT_CONTROLED; for example, index 1 ticks column 8 and writes status 1.
        Dim index = cmdChangeAll.GetIndex(eventSender)

        Dim RowCount As Integer
        documentInfo.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDBuffered
        ' Row 0 is the header, so data rows start at 1.
        For RowCount = 1 To documentInfo.Rows - 1
            documentInfo.ShowCell(RowCount, index + clNOT_CONTROLED)
            documentInfo.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowCount, clNOT_CONTROLED, RowCount, clNOT_CONTROLED) = False.ToString
            documentInfo.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowCount, clNOT_CONFIRMED, RowCount, clNOT_CONFIRMED) = False.ToString
            documentInfo.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowCount, clCONFIRMED, RowCount, clCONFIRMED) = False.ToString
            documentInfo.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowCount, index + clNOT_CONTROLED, RowCount, index + clNOT_CONTROLED) = True.ToString
            ' Confirm Document in Account Document
            Dim Str As String

            Str = "update a_accDocuments set docStatus = " & CStr(index) & " where tempDocNo=" & documentInfo.TextMatrix(RowCount, clTempDocNo) & " and financYear = " & documentInfo.TextMatrix(RowCount, clFinancYear)

            ' The update only runs when both key cells are numeric, so a row with a blank or text
            ' key changes in the grid only.
            If IsNumeric(documentInfo.TextMatrix(RowCount, clTempDocNo)) AndAlso IsNumeric(documentInfo.TextMatrix(RowCount, clFinancYear)) Then
                JMPUB.SQLLib.ExecuteX(Str, False, 200, False, True, 0, Nothing)
            End If
        Next

        documentInfo.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

    End Sub
    Private Sub documentInfo_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles documentInfo.AfterEdit

        If EventArgs.Col = clNOT_CONTROLED Or EventArgs.Col = clNOT_CONFIRMED Or EventArgs.Col = clCONFIRMED Then
            With documentInfo
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, EventArgs.Row, clNOT_CONTROLED, EventArgs.Row, clNOT_CONTROLED) = False.ToString
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, EventArgs.Row, clNOT_CONFIRMED, EventArgs.Row, clNOT_CONFIRMED) = False.ToString
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, EventArgs.Row, clCONFIRMED, EventArgs.Row, clCONFIRMED) = False.ToString
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, EventArgs.Row, EventArgs.Col, EventArgs.Row, EventArgs.Col) = True.ToString

                Dim DocStatus As Byte
                ' Column 7 gives 0, column 8 gives 1, and column 9 gives 2.
                DocStatus = IIf(EventArgs.Col = clNOT_CONTROLED, 0, IIf(EventArgs.Col = clNOT_CONFIRMED, 1, 2))

                ' Confirm Document in Account Document
                Dim Str As String


                Str = "update a_accDocuments set docStatus = " & CStr(DocStatus) & " where tempDocNo=" & .TextMatrix(EventArgs.Row, clTempDocNo) & " and financYear = " & .TextMatrix(EventArgs.Row, clFinancYear)

                If IsNumeric(.TextMatrix(EventArgs.Row, clTempDocNo)) AndAlso IsNumeric(.TextMatrix(EventArgs.Row, clFinancYear)) Then
                    JMPUB.SQLLib.ExecuteX(Str, False, 200, False, True, 0, Nothing)
                End If


            End With
        End If
    End Sub
    Private Sub documentInfo_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles documentInfo.BeforeEdit
        If eventArgs.Col = clNOT_CONTROLED Or eventArgs.Col = clNOT_CONFIRMED Or eventArgs.Col = clCONFIRMED Then
            With documentInfo
                ' Editing an already ticked cell is cancelled, so a status can't be cleared, only
                ' replaced by ticking another column.
                If .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, eventArgs.Row, eventArgs.Col, eventArgs.Row, eventArgs.Col) = C1.Win.C1FlexGrid.Classic.CellCheckedSettings.flexChecked Then
                    eventArgs.Cancel = True
                End If
            End With
        Else
            ' Every column other than the three status columns is read-only.
            eventArgs.Cancel = True
        End If

    End Sub
    Private Sub documentCheck_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        documentInfo.ColHidden(clTempDocNo) = True
        documentInfo.ColHidden(clFinancYear) = True
        Dim obj2 As New frmReportGenerator
        If Not IsNothing(obj2) Then
            ' The initial load uses the query held in Dsc_Srch.BackCallQuery.
            JMPUB.Tools.ReportFGOLE(" ( " & Dsc_Srch.BackCallQuery & " ) document order by docDate ", documentInfo, "", False, True, False, -1, 1, Nothing, "")
        End If

    End Sub
    ''' <summary>
    ''' Closing makes no further database changes, since each edit was already saved when it was
    ''' made.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
