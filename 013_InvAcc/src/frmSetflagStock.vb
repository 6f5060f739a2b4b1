' Shows the inventory table in the fgList grid, where the user ticks column 3 per row, and the OK
' button writes each row's tick as a stockflag of 1 or 0 against the code in column 1. Columns 1
' and 2 are kept read-only through collock.
Imports JMPUB.Tools
Imports JMPUB.SQLLib

Friend Class frmSetflagStock
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Edit lock per grid column index (0 to 5); fgList_BeforeEdit cancels any edit in a column
    ''' whose entry is True.
    ''' </summary>
    Dim collock(5) As Boolean
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        If collock(e.Col) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmSetflagStock_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        okbutton.Enabled = True
        ' Re-enables OK and relocks columns 1 and 2 whenever the form regains focus, so saving can
        ' be repeated.
        collock(2) = True
        collock(1) = True
    End Sub

    Private Sub frmSetflagStock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CFP(Me)
        okbutton.Enabled = True

        Call ReportFGOLE("inventory", fgList, "", False, True, False, -1, 1, Nothing, "")
        collock(2) = True
        collock(1) = True

    End Sub

    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim strsql As String

        Dim i As Short
        For i = 1 To fgList.Rows - 1
            ' The loop starts at row 1, skipping the header row; a checked row with code 1020
            ' yields "update inventory set stockflag = 1 where invcode = 1020".
            strsql = " update inventory set stockflag = " & IIf(fgList.get_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 3) = C1.Win.C1FlexGrid.CheckEnum.Checked, 1, 0) & " where invcode = " & fgList.get_TextMatrix(i, 1)
            Debug.Print(strsql)
            Call ExecuteX(strsql, False, 2000, False, True, 0, Nothing)
        Next
        MsgBox("عمليات ثبت انجام شد .", 0)
        ' Stays disabled until the next Activated event re-enables it.
        okbutton.Enabled = False
    End Sub
End Class
