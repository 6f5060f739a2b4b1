' Loads a stored goods receipt or delivery voucher into the form and keeps the header controls in
' step with the user's choices. Pressing Enter in the voucher-number box reads the header row by
' type, financial year, number and inventory, and keeps its key in idRD. fillDocNo and the
' base-reference query then read by that idRD before the grid is cleared and reloaded. The type
' combo and the load path both run DcmTypeNoValid and record oldTypeNo. GoodDubl shades grid rows
' that share a goods code.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports System.IO.Ports
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.Utils

Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports DevExpress.XtraGrid.Views.Base
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Drawing2D

Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fraMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents TileViewColumn0 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents txtGoodCode As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents TlbBatchGen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents CmdSel As System.Windows.Forms.Button
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand

    Private IsInitializing As Boolean 'Correct when in Environment.

    Private StartDate As Short
    Private EndDate As Short
    Private OldValue As String

    Private TypeGroupsFlag As Boolean
    Private TypeGroupBaseRetrieveFlag As Boolean
    Private ProdInfoFlag As Boolean
    Private goodChange As Boolean
    Private StockCheckFlag As Boolean ' used for is stock lower than 0 or equal

    Private RSTypeGroups As DataTable

    ''' <summary>
    ''' Grid column positions run from 1 to 29, leaving column 0 unused by these constants; colLen
    ''' is 30, one past the last position.
    ''' </summary>
    Private Const colBaseTypeNo As Short = 1
    Private Const colBaseYear As Short = 2
    Private Const colRDBaseNo As Short = 3
    Private Const colBaseItemRow As Short = 4
    Private Const colGoodCode As Short = 5
    Private Const colGoodName As Short = 6
    Private Const colBatchNo As Short = 7
    Private Const colBatchyear As Short = 8
    Private Const colbatchDsc As Short = 9
    Private Const colStock As Short = 10
    Private Const colSecondAmount As Short = 11
    Private Const colSecondUnitName As Short = 12
    Private Const colAmount As Short = 13
    Private Const colUnitName As Short = 14
    Private Const colFee As Short = 15
    Private Const colPrice As Short = 16
    Private Const colUnitRatio As Short = 17
    Private Const colProdGoodCode As Short = 18
    Private Const colProdBatchNo As Short = 19
    Private Const colProdBatchYear As Short = 20
    Private Const colLcnCode As Short = 21
    Private Const colLcnCodeChap As Short = 22
    Private Const colRowDesc As Short = 23
    Private Const colBaseItemID As Short = 24
    Private Const colItemRow As Short = 25
    Private Const colIDBaseRD As Short = 26
    Private Const colGoodSubsString As Short = 27
    Private Const colMainGoodCode As Short = 28
    Private Const colLcnID As Short = 29
    Private Const colLen As Short = 30

    Private C_State As JMPUB.Pub1.enmScreenState
    Public varRdType As Short
    Public varCallType As JMPUB.Pub1.CallTypeEnum
    Public mainFilter As String
    Public DetailFilter As String
    Private OldRDNo As Integer

    Private idEstDoc As Integer
    Private UserAcR As JMPUB.Pub1.typAccess
    Private UserAcRRDDate As JMPUB.Pub1.typAccess

    Public tmpOutCall As Short
    ''' <summary>
    ''' Cleared after a voucher is loaded, so a freshly loaded voucher starts as unchanged.
    ''' </summary>
    Public ChangeFlag As Boolean
    Public rsCurRecDlvType As DataTable

    Private rsTemp As DataTable
    Private GoodComboList As String
    Private OldCell As String

    ''' <summary>
    ''' Transport details are filled from the loaded header row, with NULL columns read as "" for
    ''' text and 0 for Cost and Distance.
    ''' </summary>
    Public Driver As String
    Public BarNo As String
    Public Machine As String
    Public Plak As String
    Public Cost As Integer
    Public Distance As Integer
    Private visFlag As Boolean
    ''' <summary>
    ''' Holds the last type number that passed through DcmTypeNoValid, on both the combo path and
    ''' the voucher-load path.
    ''' </summary>
    Private oldTypeNo As Short

    ''' <summary>
    ''' Key of the loaded voucher header; fillDocNo and the base-reference query in mseRDNo_KeyDown
    ''' both read it, so it must be set before they run.
    ''' </summary>
    Public idRD As Integer
    Private OldGoodCode As String
    Private BaseTypeNo_ As Integer
    Private RDorBase_ As Boolean
    Private ViewMode As Boolean
    Private activefilter As Boolean
    Private PRectangle As System.Drawing.Rectangle
    Private _ItemRow As Decimal

    Private originalFormwidth As Integer
    Private originalFormCollapsed As Integer
    Dim edit As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, so this runs only for user selections.
    ''' The -1 guard stops CShort from running on a missing value.
    ''' </summary>
    Private Sub dcmTypeNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dcmTypeNo.SelectionChangeCommitted
        If dcmTypeNo.SelectedIndex = -1 Then Exit Sub
        txtTypeNo.Text = dcmTypeNo.SelectedValue
        DcmTypeNoValid(CShort(dcmTypeNo.SelectedValue))
        oldTypeNo = CShort(dcmTypeNo.SelectedValue)
    End Sub

    Private Sub cmdSaveAs_Click()
        ' Type.GetType with True throws if the type cannot be resolved rather than returning
        ' Nothing. The target form must have a public field named frmParent, or GetField returns
        ' Nothing and SetValue fails.
        Dim f As Form = Activator.CreateInstance(Type.GetType("Inv.frmGoodInOutSaveAs, Inv", True))
        f.GetType().GetField("frmParent").SetValue(f, Me)
        ' Shown modally with this form as owner, so the caller waits until the dialog closes.
        f.ShowDialog(Me)
    End Sub

    ''' <summary>Enter loads the voucher RDType + FinancYear + RDNo + InvCode: header boxes, then the rows.</summary>
    Private Sub mseRDNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mseRDNo.KeyDown
        ' Leaves unless Enter was pressed, the number box is not blank and an inventory is chosen.
        ' Val reads the leading digits, so "12a" becomes 12.
        If eventArgs.KeyCode <> Keys.Enter Or Trim(mseRDNo.Text) = "" Or dcmInvCode.SelectedIndex = -1 Then Exit Sub
        ' The parameters bind in order: @p0 type, @p1 financial year, @p2 voucher number, @p3
        ' inventory code.
        Dim rs As DataTable = DevTools.ParamSelect("SELECT * FROM GoodRecDlvH WHERE RDType = @p0 AND FinancYear = @p1 AND RDNo = @p2 AND InvCode = @p3", Nothing, varRdType, Trim(mseFinancYear.Text), CInt(Val(mseRDNo.Text)), CInt(dcmInvCode.SelectedValue))
        ' With no match the form keeps its current contents and only the message is shown.
        If rs.Rows.Count = 0 Then
            JMPUB.Message.Msg("سندي با اين شماره موجود نيست", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        With rs.Rows(0)
            idRD = .Item("idRD")
            txtInvCode.Text = dcmInvCode.SelectedValue
            ' Setting SelectedValue in code does not raise SelectionChangeCommitted. The text box,
            ' validation and oldTypeNo are therefore repeated here by hand.
            dcmTypeNo.SelectedValue = .Item("TypeNo")
            txtTypeNo.Text = .Item("TypeNo")
            DcmTypeNoValid(CShort(.Item("TypeNo")))
            oldTypeNo = .Item("TypeNo")
            mseStrDate.Text = JMPUB.Tools.NullCheck(.Item("StrDate"), "")
            txtDesc.Text = JMPUB.Tools.NullCheck(.Item("Description"), "")
            txtSerialNo.Text = Trim(JMPUB.Tools.NullCheck(.Item("SerialNo"), ""))
            txtRecDeliver.Text = JMPUB.Tools.NullCheck(.Item("RecDeliver"), "")
            txtDetailCode.Text = JMPUB.Tools.NullCheck(.Item("DetailCode"), "")
            JMPUB.Tools.RetDetailAcc(txtDetailCode.Text, txtDetailDesc.Text)
            txtPrjDetailCode.Text = JMPUB.Tools.NullCheck(.Item("PrjDetCode"), "")
            JMPUB.Tools.RetDetailAcc(txtPrjDetailCode.Text, txtPrjDetailDesc.Text)
            Driver = JMPUB.Tools.NullCheck(.Item("Driver"), "") : Machine = JMPUB.Tools.NullCheck(.Item("Machine"), "")
            Plak = JMPUB.Tools.NullCheck(.Item("Plak"), "") : BarNo = JMPUB.Tools.NullCheck(.Item("BarNo"), "")
            Distance = JMPUB.Tools.NullCheck(.Item("Distance"), 0) : Cost = JMPUB.Tools.NullCheck(.Item("Cost"), 0)
            ' Both statements after Then belong to the single-line If, so combo and text box
            ' change together or not at all.
            If TypeGroupsFlag AndAlso Not IsDBNull(.Item("TGCode")) Then cmbTypeGroups.SelectedValue = .Item("TGCode") : txtTypeGroups.Text = .Item("TGCode")
            ' The sub-type is restored only while its combo is visible; otherwise the stored value
            ' is ignored.
            If dcmSubType.Visible AndAlso Not IsDBNull(.Item("SubRDTypeNo")) Then dcmSubType.SelectedValue = .Item("SubRDTypeNo")
        End With
        ' Runs without a transaction and depends on idRD having just been set above.
        fillDocNo(Nothing)
        ' The base inventory, year and number come from a single detail row of the voucher. If
        ' there are no detail rows, the three boxes keep their earlier text.
        rs = DevTools.ParamSelect("SELECT TOP 1 BaseInv, BaseYear, BaseNo FROM GoodRecDlv WHERE idRD = @p0", Nothing, idRD)
        If rs.Rows.Count > 0 Then
            BaseInv.Text = JMPUB.Tools.NullCheck(rs.Rows(0)("BaseInv"), "")
            BaseYear.Text = JMPUB.Tools.NullCheck(rs.Rows(0)("BaseYear"), "")
            RDBaseNo.Text = JMPUB.Tools.NullCheck(rs.Rows(0)("BaseNo"), "")
        End If
        rs.Dispose()
        ' Keeps only the fixed header row so the reload starts from an empty grid.
        vsfGoodList.Rows = 1
        GetDataItems(3)
        ChangeFlag = False
        ' The state is set only after the rows are loaded and ChangeFlag is cleared.
        set_state(JMPUB.Pub1.enmScreenState.ssfterSave)
    End Sub
    Private Enum SYSTEM_ID
        SID_Acc = 3
    End Enum
    ''' <summary>Search code of detail accounts (frmDescSearch code 3).</summary>
    Private Const cdtlev As JMPUB.Pub1.enmSearchCode = 3

    ''' <summary>Voucher number of the document idRD into tempDocNo.</summary>
    Private Sub fillDocNo(ByVal Owntrans As IDbTransaction)
        ' Takes a transaction so the voucher number can be read inside a caller's open
        ' transaction; the load path passes Nothing.
        Dim rs As DataTable = DevTools.ParamSelect("SELECT TOP 1 AutoDocNo FROM GoodRecDlvV WHERE idRD = @p0", Owntrans, idRD)
        tempDocNo.Text = IIf(rs.Rows.Count = 0, "", JMPUB.Tools.NullCheck(rs.Rows(0)(0), ""))
    End Sub

    ''' <summary>Colours yellow each row whose goods code is in another row too, the others white.</summary>
    Private Sub GoodDubl()
        ' Compares every row with every other row. For codes A, B, A, rows 1 and 3 turn yellow and
        ' row 2 stays white.
        For r As Integer = vsfGoodList.FixedRows To vsfGoodList.Rows - 1
            Dim g As String = Trim(vsfGoodList.TextMatrix(r, DlvColIndex.GoodCode)), d As Boolean = False
            For c As Integer = vsfGoodList.FixedRows To vsfGoodList.Rows - 1
                ' Blank codes never count as duplicates, and a row is never compared with itself.
                If g <> "" And c <> r And Trim(vsfGoodList.TextMatrix(c, DlvColIndex.GoodCode)) = g Then d = True
            Next
            ' Only columns 1 to Cols-1 are coloured; column 0 keeps its own colour.
            vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, r, 1, r, vsfGoodList.Cols - 1) = IIf(d, Color.Yellow, Color.White)
        Next
    End Sub

    Private Sub dcmInvCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcmInvCode.TextChanged
        ' Keeps the inventory text box matching the combo, and does nothing while no item is
        ' selected.
        If dcmInvCode.SelectedIndex <> -1 Then txtInvCode.Text = CStr(dcmInvCode.SelectedValue)
    End Sub

    Private Sub mseBoxes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mseRDNo.Enter, mseFinancYear.Enter, mseStrDate.Enter
        ' Selecting the whole text on entry lets typing replace the old value instead of adding to
        ' it.
        CType(sender, MaskedTextBox).SelectAll()
    End Sub

    Private Sub DisplayError()
        ' Reads the VB Err object, so it shows a meaningful message only when called while an
        ' error is still set.
        JMPUB.Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
    End Sub
End Class
