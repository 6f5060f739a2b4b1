' Collects the fields of one new record on a form, validates them and inserts them through
' BaseClass.Operation. On load, access right 702 is read, every lookup is bound from oper, and the
' depreciation-method state is applied. While the user edits, several handlers keep fields in
' step: txtdj, txtSL and txtLjzj drive the derived values in txtyz and txtJZ; txtGjbh and CmbMC
' fill each other; cmbZclb supplies rate defaults; CMBZJFF decides which rate box is editable.
' btnSave_Click rechecks these rules, builds a cZcMain, inserts it, mirrors the tax flag onto the
' Good row and closes the form.
Option Explicit On

Namespace Asset.Equipment
Public Class frmEquipmentInsert
    ''' <summary>
    ''' Shared data-access object used by every lookup, existence check, number generator and the
    ''' final insert.
    ''' </summary>
    Dim oper As New BaseClass.Operation
    ''' <summary>
    ''' Rights for entry 702, filled in Load; IsRead gates opening the form and IsWrite gates
    ''' saving.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess

    Public Enum EnumAssetDocType
        AssetInvDoc = 0
        AssetNoInvDoc = 1
    End Enum
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Binds each lookup to the default view of the first table its oper query returns, with the
    ''' same column as both value and display member. Every lookup except cmbSyqk preselects its
    ''' first row. cmbSyqk starts empty here and Load later sets it to index 1. The column lists are
    ''' rebuilt so only the named columns show in the drop-down.
    ''' </summary>
    Private Sub BindComboBox()
        cmbBgry.Properties.DataSource = oper.GetDataSetBaseBgry.Tables(0).DefaultView
        cmbBgry.Properties.ValueMember = "bgry"
        cmbBgry.Properties.DisplayMember = "bgry"
        cmbBgry.ItemIndex = 0
        cmbBgry.Properties.Columns.Clear()
        cmbBgry.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("bgry", "شرح"))

        cmbCfdd.Properties.DataSource = oper.GetDataSetBaseCfdd.Tables(0).DefaultView
        cmbCfdd.Properties.ValueMember = "cfdd"
        cmbCfdd.Properties.DisplayMember = "cfdd"
        cmbCfdd.ItemIndex = 0
        cmbCfdd.Properties.Columns.Clear()
        cmbCfdd.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("cfdd", ""))

        CmbMC.Properties.DataSource = oper.GetDataSetBaseZcmc.Tables(0).DefaultView
        CmbMC.Properties.ValueMember = "zcmc"
        CmbMC.Properties.DisplayMember = "zcmc"
        CmbMC.ItemIndex = 0
        CmbMC.Properties.Columns.Clear()
        ' CmbMC alone shows a narrow ID column beside the name. CmbMC_EditValueChanged reads the
        ' first column of the selected row back into txtGjbh.
        CmbMC.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", 5, "کد"))
        CmbMC.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("zcmc", "شرح"))

        cmbSybm.Properties.DataSource = oper.GetDataSetBaseSybm.Tables(0).DefaultView
        cmbSybm.Properties.ValueMember = "sybm"
        cmbSybm.Properties.DisplayMember = "sybm"
        cmbSybm.ItemIndex = 0
        cmbSybm.Properties.Columns.Clear()
        cmbSybm.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("sybm", ""))

        cmbSyqk.Properties.DataSource = oper.GetDataSetBaseSyqk.Tables(0).DefaultView
        cmbSyqk.Properties.ValueMember = "syqk"
        cmbSyqk.Properties.DisplayMember = "syqk"
        cmbSyqk.ItemIndex = -1
        cmbSyqk.Properties.Columns.Clear()
        cmbSyqk.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("syqk", ""))

        cmbZclb.Properties.DataSource = oper.GetDataSetBaseZclb.Tables(0).DefaultView
        cmbZclb.Properties.ValueMember = "zclb"
        cmbZclb.Properties.DisplayMember = "zclb"
        cmbZclb.ItemIndex = 0
        cmbZclb.Properties.Columns.Clear()
        cmbZclb.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("zclb", ""))

        cmbZjfs.Properties.DataSource = oper.GetDataSetBaseZjfs.Tables(0).DefaultView
        cmbZjfs.Properties.ValueMember = "zjfs"
        cmbZjfs.Properties.DisplayMember = "zjfs"
        cmbZjfs.ItemIndex = 0
        cmbZjfs.Properties.Columns.Clear()
        cmbZjfs.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("zjfs", ""))

        Cmbdw.Properties.DataSource = oper.GetDataSetBaseJldw.Tables(0).DefaultView
        Cmbdw.Properties.ValueMember = "jldw"
        Cmbdw.Properties.DisplayMember = "jldw"
        Cmbdw.ItemIndex = 0
        Cmbdw.Properties.Columns.Clear()
        Cmbdw.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("jldw", ""))

        ' The entry date defaults to the shared current date and is saved as Login.
        dtpLogin.Text = JMPUB.Pub1.curDate

    End Sub




    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNExit.Click
        Me.Close()
    End Sub

#Region "Save_Record_Event"

    ''' <summary>
    ''' Each check stops at the first failure and focuses the offending control, so later checks can
    ''' assume earlier ones passed. Without write access the click does nothing unless the developer
    ''' flag is set.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNSave.Click
        If Not UserAcR.IsWrite And Not JMPUB.Pub1.mvarDeveloperFlag Then Exit Sub
        errText.Clear()
        If CMBZJFF.Text = "" Then
            errText.SetError(Me.CMBZJFF, "لطفا روش محاسبه استهلاک مشخص گردد!")
            CMBZJFF.Focus()
            Exit Sub
        End If
        If txtBH.Text.Trim = "" Then
            MsgBox("شماره پلاک را وارد نمایید", , "اخطار")
            txtBH.Focus()
            Exit Sub
        End If
        ' Rejects a number that already exists, so an insert never duplicates it.
        If oper.CheckExistanceZC(txtBH.Text) = True Then
            MsgBox("شماره پلاک تکراری می باشد", , "اخطار")
            txtBH.Focus()
            Exit Sub
        End If

        ' A goods code is optional, but when one is typed it must already exist.
        If oper.CheckExistanceGood(txtGjbh.Text) = False And Trim(txtGjbh.Text) <> "" Then
            errText.SetError(Me.CMBZJFF, "لطفا روش محاسبه استهلاک مشخص گردد!")
            txtGjbh.Focus()
            Exit Sub
        End If
        ' These two checks match cmbZjff_SelectedIndexChanged: method 2 uses only TxtJczl and
        ' method 1 uses only TxtNx, so the active rate must be nonzero.
        If CMBZJFF.SelectedIndex = 2 And Val(TxtJczl.Text) = 0 Then
            errText.SetError(Me.TxtJczl, "لطفا نرخ استهلاک با توجه به روش نزولی وارد گردد!")
            CMBZJFF.Focus()
            Exit Sub
        End If
        If CMBZJFF.SelectedIndex = 1 And Val(TxtNx.Text) = 0 Then
            errText.SetError(Me.TxtNx, "لطفا نرخ استهلاک با توجه به روش خط مستقیم وارد گردد!")
            CMBZJFF.Focus()
            Exit Sub
        End If
        If CmbMC.ItemIndex = -1 Or Trim(CmbMC.Text) = "" Then
            errText.SetError(Me.CmbMC, "لطفا نام دارایی وارد گردد!")
            CmbMC.Focus()
            Exit Sub
        End If
        If JMPUB.DateConvert.DtoN(dtpCcrq.Text) <= 0 Then
            errText.SetError(Me.dtpCcrq, "لطفا تاریخ خرید صحیح وارد گردد!")
            dtpCcrq.Focus()
            Exit Sub
        End If

        ' The start-of-use date is required only when cmbSyqk holds this one status text; for any
        ' other status a blank or invalid date passes.
        If JMPUB.DateConvert.DtoN(dtpRzrq.Text) <= 0 And cmbSyqk.Text = "استفاده شده" Then
            errText.SetError(Me.dtpRzrq, "لطفا تاریخ بهره برداری صحیح وارد گردد!")
            dtpRzrq.Focus()
            Exit Sub
        End If

        ' Both values must be strictly positive, so a zero price or a zero remaining value blocks
        ' saving. Val reads an empty box as 0, so Load's blanking of these boxes forces them to be
        ' filled.
        If Val(txtyz.Text) <= 0 Or Val(txtJZ.Text) <= 0 Then
            errText.SetError(Me.txtyz, "قیمت خرید و ارزش دارایی نمی تواند منفی شود!")
            txtyz.Focus()
            Exit Sub
        End If


        Dim AssetInfo As New BaseClass.cZcMain
        AssetInfo.BH = txtBH.Text
        AssetInfo.MC = CmbMC.Text
        AssetInfo.XH = txtXH.Text
        AssetInfo.Zclb = cmbZclb.Text
        AssetInfo.Xxpz = txtXxpz.Text
        AssetInfo.Gjbh = txtGjbh.Text
        AssetInfo.Sccj = txtSccj.Text
        AssetInfo.SccjDesc = txtSccjDesc.Text
        AssetInfo.Ccrq = dtpCcrq.Text
        AssetInfo.Zjfs = cmbZjfs.Text
        AssetInfo.Sybm = cmbSybm.Text
        AssetInfo.Syqk = cmbSyqk.Text
        AssetInfo.Cfdd = cmbCfdd.Text
        AssetInfo.Bgry = cmbBgry.Text
        AssetInfo.Rzrq = dtpRzrq.Text
        AssetInfo.SL = Int(Val(txtSL.Text))
        AssetInfo.DW = Cmbdw.Text
        AssetInfo.DJ = Val(txtdj.Text)
        AssetInfo.YZ = Val(txtyz.Text)
        AssetInfo.Ljzj = Val(txtLjzj.Text)

        AssetInfo.JZ = CDbl(txtJZ.Text)
        AssetInfo.Jczl = Val(TxtJczl.Text)
        AssetInfo.Zjff = CMBZJFF.Text
        AssetInfo.Nx = Int(Val(TxtNx.Text))
        AssetInfo.Login = dtpLogin.Text
        AssetInfo.Loginer = txtLoginer.Text
        AssetInfo.DetailCode = TXTPerson.Text
        AssetInfo.DetailCodedesc = TXTPersonDesc.Text
        AssetInfo.DetailCodedesc = TXTPersonDesc.Text
        ' The tax check box is stored as 1 or 0 and also written to the Good row below.
        AssetInfo.Tax = IIf(CheckEditTax.Checked = True, 1, 0)


        Dim dbres As Integer = oper.InsertZcMain(AssetInfo)

        ' The Good row's Standard column is updated only when the goods code is numeric, so a
        ' blank code skips the update.
        If IsNumeric(AssetInfo.Gjbh) Then
            JMPUB.SQLLib.ExecuteX(String.Format("Update Good Set Standard = {0} where GoodCode='{1}'", IIf(CheckEditTax.Checked = True, 1, 0), txtGjbh.Text), False, 200, False, True, 0, Nothing)
        End If

        ' The button is disabled before the message box shows, so it cannot be clicked again
        ' before the form closes.
        BTNSave.Enabled = False

        MessageBox.Show("ذخیره دارایی با موفقیت انجام شد!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns Enter into a focus move through JMPUB.Tools.MoveHandle. It returns early when a
    ''' classic FlexGrid or one of its children has focus, so Enter keeps its grid behaviour there.
    ''' </summary>
    Private Sub frmEquipmentInsert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short
        Dim Shift As Short
        If Me.ActiveControl.Parent.GetType Is GetType(C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) Or Me.ActiveControl.GetType Is GetType(C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            KeyCode = e.KeyCode
            JMPUB.Tools.MoveHandle(KeyCode)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' When read access is missing the form closes, but the rest of this handler still runs first.
    ''' </summary>
    Private Sub frmEquipmentInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 702)
        If Not UserAcR.IsRead And Not JMPUB.Pub1.mvarDeveloperFlag Then
            Me.Close()
        End If
        BindComboBox()
        ' Called with Nothing arguments to apply the enable and zero rules for the method that is
        ' initially selected.
        cmbZjff_SelectedIndexChanged(Nothing, Nothing)
        txtLoginer.Text = Trim(JMPUB.Pub1.MyUserName)
        cmbSyqk.ItemIndex = 1
        ' Blank masked date; DtoN on it fails the check on save only when the status requires the
        ' date.
        dtpRzrq.Text = "____/__/__"
        txtJZ.Text = ""
        txtyz.Text = ""

        cmbSyqk.Enabled = True
        dtpRzrq.Enabled = True
        ' The description is never typed; it is filled by the F2 search or on leaving txtSccj.
        txtSccjDesc.Enabled = False
        cmbSybm.Enabled = True
        cmbCfdd.Enabled = True
        txtGjbh.Enabled = True
        CmbMC.Enabled = True
        txtSccj.Enabled = True
        cmbZclb.Enabled = True
        cmbZjfs.Enabled = True
        cmbBgry.Enabled = True
        txtSL.Enabled = True
        CMBZJFF.Enabled = True
        txtdj.Enabled = True
        txtyz.Enabled = True
        txtLjzj.Enabled = True

    End Sub

