' Edits one node of the method tree shown by frmMethodTreeNet. A node is a row in Method, with its
' detail rows in DetailMethod. A "form" node is also linked through Modal and TypeNo to a row in
' BaseType, GoodRDType or FactType, whose CopyTo and OK1 to OK5 captions are edited here too. The
' caller sets the node key and State_ through outcall before the form shows. Load then checks
' access, builds the grid's code combo from MethodClass and calls SetObjectForm, which clears the
' fields (state 2), loads the node (state 3) or keeps the fields for a copy (state 5). cmdSave
' writes everything in one SqlTransaction and then updates the tree node in the owner form.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports JMPUB
Friend Class frmMethodEdit
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set in Load when menu access is denied; the Shown handler closes the form, so the close
    ''' happens after the form has finished loading.
    ''' </summary>
    Dim FormMustBeUnload As Boolean
    ''' <summary>
    ''' Access rights read in Load; IsDel gates cmdDel and IsWrite gates cmdSave.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    Public GCode_ As Short
    ''' <summary>
    ''' Tree node the form works on. It is the parent under which an insert adds a child, and the
    ''' node itself when updating or deleting. It is only set when outcall gets an owner.
    ''' </summary>
    Public pNode_ As TreeNode
    ''' <summary>
    ''' Method.GId of the current node as text. It is spliced unquoted into SQL, and an insert uses
    ''' it as PGId unless it is "0", which becomes NULL.
    ''' </summary>
    Public cNode_Key As String
    ''' <summary>
    ''' Screen state: 2 adds a new node, 3 edits the loaded node, 5 copies the loaded node under a
    ''' new code. SetObjectForm and cmdSave branch on these values.
    ''' </summary>
    Public State_ As Short
    ''' <summary>
    ''' Owner form whose TreeView1 is updated after save, delete and code lookups; it is assigned
    ''' from outcall's Owner.
    ''' </summary>
    Private PubFormChild As frmMethodTreeNet
    ''' <summary>
    ''' Column indexes of fgMethodDetail: method code, its description filled from the combo, sort
    ''' order, and free text stored as DetailMethod.Col1.
    ''' </summary>
    Const clCode As Short = 1, clDesc1 As Short = 2, clSort As Short = 3, clDesc2 As Short = 4
    ''' <summary>
    ''' C1 FlexGrid combo list for the code column, built in Load as "|code&lt;tab&gt;desc" per
    ''' MethodClass row. For example, rows (1,A) and (2,B) give "|1&lt;tab&gt;A|2&lt;tab&gt;B".
    ''' </summary>
    Public ComboStr As String
    Const LikeState As Short = 5
    ''' <summary>
    ''' MethodClass rows loaded in Load; fgMethodDetail_AfterEdit checks its row count before
    ''' splitting a combo pick.
    ''' </summary>
    Private RS As DataTable
    Dim first As Boolean
    ''' <summary>
    ''' Persisted window size and location, restored in Load and saved in FormClosing.
    ''' </summary>
    Private _theSettings As MainFormSettings
    ''' <summary>
    ''' Entry point used by the tree form. State_ and cNode_Key are set before Show, because Show
    ''' raises Load and Load's SetObjectForm reads them.
    ''' </summary>
    Public Sub outcall(ByRef TcNode_Key As String, ByVal TState As Pub1.enmScreenState, ByRef CNode As TreeNode, Optional ByVal Owner As System.Windows.Forms.Form = Nothing)
        cNode_Key = TcNode_Key
        State_ = TState
        If IsNothing(Owner) Then
            Me.Show()
        Else
            ' Sizes the editor to the owner's client area, replacing the size Load restored from
            ' settings.
            Me.Size = Owner.ClientSize
            Me.Show(Owner)

            ' With Option Strict Off this converts the owner at run time, so the owner must be a
            ' frmMethodTreeNet.
            PubFormChild = Owner
            Me.pNode_ = CNode
        End If
    End Sub

    ''' <summary>
    ''' The combo index picks the type table that feeds TypeNo: 0 is BaseType, 1 is GoodRDType
    ''' receipts (RdType=1), 2 is GoodRDType deliveries (RdType=2), and 3 is FactType. The same
    ''' index is saved as Method.Modal.
    ''' </summary>
    Private Sub cmbModal_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbModal.SelectedIndexChanged
        Select Case cmbModal.SelectedIndex
            ' No type chosen: unbind TypeNo and clear every field that belongs to a type record.
            Case -1
                TypeNo.DataSource = Nothing
                BndBaseType.DataSource = Nothing
                TypeNo.DataSource = Nothing
                txtTypeNo.Text = ""
                TypeNo.Text = ""
                TypeNo.DisplayMember = ""
                TypeNo.ValueMember = ""
                Label6.Text = ""
                txtCopyTo.Text = ""
                txtOK1.Text = ""
                txtOK2.Text = ""
                txtOK3.Text = ""
                txtOK4.Text = ""
                txtOK5.Text = ""
            Case 0
                ' DataSource is cleared before ValueMember changes so the new member name is not
                ' checked against the previous query's columns.
                TypeNo.DataSource = Nothing
                txtTypeNo.Text = ""
                TypeNo.ValueMember = "BTypeNo"
                ' Column aliases differ per index (BTypeNo, RTypeNo, DTypeNo, FTypeNo);
                ' txtTypeNo_Validating searches the binding source by the same alias.
                BndBaseType.DataSource = JMPUB.SQLLib.SelectX("select TypeNo as BTypeNo,TypeDsc As BTypeDsc From BaseType Order by TypeDsc")
                TypeNo.DataSource = BndBaseType
                TypeNo.DisplayMember = "BTypeDsc"
                Label6.Text = ": نوع مبنا"
                ' The caption fields come from the chosen type row, so they are cleared until
                ' TypeNo_SelectedIndexChanged reloads them for a type.
                txtCopyTo.Text = ""
                txtOK1.Text = ""
                txtOK2.Text = ""
                txtOK3.Text = ""
                txtOK4.Text = ""
                txtOK5.Text = ""
            Case 1
                TypeNo.DataSource = Nothing
                txtTypeNo.Text = ""
                TypeNo.ValueMember = "RTypeNo"
                BndBaseType.DataSource = JMPUB.SQLLib.SelectX("select RecDlvType AS RTypeNo,RecDlvTypeDsc AS RTypeDsc From GoodRDType Where RdType=1 Order by RecDlvTypeDsc ")
                TypeNo.DataSource = BndBaseType
                TypeNo.DisplayMember = "RTypeDsc"
                Label6.Text = ": نوع رسید"
                txtCopyTo.Text = ""
                txtOK1.Text = ""
                txtOK2.Text = ""
                txtOK3.Text = ""
                txtOK4.Text = ""
                txtOK5.Text = ""
            Case 2
                TypeNo.DataSource = Nothing
                txtTypeNo.Text = ""
                TypeNo.ValueMember = "DTypeNo"
                BndBaseType.DataSource = JMPUB.SQLLib.SelectX("select RecDlvType AS DTypeNo,RecDlvTypeDsc AS DTypeDsc From GoodRDType Where RdType=2 Order by RecDlvTypeDsc ")
                TypeNo.DataSource = BndBaseType
                TypeNo.DisplayMember = "DTypeDsc"
                Label6.Text = ": نوع تحويل"
                txtCopyTo.Text = ""
                txtOK1.Text = ""
                txtOK2.Text = ""
                txtOK3.Text = ""
                txtOK4.Text = ""
                txtOK5.Text = ""
            Case 3
                TypeNo.DataSource = Nothing
                txtTypeNo.Text = ""
                TypeNo.ValueMember = "FTypeNo"
                BndBaseType.DataSource = JMPUB.SQLLib.SelectX("select TypeNo AS FTypeNo, TypeDsc AS FTypeDsc From FactType Order by TypeDsc")
                TypeNo.DataSource = BndBaseType
                TypeNo.DisplayMember = "FTypeDsc"
                Label6.Text = ": نوع فاکتور"
                txtCopyTo.Text = ""
                txtOK1.Text = ""
                txtOK2.Text = ""
                txtOK3.Text = ""
                txtOK4.Text = ""
                txtOK5.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' KeyDown handlers in this form pass only the key code to Tools.MoveHandle; the computed Shift
    ''' value is not passed on.
    ''' </summary>
    Private Sub cmbModal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbModal.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Hides the current row instead of removing it. The save loops and CheckDataInGrid skip hidden
    ''' rows, so a hidden row is left out when DetailMethod is rewritten.
    ''' </summary>
    Private Sub Del_Grid()
        fgMethodDetail.RowHidden(fgMethodDetail.Row) = True
    End Sub
    ''' <summary>
    ''' Appends an empty row and puts the cursor on its first column.
    ''' </summary>
    Private Sub New_Grid()
        fgMethodDetail.Rows = fgMethodDetail.Rows + 1
        fgMethodDetail.Col = 1
        fgMethodDetail.Row = fgMethodDetail.Rows - 1
        fgMethodDetail.Focus()
    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click

        Dim s As String

        ' Deletion needs the IsDel right loaded in Load.
        If Not UserAcR.IsDel Then
            JMPUB.Message.Msg(".اجازه حذف نداريد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            Exit Sub
        End If

        If MsgBox("آيا مطمئن هستيد که اين گروه حذف گردد؟", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxRight) <> MsgBoxResult.Yes Then Exit Sub

        ' Only the Method row with this GId is removed here. A negative result from ExecuteX is
        ' treated as failure, and the tree is left unchanged.
        s = "delete  from Method where GId=" & cNode_Key
        If SQLLib.ExecuteX(s, False, 200, False, True, 0, Nothing) < 0 Then Exit Sub
        ' The tree node is removed only after the database delete succeeded.
        PubFormChild.TreeView1.Nodes.Remove(pNode_)
        ' Tree node names are "R" followed by the GId (see the insert branch of cmdSave). Mid from
        ' position 2 strips the letter, so "R15" gives "15".
        cNode_Key = Mid(pNode_.Name, 2)
        MsgBox(".گروه حذف گرديد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)

        ' Switches to add mode, which clears every field.
        State_ = 2
        SetObjectForm(True)

        ' SetObjectForm has just cleared GCode, so this call stops at its empty-code check.
        GCode_Validating(GCode, New System.ComponentModel.CancelEventArgs(False))

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Like mode keeps the loaded fields and detail grid but clears GCode, so the next save inserts
    ''' a copy under a new code.
    ''' </summary>
    Private Sub cmdLike_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLike.Click

        State_ = 5
        SetObjectForm(True)

    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click


        State_ = 2
        SetObjectForm(True)

    End Sub

    Private Sub frmMethodEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RS = Nothing
        ' Bounds are not stored while minimized, so a later Load does not restore a minimized
        ' size.
        If Me.WindowState <> FormWindowState.Minimized Then
            _theSettings.Size = Me.Size
            _theSettings.Location = Me.Location
        End If
        _theSettings.Save()
    End Sub

    ''' <summary>
    ''' Handles Shown despite its name; closing is deferred to here because Load only sets the flag.
    ''' </summary>
    Private Sub frmMethodGrpEdit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Shown

        If FormMustBeUnload Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub frmMethodGrpEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmMethodGrpEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        FormMustBeUnload = False

        ' check for menu access
        If Not Tools.MenuAccess(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, CInt(Me.Tag)) Then
            FormMustBeUnload = True
        End If

        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), Pub1.objConnect.SystemCode, CInt(Me.Tag))

        _theSettings = New MainFormSettings()

        Me.Size = _theSettings.Size
        Me.Location = _theSettings.Location
        ' State_ was already set by outcall before Show, so this either clears the fields or loads
        ' the node.
        SetObjectForm(True)

        ComboStr = ""
        ' RS is kept in the field because fgMethodDetail_AfterEdit checks it later.
        RS = SQLLib.UseX("MethodClass", "", Nothing, " Mcode ")

        For Each r As DataRow In RS.Rows
            ComboStr = ComboStr & "|" & r("Mcode") & vbTab & r("Mdesc")
        Next

        fgMethodDetail.ColComboList(clCode) = ComboStr

    End Sub
    ''' <summary>
    ''' The first Select sets the buttons per state: delete and like are only enabled in state 3,
    ''' when an existing node is loaded. Type_ also resets or loads the fields; every caller shown
    ''' passes True.
    ''' </summary>
    Private Sub SetObjectForm(ByRef Type_ As Boolean)

        Select Case State_
            Case 2
                cmdExit.Enabled = True
                cmdLike.Enabled = False
                cmdDel.Enabled = False
                cmdNew.Enabled = True
                cmdSave.Enabled = True
                GCode.Enabled = True
            Case 3
                cmdExit.Enabled = True
                cmdLike.Enabled = True
                cmdDel.Enabled = True
                cmdNew.Enabled = True
                cmdSave.Enabled = True
                GCode.Enabled = True
            Case 5
                cmdExit.Enabled = True
                cmdLike.Enabled = False
                cmdDel.Enabled = False
                cmdNew.Enabled = True
                cmdSave.Enabled = True
                GCode.Enabled = True
        End Select
        If Type_ Then
            Select Case State_
                Case 2 ' ADDING new Item
                    GCode.Text = ""
                    GName.Text = ""
                    GOrder.Text = ""
                    ReportId.Text = ""
                    ReportName.Text = ""
                    txtCopyTo.Text = ""
                    txtOK1.Text = ""
                    txtOK2.Text = ""
                    txtOK3.Text = ""
                    txtOK4.Text = ""
                    txtOK5.Text = ""
                    optMethod.Checked = True
                    ' Called directly so the type and caption controls get disabled even when
                    ' optMethod was already checked and no CheckedChanged event fires.
                    optMethod_CheckedChanged(optMethod, New System.EventArgs())
                    cmbModal.SelectedIndex = -1
                    TypeNo.Text = ""
                    txtTypeNo.Text = ""
                    ' Dropping to the header row first discards old detail rows; the second
                    ' assignment leaves one blank row for entry.
                    fgMethodDetail.Rows = 1
                    fgMethodDetail.Rows = 2

                    ' Errors from setting focus are ignored, for example while the form is still
                    ' loading.
                    On Error Resume Next
                    GCode.Focus()
                    On Error GoTo 0

                Case 3 ' Looking at Old
                    ' Reloads every field and the grid from the database for cNode_Key.
                    LoadDataToForm()
                    On Error Resume Next
                    GName.Focus()
                    On Error GoTo 0
                Case 5 ' Like
                    ' Only the code is cleared; the name, type, report and detail rows stay so the
                    ' save copies them.
                    GCode.Text = ""
                    GCode.Enabled = True
                    On Error Resume Next
                    GCode.Focus()
                    On Error GoTo 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Validates the input, then runs either the insert path (states 2 and 5) or the update path
    ''' (state 3) inside one transaction on Pub1.MyCn. Any failure jumps to RollBckSave, directly or
    ''' through SaveErr, and the transaction is rolled back. TrStep stays 1, so every step reports
    ''' step 2.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        Dim AdoCn_Err As ErrObject
        Dim i As Object
        Dim s2 As Object
        Dim s1, s As String
        Dim r As Byte
        Dim RSi As DataTable
        Dim Node As System.Windows.Forms.TreeNode
        Dim Tr As SqlTransaction
        Dim TrStep As Short = 1
        On Error GoTo SaveErr
        ' Saving needs the IsWrite right loaded in Load.
        If Not UserAcR.IsWrite Then
            JMPUB.Message.Msg(".اجازه ثبت نداريد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            Exit Sub
        End If
        If Len(Trim(GCode.Text)) = 0 Then
            JMPUB.Message.Msg(".كد روش وارد نشده است", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            GCode.Focus()
            Exit Sub
        End If
        If Len(GName.Text) = 0 Then
            MsgBox(".نام روش وارد نشده است", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            GName.Focus()
            Exit Sub
        End If


        ' For a form node with a type table chosen, a type number is required.
        If Trim(cmbModal.Text) <> "" And Trim(txtTypeNo.Text) = "" And OptForm.Checked Then
            ' Label6 holds text like ": X" (set by cmbModal_SelectedIndexChanged). Taking all but
            ' the first two characters drops ": ", so ": X" (length 3) gives "X" for the message.
            MsgBox("." & Microsoft.VisualBasic.Right(Trim(Label6.Text), Len(Trim(Label6.Text)) - 2) & " انتخاب نشده است ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            txtTypeNo.Focus()
            Exit Sub
        End If

        ' Stops when a visible grid row is partly filled; see CheckDataInGrid.
        If Not CheckDataInGrid() Then Exit Sub
        Select Case State_
            ' Inserts a new Method row as a child of cNode_Key. Modal and TypeNo are NULL for a
            ' method node or when no type table is chosen. The form's TypeNo.SelectedValue is
            ' stored, and ReportId is NULL when blank.
            Case 2, 5
                ' Insert Into for Adding
                s = "INSERT INTO Method (GCode,GName,PGId,GOrder,IsMethod,Modal,TypeNo,ReportId) VALUES (" & _
                    GCode.Text & ",'" & Replace(GName.Text, "'", "''") & "'," & _
                    IIf(cNode_Key = "0", "NULL", cNode_Key) & "," & _
                    IIf(Trim(GOrder.Text) = "", "NULL", GOrder.Text) & " , " & _
                    IIf(optMethod.Checked, 1, 0)
                If optMethod.Checked Or cmbModal.SelectedIndex = -1 Then
                    s = s & ",Null,Null," & IIf(Trim(ReportId.Text) = "", " Null ", ReportId.Text) & " )"
                Else
                    s = s & "," & cmbModal.SelectedIndex & "," & TypeNo.SelectedValue & "," & _
                        IIf(Trim(ReportId.Text) = "", " Null ", ReportId.Text) & " )"
                End If
                ' 1- Step
                Tr = Pub1.MyCn.BeginTransaction()

                ' Step 1 inserts Method; a failure is reported as a code that is already in use.
                If SQLLib.ExecuteX(s, False, 200, False, True, TrStep + 1, Tr) < 0 Then
                    SQLLib.PushErr(".كد گروه مذكور قبلا استفاده شده است77", TrStep + 1)
                    GoTo RollBckSave
                End If
                ' 2- Step
                s = "DELETE  From DetailMethod Where GCode='" & _
                    GCode.Text & "'"
                If SQLLib.ExecuteX(s, False, 200, False, True, TrStep + 1, Tr) < 0 Then
                    SQLLib.PushErr(".نميتواند ريز اطلاعات را تغيير دهد55", TrStep + 1)
                    GoTo RollBckSave
                End If
                ' Row 0 is the header. Hidden (deleted) rows and rows with all four cells blank
                ' are skipped.
                For i = 1 To fgMethodDetail.Rows - 1
                    If Not fgMethodDetail.RowHidden(i) Then
                        If Trim(fgMethodDetail.TextMatrix(i, clCode)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc1)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clSort)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc2)) <> "" Then
                            '  3- Step
                            s = "INSERT DetailMethod(GCode,MCode,Sort,Col1) Values('" & GCode.Text & "',@p0,@p1,'" & Replace(fgMethodDetail.TextMatrix(i, clDesc2), "'", "''") & "')"
                            ' MCode and Sort go in as parameters through CInt. Non-numeric text
                            ' raises an error, which jumps to SaveErr and rolls back.
                            If DevTools.ParamCommand(s, Tr, {CInt(fgMethodDetail.TextMatrix(i, clCode)), CInt(fgMethodDetail.TextMatrix(i, clSort))}).ExecuteNonQuery() < 0 Then
                                SQLLib.PushErr(".نميتواند ريز اطلاعات را تغيير دهد999", TrStep + 1)
                                GoTo RollBckSave
                            End If
                        End If
                    End If
                Next

                ' 4- Step
                s = "Select Distinct @@identity as ID From Method"
                ' Step 4 reads the new identity on the same transaction before commit, to use as
                ' the node key.
                RSi = SQLLib.SelectX(s, Tr, "", True, 0, 200, False, False, 7200)

                ' r is the tree image index: 2 for a method node or a form with no type table, and
                ' 3 to 6 for type tables 0 to 3. For example, deliveries (index 2) give image 5.
                If optMethod.Checked Then
                    r = 2
                Else
                    Select Case cmbModal.SelectedIndex
                        Case -1
                            r = 2
                        Case 0
                            r = 3
                        Case 1
                            r = 4
                        Case 2
                            r = 5
                        Case 3
                            r = 6
                    End Select
                End If

                Tr.Commit()
                RSi.Dispose()

                ' The new node is keyed "R" plus the new GId, the same form MoveOnTreeview and
                ' cmdDel expect. Its text is the name followed by the code.
                Node = pNode_.Nodes.Add("R" & RSi.Rows(0)("id"), Trim(GName.Text) & " " & Trim(GCode.Text), r)
                Node.EnsureVisible()
                PubFormChild.TreeView1.SelectedNode = Node
                PubFormChild.TreeView1.Refresh()
                State_ = 3
                cNode_Key = RSi.Rows(0)("id") : pNode_ = Node ' a next save modifies the method just added, not its parent
                ' GCode.Tag keeps the code as last saved; the update path deletes detail rows by
                ' this value.
                GCode.Tag = GCode.Text

                MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.Information)
            ' Updates the existing Method row identified by cNode_Key. Modal and TypeNo are
            ' cleared for a method node.
            Case 3
                Tr = Pub1.MyCn.BeginTransaction()

                ' 1 - Step
                s = "UPDATE Method SET GCode='" & GCode.Text & "',GName='" & Replace(GName.Text, "'", "''") & "',GOrder=" & _
                            IIf(Trim(GOrder.Text) = "", "NULL", GOrder.Text) & ", IsMethod=" & IIf(optMethod.Checked, 1, 0)
                If optMethod.Checked Then
                    s = s & ",Modal=Null , TypeNo=Null  , " & _
                    IIf(Trim(ReportId.Text) = "", " ReportId=Null ", " ReportId=" & ReportId.Text) & "  WHERE GId=" & cNode_Key
                Else
                    s = s & ",Modal=" & cmbModal.SelectedIndex & ", TypeNo=" & TypeNo.SelectedValue.ToString & " , " & _
                IIf(Trim(ReportId.Text) = "", " ReportId=Null ", " ReportId=" & ReportId.Text) & " WHERE GId=" & cNode_Key
                End If


                If SQLLib.ExecuteX(s, False, 200, False, True, TrStep + 1, Tr) < 0 Then
                    SQLLib.PushErr(".نميتواند اطلاعات را تغيير دهد11", TrStep + 1)
                    GoTo RollBckSave
                End If
                ' 2 -step
                s = "DELETE From DetailMethod Where GCode='" & GCode.Tag & "'"
                If SQLLib.ExecuteX(s, False, 200, False, True, TrStep + 1, Tr) < 0 Then
                    SQLLib.PushErr(".نميتواند ريز اطلاعات را تغيير دهد33", TrStep + 1)
                    GoTo RollBckSave
                End If
                For i = 1 To fgMethodDetail.Rows - 1
                    If Not fgMethodDetail.RowHidden(i) Then
                        If Trim(fgMethodDetail.TextMatrix(i, clCode)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc1)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clSort)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc2)) <> "" Then
                            ' 3- Step
                            s = "INSERT DetailMethod(GCode,MCode,Sort,Col1) Values('" & GCode.Text & "',@p0,@p1,'" & Replace(fgMethodDetail.TextMatrix(i, clDesc2), "'", "''") & "')"
                            If DevTools.ParamCommand(s, Tr, {CInt(fgMethodDetail.TextMatrix(i, clCode)), CInt(fgMethodDetail.TextMatrix(i, clSort))}).ExecuteNonQuery() < 0 Then
                                SQLLib.PushErr(".نميتواند ريز اطلاعات را تغيير دهد22", TrStep + 1)
                                GoTo RollBckSave
                            End If
                        End If
                    End If
                Next

                If optMethod.Checked Then
                    r = 2
                Else
                    Select Case cmbModal.SelectedIndex
                        Case -1
                            r = 2
                        Case 0
                            r = 3
                        Case 1
                            r = 4
                        Case 2
                            r = 5
                        Case 3
                            r = 6
                    End Select
                End If
                ' For a form node, the caption fields are written back to the row of the chosen
                ' type table. s1 is the WHERE condition for that table, built from txtTypeNo.
                If Not optMethod.Checked Then
                    Select Case cmbModal.SelectedIndex
                        Case 0
                            s2 = "Update BaseType Set "
                            s1 = " TypeNo = " & txtTypeNo.Text
                        Case 1
                            s2 = "Update GoodRdType Set "
                            s1 = " RDType = 1 And RecDlvType = " & txtTypeNo.Text
                        Case 2
                            s2 = "Update GoodRdType Set "
                            s1 = " RDType = 2 And RecDlvType = " & txtTypeNo.Text
                        Case 3
                            s2 = "Update FactType Set "
                            s1 = " TypeNo = " & txtTypeNo.Text
                    End Select
                    ' 4 step
                    s = s2 + "  CopyTo = '" & Replace(Trim(txtCopyTo.Text), "'", "''") & "'" & _
                         " ,OK1    = '" & Replace(Trim(txtOK1.Text), "'", "''") & "'" & _
                         " ,OK2    = '" & Replace(Trim(txtOK2.Text), "'", "''") & "'" & _
                         " ,OK3    = '" & Replace(Trim(txtOK3.Text), "'", "''") & "'" & _
                         " ,OK4    = '" & Replace(Trim(txtOK4.Text), "'", "''") & "'" & _
                         " ,OK5    = '" & Replace(Trim(txtOK5.Text), "'", "''") & "'" & _
                         " Where " & s1

                    If SQLLib.ExecuteX(s, False, 200, False, True, TrStep + 1, Tr) < 0 Then
                        SQLLib.PushErr(".مشخصات فرم نميتواند ذخيره گردد", TrStep + 1)
                        GoTo RollBckSave
                    End If

                End If

                Tr.Commit()

                ' The existing node keeps its key; only its image and text change.
                pNode_.SelectedImageIndex = r
                pNode_.Text = Trim(GName.Text) & " " & Trim(GCode.Text)
                State_ = 3
                ' Records the code as saved, so the next update deletes detail rows under this
                ' code.
                GCode.Tag = GCode.Text

                MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
        End Select

        Exit Sub
