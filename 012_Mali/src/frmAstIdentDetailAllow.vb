' Shows a grid of asset account and class rows loaded from a query, lets the user tick or untick
' an allow flag per row, and writes every row's flag back to A_AstDetAllow. Load fills the grid
' and clears Changed. Grid clicks, grid keys and the check-all and clear-all buttons set Changed.
' Closing the form with Changed set asks whether to save and, on Yes, runs the same save handler
' as the save button.
Option Strict Off
Option Explicit On

Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Message

Friend Class frmAstIdentDetailAllow
	Inherits System.Windows.Forms.Form
	

	' تعريف ثوابت و متغير هاي سراسري

    ' ستونهای توریهای  1 و 2 (لیست معین ها و طبقات)

    Const clAstAccCode As Short = 1
    ''' <summary>
    ''' Column indexes of the grid; the save and bulk-check code uses the literals 1, 3 and 5, which
    ''' match the account code, class code and allow-flag columns here.
    ''' </summary>
    Const clAstAccDsc As Short = 2
    Const clClassType As Short = 3
    Const clClassTypeDesc As Short = 4
    Const clAllowFlag As Short = 5
    ''' <summary>
    ''' While True, Command1 and the closed handler return without doing anything.
    ''' </summary>
    Dim Wait As Boolean
    ''' <summary>
    ''' Drives the save prompt when the form closes; it is cleared after loading and after a save.
    ''' </summary>
    Dim Changed As Boolean

    '----------------------------------------------

    ' رویدادها :

    Private Sub Check1_Click()

    End Sub

    Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
        ' When checked, free merging is turned on for every column (-1 means all columns); both
        ' branches set the same case-insensitive comparer.
        If Check2.Checked = True Then
            vsfGoodList.CustomComparer = New System.Collections.CaseInsensitiveComparer
            vsfGoodList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeFree
            vsfGoodList.MergeCol(-1) = True
        Else
            vsfGoodList.CustomComparer = New System.Collections.CaseInsensitiveComparer
            vsfGoodList.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeNever
            vsfGoodList.MergeCol(-1) = False
        End If
        vsfGoodList.Refresh()
    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Wait Then Exit Sub
        Me.Close()
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Clears the check box in column 5 for rows 1 through the last row in one range
        ' assignment, leaving header row 0 untouched.
        vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 5, vsfGoodList.Rows - 1, 5) = False
        Changed = True

    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim i As Short
        Dim strUpd As String
        Dim strMsg As String
        Dim Style As Microsoft.VisualBasic.MsgBoxStyle
        Wait = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Rows counts the header, so this triggers at 100 or more data rows; the close and clear
        ' buttons are disabled and a wait message is shown before the loop starts.
        If vsfGoodList.Rows > 100 Then
            Command1.Enabled = False
            Command2.Enabled = False
            strMsg = "عمليات ثبت مدتي طول خواهدكشيد .لطفا صبر كنيد"
            Style = MsgBoxStyle.OkOnly
            Msg(strMsg, Style)
        End If

        ' Sends one UPDATE per row. For example, a checked row with account 1203 and class 4 gives
        ' "set AllowFlag =  1 where AstAccCode= 1203 and classCode = 4"; Val turns non-numeric
        ' cell text into 0.
        For i = 1 To vsfGoodList.Rows - 1
            strUpd = "Update A_AstDetAllow set AllowFlag = "
            If vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, i, 5, i, 5) = C1.Win.C1FlexGrid.Classic.CellCheckedSettings.flexChecked Then
                strUpd = strUpd & " 1"
            Else
                strUpd = strUpd & " 0"
            End If
            strUpd = strUpd & " where AstAccCode= " & Val(vsfGoodList.TextMatrix(i, 1)) & " and classCode = " & Val(vsfGoodList.TextMatrix(i, 3))
            ExecuteX(strUpd, False, 200, False, True, 0, Nothing)
        Next i
        Me.Cursor = System.Windows.Forms.Cursors.Default
        strMsg = "عمليات ثبت به درستي انجام شد."
        Style = MsgBoxStyle.OkOnly
        Msg(strMsg, Style)
        Changed = False
        Command1.Enabled = True
        Command2.Enabled = True
        Wait = False

    End Sub
    Private Sub DataCombo1_Click(ByRef Area As Short)
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Checks column 5 on every data row in one range assignment.
        vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, 1, 5, vsfGoodList.Rows - 1, 5) = True
        Changed = True

    End Sub
    Private Sub frmAstIdentDetailAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CFP(Me)
        Dim MyForm As New frmReportGenerator
        If Not IsNothing(MyForm) Then
            ' Fills the grid with the rows returned by Dsc_Srch.BackCallQuery.
            ReportFGOLE(Dsc_Srch.BackCallQuery, vsfGoodList, "", False, False, False, -1, 1, Nothing, "")
        End If
        ' Cleared after filling so that loading the grid does not count as an edit.
        Changed = False
        Wait = False
    End Sub

    Private Sub txtDetailFrom_Change()
      
    End Sub


    Private Sub frmAstIdentDetailAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim strMsg As String
        Dim Style As Microsoft.VisualBasic.MsgBoxStyle
        If Wait Then Exit Sub

        If Changed = True Then
            strMsg = "تغييرات ثبت شود؟"
            Style = MsgBoxStyle.YesNo
            If Msg(strMsg, Style) = MsgBoxResult.Yes Then
                ' Calls the save handler directly, which rewrites every row, not only the edited
                ' ones.
                cmdSave_Click(cmdSave, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub txtDetailClassFrom_KeyPress(ByRef KeyAscii As Short)
        ' Turns Enter into Tab so focus moves to the next field; this handler and the three below
        ' have no Handles clause.
        If KeyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub txtDetailClassTo_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub txtIdentFrom_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub txtIdentTo_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub vsfGoodList_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vsfGoodList.MouseClick
        ' Any click or key press in the grid marks the form as changed, even if no value was
        ' altered.
        Changed = True
    End Sub

    Private Sub vsfGoodList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles vsfGoodList.KeyDown
        Changed = True

    End Sub
End Class
