' Shows a grid of asset account and class rows, each with an allow checkbox in column 5, and saves
' those checkboxes back to table A_AstDetAllow. A caller fills the grid through backCall, and the
' user then ticks rows one by one or uses the all-on and all-off buttons. Any edit sets Changed,
' which cmdSave clears. Command1 offers to save pending edits before closing, then re-enables the
' calling pf form. While Wait is True, Command1 does nothing.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic


Friend Class frmAstIdentDetailAllow
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes. cmdSave and the bulk buttons use the literals 1, 3 and 5, which must
    ''' stay in step with clAstAccCode, clClassType and clAllowFlag.
    ''' </summary>
    Private Const clAstAccCode As Short = 1
    Private Const clAstAccDsc As Short = 2
    Private Const clClassType As Short = 3
    Private Const clClassTypeDesc As Short = 4
    Private Const clAllowFlag As Short = 5
    ''' <summary>
    ''' Calling form. It is re-enabled when Command1 closes this one, and may be Nothing.
    ''' </summary>
    Public pf As frmReportGenerator
    Dim Wait As Boolean
    Dim Changed As Boolean

    ''' <summary>
    ''' Shows the form first, then fills vsfGoodList from the given query, so the grid's rows are
    ''' whatever that query returns.
    ''' </summary>
    Public Sub backCall(ByVal query As String)
        Me.Show()
        System.Diagnostics.Debug.Print(query)
        JMPUB.Tools.ReportFGOLE(query, Me.vsfGoodList, , , , , -1)
    End Sub

    Private Sub Check1_Click()

    End Sub

    Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
        ' Ticking Check2 turns on free merging on every column; clearing it turns merging off.
        Me.vsfGoodList.MergeCells = MergeSettings.flexMergeNever
        If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
            Me.vsfGoodList.MergeCells = MergeSettings.flexMergeFree
            Me.vsfGoodList.MergeCol(-1) = True
        End If
        Me.vsfGoodList.Refresh()

    End Sub
    ''' <summary>
    ''' Close button. If edits are pending and the user answers Yes, it runs the same save as
    ''' cmdSave before closing.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim Response As VariantType
        If Wait Then
            Exit Sub
        End If
        If Changed Then
            Response = JMPUB.Message.Msg("تغييرات ثبت شود؟", MsgBoxStyle.YesNo)
            If Response = MsgBoxResult.Yes Then
                cmdSave_Click(cmdSave, New System.EventArgs())
            End If
        End If
        If Me.pf IsNot Nothing Then Me.pf.Enabled = True
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Sets the checkbox in column 5 for rows 1 through Rows-1, leaving header row 0 untouched.
        ' With 4 rows, grid rows 1 to 3 are cleared.
        Me.vsfGoodList.Cell(CellPropertySettings.flexcpChecked, 1, 5, (Me.vsfGoodList.Rows - 1), 5) = False
        Changed = True
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim rowcounter, Response As Short
        Dim Query As String
        Wait = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' For grids of more than 100 rows, disables Command1 and Command2 and shows a message, so
        ' the user cannot close the form or change checks during the long save.
        If Me.vsfGoodList.Rows > 100 Then
            Command1.Enabled = False
            Command2.Enabled = False
            Response = JMPUB.Message.Msg("عمليات ثبت مدتي طول خواهدكشيد .لطفا صبر كنيد")
        End If
        ' Builds and runs one UPDATE per data row. For example, a checked row with code 12 and
        ' class 3 becomes "Update A_AstDetAllow set AllowFlag =  1 where AstAccCode= 12 and
        ' classCode = 3".
        For rowcounter = 1 To (Me.vsfGoodList.Rows - 1)
            Query = "Update A_AstDetAllow set AllowFlag = "
            If Me.vsfGoodList.Cell(CellPropertySettings.flexcpChecked, rowcounter, 5) = CheckEnum.Checked Then
                Query = Query & " 1"
            Else
                Query = Query & " 0"
            End If
            Query = Query & " where AstAccCode= " & Me.vsfGoodList.TextMatrix(rowcounter, 1) & " and classCode = " & Me.vsfGoodList.TextMatrix(rowcounter, 3)
            ' A row whose code or class text is not numeric, such as a blank row, is skipped
            ' rather than sent.
            If IsNumeric(Me.vsfGoodList.TextMatrix(rowcounter, 1)) AndAlso IsNumeric(Me.vsfGoodList.TextMatrix(rowcounter, 3)) Then
                JMPUB.SQLLib.ExecuteX(Query)
            End If
        Next rowcounter
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Response = JMPUB.Message.Msg("عمليات ثبت به درستي انجام شد.")
        Changed = False
        ' Re-enabled whether or not the 100-row branch disabled them.
        Command1.Enabled = True
        Command2.Enabled = True
        Wait = False

    End Sub
    Private Sub DataCombo1_Click(ByRef Area As Short)
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Ticks every data row in column 5, mirroring Command2.
        Me.vsfGoodList.Cell(CellPropertySettings.flexcpChecked, 1, 5, (Me.vsfGoodList.Rows - 1), 5) = True
        Changed = True
    End Sub

    Private Sub frmAstIdentDetailAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Changed = False
        Wait = False
        JMPUB.Tools.CFP(Me)
    End Sub
    Private Sub txtDetailFrom_Change()
    End Sub
    Private Sub frmAstIdentDetailAllow_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        If Wait Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so focus moves to the next control.
    ''' </summary>
    Private Sub txtDetailClassFrom_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtDetailClassTo_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtIdentFrom_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtIdentTo_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Any click or key press in the grid counts as an edit, even if no checkbox actually changed.
    ''' </summary>
    Private Sub vsfGoodList_Click(sender As Object, e As EventArgs) Handles vsfGoodList.Click
        Changed = True
    End Sub

    Private Sub vsfGoodList_KeyDown(sender As Object, e As KeyEventArgs) Handles vsfGoodList.KeyDown
        Changed = True
    End Sub
End Class
