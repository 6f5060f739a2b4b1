' Modal dialog that adds or edits one unit row in P_Chart for a tree of units. A caller passes a
' tree node and a mode through outcall. Load arms a one-time flag so that Activated fills the
' fields once: blank when adding under the node, or from the database when editing that node.
' Leave handlers on the manager, job and detail-account boxes check codes and fill the matching
' descriptions, and the job lookup can also pick a manager. On OK the inputs are checked, the code
' is kept unique, an INSERT or UPDATE is built and run, and in edit mode the node and the tree
' form are refreshed.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports JMPUB

Friend Class frmDepEdit
    Inherits DevExpress.XtraEditors.XtraForm
    Public DepCode_ As Short
    ''' <summary>
    ''' In add mode this is the node the new unit goes under; in edit mode it is the unit itself.
    ''' Its Name holds the DepId after the first character, read with Mid(Name, 2), and the name
    ''' "R0" marks the top level.
    ''' </summary>
    Public currentNode As TreeNode
    ''' <summary>
    ''' 2 means add and 3 means edit; any other value fills nothing and saves nothing.
    ''' </summary>
    Public State_ As Short
    ''' <summary>
    ''' Set by Load and cleared by the first Activated, so the fields are filled once per showing.
    ''' </summary>
    Dim first As Boolean
    ''' <summary>
    ''' Node and mode must be set before ShowDialog, because Load and Activated read them as soon as
    ''' the modal dialog opens; the call returns only after the dialog closes.
    ''' </summary>
    Public Sub outcall(cNode As TreeNode, S As Short)
        currentNode = cNode
        State_ = S
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns True only when the code is non-empty, passes Tools.IsNormal and, in add or edit
    ''' mode, matches no other P_Chart row. Each failure shows a message and jumps to the exit label
    ''' with the result still False.
    ''' </summary>
    Function DepCode_Valid() As Boolean
        Dim dtblTmp As DataTable
        DepCode_Valid = False
        If Len(DepCode.Text) = 0 Then
            Message.Msg("كد را وارد كنيد", MsgBoxStyle.OkOnly)
            GoTo Exit_Function
        End If
        If Not Tools.IsNormal(DepCode.Text) Then
            Message.Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            GoTo Exit_Function
        End If

        ' The duplicate check runs when adding and when editing. In edit mode the unit's own row
        ' is excluded, since it would always match its code.
        If State_ = 2 Or State_ = 3 Then
            ' For code 7 while editing a node whose name after the first character is 42, the
            ' filter is DepCode=7 and DepId<>42; when adding it is just DepCode=7.
            dtblTmp = SQLLib.UseX("P_Chart", "DepCode=" & DepCode.Text & If(State_ = 3, " and DepId<>" & Mid(currentNode.Name, 2), ""), Nothing, "", 0, 200, False, 3600)
            If dtblTmp.Rows.Count > 0 Then
                Message.Msg("اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد", MsgBoxStyle.OkOnly)
                GoTo Exit_Function
            End If
        End If
        DepCode_Valid = True
