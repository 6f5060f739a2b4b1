' Maintains the RecPayType rows that share one RPCode value. It loads them into adcRPTypeSource,
' shows the current row in the edit controls, and inserts, updates or deletes rows with SQL built
' from those controls. The cmdIns caption acts as the mode flag. In browse mode the navigator is
' shown; when entering a new code it is hidden and the form is shortened by its height. Account,
' group and base-type lookups go through the shared UseX, SelectX, DscSrch and srchDescPublic
' helpers. SqlNumber normalises the key and numeric fields before they are concatenated into SQL.
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Namespace RP
Friend Class frmSUse
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Selects which RecPayType rows the form works on. Every load, lookup, INSERT, UPDATE and
    ''' DELETE here filters or writes RPCode with this value, formatted through Str, so 2 becomes "
    ''' 2".
    ''' </summary>
    Public RPCode As Byte
    ''' <summary>
    ''' True until the first Activated event has loaded the data sources. It is cleared there so
    ''' later re-activations do not reload the rows.
    ''' </summary>
    Private FirstFloaded As Boolean
    ''' <summary>
    ''' RPID shown when add mode was entered; cmdIns_Click checks it again when add mode is
    ''' cancelled.
    ''' </summary>
    Dim TempRPID As String
    Dim ModFlag As Boolean
    ''' <summary>
    ''' Record count kept as text. It is set from the source count on first activation, moved up or
    ''' down by one through Val and Str after insert and delete, and shown by adcRPType_Reposition.
    ''' </summary>
    Dim RecCount As String
    Dim Pos As Integer
    ''' <summary>
    ''' Lookup table currently bound to dtcBaseTypeNo: either BaseType or FactType, depending on the
    ''' cmbBaseType index.
    ''' </summary>
    Dim rsBaseType As DataTable

    ''' <summary>
    ''' Access rights fetched in Load. IsWrite gates cmdSave and IsDel gates cmdDel.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Looks up the typed RPID within the current RPCode. If the row exists, it copies it into the
    ''' controls, returns to browse mode and moves the navigator to it, so typing an existing code
    ''' while adding turns into viewing that row. If it does not exist, the controls are left for a
    ''' new entry. Empty or non-numeric text exits before any query.
    ''' </summary>
    Private Sub RPID_Valid()
        Dim rs As DataTable

        RPID.Text = VB.Trim(RPID.Text)
        If Len(RPID.Text) = 0 Then Exit Sub
        Dim sRPID As String = SqlNumber(RPID.Text)
        If sRPID Is Nothing Then Exit Sub
        cond = " RPID = " & sRPID
        ' Only rows of this form's RPCode match; with RPCode 2 and RPID 15 the filter reads RPCode
        ' = 2 And RPID = 15.
        rs = UseX("RecPayType", "RPCode = " & Str(RPCode) & " And " & (cond), Nothing, "", 0, 200, False, 3600)
        cond = " RPID = " & sRPID
        If rs.Rows.Count > 0 Then
            cmdIns.Text = "اضافه"
            RPID.Text = rs.Rows(0)("RPID")
            AstCode.Text = IIf(IsDBNull(rs.Rows(0)("AstCode")), "", rs.Rows(0)("AstCode"))
            txtgrpRPCode.Text = NullCheck(rs.Rows(0)("GrpCode"), "")
            ' Fills the group description from the group code just set.
            srchDescPublic(enmSearchCode.srchRPGroup, txtgrpRPCode, txtgrpRPDesc, False)
            AstCode_Valid(AstCode, AstDesc)
            RPDsc.Text = rs.Rows(0)("RPDsc")
            ' Maps the stored BaseType to a combo index: 5 gives index 2, 3 gives index 1, and any
            ' other value gives index 0. cmdSave writes the reverse mapping.
            cmbBaseType.SelectedIndex = IIf(rs.Rows(0)("BaseType") = 5, 2, IIf(rs.Rows(0)("BaseType") = 3, 1, 0))
            If cmbBaseType.SelectedIndex <> 0 Then
                dtcBaseTypeNo.SelectedValue = IIf(IsDBNull(rs.Rows(0)("BaseTypeNo")), "", rs.Rows(0)("BaseTypeNo"))
                dtcBaseTypeNo.Visible = True
            Else
                dtcBaseTypeNo.Visible = False
            End If
            If rs.Rows(0)("MaliatFlag") = True Then
                chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked
                cmbMaliatPercent.Text = IIf(IsDBNull(rs.Rows(0)("MaliatPercent")), "", rs.Rows(0)("MaliatPercent"))
                txtMaliatAstCode.Text = NullCheck(rs.Rows(0)("MaliatAstCode"), "")
            Else
                chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Unchecked
                cmbMaliatPercent.Text = ""
                txtMaliatAstCode.Text = ""
                txtMaliatAstDesc.Text = ""
            End If
            ' Moving the binding source raises CurrentItemChanged, which refills the controls from
            ' the same row.
            adcRPTypeSource.Position = adcRPTypeSource.Find("RPID", rs.Rows(0)("RPID"))
            ' Restores the navigator height that cmdIns_Click removed on entering add mode. The
            ' conversion through twips keeps the arithmetic in one unit.
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
            adcRPType.Visible = True
            cmdSave.Enabled = False
            RPID.Enabled = False
            cmdDel.Enabled = True
        End If
        rs = Nothing
        ' Reached both when a row was found and when it was not, so the user continues to the
        ' description.
        RPDsc.Focus()
    End Sub
    ''' <summary>
    ''' Normalises numeric text for SQL concatenation. It trims the text, parses it with the
    ''' invariant culture and NumberStyles.Number, and returns the invariant string of the decimal,
    ''' or Nothing if parsing fails. For example "1,000" gives "1000", " 7 " gives "7" and "12a"
    ''' gives Nothing.
    ''' </summary>
    Private Function SqlNumber(ByVal pText As String) As String
        Dim n As Decimal
        If Not Decimal.TryParse(VB.Trim(pText), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, n) Then Return Nothing
        Return n.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Validates an account code against A_AstAccIdent and fills the paired description box. Zero,
    ''' negative or non-numeric text, or a code with no matching row, clears both boxes. The boxes
    ''' are parameters, so the main account and the tax account share this logic.
    ''' </summary>
    Private Sub AstCode_Valid(ByRef pAstCode As TextBox, ByRef pAstDesc As TextBox)
        ' Val stops at the first non-numeric character, so "12a" gives 12; the SqlNumber check
        ' rejects such text as well.
        If Val(pAstCode.Text) <= 0 OrElse SqlNumber(pAstCode.Text) Is Nothing Then
            pAstCode.Text = ""
            pAstDesc.Text = ""
            Exit Sub
        End If
        Dim rs As DataTable
        cond = " AstAccCode = " & SqlNumber(pAstCode.Text)
        rs = UseX("A_AstAccIdent", (cond), Nothing, "", 0, 200, False, 3600)
        If rs.Rows.Count = 0 Then
            pAstCode.Text = ""
            pAstDesc.Text = ""
        Else
            pAstDesc.Text = rs.Rows(0)("AstAccDesc")
        End If
    End Sub
    ''' <summary>
    ''' Copies the navigator's current row into the edit controls whenever the position changes. The
    ''' combo handler is called directly so that dtcBaseTypeNo is rebound to the matching list
    ''' before its SelectedValue is set. Setting the value first would select from the previous
    ''' list.
    ''' </summary>
    Private Sub adcRPTypeSource_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcRPTypeSource.CurrentItemChanged
        Dim pSource As BindingSource = adcRPTypeSource
        If pSource.Count > 0 Then
            Me.RPID.Text = pSource.Current("RPID")
            cmbBaseType.SelectedIndex = IIf(pSource.Current("BaseType") = 5, 2, IIf(pSource.Current("BaseType") = 3, 1, 0))
            cmbBaseType_SelectedIndexChanged(cmbBaseType, New System.EventArgs())
            If cmbBaseType.SelectedIndex <> 0 Then
                dtcBaseTypeNo.SelectedValue = pSource.Current("BaseTypeNo")
                dtcBaseTypeNo.Visible = True
                chkDetail1.CheckState = System.Windows.Forms.CheckState.Unchecked
                chkDetail2.CheckState = System.Windows.Forms.CheckState.Unchecked
                ' BaseDetailNo 1 checks chkDetail1 and 2 checks chkDetail2. Null or any other
                ' value leaves both unchecked, matching what cmdSave writes.
                If Not IsDBNull(pSource.Current("BaseDetailNo")) Then
                    If pSource.Current("BaseDetailNo") = 1 Then
                        chkDetail1.CheckState = System.Windows.Forms.CheckState.Checked
                    ElseIf pSource.Current("BaseDetailNo") = 2 Then
                        chkDetail2.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                End If
            Else
                dtcBaseTypeNo.Visible = False
            End If
            txtgrpRPCode.Text = NullCheck(pSource.Current("GrpCode"), "")
            srchDescPublic(enmSearchCode.srchRPGroup, txtgrpRPCode, txtgrpRPDesc, False)
            AstCode.Text = IIf(IsDBNull(pSource.Current("AstCode")), "", pSource.Current("AstCode"))
            txtMaliatAstCode.Text = IIf(IsDBNull(pSource.Current("MaliatAstCode")), "", pSource.Current("MaliatAstCode"))
            ' Both account codes are validated after being set so their descriptions follow the
            ' row; an unknown code empties its code box.
            AstCode_Valid(AstCode, AstDesc)
            AstCode_Valid(txtMaliatAstCode, txtMaliatAstDesc)
            RPDsc.Text = pSource.Current("RPDsc")
            ' Tax fields apply only to rows with RPCode 2. For other codes the tax controls are
            ' hidden and the flag is unchecked.
            If pSource.Current("RPCode") = 2 Then
                ' CheckState receives 1 (Checked) for a true flag and 0 (Unchecked) otherwise.
                chkMaliatFlag.CheckState = IIf(pSource.Current("MaliatFlag"), 1, 0)
                cmbMaliatPercent.Text = IIf(IsDBNull(pSource.Current("MaliatPercent")), "", pSource.Current("MaliatPercent"))
                lblMaliatAst.Visible = IIf(chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                txtMaliatAstCode.Visible = IIf(chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                txtMaliatAstDesc.Visible = IIf(chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
            Else
                chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Unchecked
                chkMaliatFlag.Visible = False
                lblMaliat.Visible = False
                lblMaliatAst.Visible = False
                txtMaliatAstCode.Visible = False
                txtMaliatAstDesc.Visible = False
                lblMaliatAst.Visible = False
            End If
        End If
        pSource = Nothing
    End Sub
    Private Sub AstCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstCode.Enter
        AstCode.SelectAll()
    End Sub
    Private Sub AstCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        ' F2 (key code 113) opens the account search; Enter (13) validates the typed code.
        If KeyCode = 113 Then
            cmdhelp_Click(cmdHelp, New System.EventArgs())
        End If
        If KeyCode = 13 Then AstCode_Valid(AstCode, AstDesc)

    End Sub
    Private Sub AstCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AstCode.KeyPress
        ' Passes each character through PrgKeyPress in numbers-only mode. A key it rejects comes
        ' back as 0 and is swallowed by setting Handled.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NumOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The two detail boxes act as options: checking one clears the other, so at most one of them
    ''' is checked when saving.
    ''' </summary>
    Private Sub chkDetail1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDetail1.CheckStateChanged
        If chkDetail1.CheckState = System.Windows.Forms.CheckState.Checked Then
            chkDetail2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub chkDetail2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDetail2.CheckStateChanged
        If chkDetail2.CheckState = System.Windows.Forms.CheckState.Checked Then
            chkDetail1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub
    ''' <summary>
    ''' Index 0 means no base type and hides the type list and detail boxes. Index 1 binds the
    ''' BaseType table and index 2 the FactType table, then preselects the first row's TypeNo. The
    ''' table needs at least one row, since Rows(0) is read.
    ''' </summary>
    Private Sub cmbBaseType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBaseType.SelectedIndexChanged
        If cmbBaseType.SelectedIndex = 0 Then
            dtcBaseTypeNo.Visible = False
            chkDetail1.Visible = False
            chkDetail2.Visible = False
        Else
            dtcBaseTypeNo.Visible = True
            chkDetail1.Visible = True
            chkDetail2.Visible = True
            If cmbBaseType.SelectedIndex = 1 Then
                rsBaseType = UseX("BaseType", "", Nothing, "", 0, 200, False, 3600)
            Else
                rsBaseType = UseX("FactType", "", Nothing, "", 0, 200, False, 3600)
            End If
            dtcBaseTypeNo.SelectedIndex = -1
            dtcBaseTypeNo.DataSource = rsBaseType
            dtcBaseTypeNo.SelectedValue = rsBaseType.Rows(0).Item("TypeNo")
        End If
    End Sub
    ''' <summary>
    ''' Any change validated here enables Save. Cancel is read and written back unchanged, so this
    ''' validation does not block leaving the control.
    ''' </summary>
    Private Sub cmbBaseType_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cmbBaseType.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cmdSave.Enabled = True
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' Shows the tax percent and tax account controls while the flag is checked. Unchecking hides
    ''' them and clears their text, so cmdSave does not pick up old tax values.
    ''' </summary>
    Private Sub chkMaliatFlag_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMaliatFlag.CheckStateChanged
        If chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked Then
            lblMaliat.Visible = True
            cmbMaliatPercent.Visible = True
            txtMaliatAstCode.Visible = True
            txtMaliatAstDesc.Visible = True
            lblMaliatAst.Visible = True
        Else
            lblMaliat.Visible = False
            cmbMaliatPercent.Visible = False
            cmbMaliatPercent.Text = ""
            txtMaliatAstCode.Text = ""
            txtMaliatAstDesc.Text = ""
            txtMaliatAstCode.Visible = False
            txtMaliatAstDesc.Visible = False
            lblMaliatAst.Visible = False
        End If
    End Sub
    Private Sub Command1_Click()
    End Sub
    ''' <summary>
    ''' Hides the account search button while the tax checkbox has focus.
    ''' </summary>
    Private Sub chkMaliatFlag_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMaliatFlag.Enter
        cmdHelp.Visible = False
    End Sub
    Private Sub chkMaliatFlag_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles chkMaliatFlag.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cmdSave.Enabled = True
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' Repeats the SelectedIndexChanged logic on text changes, except that it rebinds without first
    ''' setting SelectedIndex to -1.
    ''' </summary>
    Private Sub cmbBaseType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBaseType.TextChanged
        If cmbBaseType.SelectedIndex = 0 Then
            dtcBaseTypeNo.Visible = False
            chkDetail1.Visible = False
            chkDetail2.Visible = False
        Else
            dtcBaseTypeNo.Visible = True
            chkDetail1.Visible = True
            chkDetail2.Visible = True
            If cmbBaseType.SelectedIndex = 1 Then
                rsBaseType = UseX("BaseType", "", Nothing, "", 0, 200, False, 3600)
            Else
                rsBaseType = UseX("FactType", "", Nothing, "", 0, 200, False, 3600)
            End If
            dtcBaseTypeNo.DataSource = rsBaseType
            dtcBaseTypeNo.SelectedValue = rsBaseType.Rows(0).Item("TypeNo")
        End If
    End Sub
    ''' <summary>
    ''' Opens the search for the tax account, filling txtMaliatAstCode and its description with the
    ''' same arguments cmdhelp_Click uses for the main account.
    ''' </summary>
    Private Sub cmdHelp2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp2.Click
        DscSrch(2, txtMaliatAstCode, txtMaliatAstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        txtMaliatAstCode.Focus()
    End Sub
    ''' <summary>
    ''' Whenever the chosen base type number changes, reads that type's detail flags and names. It
    ''' shows only the detail checkboxes the type enables, captioned with its detail names. Save is
    ''' enabled first, even when nothing is selected.
    ''' </summary>
    Private Sub dtcBaseTypeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtcBaseTypeNo.TextChanged
        Dim rs As DataTable
        cmdSave.Enabled = True
        If (dtcBaseTypeNo.SelectedIndex = -1) Then Exit Sub

        If cmbBaseType.SelectedIndex = 1 Then
            ' detailFlag2 is cast to bit so both flag columns come back as Boolean for the If
            ' tests below.
            Dim Sqlst As String = "select TypeNo,detailFlag1,cast(detailFlag2 as bit) as detailFlag2,detailName1,detailName2 from BaseType where TypeNo = " & dtcBaseTypeNo.SelectedValue
            rs = SelectX(Sqlst, Nothing, "", True, 0, 200, False, False, 3600)
        Else
            ' FactType rows are read on the same TypeNo and are tested for the same DetailFlag and
            ' DetailName columns.
            rs = UseX("factType", "TypeNo = " & dtcBaseTypeNo.SelectedValue, Nothing, "", 0, 200, False, 3600)
        End If

        ' An unknown TypeNo leaves the detail boxes as they were.
        If rs.Rows.Count = 0 Then Exit Sub
        If (rs.Rows(0).Item("DetailFlag1")) Then
            chkDetail1.Visible = True
            chkDetail1.Text = IIf(IsDBNull(rs.Rows(0).Item("DetailName1")), "", rs.Rows(0).Item("DetailName1"))
        Else
            chkDetail1.Visible = False
        End If
        If (rs.Rows(0).Item("DetailFlag2")) Then
            chkDetail2.Visible = True
            chkDetail2.Text = IIf(IsDBNull(rs.Rows(0).Item("DetailName2")), "", rs.Rows(0).Item("DetailName2"))
        Else
            chkDetail2.Visible = False
        End If
    End Sub
    Private Sub frmSUse_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Form-level keys are passed to MoveHandle by key code.
        MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Load only prepares state; data loading waits for the first Activated event, guarded by
    ''' FirstFloaded.
    ''' </summary>
    Private Sub frmSUse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        CFP(Me)
        UserAcR = UserAccess.AccessRight(0, 0, 4111)
        ModFlag = True
        FirstFloaded = True

    End Sub

    ''' <summary>
    ''' On first activation, binds the account list and the RecPayType rows for RPCode. With no rows
    ''' it shows 0 in the navigator, disables Delete and enters add mode at once. On every
    ''' activation it reruns the tax-flag handler so the tax controls' visibility matches the
    ''' checkbox.
    ''' </summary>
    Private Sub frmSUse_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        If FirstFloaded Then
            Me.adcAstSource.DataSource = UseX("A_AstAccIdent", "", Nothing, "", 0, 200, False, 3600)
            Me.adcRPTypeSource.DataSource = UseX("RecPayType", "RPCode = " & Str(RPCode), Nothing, "", 0, 200, False, 3600)

            If adcRPTypeSource.Count > 0 Then
                RecCount = adcRPTypeSource.Count
            Else
                adcRPType.Text = "0"
                cmdDel.Enabled = False
                cmdIns_Click(cmdIns, New System.EventArgs())
            End If
            FirstFloaded = False
        End If
        chkMaliatFlag_CheckStateChanged(chkMaliatFlag, New System.EventArgs())
    End Sub
    Private Sub RPID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RPID.Enter
        ' Shows the F2 search hint while RPID has focus; RPID_Leave replaces it when focus leaves.
        RearangeStatusRibbon("F2:  جستجو روي شرح كالا")
    End Sub

    Private Sub RPID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles RPID.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter looks up the code; F2 runs a search that fills RPID and RPDsc.
        Select Case KeyCode
            Case 13
                RPID_Valid()
            Case 113
                DscSrch(2, RPID, RPDsc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub RPID_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RPID.Leave
        RearangeStatusRibbon(Buyer_Company)
    End Sub

    Private Sub RPDsc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RPDsc.Enter
        RPDsc.SelectAll()
    End Sub

    ''' <summary>
    ''' Any keystroke in the description enables Save; the character itself passes through
    ''' unchanged.
    ''' </summary>
    Private Sub RPDsc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles RPDsc.KeyPress

        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Saves the controls to RecPayType for this RPCode. After checking write rights and required
    ''' fields, it converts the numeric fields with SqlNumber. It then queries for an existing row
    ''' with the same RPCode and RPID, building an INSERT when none exists and an UPDATE otherwise.
    ''' On success it reloads the source and moves to the saved RPID. A conversion or execution
    ''' failure jumps to L0 and shows the not-saved message.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        If Not UserAcR.IsWrite Then MsgBox("اجازه ثبت ندارد") : Exit Sub
        Dim rs As DataView
        Dim SQLst As String
        Dim SQLValues As String
        Dim SQLUpd As String

        If (Len(VB.Trim(RPID.Text)) = 0) Then
            Message.Msg(".كد را واردكنيد", MsgBoxStyle.OkOnly)
            RPID.Focus()
            Exit Sub
        End If

        If (Len(VB.Trim(RPDsc.Text)) = 0) Then
            Message.Msg(".شرح را وارد كنيد", MsgBoxStyle.OkOnly)
            RPDsc.Focus()
            Exit Sub
        End If
        If cmbBaseType.SelectedIndex <> 0 Then
            If dtcBaseTypeNo.SelectedIndex = -1 Then
                Message.Msg("مبنا را انتخاب كنيد", MsgBoxStyle.OkOnly)
                dtcBaseTypeNo.Focus()
                Exit Sub
            End If
        End If
        ' An RPID that does not parse as a number fails the save. An unparsable group code is not
        ' an error: it is left out of the insert or set to NULL by the update.
        Dim sRPID As String = SqlNumber(RPID.Text)
        If sRPID Is Nothing Then GoTo L0
        Dim sGrpCode As String = SqlNumber(txtgrpRPCode.Text)
        Dim sMaliatPercent As String = Nothing
        Dim sMaliatAstCode As String = Nothing
        ' With the tax flag checked, both the percent and the tax account must be numeric, or the
        ' save fails.
        If chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked Then
            sMaliatPercent = SqlNumber(cmbMaliatPercent.Text)
            sMaliatAstCode = SqlNumber(txtMaliatAstCode.Text)
            If sMaliatPercent Is Nothing OrElse sMaliatAstCode Is Nothing Then GoTo L0
        End If
        cmdSave.Enabled = False
        cond = "RPCode = " & Str(RPCode) & " And " & "RPID = " & (sRPID)
        ' Whether the row exists decides between INSERT and UPDATE; this filter matches the
        ' UPDATE's WHERE clause.
        rs = New DataView(UseX("RecPayType", cond, Nothing, "", 0, 200, False, 3600))
        If (rs.Count = 0) Then
            ' Column names and values are appended in step, each ending in a comma until
            ' BaseTypeNo closes both lists. Example with RPCode 2, RPID 15, AstCode 100, no group,
            ' description X, tax unchecked and base type index 0: INSERT INTO
            ' RecPayType(RPCode,RPID,AstCode,RPDsc,MaliatFlag,MaliatPercent,BaseType,BaseTypeNo)
            ' VALUES ( 2,15,100,'X',0,0,0,NULL).
            SQLst = "INSERT INTO RecPayType(RPCode,RPID,AstCode,"
            SQLValues = Str(RPCode) & "," & sRPID & "," & Val(AstCode.Text) & ","
            If sGrpCode IsNot Nothing Then
                SQLst = SQLst & "GrpCode,"
                SQLValues = SQLValues & sGrpCode & ","
            End If
            SQLst = SQLst & "RPDsc,"
            ' Single quotes are doubled so the text stays inside the string literal; it's becomes
            ' 'it''s'.
            SQLValues = SQLValues & "'" & Replace(RPDsc.Text, "'", "''") & "',"
            SQLst = SQLst & "MaliatFlag,"
            SQLValues = SQLValues & IIf(chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked, "1", "0") & ","

            If chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked Then
                SQLst = SQLst & "MaliatPercent,"
                SQLValues = SQLValues & sMaliatPercent & ","
                SQLst = SQLst & "MaliatAstCode,"
                SQLValues = SQLValues & sMaliatAstCode & ","
            Else
                ' Without tax, MaliatPercent is written as 0 and MaliatAstCode is omitted.
                SQLst = SQLst & "MaliatPercent,"
                SQLValues = SQLValues & "0,"
            End If

            ' BaseDetailNo is 1 or 2 only when that detail box is both visible and checked, and 0
            ' otherwise. The combo index maps back to BaseType 3 for index 1 or 5 for index 2, the
            ' reverse of the mapping used when loading.
            If cmbBaseType.SelectedIndex <> 0 Then
                If chkDetail1.Visible And chkDetail1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    SQLst = SQLst & "BaseDetailNo,"
                    SQLValues = SQLValues & "1,"
                Else
                    If chkDetail2.Visible And chkDetail2.CheckState = System.Windows.Forms.CheckState.Checked Then
                        SQLst = SQLst & "BaseDetailNo,"
                        SQLValues = SQLValues & "2,"
                    Else
                        SQLst = SQLst & "BaseDetailNo,"
                        SQLValues = SQLValues & "0,"
                    End If
                End If
                If cmbBaseType.SelectedIndex = 1 Then
                    SQLst = SQLst & "BaseType,"
                    SQLValues = SQLValues & "3,"
                Else
                    SQLst = SQLst & "BaseType,"
                    SQLValues = SQLValues & "5,"
                End If
                SQLst = SQLst & "BaseTypeNo"
                SQLValues = SQLValues & dtcBaseTypeNo.SelectedValue.ToString

            Else
                ' With no base type, BaseType 0 and BaseTypeNo NULL are stored and BaseDetailNo is
                ' not written.
                SQLst = SQLst & "BaseType,"
                SQLValues = SQLValues & "0,"
                SQLst = SQLst & "BaseTypeNo"
                SQLValues = SQLValues & "NULL"
            End If

            SQLst = SQLst & ")" & " VALUES (" & SQLValues & ")"

            ' A negative result from ExecuteX is treated as failure.
            If (ExecuteX(SQLst, False, 200, False, True, 0, Nothing)) < 0 Then
                GoTo L0
            End If
            cmdDel.Enabled = True
            adcRPType.Visible = True
            RPID.Enabled = False
            ' Leaves add mode: it restores the navigator height removed by cmdIns_Click and resets
            ' the caption, so the next cmdIns click enters add mode again.
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
            ModFlag = True
            cmdIns.Text = "اضافه"
            ' RecCount is text, so it is incremented through Val and Str; "5" becomes " 6".
            RecCount = Str(Val(RecCount) + 1)
        Else
            SQLUpd = "UPDATE RecPayType SET AstCode ="
            SQLUpd = SQLUpd & Val(AstCode.Text) & ","
            If sGrpCode IsNot Nothing Then
                SQLUpd = SQLUpd & "GrpCode ="
                SQLUpd = SQLUpd & sGrpCode & ","
            Else
                SQLUpd = SQLUpd & "GrpCode = NULL,"
            End If
            SQLUpd = SQLUpd & "RPDsc ="
            SQLUpd = SQLUpd & "'" & Replace(RPDsc.Text, "'", "''") & "',"

            SQLUpd = SQLUpd & "MaliatFlag ="
            SQLUpd = SQLUpd & IIf(chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked, "1", "0") & ","

            If chkMaliatFlag.CheckState = System.Windows.Forms.CheckState.Checked Then
                SQLUpd = SQLUpd & "MaliatPercent ="
                SQLUpd = SQLUpd & sMaliatPercent & ","
                SQLUpd = SQLUpd & "MaliatAstCode ="
                SQLUpd = SQLUpd & sMaliatAstCode & ","
            Else
                ' Without tax, only MaliatPercent is reset to 0; the stored MaliatAstCode keeps
                ' its value.
                SQLUpd = SQLUpd & "MaliatPercent ="
                SQLUpd = SQLUpd & "0,"
            End If
            If cmbBaseType.SelectedIndex <> 0 Then
                If chkDetail1.Visible And chkDetail1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    SQLUpd = SQLUpd & "BaseDetailNo ="
                    SQLUpd = SQLUpd & "1,"
                Else
                    If chkDetail2.Visible And chkDetail2.CheckState = System.Windows.Forms.CheckState.Checked Then
                        SQLUpd = SQLUpd & "BaseDetailNo ="
                        SQLUpd = SQLUpd & "2,"
                    Else
                        SQLUpd = SQLUpd & "BaseDetailNo ="
                        SQLUpd = SQLUpd & "0,"
                    End If
                End If
                If cmbBaseType.SelectedIndex = 1 Then
                    SQLUpd = SQLUpd & "BaseType ="
                    SQLUpd = SQLUpd & "3,"
                Else
                    SQLUpd = SQLUpd & "BaseType ="
                    SQLUpd = SQLUpd & "5,"
                End If
                SQLUpd = SQLUpd & "BaseTypeNo ="
                SQLUpd = SQLUpd & dtcBaseTypeNo.SelectedValue.ToString
            Else
                ' This branch sets BaseType 0 and BaseTypeNo NULL but leaves BaseDetailNo as
                ' stored.
                SQLUpd = SQLUpd & "BaseType ="
                SQLUpd = SQLUpd & "0,"
                SQLUpd = SQLUpd & "BaseTypeNo ="
                SQLUpd = SQLUpd & "NULL  "
            End If

            ' The WHERE clause uses the same RPCode and RPID as the existence query, so only the
            ' row found there changes.
            SQLUpd = SQLUpd & " WHERE RPCode =" & Str(RPCode) & " AND " & "RPID =" & sRPID
            If (ExecuteX(SQLUpd, False, 200, False, True, 0, Nothing)) < 0 Then
                GoTo L0
            End If

        End If
        rs = Nothing
        Dim tempCode As String = RPID.Text
        ' Reloads every row for RPCode so the navigator shows the saved values, then positions on
        ' the saved RPID. The new position refills the controls through CurrentItemChanged.
        Me.adcRPTypeSource.DataSource = UseX("RecPayType", "RPCode = " & Str(RPCode), Nothing, "", 0, 200, False, 3600)
        adcRPTypeSource.Position = adcRPTypeSource.Find("RPID", tempCode)
        cmdIns.Focus()
        Exit Sub

L0:
        MsgBox("ثبت انجام نشد")
    End Sub

    ''' <summary>
    ''' Toggles between browse mode and add mode, using the button caption as the state. Entering
    ''' add mode remembers the current position and RPID, clears the inputs, hides the navigator and
    ''' shrinks the form by its height, then enables Save and RPID. Cancelling reverses this and
    ''' enables Delete only when rows exist.
    ''' </summary>
    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        On Error GoTo L0
        If cmdIns.Text = "اضافه" Then
            Pos = adcRPTypeSource.Position
            TempRPID = RPID.Text
            cmdIns.Text = "انصراف"
            RPID.Text = ""
            RPDsc.Text = ""
            AstCode.Text = ""
            txtgrpRPCode.Text = ""
            txtgrpRPDesc.Text = ""
            AstDesc.Text = ""
            ' Index 0 hides the base type list and detail boxes through the combo's change
            ' handlers.
            cmbBaseType.SelectedIndex = 0
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(adcRPType.Height))

            adcRPType.Visible = False
            cmdSave.Enabled = True
            RPID.Enabled = True
            cmdDel.Enabled = False
            RPID.Focus()
        Else
            cmdIns.Text = "اضافه"
            ' Each shrink when entering add mode needs exactly one matching grow, or the form
            ' drifts in size.
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
            adcRPType.Visible = True
            cmdSave.Enabled = False
            RPID.Enabled = False
            If adcRPTypeSource.Count > 0 Then
                cmdDel.Enabled = True
            Else
                cmdDel.Enabled = False
            End If
            ' Runs only when an RPID was remembered on entering add mode.
            If Len(TempRPID) > 0 Then
                adcRPTypeSource.Find("RPID", "'" & TempRPID & "' ")
                cmdIns.Focus()
            End If
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Deletes the current navigator row after checking delete rights and asking for confirmation.
    ''' The DELETE is keyed on RPCode and the current row's RPID. On success the row is removed from
    ''' the source and RecCount drops by one; an emptied list switches the form to add mode. Errors
    ''' raised during the delete go to L0.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim cond As String
        If Not UserAcR.IsDel Then
            MsgBox("اجازه حذف ندارد")
            Exit Sub
        End If
        If (Message.Msg(3, MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            Exit Sub
        End If
        Err.Clear()
        On Error GoTo L0
        If (ExecuteX("DELETE FROM RecPayType WHERE RPCode =" & Str(RPCode) & " AND RPID =" & SqlNumber(CStr(adcRPTypeSource.Current("RPID"))), False, 200, False, True, 0, Nothing)) < 0 Then
            MsgBox("حذف انجام نشد")
            Exit Sub
        End If
        ' The local source is updated directly instead of being reloaded, so RecCount is adjusted
        ' by hand.
        adcRPTypeSource.RemoveCurrent()
        RecCount = Str(Val(RecCount) - 1)
        adcRPTypeSource.MoveNext()
        ' When the position is on the last row, binding is resumed, and an empty list then enters
        ' add mode.
        If adcRPTypeSource.Position = adcRPTypeSource.Count - 1 Then
            adcRPTypeSource.ResumeBinding()
            If adcRPTypeSource.Count = 0 Then
                cmdIns_Click(cmdIns, New System.EventArgs())
            End If
        End If
        Exit Sub
L0:
        ' One specific error number gets its own message and a full reload of the rows for RPCode;
        ' any other error shows its number.
        Select Case Err.Number
            Case -2147217887
                Message.Msg("اين كد در سيستم استفاده شده است", MsgBoxStyle.OkOnly)

                cond = " RPID = " & RPID.Text
                adcRPTypeSource.Clear()
                adcRPTypeSource.DataSource = UseX("RecPayType", "RPCode = " & Str(RPCode), Nothing, "", 0, 200, False, 3600)
                adcRPTypeSource.Find("RPID", RPID.Text)
            Case Else
                MsgBox(" Error " & Str(Err.Number) & "Occured.")
        End Select
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' When ModFlag is False, pending edits are cancelled and the user must confirm before
        ' closing; otherwise the form closes directly.
        If Not ModFlag Then
            If Not adcRPTypeSource.AllowEdit Then adcRPTypeSource.CancelEdit()
            If (Message.Msg(7, MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 in AstCode also calls this; the search fills AstCode and AstDesc.
    ''' </summary>
    Private Sub cmdhelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        DscSrch(2, AstCode, AstDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        AstCode.Focus()
    End Sub

    ''' <summary>
    ''' Sets save to -1 for Action 6 or 7 and to 0 for any other action.
    ''' </summary>
    Private Sub adcRPType_Validate(ByRef Action As Short, ByRef save As Short)

        Select Case Action
            Case 6, 7
                save = -1
            Case Else
                save = 0
        End Select

    End Sub

    ''' <summary>
    ''' Navigator caption showing RecCount and the one-based position, so Position 2 shows 3.
    ''' </summary>
    Private Sub adcRPType_Reposition()

        adcRPType.Text = "                                                      " & RecCount & "ý از ý" & Str(adcRPTypeSource.Position + 1)
        Exit Sub
L0:
        If Err.Number <> 94 Then
            MsgBox("Error" & Str(Err.Number) & "Occured")
        End If
L1:
        Resume Next
    End Sub

    Private Sub txtgrpRPCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtgrpRPCode.TextChanged
        ' Editing the group code, like the tax account code, enables Save.
        cmdSave.Enabled = True
    End Sub

    Private Sub txtgrpRPCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtgrpRPCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F2 searches groups with the last argument True. Enter looks up the typed code only when
        ' it is numeric, passing False as the row-loading code does.
        If KeyCode = 113 Then
            srchDescPublic(enmSearchCode.srchRPGroup, txtgrpRPCode, txtgrpRPDesc, True)
        End If
        If KeyCode = 13 Then
            If IsNumeric(txtgrpRPCode.Text) Then
                srchDescPublic(enmSearchCode.srchRPGroup, txtgrpRPCode, txtgrpRPDesc, False)
            End If
        End If
    End Sub

    Private Sub txtgrpRPCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtgrpRPCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        ' Same numbers-only filtering as AstCode; rejected keys come back as 0 and are marked
        ' handled.
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NumOnly)

        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtMaliatAstCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMaliatAstCode.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub txtMaliatAstCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtMaliatAstCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter validates the tax account code through AstCode_Valid; F2 opens its search.
        If KeyCode = 13 Then AstCode_Valid(txtMaliatAstCode, txtMaliatAstDesc)
        If KeyCode = 113 Then cmdHelp2_Click(cmdHelp2, New System.EventArgs())

    End Sub
End Class
End Namespace