' Lets SQLLib classify the error as a database error, then as a VB error. Otherwise a generic
' message is pushed; execution then falls into the rollback below.
SaveErr:
        AdoCn_Err = Err()

        If Not SQLLib.CheckAdoErr(AdoCn_Err, TrStep, False) Then

            If Not SQLLib.CheckVBErr(TrStep) Then
                s = "CmdSave: Unknown Error! "
                SQLLib.PushErr(s, TrStep)
            End If
        End If
RollBckSave:
        ' Tr is Nothing when the error occurred before the transaction began, so rollback is
        ' attempted only when one exists.
        If Not Tr Is Nothing Then Tr.Rollback()
        DevTools.QueryErrors(False)
        cmdSave.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub cmdCancel_Click()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the form from Method row cNode_Key and its detail rows. The row is expected to exist,
    ''' since Rows(0) is read without a count check. An empty key leaves the form unchanged.
    ''' </summary>
    Private Sub LoadDataToForm()

        Dim dt As DataTable, rs1 As DataTable
        Dim i As System.Object
        If Trim(cNode_Key) = "" Then Exit Sub
        dt = SQLLib.UseX("Method", "GId=" & cNode_Key)
        GName.Text = dt.Rows(0)("GName")
        GCode.Text = Tools.NullCheck(dt.Rows(0)("GCode"))
        GCode.Tag = GCode.Text
        GOrder.Text = Tools.NullCheck(dt.Rows(0)("GOrder"))
        ReportId.Text = Tools.NullCheck(dt.Rows(0)("ReportId"))
        ' Fills ReportName. The Cancel result is ignored here, but an unknown id still shows its
        ' message.
        Call ReportId_Validating(ReportId, New System.ComponentModel.CancelEventArgs(False))
        ' IsMethod sets both option buttons, so exactly one of them reflects the stored value.
        optMethod.Checked = Tools.NullCheck(dt.Rows(0)("IsMethod"), 0)
        OptForm.Checked = Not dt.Rows(0)("IsMethod")

        ' Setting the index runs cmbModal_SelectedIndexChanged, which rebinds TypeNo. That must
        ' happen before TypeNo.SelectedValue is set on the next line.
        cmbModal.SelectedIndex = IIf(IsDBNull(dt.Rows(0)("Modal")), -1, dt.Rows(0)("Modal"))
        ' When this changes the selection, TypeNo_SelectedIndexChanged loads the caption fields
        ' from the type table.
        TypeNo.SelectedValue = Tools.NullCheck(dt.Rows(0)("TypeNo"))
        txtTypeNo.Text = Tools.NullCheck(dt.Rows(0)("TypeNo"))

        ' The view supplies MDesc for each MCode; ordering by MCode groups equal codes for the
        ' column merge below.
        rs1 = SQLLib.UseX("I_vwDetailMethod", "GCode='" & GCode.Text & "'", Nothing, " MCode,Sort ")

        i = 0

        ' Row 0 is the header. Each record adds one row, and a trailing blank row follows for
        ' entry; three records give 5 rows.
        fgMethodDetail.Rows = 1

        For Each rR As DataRow In rs1.Rows
            i += 1
            fgMethodDetail.Rows = fgMethodDetail.Rows + 1
            fgMethodDetail.TextMatrix(i, clCode) = Tools.NullCheck(rR("MCode"))
            fgMethodDetail.TextMatrix(i, clDesc1) = Tools.NullCheck(rR("MDesc"))
            fgMethodDetail.TextMatrix(i, clSort) = Tools.NullCheck(rR("Sort"))
            fgMethodDetail.TextMatrix(i, clDesc2) = Tools.NullCheck(rR("Col1"))
        Next

        fgMethodDetail.Rows = fgMethodDetail.Rows + 1
        rs1.Dispose()

        ' Called directly because setting Checked to its current value raises no event, and the
        ' type and caption controls still need enabling or disabling.
        optMethod_CheckedChanged(optMethod, New System.EventArgs())
        fgMethodDetail.AutoSizeMode = C1.Win.C1FlexGrid.Classic.AutoSizeSettings.flexAutoSizeColWidth

        fgMethodDetail.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
        ' Merges equal adjacent descriptions in column 2 (clDesc1).
        fgMethodDetail.MergeCol(2) = True
    End Sub

    ''' <summary>
    ''' Tools.PrgKeyPress filters the key in place using the chosen key mode. A result of 0 marks it
    ''' rejected, and Handled stops it from reaching the box. The other KeyPress handlers work the
    ''' same way.
    ''' </summary>
    Private Sub GCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Entering a code that already exists in Method switches the form to that node: it selects the
    ''' tree node, sets state 3 and reloads the fields. An unknown code leaves the state unchanged,
    ''' so a new node can be entered. This also applies in like mode.
    ''' </summary>
    Private Sub GCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles GCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim dt As DataTable
        If Trim(GCode.Text) = "" Then GoTo EventExitSub
        dt = SQLLib.UseX("Method", "GCode=" & GCode.Text)

        If dt.Rows.Count > 0 Then
            cNode_Key = dt.Rows(0)("GId")
            MoveOnTreeview()
            State_ = 3
            SetObjectForm(True)
        Else

        End If

        dt.Dispose()

