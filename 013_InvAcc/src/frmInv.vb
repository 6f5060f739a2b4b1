' Maintains the Inventory rows of one InvType, chosen by the caller of outcall and kept in
' varCallType. adcInventorySource holds the rows and drives both the GVInv grid and the edit
' fields through its CurrentChanged handler. The cmdIns caption serves as the mode flag:
' cmdIns_Click switches between browsing and add mode, and cmdSave_Click inserts when no row has
' the typed InvCode and otherwise updates the current row. cmdDel_Click deletes through DeleteF
' inside a transaction on JMPUB.Pub1.MyCn. Each reload after a write filters again by varCallType,
' so outcall must run before any save, delete or cancel.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraGrid
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmInv
	Inherits DevExpress.XtraEditors.XtraForm
    Dim FirstFloaded As Boolean
    ''' <summary>
    ''' Holds the code that was displayed when add mode began. Cancel uses it to reload the list and
    ''' return to that row, and an empty value skips that step.
    ''' </summary>
    Dim TempInvCode As String
    ''' <summary>
    ''' Row count kept as text. After an insert it becomes Str(Val(RecCount) + 1), so "5" turns into
    ''' " 6" with Str's leading space.
    ''' </summary>
    Dim RecCount As String
    ''' <summary>
    ''' InvType filter set by outcall. Every list query, reload and insert in this form uses it.
    ''' </summary>
    Dim varCallType As JMPUB.Pub1.CallTypeEnum
    ''' <summary>
    ''' Binding position saved when add mode begins.
    ''' </summary>
    Dim Pos As Integer

    ''' <summary>
    ''' originalFormwidth is captured on load and restored when ChkBarcode is checked.
    ''' originalFormCollapsed is the width minus SplitMain.Panel1 plus 10; for example, 900 - 500 +
    ''' 10 = 410.
    ''' </summary>
    Dim originalFormwidth, originalFormCollapsed As Integer


    ''' <summary>
    ''' Looks up a typed code in Inventory across all types, then keeps only rows of varCallType. A
    ''' match in this type loads the fields and leaves add mode. A match in another type is rejected
    ''' as reserved. When there is no match, the typed code stays so a new row can be entered. Empty
    ''' input does nothing.
    ''' </summary>
    Private Sub InvCode_Valid()

        InvCode.Text = Trim(InvCode.Text)
        If Len(InvCode.Text) = 0 Then
            Exit Sub
        End If

        ' Val makes the condition numeric whatever is typed: "12a" gives 12 and "abc" gives 0.
        ' cond is a shared global that cmdSave_Click also rewrites.
        JMPUB.Pub1.cond = " InvCode = " & Val(InvCode.Text)

        Dim tblPerson As DataTable = JMPUB.SQLLib.SelectX("Select InvCode, InvName, ADDRESS, DetailCode, InvType, virtualFlag, invClass, Stockflag, Tel, address2, SharePer, bankname, Acountnumber, bankcode, SalesAllow, RegionID, VisitorPer, Postalcode, Econbranch, Accountbranch, Cardnobranch, Shabanumberbranch, Latitude, Longtitude, AccountNumber, CardNumber, ManagerName, GLN, MESSAGE, StartTime, EndTime, RadiusOfRollCall, AllowOfRollCall From  Inventory Where " & JMPUB.Pub1.cond, Nothing, "InvCode", True, 0, 200, False, False, 3600)
        If tblPerson.Rows.Count > 0 Then

            ' The lookup had no InvType filter, so a code held by another type arrives here and
            ' yields zero selected rows.
            Dim WhereCond As String = "invType = " & varCallType
            Dim selRows = tblPerson.Select(WhereCond)

            If selRows.Length > 0 Then
                ' Setting the caption back to the browse value ends add mode, which cmdSave_Click
                ' checks before refusing an existing code.
                cmdIns.Text = "اضافه"
                InvCode.Text = selRows(0)("InvCode")
                InvName.Text = selRows(0)("InvName")
                Address.Text = IIf(IsDBNull(selRows(0)("Address")), " ", selRows(0)("Address"))

                If DetailCode.Visible Then
                    DetailCode.Text = selRows(0)("DetailCode")

                    JMPUB.Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)

                End If

                ChkVirtualFlag.Checked = IIf(selRows(0)("virtualFlag"), 1, 0)
                ChkStockflag.Checked = IIf(selRows(0)("Stockflag"), 1, 0)
                CmbInvClass.SelectedValue = selRows(0)("invClass")
                txtAddress2.Text = JMPUB.Tools.NullCheck(selRows(0)("Address2"), "")
                txtSharePer.Text = JMPUB.Tools.NullCheck(selRows(0)("SharePer"), 0)
                txtTel.Text = JMPUB.Tools.NullCheck(selRows(0)("Tel"), "")
                txtRegionID.Text = JMPUB.Tools.NullCheck(selRows(0)("RegionID"), "")
                ChkSalesAllow.Checked = IIf(selRows(0)("SalesAllow"), 1, 0)
                txtVisitorPer.Text = JMPUB.Tools.NullCheck(selRows(0)("VisitorPer"), 0)
                txtPostalcode.Text = JMPUB.Tools.NullCheck(selRows(0)("Postalcode"), "")
                txtEconbranch.Text = JMPUB.Tools.NullCheck(selRows(0)("Econbranch"), "")
                txtAccountbranch.Text = JMPUB.Tools.NullCheck(selRows(0)("Accountbranch"), "")
                txtCardnobranch.Text = JMPUB.Tools.NullCheck(selRows(0)("Cardnobranch"), "")
                txtShabanumberbranch.Text = JMPUB.Tools.NullCheck(selRows(0)("Shabanumberbranch"), "")

                ' Grows the form by the navigator's height. cmdIns_Click shrinks it by the same
                ' expression when add mode begins, so every grow and shrink must stay paired.
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
                adcInventory.Visible = True
                cmdSave.Enabled = False
                InvCode.Enabled = False
                cmdDel.Enabled = True
                'Find selected row
                adcInventorySource.Position = adcInventorySource.Find("InvCode", InvCode.Text)
            Else

                ' Clears and refocuses the code, but the InvName.Focus call after the If still
                ' runs, so focus ends on InvName.
                JMPUB.Message.Msg("اين كد رزرو شده است ", MsgBoxStyle.OkOnly)
                InvCode.Text = ""
                InvCode.Focus()

            End If

            tblPerson = Nothing

        End If

        InvName.Focus()

    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields and focuses the matching grid row. On Error
    ''' Resume Next makes a failing column read skip only that assignment. An empty source leaves
    ''' the fields unchanged. A null SharePer shows "" here, while InvCode_Valid shows 0.
    ''' </summary>
    Private Sub adcInventorySource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcInventorySource.CurrentChanged
        On Error Resume Next
        With adcInventorySource

            If .Count > 0 Then
                InvCode.Text = .Current("InvCode")
                InvName.Text = .Current("InvName")
                Address.Text = IIf(IsDBNull(adcInventorySource.Current("Address")), " ", adcInventorySource.Current("Address"))

                If DetailCode.Visible Then
                    DetailCode.Text = adcInventorySource.Current("DetailCode")

                    JMPUB.Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)

                End If

                ChkVirtualFlag.Checked = IIf(adcInventorySource.Current("virtualFlag"), 1, 0)
                ChkStockflag.Checked = IIf(adcInventorySource.Current("Stockflag"), 1, 0)
                CmbInvClass.SelectedValue = adcInventorySource.Current("invClass")
                txtAddress2.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Address2"), "")
                txtSharePer.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("SharePer"), "")
                txtTel.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Tel"), "")
                txtRegionID.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("RegionID"), "")
                ChkSalesAllow.Checked = IIf(adcInventorySource.Current("SalesAllow"), 1, 0)
                txtVisitorPer.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("VisitorPer"), 0)
                txtPostalcode.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Postalcode"), "")
                txtEconbranch.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Econbranch"), "")
                txtAccountbranch.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Accountbranch"), "")
                txtCardnobranch.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Cardnobranch"), "")
                txtShabanumberbranch.Text = JMPUB.Tools.NullCheck(adcInventorySource.Current("Shabanumberbranch"), "")

                ' LocateByValue returns the grid row handle for the code, which keeps the grid
                ' selection in step with the binding source.
                Dim iRow As Integer = GVInv.LocateByValue("InvCode", .Current("InvCode"))
                GVInv.FocusedRowHandle = iRow

            End If

        End With

    End Sub

    Private Sub Address_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.Enter

        Address.SelectAll()

    End Sub

    ''' <summary>
    ''' Calls RetDetailAcc with the code and description each time focus leaves, which is the same
    ''' call used when a row is loaded.
    ''' </summary>
    Private Sub DetailCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode.Leave

        JMPUB.Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)

    End Sub

    ''' <summary>
    ''' Entry point. The form is shown before data loads. The first list and later reloads all
    ''' filter by varCallType.
    ''' </summary>
    Public Sub outcall(ByRef pCallType As JMPUB.Pub1.CallTypeEnum)
        ' The form is shown before the combo box and the list are filled.
        Me.Show()
        Dim ival As Integer

        JMPUB.Tools.CFP(Me)

        CmbInvClass.DataSource = JMPUB.SQLLib.SelectX("Select invClassCode, invClassName FROM dbo.I_invClass ", Nothing, "", True, 0, 200, False, False, 3600)
        ' Index -1 leaves no class preselected, so saving a new row fails until a class is picked.
        CmbInvClass.SelectedIndex = -1

        varCallType = pCallType

        ' The same column list as in InvCode_Valid, but filtered by InvType, so the grid only ever
        ' shows rows of the current type.
        adcInventorySource.DataSource = JMPUB.SQLLib.SelectX("Select InvCode, InvName, ADDRESS, DetailCode, InvType, virtualFlag, invClass, Stockflag, Tel, address2, SharePer, bankname, Acountnumber, bankcode, SalesAllow, RegionID, VisitorPer, Postalcode, Econbranch, Accountbranch, Cardnobranch, Shabanumberbranch, Latitude, Longtitude, AccountNumber, CardNumber, ManagerName, GLN, MESSAGE, StartTime, EndTime, RadiusOfRollCall, AllowOfRollCall From  Inventory Where InvType = " & varCallType, Nothing, "InvCode", True, 0, 200, False, False, 3600)

        If adcInventorySource.Count > 0 Then
            ' Moving to the last row and back sets RecCount and leaves the first row current,
            ' which fills the fields through CurrentChanged.
            adcInventorySource.MoveLast()
            RecCount = adcInventorySource.Count
            adcInventorySource.MoveFirst()
        Else
            adcInventory.Text = "0"
            cmdDel.Enabled = False
            ' With no rows, calling the Add handler opens add mode at once, provided the caption
            ' still holds the add value.
            cmdIns_Click(cmdIns, New System.EventArgs())

        End If

        ' For this call type the address and detail controls are hidden. Because
        ' DetailCode.Visible is then False, saving skips the detail check and the insert writes
        ' DetailCode 0.
        If pCallType = 3 Then
            Address.Visible = False
            DetailCode.Visible = False
            DetailDesc.Visible = False
            Me.Text = " معرفي خدمات"
            Label3.Visible = False
            Label4.Visible = False

        End If

        ' The grid binds to the same BindingSource as the fields, so moving in either one moves
        ' the other.
        GridInv.DataSource = adcInventorySource
        GVInv.BestFitColumns()

    End Sub


    Private Sub frmInv_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        JMPUB.Tools.CFP(Me)
        originalFormwidth = Me.Width
        originalFormCollapsed = Me.Width - SplitMain.Panel1.Width + 10
        ' Setting the check box fires ChkBarcode_CheckStateChanged when the state changes, which
        ' restores the width and shows the second panel.
        ChkBarcode.Checked = True

    End Sub


    Private Sub InvCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvCode.Enter

        ' Shows a hint in the status ribbon while the code box has focus. InvCode_Leave puts the
        ' company text back.
        DevTools.RearangeStatusRibbon("F2: جستجو روي نام انبار")

    End Sub

    Private Sub InvCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles InvCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above bit 16 of KeyData. For Shift+Enter, 0x1000D \ 0x10000 = 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter validates the code instead of moving on; all other keys go to the shared
            ' key-movement helper.
            InvCode_Valid()

            Exit Sub
        End If

        DevTools.MoveHandleKey(KeyCode)

    End Sub

    Private Sub InvCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvCode.Leave

        DevTools.RearangeStatusRibbon(JMPUB.Pub1.Buyer_Company)

    End Sub


    Private Sub InvName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvName.Enter

        InvName.SelectAll()

    End Sub

    Private Sub DetailCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode.Enter

        DetailCode.SelectAll()

    End Sub

    ''' <summary>
    ''' Any key typed in the name marks the record as changed. A character that converts to 0 is
    ''' swallowed.
    ''' </summary>
    Private Sub InvName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles InvName.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        cmdSave.Enabled = True

        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub DetailCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DetailCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        cmdSave.Enabled = True

        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub


    Private Sub InvName_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvName.DoubleClick

        If Address.Visible Then
            Address.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves to Address only when it is visible. For the call type that hides Address, focus
    ''' stays on the name.
    ''' </summary>
    Private Sub InvName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles InvName.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Address.Visible Then
                Address.Focus()
            End If

            Exit Sub
        End If

        DevTools.MoveHandleKey(KeyCode)

    End Sub

    Private Sub DetailCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter is turned into a Tab. Every other key, F2 included, first goes through
            ' MoveHandleKey.
            System.Windows.Forms.SendKeys.Send("{TAB}")

        Else
            DevTools.MoveHandleKey(KeyCode)


        End If


        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the account search, which receives DetailCode and DetailDesc to fill.
            Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.Acc_Code, DetailCode, DetailDesc, JMPUB.Pub1.CallTypeEnum.CallByFormName, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If

    End Sub

    Private Sub Address_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Address.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        cmdSave.Enabled = True

        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub Address_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Address.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Address uses JMPUB.Tools.MoveHandle for all keys, Enter included, unlike the DevTools
        ' helper used by the other boxes.
        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

    ''' <summary>
    ''' Checks each field in order; a failure focuses that field and exits with Save still enabled.
    ''' Otherwise Save is disabled and the code is looked up across all types. In add mode an
    ''' existing code is refused. A missing code is inserted with varCallType, and any other case
    ''' updates the current row.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim ErrNo As Short
        On Error GoTo Err_cmdSave
        Dim NewCode As Short

        If Len(Trim(InvCode.Text)) = 0 Then

            JMPUB.Message.Msg(".كد " & JMPUB.Pub1.InvLabel(varCallType) & " را واردكنيد", MsgBoxStyle.OkOnly)

            InvCode.Focus()
            Exit Sub
        End If

        ' Rejects any code that JMPUB.Tools.IsNormal refuses, before the code is used in SQL.
        If Not JMPUB.Tools.IsNormal(InvCode.Text) Then

            JMPUB.Message.Msg("كد " & JMPUB.Pub1.InvLabel(varCallType) & " بايستي عددي بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)

            InvCode.Focus()
            Exit Sub
        End If

        If Len(Trim(InvName.Text)) = 0 Then

            JMPUB.Message.Msg(".نام " & JMPUB.Pub1.InvLabel(varCallType) & " را وارد كنيد", MsgBoxStyle.OkOnly)
            InvName.Focus()
            Exit Sub
        End If

        ' The detail code is required only while its box is visible.
        If Len(Trim(DetailCode.Text)) = 0 And DetailCode.Visible Then

            JMPUB.Message.Msg(".تفصيل انبار را وارد كنيد", MsgBoxStyle.OkOnly)
            DetailCode.Focus()
            Exit Sub
        End If
        ' A blank address becomes one space. The insert trims it and stores an empty string, while
        ' the update stores NULL.
        If Len(Trim(Address.Text)) = 0 Then

            Address.Text = " "

        End If

        If Len(Trim(txtAddress2.Text)) = 0 Then

            txtAddress2.Text = ""

        End If


        ' SharePer must be numeric: "" and "abc" are refused, while "12.5" and "-3" pass.
        If Len(Trim(txtSharePer.Text)) = 0 Or Not IsNumeric(Trim(txtSharePer.Text)) Then
            JMPUB.Message.Msg(".درصد سهم شعبه صحیح را وارد كنيد", MsgBoxStyle.OkOnly)
            txtSharePer.Focus()
            Exit Sub
        End If

        ' An unselected class leaves SelectedValue non-numeric, so the save stops here.
        If Len(Trim(CmbInvClass.Text)) = 0 Or Not IsNumeric(CmbInvClass.SelectedValue) Then
            JMPUB.Message.Msg(".کلاس انبار صحیح را وارد كنيد", MsgBoxStyle.OkOnly)
            CmbInvClass.Focus()
            Exit Sub
        End If

        ' Only phone text longer than six characters must be numeric: "12-34" passes, while
        ' "021-1234" is refused.
        If Len(Trim(txtTel.Text)) > 6 And Not IsNumeric(txtTel.Text) Then
            JMPUB.Message.Msg(".شماره تلفن شعبه صحیح را وارد كنيد", MsgBoxStyle.OkOnly)
            txtTel.Focus()
            Exit Sub
        End If

        cmdSave.Enabled = False

        ' NewCode is a Short, so a code above 32767 overflows here and control jumps to
        ' Err_cmdSave.
        NewCode = InvCode.Text
        Dim StrSQLa As String

        ' Str adds a leading space for positive numbers: "0042" becomes " 42", giving " InvCode =
        ' 42".
        JMPUB.Pub1.cond = " InvCode = " & Str(Val(InvCode.Text))
        Dim rdoRes As DataTable = JMPUB.SQLLib.UseX("Inventory", JMPUB.Pub1.cond, Nothing, "InvCode", 0, 200, False, 3600)

        ' The caption test means an existing code is refused only in add mode. In browse mode the
        ' same row is updated instead.
        If rdoRes.Rows.Count > 0 And cmdIns.Text = "انصراف" Then
            JMPUB.Message.Msg("اين كد رزرو شده است ", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            InvCode.Focus()
            Exit Sub
        End If

        With adcInventorySource

            If rdoRes.Rows.Count = 0 Then

                ' Text fields are trimmed and quotes doubled, so O'Neil becomes 'O''Neil', and an
                ' empty optional text becomes NULL. Values of zero or below turn into 0 for
                ' SharePer and VisitorPer and into NULL for RegionID and Postalcode. DetailCode is
                ' 0 when its box is hidden.
                StrSQLa = "INSERT INTO Inventory(InvCode , InvName , Address ,DetailCode ,InvType, virtualFlag, invClass, Stockflag, Tel, address2, SharePer,RegionID,SalesAllow,VisitorPer,Postalcode,Econbranch,Accountbranch,Cardnobranch,Shabanumberbranch)  " & _
                           "Values( " & Str(Val(InvCode.Text)) & " , '" & Replace(Trim(InvName.Text), "'", "''") & "' , '" & Replace(Trim(Address.Text), "'", "''") & "' ," & IIf(DetailCode.Visible, Val(DetailCode.Text), 0) & "," & varCallType & "," & IIf(ChkVirtualFlag.Checked, 1, 0) & "," & CmbInvClass.SelectedValue & "," & IIf(ChkStockflag.Checked, 1, 0) & "," & IIf(Trim(txtTel.Text) = "", "NULL", "'" & Replace(Trim(txtTel.Text), "'", "''") & "'") & "," & _
                            IIf(Trim(txtAddress2.Text) = "", "NULL", "'" & Replace(Trim(txtAddress2.Text), "'", "''") & "'") & "," & IIf(Val(txtSharePer.Text) <= 0, 0, Str(Val(txtSharePer.Text))) & "," & IIf(Val(txtRegionID.Text) <= 0, "NULL", Str(Val(txtRegionID.Text))) & "," & IIf(ChkSalesAllow.Checked, 1, 0) & "," & IIf(Val(txtVisitorPer.Text) <= 0, 0, Str(Val(txtVisitorPer.Text))) & "," & _
                            IIf(Val(txtPostalcode.Text) <= 0, "NULL", Str(Val(txtPostalcode.Text))) & "," & IIf(Trim(txtEconbranch.Text) = "", "NULL", "'" & Replace(Trim(txtEconbranch.Text), "'", "''") & "'") & "," & IIf(Trim(txtAccountbranch.Text) = "", "NULL", "'" & Replace(Trim(txtAccountbranch.Text), "'", "''") & "'") & "," & IIf(Trim(txtCardnobranch.Text) = "", "NULL", "'" & Replace(Trim(txtCardnobranch.Text), "'", "''") & "'") & "," & IIf(Trim(txtShabanumberbranch.Text) = "", "NULL", "'" & Replace(Trim(txtShabanumberbranch.Text), "'", "''") & "'") & ")"
                ' A negative result from ExecuteX is treated as a failure and goes to the shared
                ' error handler.
                If JMPUB.SQLLib.ExecuteX(StrSQLa, False, 200, False, True, 0, Nothing) < 0 Then
                    GoTo Err_cmdSave

                End If

                RecCount = Str(Val(RecCount) + 1)
                cmdDel.Enabled = True
                adcInventory.Visible = True
                InvCode.Enabled = False
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
                cmdIns.Text = "اضافه"

                ' Reloads so the new row appears, then exits before the update code.
                adcInventorySource.DataSource = JMPUB.SQLLib.UseX("Inventory", " InvType = " & varCallType, Nothing, "InvCode", 0, 200, False, 3600)

                Exit Sub
            End If

            ' GO ON updating  
            StrSQLa = "UPDATE Inventory SET "
            ' The update does not trim the name, while the insert does.
            StrSQLa = StrSQLa & "InvName = '" & Replace(InvName.Text, "'", "''") & "',"
            StrSQLa = StrSQLa & "Address = " & IIf(Trim(Address.Text) = "", "NULL", "'" & Replace(Trim(Address.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "Address2 = " & IIf(Trim(txtAddress2.Text) = "", "NULL", "'" & Replace(Trim(txtAddress2.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "Tel = " & IIf(Trim(txtTel.Text) = "", "NULL", "'" & Replace(Trim(txtTel.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "VirtualFlag = " & IIf(ChkVirtualFlag.Checked, 1, 0) & ","

            StrSQLa = StrSQLa & "invClass = " & CmbInvClass.SelectedValue & ","
            StrSQLa = StrSQLa & "Stockflag = " & IIf(ChkStockflag.Checked, 1, 0) & ","
            StrSQLa = StrSQLa & "DetailCode = " & (Val(DetailCode.Text)) & ","
            ' Unlike the insert, Val is written as is, so "-3" stores -3 and an empty box stores
            ' 0.
            StrSQLa = StrSQLa & "SharePer = " & (Val(txtSharePer.Text)) & ","
            StrSQLa = StrSQLa & "RegionID = " & IIf(Val(txtRegionID.Text) <= 0, "NULL", Str(Val(txtRegionID.Text))) & ","
            StrSQLa = StrSQLa & "SalesAllow = " & IIf(ChkSalesAllow.Checked, 1, 0) & ","
            StrSQLa = StrSQLa & "VisitorPer = " & (Val(txtVisitorPer.Text)) & ","
            StrSQLa = StrSQLa & "Postalcode = " & IIf(Val(txtPostalcode.Text) <= 0, "NULL", Str(Val(txtPostalcode.Text))) & ","
            StrSQLa = StrSQLa & "Econbranch = " & IIf(Trim(txtEconbranch.Text) = "", "NULL", "'" & Replace(Trim(txtEconbranch.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "Accountbranch = " & IIf(Trim(txtAccountbranch.Text) = "", "NULL", "'" & Replace(Trim(txtAccountbranch.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "Cardnobranch = " & IIf(Trim(txtCardnobranch.Text) = "", "NULL", "'" & Replace(Trim(txtCardnobranch.Text), "'", "''") & "'") & ","
            StrSQLa = StrSQLa & "Shabanumberbranch = " & IIf(Trim(txtShabanumberbranch.Text) = "", "NULL", "'" & Replace(Trim(txtShabanumberbranch.Text), "'", "''") & "'")

            ' The key comes from the binding source's current row, not from the text box. The two
            ' agree because CurrentChanged copies the code and InvCode is disabled outside add
            ' mode.
            StrSQLa = StrSQLa & " WHERE InvCode = " & .Current("InvCode")

            ' From here on, errors no longer jump to Err_cmdSave. If ExecuteX returns a negative
            ' value, the empty Then branch falls through End With into the handler code below.
            On Error Resume Next

            If JMPUB.SQLLib.ExecuteX(StrSQLa, False, 200, False, True, 0, Nothing) < 0 Then
            Else

                ' Releases the current bindings before the data source is replaced with a fresh
                ' query.
                .ResetBindings(False)

                .DataSource = JMPUB.SQLLib.UseX("Inventory", " InvType = " & varCallType, Nothing, "InvCode", 0, 200, False, 3600)


                ' Clearing the grid source first makes it rebind to the new table. The grid stays
                ' bound to adcInventorySource.
                GridInv.DataSource = Nothing
                GridInv.DataSource = adcInventorySource
                ' Refocuses the grid on the saved code after the rebind.
                Dim iRow As Integer = GVInv.LocateByValue("InvCode", InvCode.Text)
                GVInv.FocusedRowHandle = iRow
                GVInv.BestFitColumns()

                JMPUB.Message.Msg("ثبت با موفقیت انجام شد", MsgBoxStyle.OkOnly)
                Exit Sub

            End If

        End With

' Classifies the error first as an ADO error and then as a VB error, and records it as unknown if
' neither matches. Save stays disabled until a keypress or a check change enables it again.
Err_cmdSave:
        Dim Errx As ErrObject = Err()

        If Not JMPUB.SQLLib.CheckAdoErr(Errx, ErrNo, False) Then

            If Not JMPUB.SQLLib.CheckVBErr(ErrNo) Then

                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNo)

            End If

        End If

        MsgBox(Err.Description, MsgBoxStyle.OkOnly)

        ' Reloads the list and tries to return to the typed code so the fields show the stored
        ' values again.
        adcInventorySource.DataSource = JMPUB.SQLLib.UseX("Inventory", "InvType = " & varCallType, Nothing, "InvCode", 0, 200, False, 3600)


        adcInventorySource.Position = adcInventorySource.Find("InvCode", InvCode.Text)

        cmdIns.Focus()

    End Sub

    ''' <summary>
    ''' The caption is the mode flag. The add value saves the position and code, clears the five
    ''' main fields, hides the navigator and enables code entry. Any other value cancels: it
    ''' restores the navigator and the form height, then reloads.
    ''' </summary>
    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click

        If cmdIns.Text = "اضافه" Then
            Pos = adcInventorySource.Position
            TempInvCode = InvCode.Text
            cmdIns.Text = "انصراف"
            ' Only these five fields are cleared; the other boxes keep the previous row's values
            ' until they are edited.
            InvCode.Text = ""
            InvName.Text = ""
            Address.Text = ""
            DetailCode.Text = ""
            DetailDesc.Text = ""
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
            adcInventory.Visible = False
            cmdSave.Enabled = True

            InvCode.Enabled = True

            cmdDel.Enabled = False

            InvCode.Focus()
        Else
            cmdIns.Text = "اضافه"
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
            adcInventory.Visible = True
            cmdSave.Enabled = False

            InvCode.Enabled = False

            ' Delete is enabled only when the binding source has a current row.
            If Not adcInventorySource.Position < 0 Then
                cmdDel.Enabled = True
            Else
                cmdDel.Enabled = False
            End If

            If Len(TempInvCode) > 0 Then
                ' Cancel reloads the list and returns to the row whose code was shown before add
                ' mode.
                adcInventorySource.DataSource = JMPUB.SQLLib.UseX("Inventory", " InvType = " & varCallType, Nothing, "InvCode", 0, 200, False, 3600)
                adcInventorySource.Position = adcInventorySource.Find("InvCode", TempInvCode)
                cmdIns.Focus()
            End If
        End If
    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        ' Asks for confirmation using the shared message number 3 before deleting.
        If JMPUB.Message.Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The transaction is opened on the shared connection JMPUB.Pub1.MyCn. DeleteF runs its
        ' statement within it, and the caller alone commits or rolls back.
        Dim OwnTrans As SqlClient.SqlTransaction = JMPUB.Pub1.MyCn.BeginTransaction
        If DeleteF(OwnTrans) Then
            OwnTrans.Commit()
            JMPUB.Message.Msg(4, MsgBoxStyle.OkOnly)
            ' The list is reloaded only after a successful commit. On rollback the form keeps
            ' showing the current row.
            adcInventorySource.DataSource = JMPUB.SQLLib.UseX("Inventory", " InvType = " & varCallType, Nothing, "InvCode", 0, 200, False, 3600)

        Else
            OwnTrans.Rollback()
            JMPUB.Message.Msg(5, MsgBoxStyle.OkOnly)
        End If


        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the row whose code is shown in InvCode and returns True only when the statement
    ''' succeeds or error 3426 is resumed. A negative ExecuteX result jumps to QuitSub and returns
    ''' False.
    ''' </summary>
    Private Function DeleteF(ByVal OwnTrans As System.Data.IDbTransaction) As Boolean

        Dim StrSQLa As String
        DeleteF = False
        Dim del As Boolean
        del = True
        On Error GoTo Err_del

        ' Val and Str normalise the code the same way the save does: "0042" becomes " 42".
        StrSQLa = " Delete FROM Inventory WHERE InvCode = " & Str(Val(InvCode.Text))

        If JMPUB.SQLLib.ExecuteX(StrSQLa, False, 200, False, True, 0, OwnTrans) < 0 Then GoTo QuitSub

        DeleteF = True

        Exit Function
Err_del:

        ' Error -2147217900 shows a message that the code is in use and returns False, so the
        ' caller rolls back. Any other number except 3426 shows the number and also returns False.
        Select Case Err.Number

            Case Is = -2147217900

                del = False
                JMPUB.Message.Msg("اين كد در سيستم استفاده شده است", MsgBoxStyle.OkOnly)
                Exit Function
            Case 3426

            Case Else
                MsgBox(" Error " & Str(Err.Number) & "Occured.")
                Exit Function

        End Select
        ' Resumes at the statement after the one that failed. For 3426, DeleteF is then set True
        ' and the caller commits.
        Resume Next
QuitSub:

    End Function

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Asks for confirmation using message number 7 before closing.
        If JMPUB.Message.Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets save for actions 6 and 7. Because save is a Short, True is stored as -1.
    ''' </summary>
    Private Sub adcInventory_Validate(ByRef Action As Short, ByRef save As Short)

        Select Case Action
            Case 6, 7
                save = True
            Case Else
                save = False
        End Select

    End Sub

    ''' <summary>
    ''' A change to the virtual or stock flag marks the record as changed.
    ''' </summary>
    Private Sub Chkchange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVirtualFlag.CheckStateChanged, ChkStockflag.CheckStateChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Edits to these four controls enable Save. The other text boxes enable it only through the
    ''' Save handler's own path.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress2.TextChanged,
                txtTel.TextChanged, txtSharePer.TextChanged, CmbInvClass.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Exports the grid view to an .xlsx file that the user picks. The dialog is disposed only on
    ''' the normal path, and errors go to the shared SQLLib helpers and DevTools.QueryErrors.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click


        On Error GoTo ErrorHandler
        Dim ErrNo As Integer
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim ExcelFilePath As String = ""

        SaveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx"
        SaveFileDialog1.Title = "ذخیره فایل اکسل"
        SaveFileDialog1.DefaultExt = "xlsx"
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            ExcelFilePath = SaveFileDialog1.FileName

            Dim options As New DevExpress.XtraPrinting.XlsxExportOptions()
            ' The sheet is right-to-left, fitted to page width, and exported page by page into a
            ' single file.
            options.RightToLeftDocument = DevExpress.Utils.DefaultBoolean.True
            options.SheetName = "TaminDocs"
            options.FitToPrintedPageWidth = True
            options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage

            GVInv.ExportToXlsx(ExcelFilePath, options)

        End If
        SaveFileDialog1.Dispose()

        Exit Sub
ErrorHandler:
        Dim Errx As ErrObject = Err()

        If Not JMPUB.SQLLib.CheckAdoErr(Errx, ErrNo, False) Then

            If Not JMPUB.SQLLib.CheckVBErr(ErrNo) Then

                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNo)

            End If

        End If
        DevTools.QueryErrors(False)
        ' Resets the cursor after the error report, even though this handler never sets a wait
        ' cursor.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Checking restores the width captured on load and shows Panel2. Unchecking only collapses
    ''' Panel2 and leaves the width as it is.
    ''' </summary>
    Private Sub ChkBarcode_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkBarcode.CheckStateChanged

        If ChkBarcode.Checked Then
            Me.Width = originalFormwidth
            SplitMain.Panel2Collapsed = False
        Else
            SplitMain.Panel2Collapsed = True
        End If


    End Sub

End Class
