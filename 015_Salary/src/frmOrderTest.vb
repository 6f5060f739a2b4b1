' Shows a query result in the grid fgList, with a message in Text1, as a modal dialog. Outcal
' fills the grid according to the call type, stores the data-row count in total, then blocks in
' ShowDialog until the form closes.
Option Strict Off
Option Explicit On
Imports JMPUB

Friend Class frmOrderTest
    Inherits DevExpress.XtraEditors.XtraForm
	Dim UserAcR As Pub1.typAccess
	Dim flagboolean As Boolean
	Dim loop_index As Short
	Dim total As Short
	Dim _yeeaar As String
	Dim _MonthCalc As String
    ''' <summary>
    ''' Type 1 builds its query from the year and month; types 2 and 3 run Qu; any other value
    ''' leaves the grid unfilled.
    ''' </summary>
    Public Sub Outcal(ByVal CallType_ As Short, ByVal yeeaar As String, ByVal MonthCalc As String, ByVal title As String, ByVal msg As String, Optional ByVal Qu As String = "")
        Dim Q As String = ""
        _yeeaar = yeeaar
        _MonthCalc = MonthCalc
        Me.Text = title
        Select Case CallType_
            Case 1
                ' Val turns the strings into numbers, e.g. "1402" and "07" give P_OrderCheck(1402
                ' , 7 ); non-numeric text gives 0.
                Q = " dbo.P_OrderCheck(" & Val(_yeeaar) & " , " & Val(_MonthCalc) & " ) "
                If Tools.ReportFGOLE(Q, fgList, "", False, True, False, -1, 1, Nothing, "") Then
                    ' Rows includes the header row, so total counts only data rows; it keeps its
                    ' old value if the call fails.
                    total = fgList.Rows - 1
                End If
            Case 2
                Q = Qu
                If Tools.ReportFGOLE(Q, fgList, "", False, False, False, -1, 1, Nothing, "") Then
                    total = fgList.Rows - 1
                End If
            Case 3
                Q = Qu
                If Tools.ReportFGOLE(Q, fgList, "", False, False, False, -1, 1, Nothing, "") Then
                    total = fgList.Rows - 1
                End If
        End Select
        ' An empty result still shows one blank row.
        If fgList.Rows = 1 Then
            fgList.Rows = 2
        End If
        Text1.Text = msg
        Me.ShowDialog()
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub

    Private Sub frmOrderTest_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                Tools.MoveHandle((KeyCode))
        End Select
    End Sub
End Class