#Region "Create BH"
    ''' <summary>
    ''' Returns the value GetDataSetZCMax reports for the cost center, as a string. When that query
    ''' has no row, it falls back to firstNO from the default-number table. It returns "" if that
    ''' table is also empty.
    ''' </summary>
    Private Function Create_Bh(ByVal sybm As String) As String

        Create_Bh = ""
        Dim ZCMax As DataSet = oper.GetDataSetZCMax(sybm)

        If ZCMax.Tables(0).Rows.Count = 0 Then
            Dim ZCDefault As DataSet = oper.GetDataSetBaseDefaultNO
            If ZCDefault.Tables(0).Rows.Count > 0 Then Create_Bh = ZCDefault.Tables(0).Rows(0).Item("firstNO").ToString
        Else
            Create_Bh = ZCMax.Tables(0).Rows(0).Item("maxbh").ToString
        End If


    End Function
#End Region

#Region "Goods_Handling"
    ''' <summary>
    ''' F2 opens the goods search. A temporary TextBox receives the second output, and its text is
    ''' copied into CmbMC before the box is disposed.
    ''' </summary>
    Private Sub txtGjbh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGjbh.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Dim txtDestData As New TextBox
            Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.SrchDasteAsnaf, txtGjbh, txtDestData, CType(1, JMPUB.Pub1.CallTypeEnum), "", CType(0, JMPUB.Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
            CmbMC.Text = txtDestData.Text
            txtDestData.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Typing a known goods code selects its name in CmbMC, and an unknown code clears CmbMC. A
    ''' blank code leaves CmbMC as it is.
    ''' </summary>
    Private Sub txtGjbh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGjbh.TextChanged
        If txtGjbh.Text.Trim <> "" Then
            Dim RetGoodN As String = RetGoodName(txtGjbh.Text)
            If RetGoodN <> "" Then
                CmbMC.EditValue = RetGoodName(txtGjbh.Text)
            Else
                CmbMC.EditValue = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single quotes are doubled and the literal is N-prefixed, so a code like O'1 becomes N'O''1'.
    ''' It returns "" for a blank code or when no row matches.
    ''' </summary>
    Public Function RetGoodName(ByRef GoodCode As String) As String
        Dim sqlstring As String
        If Trim(GoodCode) <> "" Then
            sqlstring = "Select  GoodName from Good where GoodCode = N'" & GoodCode.Replace("'", "''") & "'"
            Dim dt As DataTable = JMPUB.SQLLib.SelectX(sqlstring, Nothing, "", True, 0, 200, False, False, 3600)
            If dt.Rows.Count > 0 Then
                Return CStr(dt.Rows(0).Item("GoodName"))
            Else
                Return ""
            End If

        Else
            Return ""
        End If

    End Function

#End Region

#Region "Person_Handling"
    ''' <summary>
    ''' F2 opens the account search, which writes the code to txtSccj and its description to
    ''' txtSccjDesc.
    ''' </summary>
    Private Sub txtSccj_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSccj.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.F2 Then
            Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.SrchAllAct, txtSccj, txtSccjDesc, CType(1, JMPUB.Pub1.CallTypeEnum), "", CType(0, JMPUB.Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the description from the typed code when focus leaves. A code of "0" always ends
    ''' with an empty description.
    ''' </summary>
    Private Sub txtSccj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSccj.Leave
        Call JMPUB.Tools.RetDetailAcc(txtSccj.Text, txtSccjDesc.Text)
        If txtSccj.Text = "0" Then txtSccjDesc.Text = ""
    End Sub
#End Region

#Region "Price_Handling"
    ''' <summary>
    ''' txtyz = unit price × quantity, and txtJZ = txtyz − txtLjzj. For example, 1500 × 3 = 4500,
    ''' then 4500 − 500 = 4000. Commas are stripped from txtyz before the subtraction because Val
    ''' stops reading at the first comma.
    ''' </summary>
    Private Sub Calc_Value()
        txtyz.Text = Val(txtdj.EditValue) * Val(txtSL.EditValue)
        txtJZ.Text = Val(txtyz.Text.Replace(",", "")) - Val(txtLjzj.EditValue)
    End Sub
    ''' <summary>
    ''' This handler and the next two recompute the values whenever any of the three inputs changes.
    ''' </summary>
    Private Sub txtdj_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdj.EditValueChanged
        Calc_Value()
    End Sub
    Private Sub txtSL_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.EditValueChanged
        Calc_Value()
    End Sub
    Private Sub txtLjzj_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLjzj.TextChanged
        Calc_Value()
    End Sub

    ''' <summary>
    ''' Copies the first column of the selected lookup row into txtGjbh. That in turn fires
    ''' txtGjbh_TextChanged, so the code and the name stay paired.
    ''' </summary>
    Private Sub CmbMC_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMC.EditValueChanged
        If CmbMC.EditValue.ToString <> "" Then
            Dim drv As DataRowView = CmbMC.GetSelectedDataRow
            Dim dtr As DataRow
            dtr = drv.Row
            txtGjbh.Text = dtr.Item(0).ToString
        End If

    End Sub
#End Region

#Region "Class_Handling"
    ''' <summary>
    ''' Loads the class row for the chosen text. When its firstID is neither -1 nor 0, that row's
    ''' jczl, nx and zjff become defaults, and empty values become "0". When firstID is -1 or 0, the
    ''' current fields are left unchanged. When no row exists, both rates reset to 0 and method
    ''' index 0 is selected.
    ''' </summary>
    Private Sub cmbZclb_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZclb.EditValueChanged
        Dim tmpZclbId As DataSet = oper.GetDataSetBaseZclb(cmbZclb.Text)

        If tmpZclbId.Tables(0).Rows.Count > 0 Then
            If tmpZclbId.Tables(0).Rows(0).Item("firstID").ToString <> "-1" AndAlso tmpZclbId.Tables(0).Rows(0).Item("firstID").ToString <> "0" Then
                TxtJczl.Text = IIf(JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("jczl").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("jczl").ToString, "0"))
                TxtNx.Text = IIf(JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("nx").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("nx").ToString, "0"))
                CMBZJFF.EditValue = IIf(JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("Zjff").ToString, "0") = "", "0", JMPUB.Tools.NullCheck(tmpZclbId.Tables(0).Rows(0).Item("zjff").ToString, "0"))
            End If
        Else
            TxtJczl.Text = "0"
            TxtNx.Text = "0"
            CMBZJFF.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Index -1 or 0 disables and zeroes both rates; 1 enables only TxtNx; 2 enables only TxtJczl.
    ''' The inactive box is always zeroed, so a stale rate is never saved with the wrong method.
    ''' </summary>
    Private Sub cmbZjff_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMBZJFF.SelectedIndexChanged
        If CMBZJFF.SelectedIndex = -1 Then
            TxtNx.Enabled = False
            TxtJczl.Enabled = False
            TxtNx.Text = "0"
            TxtJczl.Text = "0"
        ElseIf CMBZJFF.SelectedIndex = 0 Then
            TxtNx.Enabled = False
            TxtJczl.Enabled = False
            TxtNx.Text = "0"
            TxtJczl.Text = "0"
        ElseIf CMBZJFF.SelectedIndex = 1 Then
            TxtNx.Enabled = True
            TxtJczl.Enabled = False
            TxtJczl.Text = "0"
        ElseIf CMBZJFF.SelectedIndex = 2 Then
            TxtNx.Enabled = False
            TxtNx.Text = "0"
            TxtJczl.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Generating a number needs a cost-center value and non-blank class and cost-center texts;
    ''' otherwise txtBH is cleared or left for the user. The cost center's EditValue, not its text,
    ''' is passed to Create_Bh.
    ''' </summary>
    Private Sub BTNTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNTag.Click
        If cmbSybm.EditValue Is Nothing Then
            MsgBox("مرکز هزینه مشخص گردد")
            cmbSybm.Focus()
        Else
            If cmbZclb.Text.Trim = "" Or cmbSybm.Text.Trim = "" Then
                txtBH.Text = ""
                MsgBox("برای ساخت پلاک جدید هم مرکز و هم طبقه دارایی ابتدا باید مشخص گردد")
            Else
                txtBH.Text = Create_Bh(cmbSybm.EditValue.ToString)
            End If

        End If
    End Sub

