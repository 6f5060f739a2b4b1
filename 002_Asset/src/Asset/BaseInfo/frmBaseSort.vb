' The asset classes (As_BaseZclb) as a tree under their parent class (firstID); a class is added, edited or deleted through frmBaseEdit.
Imports JMPUB

Namespace Asset.BaseInfo
    Public Class frmBaseSort
        Inherits Form
        ''' <summary>
        ''' HideSelection off keeps the selected class highlighted while the buttons have focus,
        ''' since every button acts on the selected node.
        ''' </summary>
        Private tvClass As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}

        Public Sub New()
            Me.Text = "طبقه دارایی"
            Me.RightToLeft = RightToLeft.Yes
            Me.RightToLeftLayout = True
            Me.Size = New Size(420, 520)
            Me.StartPosition = FormStartPosition.CenterParent
            Dim Bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
            For Each B As String In {"جدید", "اصلاح", "حذف"}
                Dim cmd As New Button With {.Text = B}
                AddHandler cmd.Click, AddressOf Command_Click
                Bar.Controls.Add(cmd)
            Next
            Me.Controls.Add(tvClass)
            Me.Controls.Add(Bar)
            LoadTree()
        End Sub

        ''' <summary>
        ''' Rows are attached in passes. Each pass adds every pending row whose parent node, found
        ''' by firstID, already exists. A row with a null, zero or negative firstID goes under the
        ''' root. The loop stops when all rows are placed or a pass adds none, so rows whose parent
        ''' never appears stay out of the tree. Example: a child read before its parent is placed on
        ''' the second pass.
        ''' </summary>
        Private Sub LoadTree()
            tvClass.Nodes.Clear()
            Dim Root As TreeNode = tvClass.Nodes.Add("0", "طبقه دارایی")
            Dim dt As DataTable = SQLLib.SelectX("SELECT ID, firstID, zclb FROM As_BaseZclb ORDER BY firstID, secondID")
            Dim Pending As New List(Of DataRow)(dt.Select())
            Dim Added As Boolean = True
            While Pending.Count > 0 And Added
                Added = False
                ' Iterates over a copy, so Pending.Remove inside the loop is allowed.
                For Each r As DataRow In Pending.ToArray
                    ' Nodes are keyed by ID, and Find searches the whole tree. The root's key "0"
                    ' also matches a firstID of 0.
                    Dim P() As TreeNode = tvClass.Nodes.Find(Tools.NullCheck(r!firstID, "0").ToString, True)
                    If Val(Tools.NullCheck(r!firstID, "0")) <= 0 Then P = New TreeNode() {Root}
                    If P.Length > 0 Then
                        P(0).Nodes.Add(r!ID.ToString, r!zclb.ToString)
                        Pending.Remove(r)
                        Added = True
                    End If
                Next
            End While
            Root.Expand()
        End Sub

        Private Sub Command_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim N As TreeNode = tvClass.SelectedNode
            ' With nothing selected, no action runs and the tree is not rebuilt.
            If N Is Nothing Then Exit Sub
            Select Case CType(sender, Button).Text
                Case "جدید"
                    ' The new class is a placeholder child: its Name is the next second code under the parent.
                    Dim NewNode As TreeNode = N.Nodes.Add(SQLLib.SelectX("SELECT ISNULL(MAX(secondID), 0) + 1 FROM As_BaseZclb WHERE firstID = " & Val(N.Name)).Rows(0)(0).ToString, "")
                    ' Mode 2 opens the editor for a new class and mode 3 for an existing one. Once
                    ' outcall returns, LoadTree at the end rebuilds the tree from the table.
                    Call New frmBaseEdit().outcall(NewNode, 2)
                Case "اصلاح"
                    ' The root is not a row of As_BaseZclb, so it cannot be edited.
                    If N.Parent Is Nothing Then Exit Sub
                    Call New frmBaseEdit().outcall(N, 3)
                Case "حذف"
                    ' Only a leaf below the root can be deleted; a class that still has subclasses
                    ' stays.
                    If N.Parent Is Nothing OrElse N.Nodes.Count > 0 Then Exit Sub
                    If Msg("طبقه " & N.Text & " حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then SQLLib.ExecuteX("DELETE FROM As_BaseZclb WHERE ID = " & Val(N.Name))
            End Select
            LoadTree()
        End Sub
    End Class
End Namespace