EventExitSub:
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub GName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GName.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub GOrder_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GOrder.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub GOrder_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GOrder.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' optMethod_CheckedChanged also handles OptForm.CheckedChanged, so checking OptForm runs the
    ''' enable logic twice with the same result.
    ''' </summary>
    Private Sub OptForm_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptForm.CheckedChanged
        If eventSender.Checked Then optMethod_CheckedChanged(optMethod, New System.EventArgs())
    End Sub

    Private Sub OptForm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OptForm.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Acts only for the button that became checked, ignoring the one being unchecked. A method
    ''' node disables the type table and caption controls (Frame3 and Frame4); a form node enables
    ''' them.
    ''' </summary>
    Private Sub optMethod_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMethod.CheckedChanged, OptForm.CheckedChanged
        If eventSender.Checked Then
            If optMethod.Checked Then


                Frame3.Enabled = False
                cmbModal.Enabled = False
                TypeNo.Enabled = False
                txtTypeNo.Enabled = False

                Label1.Enabled = False
                Label6.Enabled = False

                Frame4.Enabled = False
                lblCopyTo.Enabled = False
                txtCopyTo.Enabled = False
                lblOK1.Enabled = False
                lblOK2.Enabled = False
                lblOK3.Enabled = False
                lblOK4.Enabled = False
                lblOK5.Enabled = False
                txtOK1.Enabled = False
                txtOK2.Enabled = False
                txtOK3.Enabled = False
                txtOK4.Enabled = False
                txtOK5.Enabled = False
            Else

                Frame3.Enabled = True

                Frame3.Enabled = True
                cmbModal.Enabled = True
                TypeNo.Enabled = True
                txtTypeNo.Enabled = True

                Label1.Enabled = True
                Label6.Enabled = True

                Frame4.Enabled = True
                lblCopyTo.Enabled = True
                txtCopyTo.Enabled = True
                lblOK1.Enabled = True
                lblOK2.Enabled = True
                lblOK3.Enabled = True
                lblOK4.Enabled = True
                lblOK5.Enabled = True
                txtOK1.Enabled = True
                txtOK2.Enabled = True
                txtOK3.Enabled = True
                txtOK4.Enabled = True
                txtOK5.Enabled = True
            End If
        End If

    End Sub

    Private Sub optMethod_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles optMethod.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Looks up the report id in Z_Report. If it exists, opens frmReportGenerator with that id and
    ''' name; otherwise clears the name and shows a message.
    ''' </summary>
    Private Sub PrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrintPreview.Click

        Dim i As System.Object

        If Trim(ReportId.Text) = "" Then
            MsgBox(".شماره گزارش وارد نشده است", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            Exit Sub
        End If
        Dim dt As DataTable = SQLLib.UseX("Z_Report", " Reportid=" & ReportId.Text)
        If dt.Rows.Count = 0 Then
            ReportName.Text = ""
            i = True
            MsgBox("گزارشي با اين شماره اي موجود نميباشد.", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            ReportId.Focus()
            dt = Nothing
        Else
            ReportName.Text = dt.Rows(0)("ReportName")
            dt = Nothing

            Dim f As New frmReportGenerator
            f.outcall(ReportId.Text, False, ReportName.Text)

            Exit Sub
        End If
    End Sub

    Private Sub ReportID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ReportId.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Blank id clears the report name. An unknown id sets Cancel so focus stays in ReportId; a
    ''' known id fills ReportName from Z_Report.
    ''' </summary>
    Private Sub ReportId_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ReportId.Validating


        Dim Cancel As Boolean = eventArgs.Cancel

        If Trim(ReportId.Text) = "" Then
            ReportName.Text = ""
            GoTo EventExitSub
        End If

        Dim dt As DataTable

        dt = SQLLib.UseX("Z_Report", " Reportid=" & ReportId.Text)


        If dt.Rows.Count = 0 Then
            ReportName.Text = ""
            Cancel = True
            MsgBox(".گزارشي با اين شماره اي موجود نميباشد", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            ReportId.Focus()
            dt = Nothing
            GoTo EventExitSub
        End If

        ReportName.Text = dt.Rows(0)("ReportName")
        dt.Dispose()
        'Cancel according to user's choice
EventExitSub:
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtCopyTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCopyTo.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOK1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOK1.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOK2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOK2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOK3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOK3.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOK4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOK4.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtOK5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOK5.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Descr)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtTypeNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTypeNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub txtTypeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeNo.KeyPress
        Dim KeyAscii As Short = AscW(e.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps a typed type number to the TypeNo combo, searching the binding source by the alias
    ''' column of the current type table. For example, with receipts (index 1) and 7 typed, it calls
    ''' Find("RTypeNo", 7). No match, no bound source or blank text clears both boxes. Validation is
    ''' never cancelled.
    ''' </summary>
    Private Sub txtTypeNo_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtTypeNo.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        Dim bs1 As BindingSource
        Dim Index As Integer
        If TypeNo.DataSource IsNot Nothing And Trim(txtTypeNo.Text) <> "" Then
            bs1 = TypeNo.DataSource
            Dim str As String = ""
            Select Case cmbModal.SelectedIndex
                Case 0
                    str = "BTypeNo"
                Case 1
                    str = "RTypeNo"
                Case 2
                    str = "DTypeNo"
                Case 3
                    str = "FTypeNo"
            End Select
            ' BindingSource.Find returns -1 when no row matches.
            Index = bs1.Find(str, CShort(txtTypeNo.Text))
            If Index >= 0 Then
                TypeNo.SelectedValue = bs1(Index)(str)
            Else
                TypeNo.SelectedIndex = -1
                txtTypeNo.Text = ""
            End If
        Else
            TypeNo.SelectedIndex = -1
            txtTypeNo.Text = ""
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' A visible row with any of its four cells filled must have code, description and sort; Col1
    ''' is optional. For example, code 5 with a blank sort fails. The check stops at the first bad
    ''' row after one message.
    ''' </summary>
    Private Function CheckDataInGrid() As Boolean
        CheckDataInGrid = True
        Dim i As Object
        For i = 1 To fgMethodDetail.Rows - 1
            If (Trim(fgMethodDetail.TextMatrix(i, clCode)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc1)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clSort)) <> "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc2)) <> "") And Not fgMethodDetail.RowHidden(i) Then
                If Trim(fgMethodDetail.TextMatrix(i, clCode)) = "" Or Trim(fgMethodDetail.TextMatrix(i, clDesc1)) = "" Or Trim(fgMethodDetail.TextMatrix(i, clSort)) = "" Then
                    CheckDataInGrid = False
                    MsgBox(".اشکال در ورود اطلاعات جدول", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
                    Exit For
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Collapses top-level nodes, then selects the node named "R" plus cNode_Key, searching all
    ''' levels. The tree is hidden meanwhile to avoid repainting. If nothing is found, the indexing
    ''' error is skipped by Resume Next and the tree is still made visible again.
    ''' </summary>
    Private Sub MoveOnTreeview()
        On Error Resume Next
        Dim nd As Object
        With PubFormChild.TreeView1
            For Each nd In .Nodes
                nd.Expanded = False
            Next nd

            .Visible = False
            .SelectedNode = .Nodes.Find("R" + cNode_Key, True)(0)
            .SelectedNode.EnsureVisible()
            .Visible = True
        End With
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Sets the caption from the node's code, distinguishing editing (state 3) from adding a child;
    ''' closes the form if the Method row no longer exists.
    ''' </summary>
    Private Sub EditCaptionForm()
        Dim rs3 As DataTable
        rs3 = SQLLib.UseX("Method", " GId=" & cNode_Key)
        If rs3.Rows.Count = 0 Then
            rs3.Dispose()
            MsgBox(" .اين فرم حذف شده است Node ", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            Me.Close()
            Exit Sub
        End If
        Me.Text = " روشهاي گردش اطلاعات      "
        Me.Text = Me.Text & IIf(State_ = 3, " تغيير کد " & rs3.Rows(0)("GCode"), " اضافه کردن زير شاخه به کد " & rs3.Rows(0)("GCode"))
        rs3.Dispose()
    End Sub

    Private Sub TypeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(e.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' A pick from the code combo arrives as "code&lt;tab&gt;desc"; it is split so
    ''' "12&lt;tab&gt;Name" puts 12 in clCode and Name in clDesc1. Typed text without a tab only
    ''' sets the code.
    ''' </summary>
    Private Sub fgMethodDetail_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgMethodDetail.AfterEdit

        If e.Col = clCode Then
            If Trim(fgMethodDetail.TextMatrix(e.Row, e.Col)) <> "" Then
                If RS.Rows.Count > 0 Then
                    Dim x(2) As String
                    x = fgMethodDetail.TextMatrix(e.Row, e.Col).Split(vbTab)
                    fgMethodDetail.TextMatrix(e.Row, clCode) = x(0)
                    If x.Count = 2 Then
                        fgMethodDetail.TextMatrix(e.Row, clDesc1) = Tools.NullCheck(x(1), "")
                    End If
                End If
            End If
        End If
        ' Editing the last column of the last row with all four cells filled appends a new blank
        ' row.
        If fgMethodDetail.Row = fgMethodDetail.Rows - 1 Then
            If fgMethodDetail.Col = clDesc2 Then
                If fgMethodDetail.TextMatrix(fgMethodDetail.Row, clCode) <> "" And fgMethodDetail.TextMatrix(fgMethodDetail.Row, clDesc1) <> "" And fgMethodDetail.TextMatrix(fgMethodDetail.Row, clSort) <> "" And fgMethodDetail.TextMatrix(fgMethodDetail.Row, clDesc2) <> "" Then
                    fgMethodDetail.Rows = fgMethodDetail.Rows + 1
                End If
            End If
        End If

    End Sub

    Private Sub fgMethodDetail_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgMethodDetail.BeforeEdit
        ' Column 2 (clDesc1) is read-only; it is only filled from the code combo or the database.
        If e.Col = 2 Then e.Cancel = True

    End Sub
    Private Sub fgMethodDetail_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fgMethodDetail.KeyDown
        ' Insert appends a row and Delete hides the current row.
        If e.KeyCode = Keys.Insert Then
            New_Grid()
        End If
        If e.KeyCode = Keys.Delete Then
            Del_Grid()
        End If
    End Sub
    Private Sub fgMethodDetail_KeyPressEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgMethodDetail.KeyPressEdit


        ' Only the sort column is filtered, using the same key mode as the code boxes.
        If e.Col = clSort Then
            Dim KeyAscii As Short = AscW(e.KeyChar)
            Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.Codec)
            e.KeyChar = ChrW(KeyAscii)
            If KeyAscii = 0 Then e.Handled = True

        End If

    End Sub
    Private Sub TypeNo_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs)


        MsgBox("fdfdf")
    End Sub

    ''' <summary>
    ''' Copies the selected type number to txtTypeNo; under Option Strict Off a Nothing value
    ''' becomes empty text. For a chosen type, it loads CopyTo and OK1 to OK5 from the matching row
    ''' of the current type table.
    ''' </summary>
    Private Sub TypeNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles TypeNo.SelectedIndexChanged

        txtTypeNo.Text = TypeNo.SelectedValue

        ' No type table is chosen, so there is nothing to look up.
        If cmbModal.SelectedIndex = -1 Then Exit Sub
        Dim dt As DataTable = Nothing
        Dim Res As String
        If txtTypeNo.Text = "" Then
            txtCopyTo.Text = ""
            txtOK1.Text = ""
            txtOK2.Text = ""
            txtOK3.Text = ""
            txtOK4.Text = ""
            txtOK5.Text = ""
        Else
            Select Case cmbModal.SelectedIndex
                Case 0
                    dt = SQLLib.SelectX("Select * From BaseType Where TypeNo = " & txtTypeNo.Text)
                Case 1
                    dt = SQLLib.SelectX("Select * From GoodRDType Where RDType=1 And RecDlvType = " & txtTypeNo.Text)
                Case 2
                    dt = SQLLib.SelectX("Select * From GoodRDType Where RDType=2 And RecDlvType = " & txtTypeNo.Text)
                Case 3
                    dt = SQLLib.SelectX("Select * From FactType Where TypeNo = " & txtTypeNo.Text)
            End Select

            If Not dt Is Nothing Then
                ' A missing type row shows a message and leaves the caption fields as they were.
                If dt.Rows.Count = 0 Then
                    Res = " .فرم مورد نظر وجود ندارد"
                    JMPUB.Message.Msg(Res, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRight)
                    dt.Dispose()
                    Exit Sub
                End If
            Else
                Res = " .فرم مورد نظر وجود ندارد"
                JMPUB.Message.Msg(Res, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRight)
                Exit Sub
            End If
            txtCopyTo.Text = Tools.NullCheck(dt.Rows(0)("CopyTo"))
            txtOK1.Text = Tools.NullCheck(dt.Rows(0)("OK1"))
            txtOK2.Text = Tools.NullCheck(dt.Rows(0)("OK2"))
            txtOK3.Text = Tools.NullCheck(dt.Rows(0)("OK3"))
            txtOK4.Text = Tools.NullCheck(dt.Rows(0)("OK4"))
            txtOK5.Text = Tools.NullCheck(dt.Rows(0)("OK5"))
            dt.Dispose()
        End If
    End Sub

End Class
