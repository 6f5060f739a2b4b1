' Declares the form's grid, toolbar, combo box and input controls, and provides viewerCall, which
' takes a record chosen in a result table and passes it to outcall. viewerCall reads the device,
' financial year and receive number from the table's first row. It rejects a record from a year
' other than objYear.Financyear. It then looks up that device's RPCode and DevType in R_Device and
' passes all five values to outcall.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports JMPUB
Imports RP.ClsAll
Imports RP.ClsConstants

Imports Microsoft.VisualBasic.Compatibility

Imports ir.UI.GridControl
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Imports System.Security
Imports CRAXDRT
Imports ACTIVEDRT
Imports C1.C1Excel
Imports System.Data.OleDb
Imports RP.frmrecPay1Rpt
Imports JMPUB.Pub1
Imports RP.clsPayLimit
Imports DevExpress.XtraGrid.Views.Grid

Namespace RP
Partial Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Controls declared WithEvents so their events can be handled by Handles clauses elsewhere in
    ''' the partial class.
    ''' </summary>
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents Text1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents Arz As System.Windows.Forms.ComboBox
    Friend WithEvents BankName As System.Windows.Forms.ComboBox
    Friend WithEvents status As System.Windows.Forms.ComboBox
    Friend WithEvents adcRecBankSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcRPTypeSource As System.Windows.Forms.BindingSource
    Friend WithEvents CmdRmvFilter As System.Windows.Forms.ToolStripButton
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents RPDsc As C1.Win.C1Input.C1DropDownControl
    Public WithEvents CreditDays As System.Windows.Forms.TextBox
    Public WithEvents LblCreditDays As System.Windows.Forms.Label
    Public WithEvents LblCreditDay As System.Windows.Forms.Label
    Public WithEvents LbldiffTotalCreditdays As System.Windows.Forms.Label
    Public WithEvents txtdiffTotalcreditdays As System.Windows.Forms.TextBox
    Friend WithEvents CmbCheqGrp As C1.Win.C1Input.C1DropDownControl
    Public WithEvents LblCheqGrp As System.Windows.Forms.Label
    Friend WithEvents BranchItem As System.Windows.Forms.TextBox
    Public WithEvents LBLBranchItem As System.Windows.Forms.Label
    Public WithEvents MaliatPrice As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents chkLBLBranchItem As System.Windows.Forms.CheckBox
    Friend WithEvents BranchItemDesc As System.Windows.Forms.TextBox
    Public WithEvents TlbChapDoc As System.Windows.Forms.ToolStripButton
    Public WithEvents CmdAquire As System.Windows.Forms.Button
    Public WithEvents CmdLoadExcel As System.Windows.Forms.Button
    Public WithEvents CmbRPPerson As System.Windows.Forms.ComboBox
    Public WithEvents TlbChange As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbChapCheq As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChkCheqType As System.Windows.Forms.CheckBox
    Private WithEvents GVFactSOpen As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents GVAccount As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Only row 0 of RS is used. Columns are matched by Caption, but values are read by ColumnName,
    ''' so a renamed caption still finds its data.
    ''' </summary>
    Public Sub viewerCall(ByRef RS As DataTable)
        ' Any runtime error jumps to End_Renamed and the method returns without a message.
        ' Examples are an empty RS, a missing R_Device row, or a value too large for Short or
        ' Byte.
        On Error GoTo End_Renamed
        Dim DeviceID As Short
        Dim DevID As Short = -1
        Dim FinancYear As Short = -1
        Dim ReciveNo As Short = -1
        Dim DevType As Short
        ' Columns with other captions are ignored. If a caption occurs twice, the last such column
        ' wins.
        For Each Column As DataColumn In RS.Columns
            Select Case Column.Caption
                Case "DevID" : DevID = RS.Rows(0)(Column.ColumnName)
                Case "FinancYear" : FinancYear = RS.Rows(0)(Column.ColumnName)
                Case "ReceiveNo" : ReciveNo = RS.Rows(0)(Column.ColumnName)
            End Select
        Next

        ' -1 marks a value that was not found. If any of the three captions is absent, nothing
        ' happens.
        If DevID <> -1 And FinancYear <> -1 And ReciveNo <> -1 Then
            ' Val turns the year text into a number before comparing. For example, a stored "1402"
            ' equals a FinancYear of 1402, so the check passes.
            If FinancYear <> Val(objYear.Financyear) Then
                Dim _msg As String = "ركورد انتخاب شده مربوط به سال جاري نمي باشد."
                Dim _MsgBoxStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                Call Message.Msg(_msg, _MsgBoxStyle)
                Exit Sub
            End If
            ' Fetches the R_Device rows whose DevID matches. Only the first row returned is used
            ' below.
            Dim RS1 As DataTable = SQLLib.UseX("R_Device", "DevID = " & DevID, Nothing, "", 0, 200, False, 3600)
            ' RPCode is held in a Byte, so any value outside 0 to 255 raises an error and goes to
            ' End_Renamed.
            Dim i As Byte = RS1.Rows(0)("RPCode")
            Dim j As Short = RS1.Rows(0)("DevType")
            outcall(i, j, DevID, FinancYear, ReciveNo)

            RS1.Rows(0)("DevType") = j
            RS1.Rows(0)("RPCode") = i
        End If


        Exit Sub
End_Renamed:
    End Sub

End Class
End Namespace
