' Inserts a new insurance branch into P_InsurBranch or updates an existing one, working as a
' dialog over the open frmBranches form. Branch and detail-account lookups go through frmBranches'
' DtcBranchSource and dtcDetailAccIdentSource binding sources, and that form's branch list is
' reloaded after a save. The shared state value picks the mode: 2 for a new branch and 3 for an
' edit. Load reads state, BranchCode_Valid can change it, and cmdOK_Click uses it to choose
' between INSERT and UPDATE. Each code box is validated when Enter is pressed, and all of them are
' checked again before saving.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB
''' <summary>
''' Most lookups fetch frmBranches through Application.OpenForms("frmBranches") and use its members
''' without a Nothing check, so that form must be open while this one is used.
''' </summary>
Friend Class frmBranchInfoIns
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Access rights are loaded once in Load, and cmdOK_Click checks their IsMod flag before any
    ''' write.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    '-------------------------------------------------------------------------------
    Sub BranchCode_Valid()
        Dim myDTable3 As DataTable
        Dim frmBRnhSrc As frmBranches
        ' The code is zero-padded to four digits before the checks and the lookup, so "7" becomes
        ' "0007". Longer codes stay as typed.
        BranchCode.Text = VB6.Format(BranchCode.Text, "0000")
        If Len(BranchCode.Text) = 0 Then
            Message.Msg("كد شعبه بيمه را وارد كنيد", MsgBoxStyle.OkOnly)
        Else
            If IsNormal(BranchCode.Text) = False Then
                Message.Msg("كدشعبه بيمه بايدعدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            Else
                ' Load disabled the description and OK in new-branch mode, and a valid code is
                ' what enables them.
                BranchDesc.Enabled = True
                cmdOk.Enabled = True

                cond = " BranchCode = " & BranchCode.Text
                frmBRnhSrc = System.Windows.Forms.Application.OpenForms("frmBranches")
                ' MoveFirst followed by Position = Find moves the shared binding source to the
                ' matching branch, so the Current reads below take that row.
                If (frmBRnhSrc.DtcBranchSource.Count <> 0) Then frmBRnhSrc.DtcBranchSource.MoveFirst()
                frmBRnhSrc.DtcBranchSource.Position = frmBRnhSrc.DtcBranchSource.Find("BranchCode", BranchCode.Text)
                ' Find returns -1 when there is no matching branch, so the form goes into insert
                ' mode.
                If frmBRnhSrc.DtcBranchSource.Find("BranchCode", BranchCode.Text) < 0 Then
                    ' For a new branch the insurance type is reset to the item whose value is "0".
                    InsurType.SelectedValue = CStr(0)
                    BranchCode.Enabled = False
                    state = 2
                Else
                    BranchCode.Enabled = False
                    BranchDesc.Text = frmBRnhSrc.DtcBranchSource.Current("BranchDesc")
                    AstAccCode.Text = frmBRnhSrc.DtcBranchSource.Current("AstAccCode")
                    myDTable3 = UseX("A_astaccident", _
                                     "astacccode=" & AstAccCode.Text, Nothing, "", 0, 200, False, 3600)

                    If myDTable3.Rows.Count > 0 Then
                        AstAccDesc.Text = myDTable3.Rows(0).Item("AstAccdesc")
                        AccCondition.Visible = True
                        ' The stored acccondition maps inversely onto the box. A value of 1 gives
                        ' CheckState 0 (Unchecked), and any other value gives 1 (Checked). A
                        ' checked box makes cmdOK_Click require a non-zero detail code.
                        AccCondition.CheckState = IIf(myDTable3.Rows(0).Item("acccondition") = 1, 0, 1)
                    Else
                        AccCondition.Visible = False
                        AccCondition.CheckState = System.Windows.Forms.CheckState.Unchecked
                        AstAccDesc.Text = ""
                    End If
                    If AccCondition.CheckState = CheckState.Unchecked Then
                        DetailAccCode.Text = 0
                        DetailAccCode.ReadOnly = True
                    Else
                        DetailAccCode.ReadOnly = False
                    End If
                    DetailAccCode.Text = frmBRnhSrc.DtcBranchSource.Current("detailacccode")
                    ' The detail description is set only when this lookup returns a row. Otherwise
                    ' the previous text stays.
                    myDTable3 = UseX("A_detailaccident", _
                              "detailacccode=" & DetailAccCode.Text, Nothing, "", 0, 200, False, 3600)
                    If myDTable3.Rows.Count > 0 Then
                        DetailAccDesc.Text = myDTable3.Rows(0).Item("detailAccdesc")
                    End If
                    InsurType.SelectedValue = frmBRnhSrc.DtcBranchSource.Current("insurtype")
                    WorkCode.Text = frmBRnhSrc.DtcBranchSource.Current("workcode")
                    WorkDesc.Text = frmBRnhSrc.DtcBranchSource.Current("workDesc")
                    state = 3
                End If
                BranchDesc.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enter validates the account code, and any other key goes to MoveHandleKey. The same pattern
    ''' is used for the branch and detail code boxes.
    ''' </summary>
    Private Sub AstAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            AstAccCode_Valid()
        Else
            MoveHandleKey(KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' Each activation runs CntFrm on this form and sets the caption of the frmBranches form.
    ''' </summary>
    Private Sub frmBranchInfoIns_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        CntFrm(Me)
        Dim FNm As String
        Dim FrmBranchSrc As frmBranches
        FNm = "شعبه بيمه"
        FrmBranchSrc = System.Windows.Forms.Application.OpenForms("frmBranches")
        FrmBranchSrc.Text = FNm
    End Sub

    Private Sub frmBranchInfoIns_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub


    ''' <summary>
    ''' Sets up the form for the mode in state. State 2 clears the fields and keeps the description
    ''' and OK disabled until BranchCode_Valid accepts a code. State 3 fills the fields from the
    ''' current row of frmBranches' branch list.
    ''' </summary>
    Private Sub frmBranchInfoIns_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim myDTable3 As DataTable
        Dim myDTable4 As DataTable
        Dim FrmBranchSrc As frmBranches


        ' Rights are fetched for the current user and system, and the result governs saving in
        ' cmdOK_Click.
        UserAcR = UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 832)
        ' The condition box is for display only, and its state is set by the account lookups.
        AccCondition.Enabled = False

        ' Insurance types fill the combo before the mode is chosen, so both modes can set
        ' SelectedValue on it.
        myDTable4 = UseX("P_InsurType", "", Nothing, "", 0, 200, False, 3600)
        InsurType.DataSource = myDTable4
        FrmBranchSrc = System.Windows.Forms.Application.OpenForms("frmBranches")
        Select Case state
            Case 2

                BranchCode.Text = ""
                BranchDesc.Text = ""
                DetailAccCode.Text = ""
                AstAccCode.Text = ""
                AccCondition.Visible = False
                DetailAccDesc.Text = ""
                AstAccDesc.Text = ""
                WorkCode.Text = ""
                BranchDesc.Enabled = False
                cmdOk.Enabled = False

            Case 3
                BranchCode.Text = VB6.Format(FrmBranchSrc.DtcBranchSource.Current("BranchCode"), "0000")
                BranchDesc.Text = FrmBranchSrc.DtcBranchSource.Current("BranchDesc")
                AstAccCode.Text = FrmBranchSrc.DtcBranchSource.Current("Astacccode")
                WorkCode.Text = FrmBranchSrc.DtcBranchSource.Current("WorkCode")
                WorkDesc.Text = FrmBranchSrc.DtcBranchSource.Current("WorkDesc")

                ' An empty account code is replaced by a fixed literal so the filter text still
                ' ends in a value.
                myDTable3 = UseX("A_AstAccIdent", _
                                 " AstAccCode = " & IIf(AstAccCode.Text = "", 12345678, AstAccCode.Text), Nothing, "", 0, 200, False, 3600)
                If myDTable3.Rows.Count > 0 Then
                    AstAccDesc.Text = myDTable3.Rows(0).Item("astaccdesc")
                    AccCondition.Visible = True
                    AccCondition.CheckState = IIf(myDTable3.Rows(0).Item("AccCondition") = 1, 0, 1)
                Else
                    AccCondition.Visible = False
                    AccCondition.CheckState = System.Windows.Forms.CheckState.Unchecked
                    AstAccDesc.Text = ""
                End If

                ' Only a checked condition loads the stored detail code and finds its description
                ' through frmBranches' detail account source. An unchecked condition forces the
                ' code to 0 and makes it read-only.
                If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked Then
                    DetailAccCode.Text = FrmBranchSrc.DtcBranchSource.Current("detailacccode")
                    cond = " DetailAccCode = " & DetailAccCode.Text
                    If FrmBranchSrc.dtcDetailAccIdentSource.Count <> 0 Then FrmBranchSrc.dtcDetailAccIdentSource.MoveFirst()
                    FrmBranchSrc.dtcDetailAccIdentSource.Position = FrmBranchSrc.dtcDetailAccIdentSource.Find("DetailAccCode", DetailAccCode.Text)
                    If FrmBranchSrc.dtcDetailAccIdentSource.Find("DetailAccCode", DetailAccCode.Text) >= 0 Then
                        DetailAccDesc.Text = FrmBranchSrc.dtcDetailAccIdentSource.Current("detailaccdesc")
                    End If
                Else
                    DetailAccCode.Text = 0
                    DetailAccCode.ReadOnly = True
                End If
                ' The Count guard means an empty branch list leaves the combo as it was loaded.
                If FrmBranchSrc.DtcBranchSource.Count > 0 Then
                    InsurType.SelectedValue = FrmBranchSrc.DtcBranchSource.Current("InsurType")
                End If
                ' The key of an existing branch cannot be edited.
                BranchCode.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Checks the detail account code against frmBranches' detail account list. With the condition
    ''' unchecked, the code is forced to 0 and no check runs. An empty, rejected or unknown code
    ''' shows a message and resets the box to 0, which cmdOK_Click treats as missing when the
    ''' condition is checked.
    ''' </summary>
    Sub DetailAccCode_Valid()
        Dim frmBranchSrc As frmBranches

        If AccCondition.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            DetailAccCode.Text = 0
            DetailAccCode.ReadOnly = True
            Exit Sub
        End If

        DetailAccCode.ReadOnly = False
        If Len(DetailAccCode.Text) = 0 Then
            Message.Msg("كدحساب تفصيل را وارد كنيد", MsgBoxStyle.OkOnly)
            DetailAccCode.Text = ""
            DetailAccCode.Text = 0
        Else
            If IsNormal(DetailAccCode.Text) = False Then
                Message.Msg("كد حساب تفصيل بايدعددصحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
                DetailAccCode.Text = ""
                DetailAccCode.Text = 0
            Else
                ' The code is padded to five digits before the search, so "42" is looked up as
                ' "00042".
                DetailAccCode.Text = VB6.Format(DetailAccCode.Text, "00000")
                cond = " DetailAccCode = " & DetailAccCode.Text
                frmBranchSrc = System.Windows.Forms.Application.OpenForms("frmBranches")
                If (frmBranchSrc.dtcDetailAccIdentSource.Count <> 0) Then frmBranchSrc.dtcDetailAccIdentSource.MoveFirst()
                frmBranchSrc.dtcDetailAccIdentSource.Position = frmBranchSrc.dtcDetailAccIdentSource.Find("DetailAccCode", DetailAccCode.Text)
                ' Find returns -1 when no row matches. In that case the description is cleared,
                ' the code is reset and the box gets focus for a new entry.
                If frmBranchSrc.dtcDetailAccIdentSource.Find("DetailAccCode", DetailAccCode.Text) < 0 Then
                    Message.Msg("شماره حساب تفصيل معتبر وارد كنيد", MsgBoxStyle.OkOnly)
                    DetailAccDesc.Text = ""
                    DetailAccCode.Text = 0
                    DetailAccCode.Focus()
                Else

                    DetailAccDesc.Text = (frmBranchSrc.dtcDetailAccIdentSource.Current("DetailAccDesc"))

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the account code through a UseX lookup in A_AstAccIdent. On failure it clears the
    ''' code box, and cmdOK_Click tests for that empty text. On success it fills the description,
    ''' shows the condition box and uses the condition to decide whether the detail code may be
    ''' edited.
    ''' </summary>
    Sub AstAccCode_Valid()
        Dim w1 As DataTable
        If Len(AstAccCode.Text) = 0 Then
            Message.Msg("كدحساب معين را وارد كنيد", MsgBoxStyle.OkOnly)
            AstAccCode.Text = ""
        Else
            If IsNormal(AstAccCode.Text) = False Then
                Message.Msg("كد حساب معين بايدعددصحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
                AstAccCode.Text = ""
            Else
                ' Five-digit padding turns "315" into "00315".
                AstAccCode.Text = VB6.Format(AstAccCode.Text, "00000")

                w1 = UseX("A_AstAccIdent", _
                          " AstAccCode = " & IIf(AstAccCode.Text = "", 12345678, AstAccCode.Text), Nothing, "", 0, 200, False, 3600)
                If w1.Rows.Count = 0 Then
                    Message.Msg("شماره حساب معين معتبر وارد كنيد", MsgBoxStyle.OkOnly)
                    AstAccDesc.Text = ""
                    AccCondition.Visible = False
                    AstAccCode.Focus()
                    AstAccCode.Text = ""
                    DetailAccCode.ReadOnly = True
                    DetailAccCode.Text = 0
                Else
                    AstAccDesc.Text = w1.Rows(0).Item("AstAccDesc")
                    AccCondition.Visible = True
                    ' The mapping is the same inverse one used in Load: a stored 1 leaves the box
                    ' unchecked and the detail code locked at 0.
                    AccCondition.CheckState = IIf(w1.Rows(0).Item("AccCondition") = 1, 0, 1)

                    If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked Then
                        DetailAccCode.ReadOnly = False
                    Else
                        DetailAccCode.ReadOnly = True
                        DetailAccCode.Text = 0
                    End If
                End If
            End If
        End If
    End Sub


    Private Sub DetailAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            DetailAccCode_Valid()
        Else
            MoveHandleKey(KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the code box runs the same validation as pressing Enter.
    ''' </summary>
    Private Sub BranchCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BranchCode.DoubleClick
        BranchCode_Valid()
    End Sub
    Private Sub BranchCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BranchCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            BranchCode_Valid()
        Else
            MoveHandleKey(KeyCode)
        End If
    End Sub
    ''' <summary>
    ''' Selecting all text on entry lets typing replace the old description.
    ''' </summary>
    Private Sub BranchDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BranchDesc.Enter
        BranchDesc.SelectAll()
    End Sub
    ''' <summary>
    ''' Saves the branch after checking, in order, rights, branch code, description, account code
    ''' and detail code. It then builds an UPDATE (state 3) or an INSERT (any other state) on
    ''' P_InsurBranch and runs it. Finally it refreshes frmBranches and closes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim Sqlstatment As String
        Dim X As Long
        Dim FrmBranchSrc As frmBranches
        ' Without modify rights nothing is written.
        If UserAcR.IsMod = False Then
            eMsg(Message.enmMssg.msgNoRight, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Len(Trim(BranchCode.Text)) = 0 Then
            Message.Msg("كد شعبه بيمه وارد نشده", MsgBoxStyle.OkOnly)
            BranchCode.Focus()
            Exit Sub
        End If
        If Len(BranchDesc.Text) = 0 Then
            Message.Msg("شرح شعبه بيمه وارد نشده", MsgBoxStyle.OkOnly)
            BranchDesc.Focus()
            Exit Sub
        End If
        If IsNormal(BranchCode.Text) = False Then
            Message.Msg("كد طبقه تفصيل بايد عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            BranchCode.Focus()
            Exit Sub
        End If
        ' AstAccCode_Valid clears the box on any failure, so empty text afterwards means the
        ' account code was rejected.
        AstAccCode_Valid()
        If AstAccCode.Text = "" Then
            AstAccCode.Focus()
            Exit Sub
        End If
        AstAccCode_Valid()

        If AstAccCode.Text = "" Then
            AstAccCode.Focus()
            Exit Sub
        End If
        DetailAccCode_Valid()

        ' Option Strict is Off, so the text is compared as a number. A detail code reset to 0
        ' therefore blocks the save whenever the condition box is checked.
        If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked And DetailAccCode.Text = 0 Then

            DetailAccCode.Focus()
            Exit Sub
        End If
        ' Edit mode updates the row keyed by the branch code, and the WHERE clause is taken from
        ' the shared cond variable.
        If state = 3 Then
            cond = " BranchCode = " & BranchCode.Text

            Sqlstatment = " UPDATE P_InsurBranch SET BranchDesc ="
            ' Single quotes are doubled so the text stays inside the SQL literal, e.g. a'b is
            ' written as 'a''b'.
            Sqlstatment = Sqlstatment & "'" & Replace(BranchDesc.Text, "'", "''") & "'"
            ' An account code for which Val gives 0, including non-numeric text, is stored as
            ' NULL.
            Sqlstatment = Sqlstatment & ", astacccode =" & VB.IIf(Val(AstAccCode.Text) = 0, "NULL", Val(AstAccCode.Text))
            ' An empty combo text stores insurance type 0. Otherwise the selected value is stored.
            Sqlstatment = Sqlstatment & ", InsurType =" & VB.IIf(Trim(InsurType.Text) = "", 0, InsurType.SelectedValue)
            Sqlstatment = Sqlstatment & ", DetailAccCode =" & Val(DetailAccCode.Text)
            Sqlstatment = Sqlstatment & ", WorkCode ='" & Replace(WorkCode.Text, "'", "''") & "'"
            Sqlstatment = Sqlstatment & ", WorkDesc ='" & Replace(WorkDesc.Text, "'", "''") & "'"
            Sqlstatment = Sqlstatment & " WHERE  " & cond
        Else
            Sqlstatment = " INSERT INTO P_InsurBranch (BranchCode,BranchDesc,astacccode,InsurType,DetailAccCode,WorkCode,WorkDesc) VALUES ("
            ' The branch code goes in unquoted, as its padded digits.
            Sqlstatment = Sqlstatment & BranchCode.Text
            Sqlstatment = Sqlstatment & ",'" & Replace(BranchDesc.Text, "'", "''") & "'"
            Sqlstatment = Sqlstatment & "," & VB.IIf(Val(AstAccCode.Text) = 0, "NULL", Val(AstAccCode.Text))
            Sqlstatment = Sqlstatment & "," & VB.IIf(Trim(InsurType.Text) = "", 0, InsurType.SelectedValue)
            Sqlstatment = Sqlstatment & "," & Val(DetailAccCode.Text)
            Sqlstatment = Sqlstatment & ",'" & Replace(WorkCode.Text, "'", "''") & "'"
            Sqlstatment = Sqlstatment & ",'" & Replace(WorkDesc.Text, "'", "''") & "')"
        End If
        ' A negative result from ExecuteX is treated as a failed write, and the form stays open.
        X = ExecuteX(Sqlstatment, False, 200, False, True, 0, Nothing)
        If X < 0 Then
            MsgBox("ERROR")
            Exit Sub
        End If
        FrmBranchSrc = System.Windows.Forms.Application.OpenForms("frmBranches")

        ' The list form's branch source is reloaded and positioned on the saved code, so that row
        ' is current when this dialog closes.
        FrmBranchSrc.DtcBranchSource.DataSource = SelectX("SELECT DetailAccCode,BranchDesc,BranchCode FROM P_InsurBranch",
                                                          "SELECT DetailAccCode,BranchDesc,BranchCode FROM P_TaxBranch",
                                                          "", True, 0, 200, False, False, 3600)
        FrmBranchSrc.DtcBranchSource.Position = FrmBranchSrc.DtcBranchSource.Find("BranchCode", BranchCode.Text)


        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