#End Region

    Private Sub txtSccj_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSccj.EditValueChanged

    End Sub

#Region "TXTPerson_Handling"

    Private Sub TXTPerson_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTPerson.EditValueChanged
    End Sub

    ''' <summary>
    ''' F2 opens the account search and writes the code and description into TXTPerson and
    ''' TXTPersonDesc, which are saved as DetailCode and DetailCodedesc.
    ''' </summary>
    Private Sub TXTPerson_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXTPerson.KeyDown
        Dim KeyCode As Short = e.KeyCode
        If KeyCode = Keys.F2 Then
            Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.SrchAllAct, TXTPerson, TXTPersonDesc, CType(1, JMPUB.Pub1.CallTypeEnum), "", CType(0, JMPUB.Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub


    ''' <summary>
    ''' Same rule as txtSccj_Leave: the description is refreshed from the code, and "0" empties it.
    ''' </summary>
    Private Sub TXTPerson_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTPerson.Leave
        Call JMPUB.Tools.RetDetailAcc(TXTPerson.Text, TXTPersonDesc.Text)
        If TXTPerson.Text = "0" Then TXTPersonDesc.Text = ""
    End Sub

#End Region

    ''' <summary>
    ''' Any change of cost center clears txtBH, so a number generated for the previous cost center
    ''' is not kept. The user must press BTNTag again or type a new number.
    ''' </summary>
    Private Sub cmbSybm_TextChanged(sender As Object, e As EventArgs) Handles cmbSybm.TextChanged
        If cmbSybm.EditValue Is Nothing Then
            MsgBox("مرکز هزینه مشخص گردد")
            cmbSybm.Focus()
        Else
            txtBH.Text = ""
        End If
    End Sub
End Class
End Namespace
