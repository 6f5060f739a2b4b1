' Declares the controls of a document-recording form and handles a record picked in a viewer.
' viewerCall reads the financial year and temporary document number from the reader's current row.
' It passes them to outcall only when that year equals the current financial year in
' JMPUB.Pub1.objYear; otherwise it shows a message box and opens nothing.
Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Controls are declared WithEvents so that Handles clauses can bind to their events.
    ''' </summary>
    Public WithEvents crsDocAnalyz As AxCrystal.AxCrystalReport
    Public WithEvents txtWaitMsg As TextBox
    Friend WithEvents SSCommand1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents label10 As ToolStripTextBox
    Friend WithEvents SSCommand2 As ToolStripButton
    Friend WithEvents cmdMoveFilter As ToolStripButton
    Friend WithEvents CmdRmvFilter As ToolStripButton
    Friend WithEvents Astdropdown As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblCost As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblDet As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblAst As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents LblKol As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Public WithEvents MultiSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDetailCode3 As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmbcostcenter As Telerik.WinControls.UI.RadAutoCompleteBox
    Public WithEvents TlbPreDocMan As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuDoc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuAddRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDown As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents txtDocOpCode As System.Windows.Forms.TextBox
    Friend WithEvents TglDocType As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdDocChanges As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdAllDocsGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents CodeDropDown As C1.Win.C1Input.C1DropDownControl

    ''' <summary>
    ''' Reads only the current row of RS by column ordinal and never calls Read, so the caller must
    ''' already have positioned the reader on a record.
    ''' </summary>
    Public Sub viewerCall(ByRef RS As DataTableReader)
        ' Any runtime error, such as a non-numeric FinancYear or TempDocNo, jumps to L0 and ends
        ' the method with no message.
        On Error GoTo L0
        Dim I As Integer
        Dim FinancYear As String = ""
        ' -1 marks "no TempDocNo found". Held as Integer so TempDocNo values above 32767 fit.
        Dim ShDocCode As Integer = -1
        ' Columns are matched by name, so their order in the reader does not matter, and a
        ' repeated name keeps the last value.
        For I = 0 To RS.FieldCount - 1
            Select Case RS.Item(I).Name
                Case "FinancYear"
                    FinancYear = RS.Item(I).Value
                Case "TempDocNo"
                    ShDocCode = RS.Item(I).Value
            End Select
        Next I
        ' Both values are needed: an empty year or a missing TempDocNo makes the method do
        ' nothing.
        If FinancYear <> "" And Not ShDocCode = -1 Then
            ' CDbl and Val compare the years as numbers, so a text year of "05" matches a current
            ' year of "5".
            If CDbl(FinancYear) <> Val(JMPUB.Pub1.objYear.Financyear) Then
                JMPUB.Message.Msg("ركورد انتخاب شده مربوط به سال جاري نمي باشد.", MsgBoxStyle.OkOnly)
            Else
                ' The form itself is passed as Me, along with the fixed values -1, "" and 0D.
                Call outcall(FinancYear, ShDocCode, -1, "", Me, 0D)
            End If
        End If
' L0 is the only exit, reached both normally and on error.
L0:
    End Sub

    Private Function StateCodeRealOrCoding _
                     (ByVal SMode As enmCodeRealOrCoding _
                      , ByVal SType As enmDocumentDetails _
                      , ByVal SCode As Integer) As Boolean

        Select Case SMode
            Case enmCodeRealOrCoding.enm_1_Real

            Case enmCodeRealOrCoding.enm_2_Coding

        End Select

    End Function

End Class
End Namespace
