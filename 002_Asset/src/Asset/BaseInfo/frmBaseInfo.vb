' Maintains lookup lists: a combo picks a category (indexes 0 to 7), the list box is rebound to
' that category's table, and Add, Save, Cancel and Delete insert or remove entries through one
' shared Operation instance. Access rights are read once in the constructor and gate reading,
' writing and deleting. Adding is a two-step mode: Add enables the name box and the Save and
' Cancel buttons, and Save or Cancel leaves that mode. After each insert or delete the list is
' rebuilt by calling the selection handler directly.
Imports JMPUB
Imports JMPUB.Pub1
Imports DevExpress.XtraEditors

Namespace Asset.BaseInfo
Public Class frmBaseInfo
    Dim oper As New BaseClass.Operation
    ''' <summary>
    ''' Filled once in the constructor and checked by Add, Save, Delete and Load, so rights changed
    ''' elsewhere are only seen when the form is created again.
    ''' </summary>
    Dim UserAcR As typAccess

    Public Sub New()
        InitializeComponent()

        UserAcR = AccessRight(0, 0, 700)

        ' Called directly with Nothing arguments to bind the list for the combo's initial index;
        ' the handler never reads its arguments, so this is enough.
        TypeCmb_SelectedIndexChanged(Nothing, Nothing)
        BTNSave.Enabled = False
        BTNCancel.Enabled = False
        TXTName.Enabled = False
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNExit.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNAdd.Click
        If UserAcR.IsWrite = False Then Exit Sub
        BTNSave.Enabled = True
        BTNCancel.Enabled = True
        TXTName.Enabled = True
        TXTName.Text = ""
        BTNAdd.Enabled = False
        TXTName.Focus()

        ' Only index 0 needs a unit. The unit lookup is rebound from the Jldw table on every Add,
        ' with value and display both on the jldw column, and ItemIndex 0 preselects the first
        ' unit.
        If TypeCmb.SelectedIndex = 0 Then
            Cmbdw.Properties.DataSource = oper.GetDataSetBaseJldw().Tables(0).DefaultView
            Cmbdw.Properties.ValueMember = "jldw"
            Cmbdw.Properties.DisplayMember = "jldw"
            Cmbdw.ItemIndex = 0
            Cmbdw.Properties.Columns.Clear()
            Cmbdw.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("jldw", ""))
            Cmbdw.Visible = True
            lbldw.Visible = True

        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNSave.Click
        If UserAcR.IsWrite = False Then Exit Sub
        ' An empty name is refused but edit mode stays active, so the user can type and press Save
        ' again.
        If TXTName.Text = "" Then
            MessageBox.Show("! اضافه کردن مورد جدید نباید بدون اطلاعات باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TXTName.Focus()
            Exit Sub
        End If

        Select Case TypeCmb.SelectedIndex
            Case 0
                ' Leaving here also keeps edit mode open; in Visual Basic a Nothing value compares
                ' equal to "", so an unset unit is caught too.
                If Cmbdw.EditValue = "" Then
                    MsgBox("لطفا یک واحد را برای کالای خود انتخاب کنید")
                    Exit Sub
                End If
                oper.AssetGoodInsert(TXTName.Text, Cmbdw.EditValue, Nothing)
            Case 1
                oper.InsertBaseZjfs(TXTName.Text)
            Case 3

                oper.InsertBaseSyqk(TXTName.Text)
            Case 4
                oper.InsertBaseCfdd(TXTName.Text)

            Case 5
                oper.InsertBaseBgry(TXTName.Text)
            Case 6
                oper.InsertBaseJldw(TXTName.Text)
            Case 7
                oper.InsertBaseQlfs(TXTName.Text)
            ' Index 2 has no insert branch and lands here; after the message the code still
            ' continues below and resets the buttons as if a save had happened.
            Case Else
                MessageBox.Show("برای این سرفصل مورد جدید قایل تعریف نیست!", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
        ' Leave edit mode, hide the unit picker that Add shows only for index 0, then rebind so a
        ' new row shows up in the list.
        BTNAdd.Enabled = True
        BTNSave.Enabled = False
        BTNCancel.Enabled = False
        TXTName.Text = ""
        TXTName.Enabled = False

        Cmbdw.Visible = False
        lbldw.Visible = False

        TypeCmb_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Cancel checks no rights because it only resets controls and writes nothing.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCancel.Click

        BTNAdd.Enabled = True
        BTNCancel.Enabled = False
        BTNSave.Enabled = False
        TXTName.Text = ""
        TXTName.Enabled = False
        Cmbdw.Visible = False
        lbldw.Visible = False

    End Sub

    ''' <summary>
    ''' Rebinds LbName to the table for the selected index. ValueMember is set to ID after the
    ''' source in every case; an index outside 0 to 7 keeps the previous source.
    ''' </summary>
    Private Sub TypeCmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeCmb.SelectedIndexChanged
        Select Case TypeCmb.SelectedIndex
            Case 0
                LbName.DataSource = oper.GetDataSetBaseZcmc().Tables(0).DefaultView
                LbName.DisplayMember = "zcmc"
            Case 1
                LbName.DataSource = oper.GetDataSetBaseZjfs().Tables(0).DefaultView
                LbName.DisplayMember = "zjfs"
            Case 2
                LbName.DataSource = oper.GetDataSetBaseSybm().Tables(0).DefaultView
                LbName.DisplayMember = "sybm"
            Case 3
                LbName.DataSource = oper.GetDataSetBaseSyqk().Tables(0).DefaultView
                LbName.DisplayMember = "syqk"
            Case 4
                LbName.DataSource = oper.GetDataSetBaseCfdd().Tables(0).DefaultView
                LbName.DisplayMember = "cfdd"
            Case 5
                LbName.DataSource = oper.GetDataSetBaseBgry().Tables(0).DefaultView
                LbName.DisplayMember = "bgry"
            Case 6
                LbName.DataSource = oper.GetDataSetBaseJldw().Tables(0).DefaultView
                LbName.DisplayMember = "jldw"
            Case 7
                LbName.DataSource = oper.GetDataSetBaseQlfs().Tables(0).DefaultView
                LbName.DisplayMember = "qlfs"
        End Select
        LbName.ValueMember = "ID"
    End Sub

    Private Sub BTNDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNDel.Click
        If UserAcR.IsDel = False Then Exit Sub
        ' Nothing selected, for example on an empty list, means there is nothing to delete.
        If LbName.SelectedValue Is Nothing Then Exit Sub

        ' For index 3 the first two rows by list position are protected, so SelectedIndex 1 is
        ' refused whatever its ID is.
        If TypeCmb.SelectedIndex = 3 And (LbName.SelectedIndex = 0 Or LbName.SelectedIndex = 1) Then
            MsgBox("این مقادیر بصورت ثابت در نرم افزار استفاده می شوند و قابل تغییر نیستند!")
            Exit Sub
        End If

        If MsgBox("آیا مایل به حذف این مقدار می باشید؟", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            Select Case TypeCmb.SelectedIndex
                Case 0
                    ' SelectedValue holds the ID column set in the selection handler and is passed
                    ' as text.
                    oper.DeleteBaseZcmc(LbName.SelectedValue.ToString)
                Case 1
                    oper.DeleteBaseZjfs(LbName.SelectedValue.ToString)
                Case 2
                    oper.DeleteBaseSybm(LbName.SelectedValue.ToString)
                Case 3
                    oper.DeleteBaseSyqk(LbName.SelectedValue.ToString)
                Case 4
                    oper.DeleteBaseCfdd(LbName.SelectedValue.ToString)
                Case 5
                    oper.DeleteBaseBgry(LbName.SelectedValue.ToString)
                Case 6
                    oper.DeleteBaseJldw(LbName.SelectedValue.ToString)
                Case 7
                    oper.DeleteBaseQlfs(LbName.SelectedValue.ToString)
            End Select

            BTNAdd.Enabled = True
            BTNSave.Enabled = False
            BTNCancel.Enabled = False

            ' Rebind so the deleted row disappears.
            TypeCmb_SelectedIndexChanged(sender, e)
        End If
    End Sub


    Private Sub frmBaseInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without read rights the form closes as soon as it loads.
        If UserAcR.IsRead = False Then Me.Close()
    End Sub
End Class
End Namespace