Exit_Function:
    End Function
    Private Sub frmDepEdit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim dtblManag As System.Data.DataTable
        Dim dtblChart As System.Data.DataTable
        Dim dtblBase As DataTable

        ' Activated fires every time the dialog regains focus, so the flag keeps later activations
        ' from overwriting what the user typed.
        If First Then
            First = False
            Select Case State_
                Case 2
                    DepCode.Text = ""
                    DepDesc.Text = ""
                    txtParent.Text = Trim(currentNode.Text)
                Case 3
                    ' The self-join on PDepId brings in the parent's description as PDepDesc; for
                    ' a unit with no parent it is DBNull and the parent box is left as it is.
                    dtblChart = SQLLib.SelectX("select C.*, P.DepDesc as PDepDesc from P_Chart C left outer join P_chart P on c.PDepId = P.DepId where  c.DepId=" & Mid(currentNode.Name, 2), Nothing, "", True, 0, 200, False, False, 3600)
                    DepDesc.Text = dtblChart.Rows(0).Item("DepDesc")
                    DepCode.Text = dtblChart.Rows(0).Item("DepCode")

                    If Not IsDBNull(dtblChart.Rows(0).Item("jobCode")) Then txtJobCode.Text = dtblChart.Rows(0).Item("jobCode")
                    If Not IsDBNull(dtblChart.Rows(0).Item("PDepDesc")) Then txtParent.Text = dtblChart.Rows(0).Item("PDepDesc")

                    ' An empty manager code becomes an empty box, and the name lookup below runs
                    ' only when a code exists.
                    MPcode.Text = IIf(IsDBNull(dtblChart.Rows(0).Item("ManagPcode")), "", dtblChart.Rows(0).Item("ManagPcode"))
                    If Not IsDBNull(dtblChart.Rows(0).Item("ManagPcode")) Then

                        dtblManag = SQLLib.UseX("P_Personel", "Pcode=" & dtblChart.Rows(0).Item("ManagPcode"), Nothing, "", 0, 200, False, 3600)
                        MName.Text = dtblManag.Rows(0).Item("Lname")

                    End If
                    If Not IsDBNull(dtblChart.Rows(0).Item("Detail")) Then
                        TxtDetailCode.Text = dtblChart.Rows(0).Item("Detail")
                        TxtDetailDesc.Text = Tools.RetDetailAccOver(TxtDetailCode.Text)
                    Else
                        ' A missing detail account is shown as 0, the same value cmdOK_Click saves
                        ' when the box is not numeric.
                        TxtDetailCode.Text = "0"
                        TxtDetailDesc.Text = ""
                    End If

                    If Not IsDBNull(dtblChart.Rows(0).Item("jobCode")) Then
                        ' Type 4 in P_Base holds job codes, the same lookup that txtJobCode_Leave
                        ' uses.
                        dtblBase = SQLLib.UseX("P_Base", "BaseType = 4 and BaseCode = " & txtJobCode.Text, Nothing, "", 0, 200, False, 3600)
                        If dtblBase.Rows.Count > 0 Then
                            If Not IsDBNull(dtblBase.Rows(0).Item("BaseDesc")) Then txtJobDesc.Text = dtblBase.Rows(0).Item("BaseDesc")
                        End If
                    End If
            End Select
        End If
    End Sub
    Private Sub frmDepEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmDepEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        First = True
        Tools.CntFrm(Me)

    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim ErrCode As Integer
        Dim Temp As String
        Dim dtblParent As DataTable

        ' Checks run in order (code present, description present, unique code, numeric manager,
        ' numeric code), and each failure moves focus to the offending box or only shows a
        ' message.
        If Len(Trim(DepCode.Text)) = 0 Then
            Message.Msg("كد وارد نشده", MsgBoxStyle.OkOnly)
            DepCode.Focus()
            Exit Sub
        End If
        If Len(DepDesc.Text) = 0 Then
            Message.Msg("شرح وارد نشده", MsgBoxStyle.OkOnly)
            DepDesc.Focus()
            Exit Sub
        End If
        If Not DepCode_Valid() Then Exit Sub

        Dim ManagPcode As Long
        ' An empty manager box is allowed and saved as NULL; only text that is present must parse
        ' as a Long.
        If Trim(MPcode.Text) <> "" AndAlso Not Long.TryParse(Trim(MPcode.Text), ManagPcode) Then
            Message.Msg("كد پرسنلي بايد يك مقدار عددي باشد.", MsgBoxStyle.OkOnly)
            MPcode.Focus()
            Exit Sub
        End If
        Dim DetailCode As Long
        ' A blank or non-numeric detail code is saved as 0 rather than rejected.
        If Not Long.TryParse(Trim(TxtDetailCode.Text), DetailCode) Then DetailCode = 0
        Dim DepCodeValue As Long
        ' The UPDATE writes the code as this Long, while the INSERT keeps the typed text in
        ' quotes.
        If Not Long.TryParse(Trim(DepCode.Text), DepCodeValue) Then
            Message.Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            DepCode.Focus()
            Exit Sub
        End If


        dtblParent = SQLLib.UseX("P_Chart", "DepId=" & Mid(currentNode.Name, 2), Nothing, "", 0, 200, False, 3600)

        ' Any node other than R0 must still map to an existing P_Chart row; if not, OK is
        ' disabled, so the dialog can only be cancelled.
        If dtblParent.Rows.Count = 0 And currentNode.Name <> "R0" Then
            Message.Msg("Internal Error, Parent record not found ", MsgBoxStyle.OkOnly)
            cmdOk.Enabled = False
            Exit Sub
        End If
        Select Case State_
            Case 2
                ' Single quotes in text are doubled for the SQL literal, and numbers use the
                ' invariant culture so that no locale-specific digits or separators enter the
                ' statement. Under R0 the new row gets PDepId NULL; otherwise it gets the DepId
                ' taken from the node name.
                Temp = "INSERT INTO P_Chart " & "(DepCode,DepDesc,PDepId,ManagPcode,JobCode,Detail) VALUES ('" & Replace(DepCode.Text, "'", "''") & "','" & Replace(DepDesc.Text, "'", "''") & "'," & IIf(currentNode.Name = "R0", "NULL", Mid(currentNode.Name, 2)) & "," & IIf(Trim(MPcode.Text) = "", "NULL", ManagPcode.ToString(System.Globalization.CultureInfo.InvariantCulture)) & ",'" & Replace(txtJobCode.Text, "'", "''") & "'," & DetailCode.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                ' A negative result from ExecuteX means failure and sends control to the error
                ' block, leaving the dialog open.
                If SQLLib.ExecuteX(Temp, False, 200, False, True, ErrCode, Nothing) < 0 Then GoTo Err_Handler
            Case 3
                Temp = "UPDATE P_Chart SET DepCode=" & DepCodeValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",DepDesc='" & Replace(DepDesc.Text, "'", "''") & "',JobCode='" & Replace(txtJobCode.Text, "'", "''") & "',ManagPcode=" & IIf(Trim(MPcode.Text) = "", "Null", ManagPcode.ToString(System.Globalization.CultureInfo.InvariantCulture)) & ",Detail=" & DetailCode.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE DepId=" & Mid(currentNode.Name, 2)
                If SQLLib.ExecuteX(Temp, False, 200, False, True, ErrCode, Nothing) < 0 Then GoTo Err_Handler
                ' The tree label is rebuilt as description, a space, then the code, so Sales with
                ' code 12 shows as "Sales 12", and the open frmDepTree form is repainted.
                currentNode.Text = DepDesc.Text & " " & DepCode.Text
                Dim Frm As frmDepTree = Application.OpenForms("frmDepTree")
                Frm.Refresh()
        End Select
        Me.Close()
        Exit Sub
