' Adds or edits one group in the GoodGroup2 table, which backs a tree of groups. In state 2 it
' adds a child under the current node, and in state 3 it changes the current node's code and name.
' The caller sets cNode_ and State_ before showing the form. Load raises the first flag so that
' Activated fills the fields only once. cmdOk then validates the input, checks the parent row,
' writes the SQL, updates the open frmGrpGoodTree and closes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Friend Class frmGoodGrpEdit2

    Public GCode_ As Short 'Code of Disp Numbers
    Public cNode_ As TreeNode 'Current Node
    Public pNode_ As TreeNode 'Parent Node
	Public State_ As Short 'Active State of the pressed button
    Private first As Boolean
	''' <summary>
	''' Returns True only when the code text is non-empty and passes Tools.IsNormal. In state 2 it
	''' also rejects a code that already exists in GoodGroup2, while edits skip this duplicate
	''' check.
	''' </summary>
	Public Function GCode_Valid() As Boolean
		GCode_Valid = False

        If VB.Len(GCode.Text) = 0 Then
            JMPUB.Message.Msg("كد را وارد كنيد", MsgBoxStyle.OkOnly)
        ElseIf (Tools.IsNormal(GCode.Text) = False) Then
            JMPUB.Message.Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
		Else
			If State_ = 2 Then
                With SQLLib.UseX("GoodGroup2", "GCode=" & GCode.Text, Nothing, "", 0, 200, False, 3600)
                    If .Rows.Count > 0 Then
                        JMPUB.Message.Msg("اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد", MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                End With
            End If
            GCode_Valid = True
        End If
    End Function
	
    Private Sub frmGoodGrpEdit2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The first flag stops later activations, such as returning from a message box, from
        ' overwriting what the user typed.
        If first Then
            first = False
            Select Case State_
                Case 2
                    GCode.Text = ""
                    GName.Text = ""
                    txtParent.Text = VB.Trim(cNode_.Text)
                Case 3
                    ' A node name carries the GId after its first character, so Mid(Name, 2) turns
                    ' "R0" into "0".
                    With New DataTableReader(SQLLib.UseX("GoodGroup2", "GId=" & VB.Mid(cNode_.Name, 2), Nothing, "", 0, 200, False, 3600))
                        If .Read() Then
                            GName.Text = .Item("GName")
                            GCode.Text = Tools.NullCheck(.Item("GCode"), "")
                        End If
                    End With
            End Select
        End If
    End Sub

    Private Sub frmGoodGrpEdit2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low 16 key bits, so Ctrl+A (&H20041) gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub frmGoodGrpEdit2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        first = True
        Tools.CntFrm(Me)
    End Sub

    Private Sub CDepDesc_GotFocus()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim tmp_rec As DataTableReader

        If VB.Len(VB.Trim(GCode.Text)) = 0 Then
            JMPUB.Message.Msg("كد وارد نشده", MsgBoxStyle.OkOnly)
            GCode.Focus()
            Exit Sub
        End If

        If VB.Len(GName.Text) = 0 Then
            JMPUB.Message.Msg("شرح وارد نشده", MsgBoxStyle.OkOnly)
            GName.Focus()
            Exit Sub
        End If

        If Tools.IsNormal(GCode.Text) = False Then
            JMPUB.Message.Msg("كد بايستي يك عدد صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            GCode.Focus()
            Exit Sub
        End If

        'check parent existance 
        tmp_rec = New DataTableReader(SQLLib.UseX("GoodGroup2", "GId=" & VB.Mid(cNode_.Name, 2), Nothing, "", 0, 200, False, 3600))

        ' For the root node "R0" no row has GId 0, so a missing row is accepted only there.
        ' Otherwise the button is disabled to stop any write.
        If tmp_rec.HasRows = False And cNode_.Name <> "R0" Then
            JMPUB.Message.Msg("Internal Error, Parent record not found ", MsgBoxStyle.OkOnly)
            cmdOk.Enabled = False
            Exit Sub
        End If
        ' The tree form is looked up by name and must be open, since both branches below call into
        ' it.
        Dim frm As frmGrpGoodTree = System.Windows.Forms.Application.OpenForms.Item("frmGrpGoodTree")
        Select Case State_
            Case 2
                ' A root parent stores NULL in PGId, and single quotes in the name are doubled for
                ' the SQL literal. The new row takes the tree form's pCatType.
                SQLLib.ExecuteX("INSERT INTO GoodGroup2 (GCode,GName,PGId,CatType) VALUES (" & GCode.Text & _
                ",'" & VB.Replace(GName.Text, "'", "''") & "'," & VB.IIf(cNode_.Name = "R0", "NULL", VB.Mid(cNode_.Name, 2)) & _
               "," & Str(frm.pCatType) & ")", False, 200, False, True, 0, Nothing)
                frm.Add_Tree(cNode_.Name)

            Case 3
                SQLLib.ExecuteX("UPDATE GoodGroup2 SET GCode=" & GCode.Text & ",GName='" & VB.Replace(GName.Text, "'", "''") & _
               "' WHERE GId=" & Mid(cNode_.Name, 2), False, 200, False, True, 0, Nothing)
                ' In edit mode only the node's text is updated in place, and the tree form is just
                ' repainted rather than reloaded.
                cNode_.Text = GName.Text
                frm.Refresh()
        End Select
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
