' A modal dialog that adds or edits one row of the GoodGroup table for a node of a goods-group
' tree. The caller runs outcall with the node, a state and a category type. Activated then fills
' the fields once: the parent's text for a new group, or the stored row for an edit. Capacity
' holds a detail-account code that is looked up in A_DetailAccIdent to show its description. OK
' checks the input, writes an INSERT or UPDATE, and then updates the owning tree form before
' closing.
Imports JmPub.Message
Imports JmPub.Pub1
Imports JmPub.SQLLib
Imports JmPub.Tools
Imports System.Data.OleDb

Friend Class frmGoodGrpEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Public GCode_ As Short
    Public cNode_ As TreeNode
    Public pNode_ As TreeNode
    Public State_ As Short
    ''' <summary>
    ''' State_ is expected to hold one of these two values. With any other value, Activated fills
    ''' nothing and OK writes nothing, but OK still closes the form.
    ''' </summary>
    Private Const ST_New As Short = 2, ST_Edit As Short = 3
    ''' <summary>
    ''' Activated fires each time the form regains focus, so this flag limits loading to the first
    ''' activation. Without it, reloading would overwrite the user's edits.
    ''' </summary>
    Dim first As Boolean
    ''' <summary>
    ''' This value is used only in the INSERT, where it fills CatType; edits leave CatType
    ''' unchanged.
    ''' </summary>
    Dim _pCatType As Short

    ''' <summary>
    ''' ClearAll runs before ShowDialog so that values left by an earlier use of this form are not
    ''' shown. The call blocks until the dialog closes.
    ''' </summary>
    Sub outcall(ByVal cNode As TreeNode, ByVal S As Short, ByVal pCatType As Short)
        ClearAll()
        cNode_ = cNode
        State_ = S
        _pCatType = pCatType
        Me.ShowDialog()
    End Sub

    Sub ClearAll()
        Capacity.Text = ""
        txtLogo.Text = ""
        GCode.Text = ""
        GName.Text = ""
        DetailDesc.Text = ""
        GCode.Text = ""
        ChkAState.Checked = False
    End Sub

    ''' <summary>
    ''' Returns False after showing a message at the first failed check (empty, rejected by
    ''' IsNormal, or already used). Returns True only if every check passes.
    ''' </summary>
    Function GCode_Valid() As Boolean
        Dim ObjXTb As DataTable

        GCode_Valid = False

        If Len(GCode.Text) = 0 Then
            Msg("كد را وارد كنيد")
            Exit Function
        End If

        If Not IsNormal(GCode.Text) Then
            Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد")
            Exit Function
        End If


        ' In edit mode the group's own row is left out of the duplicate check, as it would match
        ' its unchanged code.
        ObjXTb = UseX("GoodGroup", "GCode=" & GCode.Text & IIf(State_ = ST_Edit, " And GId<>" & Mid(cNode_.Name, 2), ""))
        If ObjXTb.Rows.Count > 0 Then
            Msg("اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد")
            Exit Function
        End If

        GCode_Valid = True
    End Function

    ''' <summary>
    ''' In edit mode Mid drops the node name's first character to get GId, so a node named "G15"
    ''' reads GId=15. Rows(0) assumes that row exists.
    ''' </summary>
    Private Sub frmGoodGrpEdit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim ObjXTb As DataTable

        If Not first Then Exit Sub
        first = False

        Select Case State_
            Case ST_New
                GCode.Text = ""
                GName.Text = ""
                txtParent.Text = Trim(cNode_.Text)

            Case ST_Edit
                ObjXTb = UseX("GoodGroup", "GId=" & Mid(cNode_.Name, 2))
                GName.Text = ObjXTb.Rows(0).Item("GName")
                GCode.Text = NullCheck(ObjXTb.Rows(0).Item("GCode"))
                Capacity.Text = NullCheck(ObjXTb.Rows(0).Item("Capacity"))
                txtLogo.Text = NullCheck(ObjXTb.Rows(0).Item("Logo"))
                ' NullCheck with 0 turns a NULL flag into 0, which leaves the box unchecked.
                ChkAState.Checked = NullCheck(ObjXTb.Rows(0).Item("AState"), 0)
                ChkHodling.Checked = NullCheck(ObjXTb.Rows(0).Item("IsHolding"), 0)
                ' This repeats the Capacity_Leave lookup, so a stored account code that no longer
                ' exists is cleared when the form opens.
                If Trim(Capacity.Text) <> "" AndAlso IsNumeric(Capacity.Text) Then
                    Dim dt = UseX("A_DetailAccIdent", "DetailAccCode = " & Capacity.Text)
                    If dt.Rows.Count = 0 Then
                        Msg("اين حساب تعريف نشده است.")
                        Capacity.Text = ""
                        DetailDesc.Text = ""
                    Else
                        DetailDesc.Text = dt.Rows(0).Item("DetailAccDesc")
                    End If
                    dt.Dispose()
                End If
        End Select
    End Sub

    Private Sub frmGoodGrpEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyAscii As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves only the modifier bits, giving 1 for Shift, 2 for Ctrl
        ' and 4 for Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Keycode As Short = KeyAscii
        MoveHandle(Keycode)
    End Sub

    Private Sub frmGoodGrpEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        first = True
        CntFrm(Me)
    End Sub

    ''' <summary>
    ''' The duplicate-code check is not repeated here, because GCode_Validating runs it when the
    ''' code box loses focus.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim ObjXTb As DataTableReader

        If Len(Trim$(GCode.Text)) = 0 Then
            Msg("كد وارد نشده")
            GCode.Focus()
            Exit Sub
        End If
        If Not IsNormal(GCode.Text) Then
            Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد")
            GCode.Focus()
            Exit Sub
        End If
        If Len(GName.Text) = 0 Then
            Msg("شرح وارد نشده")
            GName.Focus()
            Exit Sub
        End If

        ' For a new group cNode_ is the parent, and for an edit it is the group itself. The root
        ' node "R0" has no row, so it is exempt from this check.
        ObjXTb = New DataTableReader(UseX("GoodGroup", "GId=" & Mid(cNode_.Name, 2)))
        If Not (ObjXTb.HasRows) And cNode_.Name <> "R0" Then
            Msg("Internal Error, Parent record not found ")
            cmdOk.Enabled = False
            Exit Sub
        End If

        Select Case State_
            Case ST_New
                ' An empty Capacity or Logo is stored as NULL, and single quotes are doubled
                ' inside the literals. A parent of "R0" gives PGId NULL, which makes a top-level
                ' group.
                ExecuteX("INSERT INTO GoodGroup (GCode,GName,PGId,CatType,Capacity,AState,IsHolding,Logo) " & _
                          "VALUES (" & GCode.Text & ",'" & Replace(GName.Text, "'", "''") & "'," & IIf(cNode_.Name = "R0", "NULL", (Mid(cNode_.Name, 2))) & _
                         "," & Str(_pCatType) & "," & IIf(Trim$(Capacity.Text) = "", "NULL", ("'" & Replace(Trim$(Capacity.Text), "'", "''")) & "'") & _
                         "," & IIf(ChkAState.Checked, "1", "0") & "," & IIf(ChkHodling.Checked, "1", "0") & "," & _
                         IIf(Trim$(txtLogo.Text) = "", "NULL", ("'" & Replace(Trim$(txtLogo.Text), "'", "''")) & "'") & ")")


                ' The cast requires that the node's tree sits on a frmGrpGoodTree form. Add_Tree
                ' receives the parent node's name.
                Dim objTreeForm As frmGrpGoodTree = cNode_.TreeView.FindForm()
                objTreeForm.Add_Tree(cNode_.Name)

            Case ST_Edit

                ExecuteX("UPDATE GoodGroup SET GCode=" & GCode.Text & ",GName='" & Replace(GName.Text, "'", "''") & "' ,Capacity=" & IIf(Trim$(Capacity.Text) = "", "NULL", ("'" & Replace(Trim$(Capacity.Text), "'", "''")) & "'") & _
                ", AState =" & IIf(ChkAState.Checked, "1", "0") & _
                ", IsHolding =" & IIf(ChkHodling.Checked, "1", "0") & _
                ",Logo=" & IIf(Trim$(txtLogo.Text) = "", "NULL", ("'" & Replace(Trim$(txtLogo.Text), "'", "''")) & "'") & _
                " WHERE GId=" & Mid(cNode_.Name, 2))

                ' The node label is the name followed by the code, for example "Tools 12".
                cNode_.Text = GName.Text & " " & GCode.Text

                Dim objTreeForm As frmGrpGoodTree = cNode_.TreeView.FindForm()
                objTreeForm.TreeView1.Refresh()
        End Select

        ' The code is saved: closing checks it no more (Mono validates every box on Close).
        GCode.CausesValidation = False
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub Capacity_KeyDown(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyEventArgs) Handles Capacity.KeyDown
        Dim KeyCode As Short = CShort(EventArgs.KeyCode)
        Dim Shift As Short = CShort(EventArgs.KeyData \ &H10000)

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the detail-account search, which fills Capacity and DetailDesc.
            DscSrch(enmSearchCode.srchDetailAcc, Capacity, DetailDesc, CallTypeEnum.Serach, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub
    ''' <summary>
    ''' Non-numeric text is left in place without a lookup. On Error Resume Next lets any failure in
    ''' the lookup pass silently.
    ''' </summary>
    Private Sub Capacity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Capacity.Leave
        Dim ObjXTb As DataTable

        On Error Resume Next
        If Not IsNumeric(Capacity.Text) Then
            Exit Sub
        End If

        ObjXTb = UseX("A_DetailAccIdent", "DetailAccCode = " & Capacity.Text)
        ' An unknown code clears both the code and its description, so only an existing account
        ' can remain in the box.
        If ObjXTb.Rows.Count = 0 Then
            Msg("اين حساب تعريف نشده است.")
            Capacity.Text = ""
            DetailDesc.Text = ""
        Else
            DetailDesc.Text = ObjXTb.Rows(0).Item("DetailAccDesc")
        End If
        ObjXTb.Dispose()
    End Sub

    Private Sub GCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GCode.Validating
        ' An empty code is let through here so the user can leave the box; the OK button rejects
        ' it later.
        If Trim(GCode.Text) <> "" Then
            If Not GCode_Valid() Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
End Class