Err_Handler:
        ' ADO errors are checked first, then VB errors, and a generic message is pushed only if
        ' neither check reports one; QueryErrors then shows what was collected.
        If Not SQLLib.CheckAdoErr(Err, ErrCode, False) Then
            If Not SQLLib.CheckVBErr(ErrCode) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCode)
            End If
        End If
        DevTools.QueryErrors(False)
        ' Restores the button and cursor so the user can correct the input and retry.
        cmdOk.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub MPcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPcode.Leave
        ' An empty box is accepted and leaves the shown manager name unchanged.
        If MPcode.Text = "" Then Exit Sub
        Dim ManagPcode As Long
        If Not Long.TryParse(Trim(MPcode.Text), ManagPcode) Then
            MsgBox("كد پرسنلي بايد يك مقدار عددي باشد.", vbOKOnly)
            MPcode.Text = ""
            Exit Sub
        End If

        Dim dtblManag As DataTable
        dtblManag = SQLLib.UseX("P_Personel", "Pcode=" & ManagPcode.ToString(System.Globalization.CultureInfo.InvariantCulture), Nothing, "", 0, 200, False, 3600)
        ' An unknown personnel code is cleared so that it is not saved as the manager.
        If dtblManag.Rows.Count = 0 Then
            MsgBox("اين كد,جزء كدهاي معتبر پرسنلي نيست", vbOKOnly)
            MPcode.Text = ""
            Exit Sub
        End If
        MName.Text = dtblManag.Rows(0).Item("Fname") & " " & dtblManag.Rows(0).Item("Lname")
        dtblManag.Dispose()
    End Sub
    Private Sub txtJobCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJobCode.Leave
        If txtJobCode.Text = "" Then Exit Sub


        Dim JobCode As Long
        If Not Long.TryParse(Trim(txtJobCode.Text), JobCode) Then
            MsgBox("كد شغل بايد يك مقدار عددي باشد.", vbOKOnly)
            txtJobCode.Text = ""
            Exit Sub
        End If
        Dim dtblBase As DataTable
        dtblBase = SQLLib.UseX("P_Base", "BaseType = 4 and BaseCode = " & JobCode.ToString(System.Globalization.CultureInfo.InvariantCulture), Nothing, "", 0, 200, False, 3600)  '' 4=job
        If dtblBase.Rows.Count = 0 Then
            ' An unknown job code clears the box and returns focus to it without a message.
            txtJobCode.Text = ""
            txtJobCode.Focus()
            Exit Sub
        End If
        txtJobDesc.Text = dtblBase.Rows(0).Item("BaseDesc")
        dtblBase.Dispose()

        ' Looks for a person holding this job whose idleaveCause is null. The first such row
        ' supplies the manager code; with no match, the manager code box is cleared.
        Dim dtbl As DataTable = SQLLib.UseX(" P_vwSOLPRS ", "idjobCode = " & JobCode.ToString(System.Globalization.CultureInfo.InvariantCulture) & " and idleaveCause Is Null ", Nothing, "", 0, 200, False, 3600)

        If dtbl.Rows.Count = 0 Then
            MPcode.Text = ""
            Exit Sub
        Else
            MPcode.Text = dtbl.Rows(0)("Pcode")
            dtbl.Dispose()
            Dim dtblManag As DataTable = SQLLib.UseX("P_Personel", "Pcode=" & MPcode.Text, Nothing, "", 0, 200, False, 3600)
            MName.Text = dtblManag.Rows(0).Item("Fname") & " " & dtblManag.Rows(0).Item("Lname")
            dtblManag.Dispose()
        End If
    End Sub

    Private Sub TxtDetailCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDetailCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' 113 is the F2 key code; it opens the detail-account search, which is given both boxes to
        ' fill.
        If KeyCode = 113 Then
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.accDetail, TxtDetailCode, TxtDetailDesc, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub
    Private Sub TxtDetailCode_Leave(sender As Object, e As EventArgs) Handles TxtDetailCode.Leave
        ' Runs on every exit from the box, so the description always follows whatever code is in
        ' it, typed or picked.
        TxtDetailDesc.Text = Tools.RetDetailAccOver(TxtDetailCode.Text)
    End Sub
End Class
