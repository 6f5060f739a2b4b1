' Sets up the goods form on load and steers the keyboard while it is used. On load it fetches the
' good categories this user type may use, or every category on a developer connection, selects the
' first one and sets the form's starting flags and widths. Activated fills the goods-source list
' once. When chkBound is checked, the first activation also counts the bound records, shows or
' hides the detail fields, and starts an insert if there are no records. Several amount boxes drop
' their formatting on Enter; StandardFee and MinStock put it back on Leave.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports System.ComponentModel

Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Ratio As System.Windows.Forms.TextBox
    Public WithEvents lblDetailName As System.Windows.Forms.Label
    Public WithEvents TabGood As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdIns As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents chkBound As System.Windows.Forms.CheckBox
    Public WithEvents GoodCode As RadAutoCompleteBox
    Public WithEvents CatCode As System.Windows.Forms.TextBox

#Region "Properties"

    Private Sub MinStock_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MinStock.Leave
        ' MinStock is reformatted as an amount when focus leaves it, matching the Leave formatting
        ' of StandardFee.
        MinStock.Text = JMPUB.Tools.AmountFormat(MinStock.Text)
    End Sub
#End Region

#Region "Developer Self Created Functions and Subs"
    Private Sub OtherT4C_Click(ByRef Index As Short)
    End Sub

