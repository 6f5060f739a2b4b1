' Prepares and drives the order entry form. InitForm sets the form's state flags, reads the user's
' access rights and lookup tables through JMPUB.SQLLib, then calls fillCombos. fillCombos fills
' each ComboBox on the tab pages with the distinct stored values of the B_OrderInfo column of the
' same name, and fills the two currency lists from A_Arz. Most key handlers pass the key code to
' DownKey or UpKey, some after JMPUB.Tools.MoveHandle. varDetailDescChangeFlag is shared by
' OrderCode_Change and DetailAccDesc_TextChanged, and the Activated handler closes the form unless
' InitForm has set flag to True.
Partial Friend Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' fillCombos uses this box's text as the value to select in PArzType, so it should be filled
    ''' before fillCombos runs.
    ''' </summary>
    Public WithEvents txtPArzType As TextBox
    ''' <summary>
    ''' Editing this box sets varDetailDescChangeFlag, and clearForm empties it.
    ''' </summary>
    Public WithEvents DetailAccDesc As TextBox

    Public Sub InitForm()
        Dim ACRows As DataTable
        Dim OrdersComboDataTable As DataTable
        Dim DetailCodeDataTable As DataTable

        Me.Hide()

        ' The Activated handler closes the form while flag is False, so this must be set before
        ' the form can be activated.
        flag = True

        UserAcR = JMPUB.UserAccess.AccessRight()
        OrdersComboDataTable = JMPUB.SQLLib.UseX("B_orderIdent")
        DetailCodeDataTable = JMPUB.SQLLib.UseX("A_DetailClass", "classType=8")
        ' These four flags are all set True before the combos are filled.
        RepositionFlag = True
        ModFlag = True
        AddMark = True
        FirstFloaded = True
        ACRows = JMPUB.SQLLib.UseX("G_Base", "basetype=2")
        ' The currency lists and the earlier values of the other lists (nothing else fills them).
        fillCombos()
        ' The form is hidden again after fillCombos, so InitForm leaves it hidden.
        Me.Hide()
    End Sub

    Private Sub OrderCode_Valid()
    End Sub
    ''' <summary>
    ''' The KeyDown handlers in this form pass the key code to DownKey, and the KeyUp handlers pass
    ''' it to UpKey; Shift is accepted but not used.
    ''' </summary>
    Private Sub Amount_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub Amount_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub Arz_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub Arz_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub ArzEquAmount_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub ArzEquAmount_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub ArzType_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub ArzType_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub BankCode_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub BankCode_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub
    ''' <summary>
    ''' This handler only calls MoveHandle and does not call DownKey.
    ''' </summary>
    Private Sub cmdMaxDet_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub
    Private Sub CredNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub CredNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub
    ''' <summary>
    ''' Cancel hides the form instead of closing it, so the instance and its field values stay in
    ''' place for the next showing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Hide()
    End Sub

    Private Sub DetailAccDesc_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccDesc.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier keys are the high bits of KeyData, so dividing by &H10000 gives Shift as 1,
        ' Ctrl as 2 and Alt as 4; Shift+A (&H10041) yields 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)

    End Sub

    Private Sub detailClass_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub detailGroupCode_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub DocNo_Change()


    End Sub

    Private Sub DocNo_GotFocus()
    End Sub

    ''' <summary>
    ''' DocNo runs both MoveHandle and DownKey for each key.
    ''' </summary>
    Private Sub DocNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        JMPUB.Tools.MoveHandle(KeyCode)
        DownKey(KeyCode)

    End Sub

    Private Sub DocNo_KeyPress(ByRef KeyAscii As Short)
    End Sub

    Private Sub DocNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub EndDocDate_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub EndDocDate_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub frmOrder_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A form that is activated without InitForm having set flag closes itself here.
        If (Not flag) Then
            Me.Close()
        End If

    End Sub

    Private Sub frmOrder_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub GreenDocNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub GreenDocNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub InsureCondi_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub InsureCondi_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub InsureDate_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub InsureDate_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub InsureNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub InsureNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub LeaveCompany_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        ' F2 matches an empty case, so it skips MoveHandle but still reaches DownKey below. Every
        ' other key goes through both.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2

            Case Else
                JMPUB.Tools.MoveHandle(KeyCode)
        End Select
        DownKey(KeyCode)

    End Sub

    Private Sub LeaveCompany_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub LeaveCustom_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        DownKey(KeyCode)

    End Sub

    Private Sub LeaveCustom_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub

    Private Sub OrderCode_Change()
        ' Together with DetailAccDesc_TextChanged, this makes the flag True only when the
        ' description text changed after the order code last changed.
        varDetailDescChangeFlag = False

    End Sub

    Private Sub DetailAccDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccDesc.TextChanged
        varDetailDescChangeFlag = True
    End Sub

    Private Sub DetailAccDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        JMPUB.Tools.MoveHandle(KeyCode)
        DownKey(KeyCode)

    End Sub

    Private Sub detailClass_Change()

    End Sub

    Private Sub detailClass_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        JMPUB.Tools.MoveHandle(KeyCode)
        DownKey(KeyCode)

    End Sub

    Private Sub detailGroupCode_Change()
    End Sub

    Private Sub detailGroupCode_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        ' As in LeaveCompany_KeyDown, F2 is kept from MoveHandle but is still passed to DownKey.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
            Case Else
                JMPUB.Tools.MoveHandle(KeyCode)
        End Select
        DownKey(KeyCode)

    End Sub

    Private Sub detailGroupName_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        ' Only MoveHandle is called here. DownKey is not.
        JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

    Private Sub OrderCode_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        ' Same F2 handling as the other lookup fields: F2 skips MoveHandle, and every key then
        ' goes to DownKey.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
            Case Else
                JMPUB.Tools.MoveHandle(KeyCode)
        End Select
        DownKey(KeyCode)

    End Sub

    Private Sub OrderCode_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
        UpKey(KeyCode)

    End Sub
    Public Sub fillCombos()
        Dim dt As DataTable
        ' Only TabControls placed directly on the form are searched, and only controls placed
        ' directly on their pages. Combos inside other containers are not filled.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Windows.Forms.TabControl Then
                Dim tc As Windows.Forms.TabControl
                tc = ctrl
                For Each aTab As TabPage In tc.TabPages
                    For Each ctrl1 As Control In aTab.Controls
                        ' The two currency lists are skipped by name here because they are filled
                        ' from A_Arz below.
                        If TypeOf ctrl1 Is Windows.Forms.ComboBox And ctrl1.Name <> "PArzType" And ctrl1.Name <> "tArzType" Then
                            Dim cb As ComboBox
                            cb = ctrl1
                            ' The control's name is used as the column name. For a combo named X,
                            ' the query is "select distinct X from B_OrderInfo where isnull(X,'')
                            ' <> ''", which drops NULL and empty values, so each such combo's name
                            ' must match a B_OrderInfo column.
                            dt = JMPUB.SQLLib.SelectX("select distinct " & cb.Name & " from B_OrderInfo where isnull(" & cb.Name & ",'') <> '' ")
                            cb.DataSource = dt
                            ' Binding a data source selects the first row, so the selection is
                            ' cleared to leave the combo empty.
                            cb.SelectedIndex = -1
                        End If
                    Next
                Next
            End If
        Next
        ' Each currency list gets its own query result, so the two lists do not share one
        ' DataTable.
        Me.PArzType.DataSource = JMPUB.SQLLib.SelectX("Select ACode , AName From    A_Arz")
        ' The text is matched against the list's value member to choose the shown entry. tArzType
        ' gets no selection.
        Me.PArzType.SelectedValue = txtPArzType.Text
        Me.tArzType.DataSource = JMPUB.SQLLib.SelectX("Select ACode , AName From    A_Arz")

    End Sub
    ''' <summary>
    ''' Emptying DetailAccDesc raises its TextChanged event when it held text, which sets
    ''' varDetailDescChangeFlag to True.
    ''' </summary>
    Private Sub clearForm()
        TransVic.SelectedIndex = -1
        DetailAccDesc.Text = ""
    End Sub

End Class
