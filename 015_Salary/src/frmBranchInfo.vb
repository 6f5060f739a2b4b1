' Adds or edits one branch record, held either in P_TaxBranch (when FTType is 2) or in
' P_InsurBranch (any other type). A caller opens it through outcall, which keeps the current
' values, fills the type list, prepares the controls from the shared state value (2 for add, 3 for
' edit) and shows the form modally. In add mode the user types a branch code and BranchCode_Valid
' unlocks the rest. The main account and detail account fields are checked against the accounting
' tables by their _Valid routines. cmdOK runs those checks again and then updates an existing row
' or inserts a new one. The frmBranches form must already be open, because several routines read
' it through Application.OpenForms.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Friend Class frmBranchInfo
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Filled in Load for access code 833; cmdOK refuses to save unless IsMod is set.
    ''' </summary>
    Dim UserAcR As typAccess
    ''' <summary>
    ''' The T-prefixed fields hold the record values passed to outcall, so BranchCode_Valid can
    ''' restore them later when it switches to edit mode.
    ''' </summary>
    Dim TBranchCode As Integer
    Dim TBranchDesc As String
    Dim TTaxType As Integer
    ''' <summary>
    ''' Branch kind passed to outcall: 2 selects the tax table and the fixed tax list; any other
    ''' value selects the insurance table and its work fields.
    ''' </summary>
    Dim FTType As Short
    Dim Tastacccode As Integer
    Dim Tdetailacccode As Integer
    Dim TWorkCode As String
    Dim TWorkDesc As String
    Dim TWorkAdr As String
    ''' <summary>
    ''' Pads the typed code to four digits, so "12" becomes "0012". It then chooses between add and
    ''' edit mode using the binding source of the open frmBranches form.
    ''' </summary>
    Sub BranchCode_Valid()
        Dim DtrBranch As DataTable
        Dim frm As frmBranches
        Dim mStr As String
        BranchCode.Text = VB6.Format(BranchCode.Text, "0000")
        'Check if branchcode is left empty

        If Len(BranchCode.Text) = 0 Then
            mStr = "كد شعبه را وارد كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            BranchCode.Focus()
            Exit Sub

        End If

        'Check if branchcode is a number
        If IsNormal(BranchCode.Text) = False Then
            mStr = "كدشعبه بايدعدد صحيح بزرگتر از صفر باشد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            BranchCode.Text = ""
            BranchCode.Focus()
            Exit Sub
        End If
        BranchDesc.Enabled = True
        cmdOk.Enabled = True


        'Open Recordset for the same branchcode
        cond = " BranchCode = " & BranchCode.Text
        frm = CType(Application.OpenForms("frmBranches"), frmBranches)
        If frm.DtcBranchSource.Count <> 0 Then
            frm.DtcBranchSource.MoveFirst()
        End If
        ' After MoveFirst on a non-empty source the position is 0, which gives add mode (state 2).
        ' Any other position reloads the values kept by outcall and gives edit mode (state 3).
        If frm.DtcBranchSource.Position = 0 Then
            state = 2
        Else
            BranchCode.Enabled = False
            BranchDesc.Text = TBranchDesc
            ' TaxType must already hold the items added by outcall, or this index would be out of
            ' range.
            TaxType.SelectedIndex = TTaxType 'Minus 1 'Be az hazf 81/7/23  
            AstAcccode.Text = Tastacccode
            DtrBranch = UseX("A_astaccident", "astacccode=" & AstAcccode.Text, Nothing, "", 0, 200, False, 3600)
            If DtrBranch.Rows.Count > 0 Then
                AstAccDesc.Text = NullCheck(DtrBranch.Rows(0)("astaccdesc"), 0)
                AccCondition.Visible = True
                ' A true acccondition column leaves the box unchecked, meaning this main account
                ' needs no detail account; false checks it.
                AccCondition.CheckState = IIf(DtrBranch.Rows(0)("acccondition"), System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
            End If
            ' An unchecked condition forces the detail code to 0 and makes it read-only, so it
            ' cannot be edited.
            If AccCondition.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                DetailAccCode.Text = 0
                DetailAccCode.ReadOnly = True
            Else
                DetailAccCode.ReadOnly = FALSE
            End If
            DetailAccCode.Text = Tdetailacccode
            DtrBranch = UseX("A_detailaccident", "detailacccode=" & DetailAccCode.Text, Nothing, "", 0, 200, False, 3600)
            If DtrBranch.Rows.Count > 0 Then
                DetailAccDesc.Text = DtrBranch.Rows(0)("detailaccdesc")
            End If
            state = 3
        End If
        BranchDesc.Focus()
    End Sub
    Private Sub frmBranchInfo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        CntFrm(Me)
        Dim BIns As String = "شعبه بيمه" '86/02/31 اضافه شد 
        Dim BTax As String = "شعبه ماليات" '86/02/31 اضافه شد 
        Dim frm As frmBranches
        frm = CType(Application.OpenForms("frmBranches"), frmBranches)
        ' Sets the caption of frmBranches, not of this form: the first text when BranchType is 1
        ' and the second for any other value.
        frm.Text = IIf(BranchType = 1, BIns, BTax)

    End Sub

    Private Sub frmBranchInfo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier bits down, so Keys.Shift gives 1 and
        ' Keys.Control gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub AstAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAcccode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            AstAccCode_Valid()
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens lookup 2, which fills both the code box and the description label. Enter
            ' validates the typed code, and any other key goes to the shared navigation handler.
            DscSrch(2, AstAcccode, AstAccDesc, CallTypeEnum.Master, "", 0, 0, 0, DevTools.DataLoadType.Common)
        Else
            DevTools.MoveHandleKey(KeyCode)

        End If

    End Sub

    Private Sub frmBranchInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UserAcR = UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 833)
    End Sub
    ''' <summary>
    ''' Checks the detail account only when the main account requires one. Otherwise it resets the
    ''' field to 0 and returns without any lookup.
    ''' </summary>
    Sub DetailAccCode_Valid()
        Dim mStr As String 'Temporary error message holder
        Dim DtrDetail As DataTable
        Dim frm As frmBranches
        If AccCondition.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            DetailAccCode.Text = 0
            DetailAccCode.ReadOnly = True
            Exit Sub
        Else
            DetailAccCode.ReadOnly = FALSE
        End If
        'Check if DetailAcccode is left empty
        If Len(DetailAccCode.Text) = 0 Then
            mStr = "كدحساب تفصيل را وارد كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            DetailAccCode.Text = ""
            DetailAccCode.Focus()
            Exit Sub
        End If
        'Check if DetailAcccode is a number
        If IsNormal(DetailAccCode.Text) = False Then
            mStr = "كد حساب تفصيل بايدعددصحيح بزرگتر از صفر باشد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            DetailAccCode.Text = ""
            DetailAccCode.Focus()
            Exit Sub
        End If

        'Open Recordset for the same DetailAcccode
        DetailAccCode.Text = VB6.Format(DetailAccCode.Text, "00000")
        ' The code has been padded to five digits just above, so 42 becomes 00042 before it is
        ' used in the lookup below.
        cond = " DetailAccCode = " & DetailAccCode.Text
        frm = CType(Application.OpenForms("frmBranches"), frmBranches)
        If frm.dtcDetailAccIdentSource.Count <> 0 Then
            frm.dtcDetailAccIdentSource.MoveFirst()
        End If
        ' A code that is not found in A_detailaccident is reported as invalid.
        DtrDetail = UseX("A_detailaccident", "detailacccode=" & DetailAccCode.Text, Nothing, "", 0, 200, False, 3600)
        ' No matching row leaves the code as typed but clears its description and returns focus to
        ' the field.
        If DtrDetail.Rows.Count = 0 Then
            mStr = "شماره حساب تفصيل معتبر وارد كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            DetailAccDesc.Text = ""
            DetailAccCode.Focus()
        Else
            DetailAccDesc.Text = NullCheck(DtrDetail.Rows(0)("detailaccdesc"), "")
        End If

    End Sub
    ''' <summary>
    ''' Checks the main account code and, through its AccCondition value, decides whether a detail
    ''' account is required. On failure it clears the code box, and cmdOK reads that empty box as
    ''' the signal to stop.
    ''' </summary>
    Sub AstAccCode_Valid()
        Dim DtrBankDet As DataTable
        Dim mStr As String
        'Check if AstAcccode is left empty
        If Len(AstAcccode.Text) = 0 Then
            mStr = "كدحساب معين را وارد كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            AstAcccode.Text = ""
            AstAcccode.Focus()
            Exit Sub
        End If

        'Check if AstAcccode is a number
        If IsNormal(AstAcccode.Text) = False Then
            mStr = "كد حساب معين بايدعددصحيح بزرگتر از صفر باشد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            AstAcccode.Text = ""
            AstAcccode.Focus()
            Exit Sub
        End If

        'Open recordset for the other related information
        AstAcccode.Text = VB6.Format(AstAcccode.Text, "00000")
        ' The code was padded to five digits just above, for example 7 becomes 00007, before it is
        ' looked up in A_AstAccIdent.
        DtrBankDet = UseX("A_AstAccIdent", " AstAccCode = " & IIf(AstAcccode.Text = "", 12345678, AstAcccode.Text), Nothing, "", 0, 200, False, 3600)
        If DtrBankDet.Rows.Count = 0 Then
            mStr = "شماره حساب معين معتبر وارد كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            AstAccDesc.Text = ""
            AccCondition.Visible = False
            AstAcccode.Focus()
            ' Clearing the code here is what makes the empty-text check in cmdOK abort the save.
            ' The detail field is also reset to a read-only 0.
            AstAcccode.Text = ""
            'دليركردن در ادرد شماره حساب معين نامعتبر
            DetailAccCode.ReadOnly = True
            DetailAccCode.Text = "0"

        Else

            AstAccDesc.Text = DtrBankDet.Rows(0)("AstAccDesc")
            AccCondition.Visible = True
            ' A column value of 1 means no detail account is needed (unchecked, detail locked at
            ' 0). Any other value checks the box and opens the detail field.
            AccCondition.CheckState = IIf(DtrBankDet.Rows(0)("AccCondition") = 1, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
            If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked Then

                DetailAccCode.ReadOnly = FALSE

            Else
                DetailAccCode.ReadOnly = TRUE
                DetailAccCode.text = "0"

            End If

        End If
    End Sub
    Private Sub DetailAccCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            DetailAccCode_Valid()
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens lookup 3 for detail accounts. Otherwise the keys behave as in the main
            ' account field.
            DscSrch(3, DetailAccCode, DetailAccDesc, CallTypeEnum.Master, "", 0, 0, 0, DevTools.DataLoadType.Common)
        Else
            DevTools.MoveHandleKey(KeyCode)
        End If

    End Sub
    Private Sub BranchCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BranchCode.DoubleClick
        BranchCode_Valid()
    End Sub
    Private Sub BranchCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BranchCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            BranchCode_Valid()
        Else
            DevTools.MoveHandleKey(KeyCode)
        End If

    End Sub
    Private Sub BranchDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BranchDesc.Enter
        BranchDesc.SelectAll()
    End Sub
    ''' <summary>
    ''' Saves the branch after checking rights, required fields and both account codes. It picks
    ''' UPDATE or INSERT by whether the branch code already exists in the target table.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim mQry As String
        Dim OpCompleted As Long
        Dim dtrBranch As DataTable
        'Check access right for modify operation
        If UserAcR.IsMod = False Then
            Call eMsg(enmMssg.NotAuthorized, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Each failed check shows a message, focuses the field at fault and leaves without saving.
        If Len(Trim(BranchCode.Text)) = 0 Then
            Dim mStr As String
            mStr = "كد شعبه وارد نشده"
            Msg(mStr, MsgBoxStyle.OkOnly)
            BranchCode.Focus()
            Exit Sub
        End If
        If Len(BranchDesc.Text) = 0 Then
            Dim mStr As String
            mStr = "شرح شعبه وارد نشده"
            Msg(mStr, MsgBoxStyle.OkOnly)
            BranchDesc.Focus()
            Exit Sub
        End If
        If IsNormal(BranchCode.Text) = False Then
            Dim mStr As String
            mStr = "كد طبقه تفصيل بايد عدد صحيح بزرگتر از صفر باشد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            BranchCode.Focus()
            Exit Sub
        End If
        If TaxType.SelectedIndex < 0 Then
            Dim mStr As String
            mStr = "نوع شعبه را انتخاب كنيد"
            Msg(mStr, MsgBoxStyle.OkOnly)
            TaxType.Focus()
            Exit Sub
        End If
        ' The account checks run again here because the user may have edited the fields without
        ' pressing Enter.
        AstAccCode_Valid()

        If AstAcccode.Text = "" Then
            AstAcccode.Focus()
            Exit Sub
        End If
        DetailAccCode_Valid()

        ' When a detail account is required, a value of 0 stops the save. The value is 0 either
        ' when it was reset or when Val found no number in the text.
        If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked And Val(DetailAccCode.Text) = 0 Then
            DetailAccCode.Focus()
            Exit Sub
        End If

        ' The existence query decides the statement. For example, branch 0012 with a row already
        ' in P_TaxBranch gives an UPDATE, and without one it gives an INSERT.
        If FTType = 2 Then
            dtrBranch = SelectX("Select * from P_TaxBranch where BranchCode =" & BranchCode.Text, Nothing, "", True, 0, 200, False, False, 3600)
            If dtrBranch.Rows.Count > 0 Then
                cond = " BranchCode = " & BranchCode.Text

                mQry = " UPDATE P_TaxBranch SET BranchDesc ="
                ' Single quotes in text values are doubled, so O'Neil is written as 'O''Neil'.
                ' Numeric codes are added unquoted.
                mQry = mQry & "'" & Replace(BranchDesc.Text, "'", "''") & "'"
                mQry = mQry & ", astacccode =" & AstAcccode.Text
                ' An item is always selected here, so SelectedIndex is 0 or more.
                mQry = mQry & ", taxtype =" & TaxType.SelectedIndex
                '82.10.10تغيير به اين علت بوده كه هر گاه اكسس را راه اندازي مي كردي فيلد دي تي ال حتما اپديت ميشد ودر كل 
                mQry = mQry & ", DetailAccCode =" & DetailAccCode.Text
                mQry = mQry & " WHERE  " & cond
            Else
                cond = " BranchCode = " & BranchCode.Text

                mQry = " INSERT INTO P_TaxBranch (BranchCode,BranchDesc,astacccode,taxtype,DetailAccCode) VALUES ("
                mQry = mQry & BranchCode.Text
                mQry = mQry & "," & "'" & Replace(BranchDesc.Text, "'", "''") & "'"
                mQry = mQry & "," & AstAcccode.Text
                mQry = mQry & "," & TaxType.SelectedIndex
                mQry = mQry & "," & DetailAccCode.Text & ")"
            End If

        Else 'bime
            ' The insurance table also stores the work code, work description and work address,
            ' and keeps the list index in InsurType instead of taxtype.
            dtrBranch = SelectX("Select * from P_InsurBranch where BranchCode =" & BranchCode.Text, Nothing, "", True, 0, 200, False, False, 3600)
            If dtrBranch.Rows.Count > 0 Then
                cond = " BranchCode = " & BranchCode.Text

                mQry = " UPDATE P_InsurBranch SET BranchDesc ="
                mQry = mQry & "'" & Replace(BranchDesc.Text, "'", "''") & "'"
                mQry = mQry & ", astacccode =" & AstAcccode.Text
                mQry = mQry & ", InsurType =" & TaxType.SelectedIndex
                '82.10.10تغيير به اين علت بوده كه هر گاه اكسس را راه اندازي مي كردي فيلد دي تي ال حتما اپديت ميشد ودر كل 
                mQry = mQry & ", DetailAccCode =" & DetailAccCode.Text
                mQry = mQry & ", WorkCode ='" & Replace(WorkCode.Text, "'", "''") & "'"
                mQry = mQry & ", WorkDesc ='" & Replace(WorkDesc.Text, "'", "''") & "'"
                mQry = mQry & ", workAdr ='" & Replace(TxtWorkAdr.Text, "'", "''") & "'"
                mQry = mQry & " WHERE  " & cond
            Else
                cond = " BranchCode = " & BranchCode.Text

                mQry = " INSERT INTO P_InsurBranch (BranchCode,BranchDesc,astacccode,InsurType,WorkCode,WorkDesc,WorkAdr,DetailAccCode) VALUES ("
                mQry = mQry & BranchCode.Text
                mQry = mQry & "," & "'" & Replace(BranchDesc.Text, "'", "''") & "'"
                mQry = mQry & "," & AstAcccode.Text
                mQry = mQry & "," & TaxType.SelectedIndex
                mQry = mQry & ",'" & Replace(WorkCode.Text, "'", "''") & "'"
                mQry = mQry & ",'" & Replace(WorkDesc.Text, "'", "''") & "'"
                mQry = mQry & ",'" & Replace(TxtWorkAdr.Text, "'", "''") & "'"
                mQry = mQry & "," & DetailAccCode.Text & ")"
            End If

        End If


        'Update the Branch table

        OpCompleted = ExecuteX(mQry, False, 200, False, True, 0, Nothing)
        ' A negative result from ExecuteX shows a generic error, but the form closes in both
        ' cases.
        If OpCompleted < 0 Then
            MsgBox("ERROR")
        End If
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entry point for callers. The parameters have the same names as the fields, which is why the
    ''' assignments below use Me. The form is shown modally only at the end, after the lists and
    ''' fields are ready.
    ''' </summary>
    Public Sub outcall(ByVal TType As Short, ByVal TBranchCode As Integer, ByVal TBranchDesc As String, ByVal TTaxType As Integer, ByVal Tastacccode As Integer, ByVal Tdetailacccode As Integer, ByVal FWorkCode As String, ByVal FWorkDesk As String, ByVal FWorkAdr As String)
        Dim rs As DataTable
        Dim mQry As String
        Me.TBranchCode = TBranchCode
        Me.TBranchDesc = TBranchDesc
        Me.TTaxType = TTaxType
        FTType = TType
        Me.Tastacccode = Tastacccode
        Me.Tdetailacccode = Tdetailacccode
        TWorkCode = FWorkCode
        TWorkDesc = FWorkDesk
        TWorkAdr = FWorkAdr
        ' The condition box only mirrors the chosen main account, so the user can never toggle it.
        AccCondition.Enabled = FALSE
        ' For tax branches the work fields are hidden and five fixed choices are added. The saved
        ' taxtype is the position in this list, from 0 to 4.
        If TType = 2 Then
            Label7.Visible = FALSE '86.03.01
            WorkCode.Visible = FALSE
            Label6.Visible = FALSE
            WorkDesc.Visible = FALSE
            TxtWorkAdr.Visible = FALSE
            TaxType.Items.Add("جدول مالياتي-بخش خصوصي")
            TaxType.Items.Add("ده درصد")
            TaxType.Items.Add("پنج درصد")
            TaxType.Items.Add("جدول مالياتي-بخش دولتي")
            TaxType.Items.Add("معاف از ماليات")

        Else

            Label7.Visible = TRUE '86.03.01
            WorkCode.Visible = TRUE
            Label6.Visible = TRUE
            WorkDesc.Visible = TRUE
            TxtWorkAdr.Visible = TRUE

            ' For insurance branches the choices come from P_InsurType in the order the query
            ' returns them, so the saved InsurType is a position in that order.
            mQry = "SELECT * FROM dbo.P_InsurType"
            rs = SelectX(mQry, Nothing, "", True, 0, 200, False, False, 3600)
            For Each dbRow As DataRow In rs.Rows
                TaxType.Items.Add(dbRow("InsurDesc"))
            Next dbRow

            rs.Dispose()

        End If
        ' The shared state value decides how the form opens: 2 clears every field, and 3 loads the
        ' record passed in.
        Select Case state
            'Add mode: set everything to blank and disable other fields
            Case 2
                BranchCode.Text = ""
                BranchDesc.Text = ""
                AstAcccode.Text = ""
                AccCondition.Visible = FALSE
                DetailAccCode.Text = ""
                DetailAccDesc.Text = ""
                WorkCode.Text = ""
                WorkDesc.Text = ""
                TxtWorkAdr.Text = ""
                ' Description and OK stay disabled in add mode until BranchCode_Valid accepts a
                ' code.
                BranchDesc.Enabled = False
                cmdOk.Enabled = False

                'Edit mode: fill the blanks with current record
            Case 3
                BranchCode.Text = TBranchCode
                BranchDesc.Text = TBranchDesc
                ' This works only because the items were added above. An index past the end of the
                ' list would fail.
                TaxType.SelectedIndex = TTaxType 'Minus 1 'Be az hazf 81/7/23  
                DetailAccCode.Text = Tdetailacccode
                AstAcccode.Text = Tastacccode
                WorkCode.Text = TWorkCode
                WorkDesc.Text = TWorkDesc
                TxtWorkAdr.Text = TWorkAdr
                ' Reads the main account again so that its description and detail requirement
                ' match the stored code.
                rs = UseX("A_AstAccIdent", "AstAcccode=" & AstAcccode.Text, Nothing, "", 0, 200, False, 3600)
                If rs.Rows.Count > 0 Then
                    AstAccDesc.Text = NullCheck(rs.Rows(0)("astaccdesc"), "")
                    AccCondition.CheckState = IIf(rs.Rows(0)("acccondition"), System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
                End If
                If AccCondition.CheckState = System.Windows.Forms.CheckState.Checked Then
                    DetailAccCode.Text = Tdetailacccode
                    cond = " DetailAccCode = " & DetailAccCode.Text
                Else
                    DetailAccCode.Text = 0
                    DetailAccCode.ReadOnly = True
                End If
                ' In edit mode the branch code is locked, so an edit can never turn into an insert
                ' under a different key.
                BranchCode.Enabled = FALSE
        End Select
        ' Blocks the caller until OK or Cancel closes the form.
        Me.ShowDialog()

    End Sub
End Class
