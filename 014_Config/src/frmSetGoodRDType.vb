' Edits one GoodRDType row at a time. Each row is keyed by RDType, which the form sets to 1 or 2
' from optRDType, together with RecDlvType. Leaving the code box calls outcall, which queries that
' key pair. If the row exists, it loads it through Fill_FormRD and sets update mode; if not, it
' keeps what was typed and sets insert mode. Save and delete build SQL text from the controls
' through SqlText and SqlNumber and run it in a transaction on JMPUB.Pub1.MyCn. Check boxes enable
' and clear their dependent inputs, and each code text box is paired with a lookup combo: the
' combo's TextChanged copies its SelectedValue into the box, and the box's Validating pushes the
' typed code back into the combo.
Imports JMPUB.Tools

Friend Class frmSetGoodRDType
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Class code lookup loaded once in Load and bound to cmbRDClassCode; its TypeCode column is
    ''' the value that txtRDClassCode mirrors.
    ''' </summary>
    Dim RS_RDClassCode As DataTable
    ''' <summary>
    ''' Holds whichever list optBaseTypeClass last loaded for cmbBaseTypeNoRD; it is replaced on
    ''' every option change, so its rows always follow the checked option.
    ''' </summary>
    Dim RS_BaseTypeNo As DataTable
    ''' <summary>
    ''' Inventory lookup loaded once in Load and bound to cmbDrInvCode.
    ''' </summary>
    Dim RS_DrInvCode As DataTable
    ''' <summary>
    ''' Result of the last outcall lookup, whose first row Fill_FormRD reads. cmdDeleteRD_Click
    ''' declares its own local of the same name, so a delete does not replace this table.
    ''' </summary>
    Dim RS_Find As DataTable
    ''' <summary>
    ''' Rebuilt by Fill_cmbDlvRecType on every call and bound to cmbDlvRecType; its rows depend on
    ''' the direction options and the inventory code at that moment.
    ''' </summary>
    Dim RS_DlvRecType As DataTable
    Private str_DlvRecType As String
    ''' <summary>
    ''' Chooses INSERT or UPDATE in cmdSaveRD_Click. outcall sets it from whether the key pair
    ''' exists, cmdSimilarRD_Click sets it True, and building the insert text sets it False.
    ''' </summary>
    Private ModeInsert As Boolean

    ''' <summary>
    ''' Looks up the row for a direction code and a type code and loads it into the form when it
    ''' exists. Both keys pass through SqlNumber, except that a blank type code is sent as -1.
    ''' Neither ByRef argument is written back. TypeDesc is used only when the stored description is
    ''' blank. Example: outcall("1", "12") queries RDType = 1 and RecDlvType = 12.
    ''' </summary>
    Public Sub outcall(ByRef RDType_ As String, ByRef RecDlvType_ As String, Optional ByRef TypeDesc As String = "")

        RS_Find = JMPUB.SQLLib.SelectX("select * from GoodRDType where RDType= " & SqlNumber(RDType_) &
                                       " and RecDlvType= " & IIf(RecDlvType_ = "", -1, SqlNumber(RecDlvType_)))

        If RS_Find.Rows.Count > 0 Then
            ' Clearing first runs the check-box handlers back to their unchecked state, so
            ' dependent inputs are reset before Fill_FormRD re-enables the ones the record needs.
            Clear_FormRD()
            Fill_FormRD()
            If Trim(txtRecDlvTypeDesc.Text) = "" Then txtRecDlvTypeDesc.Text = Trim(TypeDesc)
            cmdDeleteRD.Enabled = True
            cmdSimilarRD.Enabled = True
            cmdSaveRD.Enabled = True
            ' A found row means the next save runs an UPDATE keyed by this same pair.
            ModeInsert = False
        Else
            ' No row: the typed values stay on the form, and ModeInsert makes the next save an
            ' INSERT under this code.
            cmdDeleteRD.Enabled = True
            cmdSimilarRD.Enabled = True
            ModeInsert = True
        End If
    End Sub
    ''' <summary>
    ''' Batch editing is only editable while the batch flag is checked; unchecking the flag also
    ''' unchecks BatchEdit, so the save writes 0 for both.
    ''' </summary>
    Private Sub chkBatchFlagRD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBatchFlagRD.CheckStateChanged

        If chkBatchFlagRD.CheckState = System.Windows.Forms.CheckState.Checked Then
            chkBatchEditRD.Enabled = True
        Else
            chkBatchEditRD.Enabled = False
            chkBatchEditRD.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Enables the direction options and the inventory and type inputs only while this box is
    ''' checked. Unchecking clears all of them, so the save writes DRType as Null and sends blank
    ''' codes through SqlNumber.
    ''' </summary>
    Private Sub chkBIReterive_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBIReterive.CheckStateChanged

        If chkBIReterive.CheckState = System.Windows.Forms.CheckState.Checked Then

            optReciveRD.Enabled = True
            optDeliverRD.Enabled = True
            txtDlvRecType.Enabled = True
            ' FromOle of RGB(255, 255, 255) gives white for enabled inputs; disabled inputs get
            ' the &H80000000 value instead, and every handler in this form uses the same pair.
            txtDlvRecType.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
            txtDrInvCode.Enabled = True
            txtDrInvCode.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

            cmbDlvRecType.Enabled = True
            cmbDlvRecType.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
            cmbDrInvCode.Enabled = True
            cmbDrInvCode.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

        Else
            optReciveRD.Enabled = False
            optReciveRD.Checked = False
            optDeliverRD.Enabled = False
            optDeliverRD.Checked = False

            txtDlvRecType.Enabled = False
            txtDlvRecType.BackColor = ColorTranslator.FromOle(&H80000000)
            txtDlvRecType.Text = ""

            txtDrInvCode.Enabled = False
            txtDrInvCode.BackColor = ColorTranslator.FromOle(&H80000000)
            txtDrInvCode.Text = ""

            cmbDlvRecType.Enabled = False
            cmbDlvRecType.BackColor = ColorTranslator.FromOle(&H80000000)
            cmbDlvRecType.Text = ""

            cmbDrInvCode.Enabled = False
            cmbDrInvCode.BackColor = ColorTranslator.FromOle(&H80000000)
            ' Blanking this combo's text fires cmbDrInvCode_TextChanged, which calls
            ' Fill_cmbDlvRecType and rebuilds the type list with no direction selected.
            cmbDrInvCode.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Governs the two detail combos. chkDetailNo_CheckStateChanged unchecks this box when the
    ''' detail flag goes off, which runs this branch and blanks both combos.
    ''' </summary>
    Private Sub chkBHReterive_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBHReterive.CheckStateChanged

        If chkBHReterive.CheckState = System.Windows.Forms.CheckState.Checked Then

            cmbDetailNo.Enabled = True
            cmbDetailNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
            cmbPrjDetailType.Enabled = True
            cmbPrjDetailType.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

        Else
            cmbDetailNo.Enabled = False
            cmbDetailNo.Text = ""
            cmbDetailNo.BackColor = ColorTranslator.FromOle(&H80000000)
            cmbPrjDetailType.Enabled = False
            cmbPrjDetailType.Text = ""
            cmbPrjDetailType.BackColor = ColorTranslator.FromOle(&H80000000)
        End If
    End Sub

    ''' <summary>
    ''' Checking selects the first base-type option if it was not already selected; that fires
    ''' optBaseTypeClass_CheckedChanged and loads the RDType 1 list into cmbBaseTypeNoRD. Unchecking
    ''' clears all three options, so BaseTypeClass saves as Null, and it blanks the base name and
    ''' number.
    ''' </summary>
    Private Sub chkBaseFlagRD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBaseFlagRD.CheckStateChanged

        If chkBaseFlagRD.CheckState = System.Windows.Forms.CheckState.Checked Then


            optBaseTypeClass(0).Enabled = True
            optBaseTypeClass(0).Checked = True
            optBaseTypeClass(1).Enabled = True
            optBaseTypeClass(2).Enabled = True
            txtBaseNameRD.Enabled = True
            txtBaseNameRD.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
            txtBaseTypeNoRD.Enabled = True
            txtBaseTypeNoRD.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

            cmbBaseTypeNoRD.Enabled = True
            cmbBaseTypeNoRD.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

        Else
            optBaseTypeClass(0).Enabled = False
            optBaseTypeClass(0).Checked = False
            optBaseTypeClass(1).Enabled = False
            optBaseTypeClass(1).Checked = False
            optBaseTypeClass(2).Enabled = False
            optBaseTypeClass(2).Checked = False
            txtBaseNameRD.Enabled = False
            txtBaseNameRD.BackColor = ColorTranslator.FromOle(&H80000000)
            txtBaseNameRD.Text = ""
            txtBaseTypeNoRD.Enabled = False
            txtBaseTypeNoRD.BackColor = ColorTranslator.FromOle(&H80000000)
            txtBaseTypeNoRD.Text = ""
            cmbBaseTypeNoRD.Enabled = False
            cmbBaseTypeNoRD.BackColor = ColorTranslator.FromOle(&H80000000)
            cmbBaseTypeNoRD.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter (character 13) is turned into a Tab keystroke, so pressing it moves to the next
    ''' control; the other KeyPress handlers below repeat this pattern. KeyChar is written back
    ''' unchanged, and Handled is set only for a null character, so other keys keep their normal
    ''' effect.
    ''' </summary>
    Private Sub chkBackFlag_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkBackFlag.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Turning the detail flag off also unchecks chkPrjDetailType and chkBHReterive, whose own
    ''' handlers clear the project detail name and both detail combos. While the flag is unchecked,
    ''' the save writes DetailNo as Null.
    ''' </summary>
    Private Sub chkDetailNo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDetailNo.CheckStateChanged

        If chkDetailNo.CheckState = System.Windows.Forms.CheckState.Checked Then
            chkPrjDetailType.Enabled = True
            txtDetailName.Enabled = True
            txtDetailName.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
            chkBHReterive.Enabled = True

        Else
            chkPrjDetailType.Enabled = False
            chkPrjDetailType.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtDetailName.Enabled = False
            txtDetailName.Text = ""
            txtDetailName.BackColor = ColorTranslator.FromOle(&H80000000)
            txtPrjDetailName.Enabled = False
            txtPrjDetailName.Text = ""
            txtPrjDetailName.BackColor = ColorTranslator.FromOle(&H80000000)
            chkBHReterive.Enabled = False
            chkBHReterive.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-Tab handling as chkBackFlag_KeyPress; the Enter key itself still reaches the
    ''' check box.
    ''' </summary>
    Private Sub chkDetailNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkDetailNo.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The project detail name is editable only while this box is checked; whenever it is
    ''' unchecked, the save writes PrjDetailType as Null.
    ''' </summary>
    Private Sub chkPrjDetailType_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPrjDetailType.CheckStateChanged

        If chkPrjDetailType.CheckState = System.Windows.Forms.CheckState.Checked Then

            txtPrjDetailName.Enabled = True
            txtPrjDetailName.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

        Else
            txtPrjDetailName.Enabled = False
            txtPrjDetailName.Text = ""
            txtPrjDetailName.BackColor = ColorTranslator.FromOle(&H80000000)
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the project detail check box.
    ''' </summary>
    Private Sub chkPrjDetailType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkPrjDetailType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the second unit check box.
    ''' </summary>
    Private Sub chkSecondUnitFlagRD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkSecondUnitFlagRD.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the trans flag check box.
    ''' </summary>
    Private Sub chkTransFlag_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkTransFlag.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Leaves in the project-detail list only the label that DetailNo did not take. Index 1 leaves
    ''' the label that stands for 2, and index 2 leaves the one that stands for 1; these are the
    ''' same labels Fill_FormRD shows and the save maps back to numbers. Index 0 empties the list,
    ''' and any other index leaves it untouched. Example: picking index 2 saves DetailNo 2 and
    ''' PrjDetailType 1.
    ''' </summary>
    Private Sub cmbDetailNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDetailNo.SelectedIndexChanged
        Dim prjDetailCombo As System.Windows.Forms.ComboBox = cmbPrjDetailType

        Select Case cmbDetailNo.SelectedIndex
            Case 0
                Call Del_Comboitem(prjDetailCombo)
            Case 1
                Call Del_Comboitem(prjDetailCombo)
                cmbPrjDetailType.Items.Insert(0, "تفصيل دوم")
            Case 2
                Call Del_Comboitem(prjDetailCombo)
                cmbPrjDetailType.Items.Insert(0, "تفصيل اول")
        End Select
    End Sub

    ''' <summary>
    ''' Copies the selected code into the text box. With no selection, SelectedValue is Nothing and
    ''' the box ends up empty.
    ''' </summary>
    Private Sub cmbDlvRecType_TextChanged(sender As Object, e As EventArgs) Handles cmbDlvRecType.TextChanged

        txtDlvRecType.Text = cmbDlvRecType.SelectedValue

    End Sub

    ''' <summary>
    ''' A new inventory choice rebuilds the allowed type list, and the rebuild blanks the type
    ''' chosen before.
    ''' </summary>
    Private Sub cmbDrInvCode_TextChanged(sender As Object, e As EventArgs) Handles cmbDrInvCode.TextChanged
        txtDrInvCode.Text = cmbDrInvCode.SelectedValue
        Call Fill_cmbDlvRecType()
    End Sub

    ''' <summary>
    ''' Deletes the row for the code in the text box and the direction chosen in optRDType, inside a
    ''' transaction. The row is checked first, so a missing code only shows a message and never
    ''' opens a transaction. Example: option 0 with code 7 deletes where RecDlvType = 7 and RDType =
    ''' 1.
    ''' </summary>
    Private Sub cmdDeleteRD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteRD.Click

        Dim i As Short
        Dim RecAffected As Integer
        Dim RS_Find As DataTable
        Dim StrMsg As String
        Dim BeginTrn As Boolean
        Dim TrnDlvRecType As SqlClient.SqlTransaction

        If txtRecDlvType.Text = "" Then
            MsgBox("لطفا کد رابراي حذف کردن وارد کنيد")
            txtRecDlvType.Focus()
            Return
        End If

        RS_Find = JMPUB.SQLLib.SelectX("select * from GoodRDType where RecDlvType =  " & SqlNumber(txtRecDlvType.Text) & " and RDType = " &
                                     IIf(optRDType(0).Checked, 1, 2))

        If RS_Find.Rows.Count > 0 Then
            i = 1
            TrnDlvRecType = JMPUB.Pub1.MyCn.BeginTransaction()
            BeginTrn = True

            RecAffected = JMPUB.SQLLib.ExecuteX("delete from GoodRDType Where RecDlvType = " & SqlNumber(txtRecDlvType.Text) &
                               " and RDType = " & IIf(optRDType(0).Checked, 1, 2), , , , , i + 1, TrnDlvRecType)


            ' A negative result from ExecuteX is treated as failure and jumps to ErrHand, which
            ' rolls the transaction back.
            If RecAffected < 0 Then
                GoTo ErrHand
            End If
        Else
            MsgBox("هيچ موردي براي حذف يافت نشد" & vbCr & "     لطفا کد مبنا را اصلاح کنيد")
            txtRecDlvType.Focus()
            Exit Sub
        End If

        ' BeginTrn is cleared before Commit, so ErrHand cannot later roll back a committed
        ' transaction.
        BeginTrn = False
        TrnDlvRecType.Commit()
        ' The record is gone, so Delete and Similar are disabled while Save stays enabled.
        cmdDeleteRD.Enabled = False
        cmdSaveRD.Enabled = True
        cmdSimilarRD.Enabled = False
        StrMsg = "حذف شد"
        JMPUB.Message.Msg(StrMsg)
        Exit Sub

' Reached only through the GoTo above. It shows a critical message, rolls back if the transaction
' was opened, then calls DevTools.QueryErrors and restores the default cursor.
ErrHand:
        MsgBox("اين مبنا در جاي ديگر مورد استفاده دارد " & vbCr & "     شما مجاز به حذف کرن نيستيد", MsgBoxStyle.Critical, "اخطار")
        If BeginTrn Then
            BeginTrn = False
            TrnDlvRecType.Rollback()
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdExitRD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExitRD.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the form for a new entry. ModeInsert is left unchanged here; when focus leaves the
    ''' code box, its Validating handler sets ModeInsert through outcall.
    ''' </summary>
    Private Sub cmdNewRD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewRD.Click

        Call Clear_FormRD()
        cmdSaveRD.Enabled = True
        cmdDeleteRD.Enabled = False
        cmdSimilarRD.Enabled = False
        txtRecDlvType.Focus()
    End Sub

    ''' <summary>
    ''' Checks the three required inputs, then builds one INSERT or UPDATE statement from the
    ''' control states according to ModeInsert and runs it in a transaction. Text goes through
    ''' SqlText inside quotes and numbers through SqlNumber, so a non-numeric entry becomes Null.
    ''' Check boxes are stored as 1 when checked and 0 otherwise.
    ''' </summary>
    Private Sub cmdSaveRD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveRD.Click

        Dim i As Short = 1
        Dim str As String = ""
        Dim StrMsg As String
        Dim BeginTrn As Boolean
        Dim TrnDlvRecType As SqlClient.SqlTransaction
        Dim RecAffected As Integer

        ' Each failed check shows a message, focuses the field, switches stbRDType to index 2 (the
        ' page Load opens on) and stops before any database call.
        If txtRecDlvType.Text = "" Then
            StrMsg = "لطفا کد را وارد کنيد"
            JMPUB.Message.Msg(StrMsg)
            txtRecDlvType.Focus()
            stbRDType.SelectedIndex = 2
            Exit Sub
        End If

        If txtRecDlvTypeDesc.Text = "" Then
            StrMsg = "لطفا شرح نوع را وارد کنيد"
            JMPUB.Message.Msg(StrMsg)
            txtRecDlvTypeDesc.Focus()
            stbRDType.SelectedIndex = 2
            Exit Sub
        End If


        If txtRDClassCode.Text = "" Then
            StrMsg = "لطفا کلاس زسيد تحويل را وارد کنيد"
            JMPUB.Message.Msg(StrMsg)
            txtRDClassCode.Focus()
            stbRDType.SelectedIndex = 2
            Exit Sub
        End If

        ' The column list and the value list must stay in the same order: 22 columns, with each
        ' value followed by a comma except the last. Example: optRDType(0) checked gives RDType 1,
        ' otherwise 2.
        If ModeInsert Then
            str = " insert into goodrdtype(RDType, RecDlvType,  RecDlvTypeDsc, BackFlag,"
            str = str & " RDClassCode, DetailNo, DetailName, PrjDetailType, PrjDetailName, "
            str = str & "SecondUnitFlag, TransFlag,BaseFlag ,BaseTypeClass, BaseName, "
            str = str & "BaseTypeNo, BHReterive, BIReterive,DRType, DlvRecType, "
            str = str & " DRInvCode,BatchFlag, BatchEdit )  values ("

            str = str & IIf(optRDType(0).Checked, 1, 2) & " ," & SqlNumber(txtRecDlvType.Text) & " ,"
            str = str & "'" & SqlText(txtRecDlvTypeDesc.Text) & "' ,"
            str = str & IIf(chkBackFlag.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & SqlNumber(txtRDClassCode.Text) & " ,"
            ' DetailNo is Null while the detail flag is off. Otherwise it is the combo index, with
            ' index 0 or no selection (-1) stored as 0. Example: index 2 gives 2.
            str = str & IIf(chkDetailNo.CheckState = System.Windows.Forms.CheckState.Unchecked, "Null",
                                        IIf(cmbDetailNo.SelectedIndex > 0, cmbDetailNo.SelectedIndex, 0)) & " ,'"
            str = str & SqlText(txtDetailName.Text) & "' ,"
            ' The project detail type is matched by label text: the label for 1 gives 1, the label
            ' for 2 gives 2, and anything else gives 0.
            str = str & IIf(chkPrjDetailType.CheckState = System.Windows.Forms.CheckState.Unchecked, "Null",
                                        IIf(cmbPrjDetailType.Text = "تفصيل اول", 1,
                                            IIf(cmbPrjDetailType.Text = "تفصيل دوم", 2, 0))) & " ,'"
            str = str & SqlText(txtPrjDetailName.Text) & "' ,"
            str = str & IIf(chkSecondUnitFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & IIf(chkTransFlag.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & IIf(chkBaseFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            ' BaseTypeClass is 1, 2 or 3 for the checked option, and Null when none is checked, as
            ' after chkBaseFlagRD is unchecked.
            str = str & IIf(optBaseTypeClass(0).Checked, 1,
                            IIf(optBaseTypeClass(1).Checked, 2, IIf(optBaseTypeClass(2).Checked, 3, "Null"))) & " ,'"
            str = str & SqlText(txtBaseNameRD.Text) & "' ,'"
            str = str & SqlText(txtBaseTypeNoRD.Text) & "' ,"
            str = str & IIf(chkBHReterive.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & IIf(chkBIReterive.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            ' DRType is 1 when optReciveRD is checked, 2 when optDeliverRD is checked, and Null
            ' when neither is.
            str = str & IIf(optReciveRD.Checked, 1,
                            IIf(optDeliverRD.Checked, 2, "Null")) & " ,"
            str = str & SqlNumber(txtDlvRecType.Text) & " ," & _
                         SqlNumber(txtDrInvCode.Text) & " ,"
            str = str & IIf(chkBatchFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & IIf(chkBatchEditRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0)
            str = str & ")"
            ModeInsert = False
        Else
            ' RDType and RecDlvType appear only in the WHERE clause, never in the SET list, so an
            ' update cannot change a record's keys. Changing optRDType or the code on the form
            ' makes the statement target a different row.
            str = " update GoodRDType  set  "
            str = str & "RecDlvTypeDsc = '" & SqlText(txtRecDlvTypeDesc.Text) & "' ,"
            str = str & "BackFlag  = "
            str = str & IIf(chkBackFlag.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "RDClassCode = " & SqlNumber(txtRDClassCode.Text) & " ,"
            str = str & "DetailNo = "
            str = str & IIf(chkDetailNo.CheckState = System.Windows.Forms.CheckState.Unchecked, "Null",
                                        IIf(cmbDetailNo.SelectedIndex > 0, cmbDetailNo.SelectedIndex, 0)) & " ,"
            str = str & "DetailName = '" & SqlText(txtDetailName.Text) & "' ,"
            str = str & "PrjDetailType = "
            str = str & IIf(chkPrjDetailType.CheckState = System.Windows.Forms.CheckState.Unchecked, "Null",
                                        IIf(cmbPrjDetailType.Text = "تفصيل اول", 1,
                                            IIf(cmbPrjDetailType.Text = "تفصيل دوم", 2, "Null"))) & " ,"
            str = str & "PrjDetailName = '" & SqlText(txtPrjDetailName.Text) & "' ,"
            str = str & "SecondUnitFlag = "
            str = str & IIf(chkSecondUnitFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "TransFlag = "
            str = str & IIf(chkTransFlag.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "BaseFlag = "
            str = str & IIf(chkBaseFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "BaseTypeClass = "
            str = str & IIf(optBaseTypeClass(0).Checked, 1,
                            IIf(optBaseTypeClass(1).Checked, 2,
                                IIf(optBaseTypeClass(2).Checked, 3, "Null"))) & " ,"
            str = str & "BaseName = '" & SqlText(txtBaseNameRD.Text) & "' ,"
            str = str & "BaseTypeNo =   " & SqlNumber(txtBaseTypeNoRD.Text) & " ,"
            str = str & "BHReterive = "
            str = str & IIf(chkBHReterive.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "BIReterive = "
            str = str & IIf(chkBIReterive.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "BatchFlag = "
            str = str & IIf(chkBatchFlagRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "BatchEdit = "
            str = str & IIf(chkBatchEditRD.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " ,"
            str = str & "DRType = "
            str = str & IIf(optReciveRD.Checked, 1,
                            IIf(optDeliverRD.Checked, 2, "Null")) & " ,"
            ' A blank or non-numeric entry becomes Null either way, because SqlNumber also returns
            ' Null for text it cannot parse.
            str = str & "DlvRecType = " & IIf(Trim(txtDlvRecType.Text) = "", "Null", SqlNumber(txtDlvRecType.Text)) & " ,"
            str = str & "DRInvCode = " & IIf(Trim(txtDrInvCode.Text) = "", "Null", SqlNumber(txtDrInvCode.Text))

            str = str & "  where RDType=  " & IIf(optRDType(0).Checked, 1, 2) & " and "
            str = str & " RecDlvType = " & IIf(Trim(txtRecDlvType.Text) = "", "Null", SqlNumber(txtRecDlvType.Text))

        End If

        ' The transaction is opened on JMPUB.Pub1.MyCn and passed to ExecuteX, so the statement
        ' runs inside it and can be rolled back.
        TrnDlvRecType = JMPUB.Pub1.MyCn.BeginTransaction()
        BeginTrn = True

        RecAffected = JMPUB.SQLLib.ExecuteX(str, , , , , i + 1, TrnDlvRecType)

        ' As in delete, a negative result counts as failure and goes to ErrHand.
        If RecAffected < 0 Then
            GoTo ErrHand
        End If

        TrnDlvRecType.Commit()
        ' The record now exists, so Delete and Similar become available.
        cmdDeleteRD.Enabled = True
        cmdSimilarRD.Enabled = True
        BeginTrn = False
        StrMsg = "ثبت شد"
        JMPUB.Message.Msg(StrMsg)

        Exit Sub
' Shows a critical message and rolls back only if the transaction was opened; BeginTrn guards
' against a second rollback.
ErrHand:
        MsgBox("در ثبت کردن اشکال وجود دارد ", MsgBoxStyle.Critical, "هشدار")
        If BeginTrn Then
            BeginTrn = False
            TrnDlvRecType.Rollback()
        End If
        DevTools.QueryErrors(False)
    End Sub

    ''' <summary>
    ''' Proposes the next code as the highest RecDlvType plus one, across both directions, and sets
    ''' insert mode. The next save then stores the values still on the form as a new record under
    ''' that code. Example: highest 17 gives 18. Setting the text from code does not run
    ''' txtRecDlvType_Validating, so outcall does not switch the form back to update mode.
    ''' </summary>
    Private Sub cmdSimilarRD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSimilarRD.Click

        Dim str As String
        Dim RsMax As DataTable
        str = "select max(RecDlvType)+1 as MaxRecDlvType from GoodRdType"
        RsMax = JMPUB.SQLLib.SelectX(str)
        txtRecDlvType.Text = RsMax.Rows(0).Item("MaxRecDlvType")
        ModeInsert = True
    End Sub

    ''' <summary>
    ''' CFP is called on the form first; the tab control then opens on index 2. Both lookup queries
    ''' trim the names and sort by them, and their rows are bound to the combos before any record
    ''' can be loaded.
    ''' </summary>
    Private Sub frmSetGoodRDType_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call JMPUB.Tools.CFP(Me)
        stbRDType.SelectedIndex = 2

        RS_RDClassCode = JMPUB.SQLLib.SelectX("select ClassCode as TypeCode ,ltrim(rtrim(ClassName)) as Typename from i_rdtypeclass order by Typename")
        cmbRDClassCode.DataSource = RS_RDClassCode

        RS_DrInvCode = JMPUB.SQLLib.SelectX("select invCode as Typecode" & _
                                             " ,ltrim(rtrim(invname)) as TypeDesc from inventory order by TypeDesc ")
        cmbDrInvCode.DataSource = RS_DrInvCode
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the option being cleared and for the one being selected, so
    ''' only the option now checked reloads the list.
    ''' </summary>
    Private Sub optBaseTypeClass_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optBaseTypeClass.CheckedChanged
        Dim strsql As String
        If eventSender.Checked Then

            ' Index 0 lists types stored with RDType 1, index 1 lists those with RDType 2, and
            ' index 2 lists the basetype table. All three return TypeCode and typeDesc, which
            ' match the combo's members.
            Select Case optBaseTypeClass.GetIndex(eventSender)
                Case 0 'رسيد
                    ' The combo text is blanked before rebinding, so a value from the previous
                    ' list does not stay showing.
                    cmbBaseTypeNoRD.Text = ""
                    strsql = " SELECT RecDlvType as TypeCode , LTRIM(RTRIM(RecDlvTypeDsc)) as  TypeDesc"
                    strsql = strsql + " From GoodRDType WHERE   RDType = 1"
                    strsql = strsql + " ORDER BY LTRIM(RTRIM(RecDlvTypeDsc))"

                    RS_BaseTypeNo = JMPUB.SQLLib.SelectX(strsql)
                    cmbBaseTypeNoRD.DataSource = RS_BaseTypeNo
                Case 1 'تحويل
                    cmbBaseTypeNoRD.Text = ""
                    strsql = " SELECT RecDlvType as TypeCode , LTRIM(RTRIM(RecDlvTypeDsc)) as  TypeDesc"
                    strsql = strsql + " From GoodRDType WHERE  RDType = 2"
                    strsql = strsql + " ORDER BY LTRIM(RTRIM(RecDlvTypeDsc))"

                    RS_BaseTypeNo = JMPUB.SQLLib.SelectX(strsql)
                    cmbBaseTypeNoRD.DataSource = RS_BaseTypeNo
                Case 2  'مبنا
                    cmbBaseTypeNoRD.Text = ""
                    strsql = "SELECT TypeNo as TypeCode ,ltrim(rtrim(TypeDsc)) as typeDesc "
                    strsql = strsql & " From basetype  ORDER BY typeDesc"

                    RS_BaseTypeNo = JMPUB.SQLLib.SelectX(strsql)
                    cmbBaseTypeNoRD.DataSource = RS_BaseTypeNo
            End Select

            strsql = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the base name box.
    ''' </summary>
    Private Sub txtBaseNameRD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseNameRD.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the base type number box.
    ''' </summary>
    Private Sub txtBaseTypeNoRD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBaseTypeNoRD.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{tab}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The Validating handlers copy Cancel and put it back unchanged, so they never hold focus in
    ''' the box. This one only pushes the typed code into the combo; when that changes the
    ''' selection, cmbBaseTypeNoRD_TextChanged writes the combo's SelectedValue back into this box.
    ''' </summary>
    Private Sub txtBaseTypeNoRD_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtBaseTypeNoRD.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cmbBaseTypeNoRD.SelectedValue = txtBaseTypeNoRD.Text
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the detail name box.
    ''' </summary>
    Private Sub txtDetailName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailName.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the direction type code box.
    ''' </summary>
    Private Sub txtDlvRecType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDlvRecType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pushes the typed type code into cmbDlvRecType; the combo only holds codes that
    ''' Fill_cmbDlvRecType last loaded.
    ''' </summary>
    Private Sub txtDlvRecType_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDlvRecType.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        cmbDlvRecType.SelectedValue = txtDlvRecType.Text

        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the inventory code box.
    ''' </summary>
    Private Sub txtDrInvCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDrInvCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leave runs before Validating, so the list is rebuilt here and again in
    ''' txtDrInvCode_Validating. Each rebuild blanks the chosen type.
    ''' </summary>
    Private Sub txtDrInvCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrInvCode.Leave

        Call Fill_cmbDlvRecType()
    End Sub


    ''' <summary>
    ''' Setting cmbDrInvCode.SelectedValue can itself fire cmbDrInvCode_TextChanged, which also
    ''' calls Fill_cmbDlvRecType before the explicit call below.
    ''' </summary>
    Private Sub txtDrInvCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDrInvCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        cmbDrInvCode.SelectedValue = txtDrInvCode.Text
        Call Fill_cmbDlvRecType()
        eventArgs.Cancel = Cancel

    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the project detail name box.
    ''' </summary>
    Private Sub txtPrjDetailName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPrjDetailName.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the class code box.
    ''' </summary>
    Private Sub txtRDClassCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRDClassCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pushes the typed class code into cmbRDClassCode; cmbRDClassCode_TextChanged then mirrors its
    ''' SelectedValue back into this box.
    ''' </summary>
    Private Sub txtRDClassCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtRDClassCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        cmbRDClassCode.SelectedValue = txtRDClassCode.Text

        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Enter-to-Tab for the code box; the Tab leaves the box and so triggers
    ''' txtRecDlvType_Validating.
    ''' </summary>
    Private Sub txtRecDlvType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRecDlvType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the code box runs the lookup. An existing key pair is loaded and switches the form
    ''' to update mode; an unknown one switches it to insert mode. The direction is passed as "1" or
    ''' "2" from optRDType.
    ''' </summary>
    Private Sub txtRecDlvType_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtRecDlvType.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        outcall(IIf(optRDType(0).Checked, "1", "2"), Trim(txtRecDlvType.Text))

        eventArgs.Cancel = Cancel
    End Sub


    ''' <summary>
    ''' Enter-to-Tab for the description box.
    ''' </summary>
    Private Sub txtRecDlvTypeDesc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRecDlvTypeDesc.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Removes items from last to first, so each RemoveAt index is still valid; for example, 3
    ''' items are removed at 2, 1, then 0. An empty list returns at once. The parameter itself is
    ''' never reassigned.
    ''' </summary>
    Private Sub Del_Comboitem(ByRef name_Renamed As System.Windows.Forms.ComboBox)
        Dim i As Short = name_Renamed.Items.Count

        If i < 1 Then
            Exit Sub
        Else
            Do While i >= 1
                name_Renamed.Items.RemoveAt(i - 1)
                i = i - 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' it's becomes it''s. The result carries no surrounding quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Trims the text and parses it as Long. On success it returns the digits, otherwise the
    ''' unquoted SQL keyword Null. Example: " 42 " gives 42, while "4a" or a blank gives Null.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Dim number As Long
        If Long.TryParse(Trim(value), number) Then
            Return number.ToString()
        End If
        Return "Null"
    End Function


    ''' <summary>
    ''' Resets every input. Each check-box handler runs only when its state actually changes, and it
    ''' disables and blanks its dependent inputs. Blanking cmbDrInvCode rebuilds the type list with
    ''' no direction and no inventory. ModeInsert and the buttons are left alone.
    ''' </summary>
    Private Sub Clear_FormRD()

        optRDType(0).Checked = True
        optRDType(1).Checked = False
        txtRecDlvType.Text = ""
        txtRecDlvTypeDesc.Text = ""
        chkBackFlag.CheckState = System.Windows.Forms.CheckState.Unchecked

        txtRDClassCode.Text = ""
        cmbRDClassCode.Text = ""

        chkDetailNo.CheckState = System.Windows.Forms.CheckState.Unchecked

        txtDetailName.Text = ""
        chkPrjDetailType.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtPrjDetailName.Text = ""
        chkSecondUnitFlagRD.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkTransFlag.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkBaseFlagRD.CheckState = System.Windows.Forms.CheckState.Unchecked
        optBaseTypeClass(0).Checked = False
        optBaseTypeClass(1).Checked = False
        optBaseTypeClass(2).Checked = False
        txtBaseNameRD.Text = ""
        txtBaseTypeNoRD.Text = ""
        cmbBaseTypeNoRD.Text = ""
        chkBHReterive.CheckState = System.Windows.Forms.CheckState.Unchecked
        cmbDetailNo.Text = ""
        cmbPrjDetailType.Text = ""
        chkBIReterive.CheckState = System.Windows.Forms.CheckState.Unchecked
        optReciveRD.Checked = False
        optDeliverRD.Checked = False
        txtDlvRecType.Text = ""
        cmbDlvRecType.Text = ""
        txtDrInvCode.Text = ""
        cmbDrInvCode.Text = ""
        chkBatchFlagRD.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkBatchEditRD.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' This reads only the first row of RS_Find, and callers run it only when the lookup returned
    ''' rows. BackFlag, SecondUnitFlag, TransFlag, BaseFlag, BHReterive, BIReterive,
    ''' batchFlag and BatchEdit are read without a DBNull check.
    ''' </summary>
    Private Sub Fill_FormRD()

        ' An rdtype of 1 selects option 0; any other value selects option 1.
        If RS_Find.Rows(0).Item("rdtype") = 1 Then
            optRDType(0).Checked = True

        Else
            optRDType(1).Checked = True

        End If
        ' DBNull becomes an empty string, because Text cannot take a DBNull.
        txtRecDlvType.Text = IIf(IsDBNull(RS_Find.Rows(0).Item("RecDlvType")) = True, "", RS_Find.Rows(0).Item("RecDlvType"))
        txtRecDlvTypeDesc.Text = IIf(IsDBNull(RS_Find.Rows(0).Item("RecDlvTypeDsc")) = True, "", RS_Find.Rows(0).Item("RecDlvTypeDsc"))
        ' A BackFlag of 0 gives Unchecked (0), and any other value gives Checked (1).
        chkBackFlag.CheckState = IIf(RS_Find.Rows(0).Item("BackFlag") = 0, 0, 1)
        ' Codes go into the combo first, and the text box then takes the combo's SelectedValue, so
        ' the box shows what the combo actually selected. A Null code is sent as 0.
        cmbRDClassCode.SelectedValue = IIf(IsDBNull(RS_Find.Rows(0).Item("RDClassCode")) = True, 0, RS_Find.Rows(0).Item("RDClassCode"))
        txtRDClassCode.Text = cmbRDClassCode.SelectedValue
        ' Whether DetailNo is present drives the check box; its value picks the combo label
        ' further down.
        chkDetailNo.CheckState = IIf(IsDBNull(RS_Find.Rows(0).Item("DetailNo")) = True, 0, 1)
        ' Appending "" turns a DBNull into an empty string.
        txtDetailName.Text = RS_Find.Rows(0).Item("DetailName") & ""
        chkPrjDetailType.CheckState = IIf(IsDBNull(RS_Find.Rows(0).Item("PrjDetailType")) = True, 0, 1)
        txtPrjDetailName.Text = IIf(IsDBNull(RS_Find.Rows(0).Item("PrjDetailName")) = True, "", RS_Find.Rows(0).Item("PrjDetailName"))
        chkSecondUnitFlagRD.CheckState = IIf(CBool(RS_Find.Rows(0).Item("SecondUnitFlag")) = True, 1, 0)
        chkTransFlag.CheckState = IIf(CBool(RS_Find.Rows(0).Item("TransFlag")) = True, 1, 0)
        chkBaseFlagRD.CheckState = IIf(CBool(RS_Find.Rows(0).Item("BaseFlag")) = True, 1, 0)

        ' Val(x & "") turns DBNull into 0, so a Null BaseTypeClass leaves all three options
        ' unchecked. The options are set before BaseTypeNo so that optBaseTypeClass_CheckedChanged
        ' has already loaded the matching list into cmbBaseTypeNoRD.
        optBaseTypeClass(0).Checked = IIf(Val(RS_Find.Rows(0).Item("BaseTypeClass") & "") = 1, True, False)
        optBaseTypeClass(1).Checked = IIf(Val(RS_Find.Rows(0).Item("BaseTypeClass") & "") = 2, True, False)
        optBaseTypeClass(2).Checked = IIf(Val(RS_Find.Rows(0).Item("BaseTypeClass") & "") = 3, True, False)
        txtBaseNameRD.Text = IIf(IsDBNull(RS_Find.Rows(0).Item("BaseName")), "", RS_Find.Rows(0).Item("BaseName"))
        cmbBaseTypeNoRD.SelectedValue = IIf(IsDBNull(RS_Find.Rows(0).Item("BaseTypeNo")) = True, 0, RS_Find.Rows(0).Item("BaseTypeNo"))
        txtBaseTypeNoRD.Text = cmbBaseTypeNoRD.SelectedValue
        chkBHReterive.CheckState = IIf(CBool(RS_Find.Rows(0).Item("BHReterive")) = True, 1, 0)
        ' Values other than 1 and 2, including Null, leave the combo text blank.
        cmbDetailNo.Text = IIf(Val(RS_Find.Rows(0).Item("DetailNo") & "") = 1, "تفصيل اول", _
                                IIf(Val(RS_Find.Rows(0).Item("DetailNo") & "") = 2, "تفصيل دوم", ""))

        cmbPrjDetailType.Text = IIf(Val(RS_Find.Rows(0).Item("PrjDetailType") & "") = 1, "تفصيل اول", _
                                IIf(Val(RS_Find.Rows(0).Item("PrjDetailType") & "") = 2, "تفصيل دوم", ""))

        ' BIReterive is set before the direction options so that its handler has enabled them, and
        ' so that an unchecked value has already cleared them.
        chkBIReterive.CheckState = IIf(CBool(RS_Find.Rows(0).Item("BIReterive")) = True, 1, 0)
        ' Each option is checked only for its own value (1 or 2); any other value leaves both
        ' unchecked.
        optReciveRD.Checked = IIf(Val(RS_Find.Rows(0).Item("DRType") & "") = 1, True, False)
        optDeliverRD.Checked = IIf(Val(RS_Find.Rows(0).Item("DRType") & "") = 2, True, False)
        cmbDlvRecType.SelectedValue = IIf(IsDBNull(RS_Find.Rows(0).Item("DlvRecType")) = True, 0, RS_Find.Rows(0).Item("DlvRecType"))
        txtDlvRecType.Text = cmbDlvRecType.SelectedValue
        cmbDrInvCode.SelectedValue = IIf(IsDBNull(RS_Find.Rows(0).Item("DrInvCode")) = True, 0, RS_Find.Rows(0).Item("DrInvCode"))
        txtDrInvCode.Text = cmbDrInvCode.SelectedValue
        ' chkBatchFlagRD is set before chkBatchEditRD; unchecking the flag would also uncheck the
        ' edit box.
        chkBatchFlagRD.CheckState = IIf(CBool(RS_Find.Rows(0).Item("batchFlag")) = True, 1, 0)
        chkBatchEditRD.CheckState = IIf(CBool(RS_Find.Rows(0).Item("BatchEdit")) = True, 1, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds the type list allowed for the selected direction and inventory. It joins
    ''' I_RDTypeInvAllow to GoodRDType on both RecDlvType and rdtype, and keeps only rows with
    ''' Allowflag = 1. It blanks the current choice first, so callers lose any type picked before.
    ''' </summary>
    Private Sub Fill_cmbDlvRecType()
        Dim str As String

        cmbDlvRecType.Text = ""
        txtDlvRecType.Text = ""

        str = "select distinct I.RecDlvType as TypeCode ,rtrim(ltrim(G.RecDlvTypeDsc))"
        str = str & " as TypeDesc from I_RDTypeInvAllow I  inner join Goodrdtype G "
        str = str & " on G.RecDlvType = I.RecDlvType  "
        str = str & " and G.rdtype = I.rdtype "
        ' With neither direction option checked, rdtype is compared to -1; a blank inventory code
        ' is also sent as -1.
        str = str & " Where i.rdtype = " & IIf(optReciveRD.Checked, 1,
                                               IIf(optDeliverRD.Checked, 2, -1))
        str = str & " And i.Allowflag = 1 "
        str = str & " And  I.invcode = " & IIf(txtDrInvCode.Text = "", -1, SqlNumber(txtDrInvCode.Text))
        str = str & " order by TypeDesc "

        ' DISTINCT keeps one row per type code and description even if several allowance rows
        ' match.
        RS_DlvRecType = JMPUB.SQLLib.SelectX(str)
        cmbDlvRecType.DataSource = RS_DlvRecType

    End Sub

    ''' <summary>
    ''' Enter moves focus with a Tab keystroke, and the key is not marked handled.
    ''' </summary>
    Private Sub cmbRDClassCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbRDClassCode.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the selected class code into the text box that the save reads.
    ''' </summary>
    Private Sub cmbRDClassCode_TextChanged(sender As Object, e As EventArgs) Handles cmbRDClassCode.TextChanged
        txtRDClassCode.Text = cmbRDClassCode.SelectedValue
    End Sub

    ''' <summary>
    ''' Mirrors the selected base type code into txtBaseTypeNoRD, which the save writes as
    ''' BaseTypeNo.
    ''' </summary>
    Private Sub cmbBaseTypeNoRD_TextChanged(sender As Object, e As EventArgs) Handles cmbBaseTypeNoRD.TextChanged
        txtBaseTypeNoRD.Text = cmbBaseTypeNoRD.SelectedValue
    End Sub
End Class