#End Region

    Private Sub StandardFee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StandardFee.Enter
        ' The formatting is removed on Enter so the user edits the raw number, and
        ' StandardFee_Leave formats it again.
        StandardFee.Text = JMPUB.Tools.AmountUnFormat(StandardFee.Text)
        StandardFee.SelectAll()
    End Sub
    Private Sub StandardFee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StandardFee.Leave
        StandardFee.Text = JMPUB.Tools.AmountFormat(StandardFee.Text)
    End Sub
    Private Sub Ratio_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ratio.Enter
        Ratio.SelectAll()
    End Sub

    Private Sub frmGood_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim stSQL As String
        ' The user's access right for this system is looked up with a fixed code and stored in
        ' UserAcR before any data is loaded.
        UserAcR = JMPUB.UserAccess.AccessRight(JMPUB.Pub1.MyUserCode, JMPUB.Pub1.objConnect.SystemCode, 104)

        '15 فوريه 2011 - باز کردن فرم در اندازه دلخواه
        JMPUB.Tools.CFP(Me)
        ' توابع آرایه ای ریختن متغیر ها
        InitArrayControls()
        ' Non-developer connections see only categories flagged allowed for their system and user
        ' type. Developer connections get every GoodCategory row. Both codes are cast to Int32
        ' before they are concatenated, so only numbers go into the SQL text.
        If Not (JMPUB.Pub1.objConnect.DeveloperFlag) Then
            stSQL = "Select I.*, GC.* From I_vuUserTypeGoodCategoryAllow I  " &
                    " Join GoodCategory GC On GC.CatCode=I.CatCode " &
                    " Where I.AllowFlag=1 And I.SysCode=" & CType(JMPUB.Pub1.objConnect.SystemCode, Int32) _
                    & " And I.UserTypeCode=" & CType(JMPUB.Pub1.objConnect.UserTypeCode, Int32)
            adcGoodCat.DataSource = JMPUB.SQLLib.SelectX(stSQL, Nothing, "", True, 0, 200)
            ' Comparing Count with False is true only when the count is zero, because False
            ' converts to 0.
            If adcGoodCat.Count = False Then
                MsgBox("براي کاربر با شماره " & JMPUB.Pub1.MyUserCode & "  در سيستم  " & JMPUB.Pub1.objConnect.systemName & " طبقه کالاي مجاز تعرف نشده است")
                ' Leaving here skips everything below, so the combo selection, tab, flags, widths
                ' and autocomplete source all stay unset for this load.
                Exit Sub
            End If
        Else
            stSQL = "Select * From GoodCategory"
            adcGoodCat.DataSource = JMPUB.SQLLib.SelectX(stSQL, Nothing, "", True, 0, 200)
        End If


        ' Moves to the first record, the same row the combo selection below reads through Item(0).
        adcGoodCat.MoveFirst()
        cmbCatCode.DisplayMember = "CatName"
        ' Item(0) needs at least one category row, so the selection is only set when the list
        ' is not empty.
        If adcGoodCat.Count > 0 Then
            cmbCatCode.SelectedValue = adcGoodCat.Item(0)("CatCode")
            CatCode.Text = cmbCatCode.SelectedValue.ToString
        End If
        SSTab1.SelectedTab = TabGood
        RepositionFlag = True
        ModFlag = True
        AddMark = True
        ' Set so the first Activated with chkBound checked runs its one-time setup block.
        FirstFloaded = True
        GoodGroupId = -1
        OriginalHeight = Me.Height
        OpenAdodcFlag = True
        CloseAdoDc()
        originalFormwidth = Me.Width
        ' The collapsed width keeps everything except Panel1, plus 10 pixels. For example, a form
        ' 900 wide with a Panel1 300 wide gives 610.
        originalFormCollapsed = Me.Width - SplitMain.Panel1.Width + 10

        CheckBox1.Checked = False
        ' GoodCode suggestions come from DevTools.GoodTextSuggestTable, with the GoodCode column
        ' as the value.
        GoodCode.AutoCompleteDataSource = DevTools.GoodTextSuggestTable
        GoodCode.AutoCompleteValueMember = "GoodCode"
    End Sub

    Private Sub frmGood_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim dtarGood As DataTable
        Dim stSQL As String

        ' Activated fires each time the form regains focus, so the source list below is loaded
        ' and its selection cleared only on the first activation.
        Application.DoEvents()
        If dcmGoodSource.DataSource Is Nothing Then
            dcmGoodSource.DataSource = JMPUB.SQLLib.SelectX("select id as code ,[description] as [Desc] from I_goodSource")
            dcmGoodSource.SelectedIndex = -1
        End If
        ' The bound-record setup runs only while chkBound is checked.
        If chkBound.CheckState = CheckState.Checked Then
            If FirstFloaded Then
                If adcGoodBNDSource.Count > 0 Then
                    ' Moves to the last record, reads the count, then goes back to the first
                    ' record, so the cursor starts at the top.
                    adcGoodBNDSource.MoveLast()
                    RecCount = adcGoodBNDSource.Count
                    adcGoodBNDSource.MoveFirst()
                    cmbCatCode_Click(cmbCatCode, New System.EventArgs())
                    ' Runs the same allowed-category query as the Load handler, so it sees the
                    ' same rows for this system and user type.
                    stSQL = "Select I.*, GC.* From I_vuUserTypeGoodCategoryAllow I  " &
                                        " Join GoodCategory GC On GC.CatCode=I.CatCode " &
                                        " Where I.AllowFlag=1 And I.SysCode=" & CType(JMPUB.Pub1.objConnect.SystemCode, Int32) _
                                        & " And I.UserTypeCode=" & CType(JMPUB.Pub1.objConnect.UserTypeCode, Int32)
                    dtarGood = JMPUB.SQLLib.SelectX(stSQL, Nothing, "", True, 0, 200)

                    ' A non-developer user with no allowed category row loses the TabSpec tab. The
                    ' tab is removed only if it is still present.
                    If dtarGood.Rows.Count = False And Not JMPUB.Pub1.objConnect.DeveloperFlag Then
                        If SSTab1.TabPages.IndexOfKey("TabSpec") <> -1 Then
                            SSTab1.TabPages.RemoveByKey("TabSpec")
                        End If
                    End If

                    ' The category text-changed logic is run directly, with the combo as the
                    ' sender.
                    cmbCatCode_TextChanged(cmbCatCode, New EventArgs())

                    ' The detail label and fields follow the DetailFlag and DetailName of the
                    ' first allowed category row, and are hidden when there is no such row.
                    If dtarGood.Rows.Count > 0 AndAlso CBool(dtarGood.Rows(0).Item("DetailFlag")) Then

                        ' The label is a fixed prefix followed by the trimmed DetailName of the
                        ' first allowed row.
                        lblDetailName.Text = "تفصيل " & Trim(CType(dtarGood.Rows(0).Item("DetailName"), String))
                        lblDetailName.Visible = True
                        txtDetailCode.Visible = True
                        txtDetailName.Visible = True
                    Else
                        lblDetailName.Visible = False
                        txtDetailCode.Visible = False
                        txtDetailName.Visible = False
                    End If

                Else
                    ' With no bound records, the record text is set to "0", delete is disabled and
                    ' an insert is started at once.
                    adcGood.Text = "0"
                    cmdDel.Enabled = False
                    cmdIns_Click(cmdIns, New System.EventArgs())
                End If
                ' Cleared here, so this block runs only once per load even though Activated fires
                ' again.
                FirstFloaded = False
            End If

            ' This category refresh runs on every activation while chkBound is checked, not only
            ' on the first.
            cmbCatCode_Click(cmbCatCode, New System.EventArgs())
        End If
    End Sub

    Private Sub GoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Enter
        DevTools.RearangeStatusRibbon("F2:  جستجو روي شرح كالا")
    End Sub
    Public Sub ResetSpecFlags()
        Dim xx As Byte
        ' Resets all 16 entries, indexes 0 to 15, of dcmSpecFlag to False.
        For xx = 0 To 15
            dcmSpecFlag(xx) = False
        Next
    End Sub

    Private Sub GoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above the low 16 bits of KeyData, so dividing by &H10000 moves
        ' them down. For example, Shift+Enter is 65536 + 13 = 65549, and 65549 \ 65536 gives 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' Keeps only the text before the first pipe, trimmed. For example, "1001 | Bolt"
                ' becomes "1001".
                If GoodCode.Text.Contains("|") Then GoodCode.Text = GoodCode.Text.Split("|")(0).Trim()

                GoodCode_Valid()
                ' The text is tested after GoodCode_Valid runs. If it ends empty, the code box
                ' stays editable and save is not enabled.
                If GoodCode.Text <> "" Then
                    cmdSave.Enabled = True
                    ' Once a code is accepted, the code box is locked and focus moves to GoodName.
                    GoodCode.IsReadOnly = True
                    GoodName.Focus()
                End If

            Case System.Windows.Forms.Keys.F2
                ' F2 opens the same search as the help button, as the status hint set in
                ' GoodCode_Enter says.
                cmdhelp_Click(cmdHelp, New EventArgs())

            Case KeyCode = System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Enter
                If GoodCode.Text <> "" Then
                    GoodCode_Valid()
                    cmdSave.Enabled = True
                    GoodCode.IsReadOnly = True
                    GoodName.Focus()
                End If

        End Select

    End Sub
    Private Sub GoodCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodCode.Leave
        ' Trims the code the same way as the Enter key does, so leaving the box also drops any
        ' text after a pipe. It then puts the Buyer_Company text back in the status ribbon in
        ' place of the F2 hint.
        If GoodCode.Text.Contains("|") Then GoodCode.Text = GoodCode.Text.Split("|")(0).Trim()
        DevTools.RearangeStatusRibbon(JMPUB.Pub1.Buyer_Company)
    End Sub

    Private Sub GoodName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoodName.Enter
        ' Entering GoodName enables save, even if the code was not confirmed with Enter.
        cmdSave.Enabled = True
        GoodName.SelectAll()
    End Sub


    Private Sub GoodName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GoodName.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' Enter in GoodName moves focus to the first count-unit control.
                _dcmCountunit_1.Focus()
            Case System.Windows.Forms.Keys.F2
        End Select

    End Sub

    Private Sub CountUnit_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub dcmGoodSource_Enter(sender As Object, e As EventArgs) Handles dcmGoodSource.Enter
        ' Selects all the text on entry, so typing replaces the current source.
        dcmGoodSource.SelectAll()
    End Sub

    Private Sub dcmGoodSource_KeyDown(sender As Object, e As KeyEventArgs) Handles dcmGoodSource.KeyDown
        ' The key code is passed to JMPUB.Tools.MoveHandle; the modifier state is not used.
        JMPUB.Tools.MoveHandle(e.KeyCode)
    End Sub

    Private Sub SecondUnit_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub


    Private Sub Ratio_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Ratio.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only the key code reaches MoveHandle; Shift is worked out but not passed on.
        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub


    Private Sub StandardFee_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles StandardFee.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub SaleFee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtmarj1.Enter
        ' Although it is named SaleFee_Enter, this handler is attached to txtmarj1 and removes its
        ' amount formatting so the raw value can be edited.
        txtmarj1.Text = JMPUB.Tools.AmountUnFormat(txtmarj1.Text)
        txtmarj1.SelectAll()
    End Sub

    Private Sub Fee2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txtmarj2.Enter
        ' Attached to Txtmarj2: it unformats the text and selects it all, like txtmarj1.
        Txtmarj2.Text = JMPUB.Tools.AmountUnFormat(Txtmarj2.Text)
        Txtmarj2.SelectAll()
    End Sub

    Private Sub Fee3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtmarj3.Enter
        ' Attached to txtmarj3, with the same unformat-and-select step as the other two margin
        ' boxes.
        txtmarj3.Text = JMPUB.Tools.AmountUnFormat(txtmarj3.Text)
        txtmarj3.SelectAll()
    End Sub

    Private Sub Fee2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txtmarj2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

    Private Sub Fee3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtmarj3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

    Private Sub SaleFee_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtmarj1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        ' The txtmarj1 key code goes to MoveHandle, as it does for Txtmarj2 and txtmarj3.
        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

End Class
