' Lets the user browse and edit a hierarchy of detail groups stored in A_detailGroup, where each
' row points to its parent through parentId, and pick one group for the open company form. The
' tree is filled lazily: a root node keyed "R0" is added on load, and each left-click on a node
' not yet expanded calls Add_Tree to fetch that node's child rows. Tree node keys are "R" followed
' by GroupId, and every handler recovers the database id from the key with Mid(key, 2). Copy or
' cut stores the clicked node in shared fields, and a later paste onto another node writes the
' change and reloads that node's children. The access rights read on load decide whether delete,
' modify, new and paste may run.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmdetailGroup
	Inherits DevExpress.XtraEditors.XtraForm
    Public Check_ As Short
	Dim X As Short
	Dim currentNode As System.Windows.Forms.TreeNode
	Dim ClipNode As System.Windows.Forms.TreeNode
	Dim PasteToNode As System.Windows.Forms.TreeNode
	Dim IsClip As Boolean
	Dim RecordClip As DataTable
    ''' <summary>
    ''' Indexed by GroupId, so ids 0 through 10000 have a slot; it holds the tree level used as the
    ''' node's image index, with 1 for the root.
    ''' </summary>
    Dim Depth(10000) As Short
	''' <summary>
	''' Indexed by GroupId; True once that node's children have been fetched, so a second click does
	''' not query again.
	''' </summary>
	Dim NodeFlag(10000) As Boolean
	Dim Operation As String
    Dim UserAcR As JMPub.Pub1.typAccess
	
    Private Sub Command2_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmdetailGroup_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        ' Every node starts unloaded, so the first click on any node triggers Add_Tree.
        IsClip = False
        For X As Short = 0 To 10000
            NodeFlag(X) = False
        Next X

        Me.Left = 0
        Me.Top = 0
        Me.Height = VB6.TwipsToPixelsY(9585)
        Me.Width = VB6.TwipsToPixelsX(5820)
        TreeView1.Nodes.Add("R0", "ساختار گروه", 1)
        ' The root counts as level 1, so its direct children get level 2.
        Depth(0) = 1
        ' Holds the delete, modify and write permissions checked by the pop_ handlers.
        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 902)
    End Sub

    ''' <summary>
    ''' Adds the child groups of the node keyed ParentKey under that node, skipping keys already
    ''' present so it can be called again after a paste. Outside the root case it adds to
    ''' TreeView1.SelectedNode, not to a node looked up by key, so the caller must select the parent
    ''' first; MouseDown and pop_paste both act on the node MouseDown selected. Errors are ignored
    ''' for the whole method.
    ''' </summary>
    Public Sub Add_Tree(ByVal ParentKey As String)
        Dim record, record_ As System.Data.DataTable
        On Error Resume Next
        ' Mid strips the leading "R", so "R42" marks group 42 as loaded.
        NodeFlag(CInt(Int(CDbl(Mid(ParentKey, 2))))) = True
        If ParentKey = "R0" Then
            Depth(CInt(Int(CDbl(Mid(ParentKey, 2))))) = 1
            record_ = JMPUB.SQLLib.useX("a_detailGroup", "parentId is Null", Nothing, "GroupCode", 0, 200, False, 3600)
            For Each row As DataRow In record_.Rows
                ' Root children get level 1 + 1 = 2.
                Depth(CInt(Int(CDbl(row("GroupId"))))) = CShort(Depth(CInt(Int(CDbl(Mid(ParentKey, 2))))) + 1)
                TreeView1.SelectedNode = TreeView1.Nodes(ParentKey)
                ' Under the root; a group already shown is skipped, so adding one reloads only the new row. The int code is joined by &.
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & row("GroupId")) < 0 Then TreeView1.SelectedNode.Nodes.Add("R" & row("GroupId") _
                                    , row("groupName") & " " & row("groupCode") _
                                    , Depth(CInt(Int(CDbl(row("GroupId"))))))
            Next
        Else
            ' Children of a non-root node are the rows whose parentId equals the id taken from the
            ' key.
            record = JMPUB.SQLLib.useX("A_detailGroup", "parentId=" & Mid(ParentKey, 2), Nothing, "GroupCode", 0, 200, False, 3600)

            For Each row As DataRow In record.Rows
                ' A child's level is its parent's plus one, e.g. a group under a level-2 group
                ' gets 3.
                Depth(row("GroupId")) = CShort(Depth(CInt(Int(CDbl(Mid(ParentKey, 2))))) + 1)
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & row.Item("GroupId")) < 0 Then
                    ' The image index is capped at 10, so nodes at level 11 or deeper all reuse
                    ' image 10.
                    TreeView1.SelectedNode.Nodes.Add("R" & row.Item("GroupId"), Trim(row.Item("groupName")) & " " & row.Item("groupCode"), IIf(Depth(CInt(Int(CDbl(row("GroupId"))))) > 9, 10, Depth(CInt(Int(CDbl(row("GroupId")))))))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Holds the form to at least 4000 twips in height, then in width, and otherwise sizes the tree
    ''' to the form less 100 twips across and 1000 twips down.
    ''' </summary>
    Private Sub frmdetailGroup_Resize(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Resize
        If VB6.PixelsToTwipsY(MyBase.Height) < 4000 Then
            MyBase.Height = VB6.TwipsToPixelsY(4000)
        ElseIf VB6.PixelsToTwipsX(MyBase.Width) < 4000 Then
            MyBase.Width = VB6.TwipsToPixelsX(4000)
        Else
            TreeView1.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(MyBase.Width) - 100)
            TreeView1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(MyBase.Height) - 1000)
        End If
    End Sub
	
	
    Private Sub frmdetailGroup_FormClosed(eventSender As Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
	
	''' <summary>
	''' The root cannot be copied. The clipped group's row is read now, so a later paste inserts the
	''' name and code as they were at copy time.
	''' </summary>
	Public Sub pop_copy()
		If currentNode.Name = "R0" Then
			MsgBox("اين كپي مورد قبول نيست.")
			Exit Sub
		End If
		IsClip = True
		ClipNode = currentNode
        RecordClip = JMPUB.SQLLib.useX("A_detailGroup", "groupId=" & Mid(ClipNode.Name, 2), Nothing, "", 0, 200, False, 3600)
        Operation = "Copy"
	End Sub
	
	''' <summary>
	''' Cut stores only the node; the row is moved by updating its parentId at paste time.
	''' </summary>
	Public Sub pop_cut()
        If currentNode.Name = "R0" Then
            MsgBox("اين برش مورد قبول نيست.")
            Exit Sub
        End If
        IsClip = True
        ClipNode = currentNode
        Operation = "Cut"
	End Sub
	
	''' <summary>
	''' After confirmation, deletes the group's G_DetailGroupGoodFee rows, then the rows whose
	''' parentId is this group, then the group's own row, and removes its node from the tree.
	''' </summary>
	Public Sub pop_del()
		
		If Not UserAcR.IsDel Then
			MsgBox("اجازه حذف نداريد")
			Exit Sub
		End If
        Dim msg As String
        Dim Style As MsgBoxStyle

        msg = "(آيا براي حذف مطمئن هستيد؟(توجه: واحدهاي زير شاخه حذف خواهند شد"    ' Define message.
        Style = MsgBoxStyle.YesNo
        If JMPUB.Message.Msg(msg, Style) = MsgBoxResult.Yes Then
            msg = "DELETE FROM G_DetailGroupGoodFee WHERE groupId=" & Mid(currentNode.Name, 2)
            JMPub.SQLLib.ExecuteX(msg, False, 200, False, True, 0, Nothing)
            msg = "DELETE FROM A_detailGroup WHERE parentId=" & Mid(currentNode.Name, 2)
            JMPub.SQLLib.ExecuteX(msg, False, 200, False, True, 0, Nothing)
            msg = "DELETE FROM A_detailGroup WHERE groupId=" & Mid(currentNode.Name, 2)
            JMPub.SQLLib.ExecuteX(msg, False, 200, False, True, 0, Nothing)
            ' Find searches all levels, so the node is found however deep it sits.
            TreeView1.SelectedNode = TreeView1.Nodes.Find(currentNode.Name, True)(0)
            TreeView1.SelectedNode.Remove()
            ' Clearing the flag means the group's children are fetched again if a node with this
            ' id is added later.
            NodeFlag(CInt(Mid(currentNode.Name, 2))) = False
        End If
    End Sub
	
	''' <summary>
	''' Opens the item form on the clicked node; the 3 passed here is the value used for modify, and
	''' pop_new passes 2.
	''' </summary>
	Public Sub pop_Modify()
		If Not UserAcR.IsMod Then
			MsgBox("اجازه اصلاح نداريد")
			Exit Sub
		End If
        Dim itemForm As New frmdetailGroupItem
        itemForm.outcall(currentNode, 3)
    End Sub
	
	Public Sub pop_new()
        If Not UserAcR.IsWrite Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        End If
        Dim itemForm As New frmdetailGroupItem
        itemForm.outcall(currentNode, 2)
    End Sub
		
	''' <summary>
	''' Pastes the clipped group under the clicked node: a cut needs modify rights and a copy needs
	''' write rights.
	''' </summary>
	Public Sub pop_paste()
		Dim Record As DataTable
        Dim Sql As String
        If Operation = "Cut" And Not UserAcR.IsMod Then
            MsgBox("اجازه اصلاح نداريد")
            Exit Sub
        ElseIf Operation <> "Cut" And Not UserAcR.IsWrite Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        End If
        IsClip = False
		If Operation = "Cut" Then
            If currentNode.Name = "R0" Then
                ' Pasting onto the root turns the moved group into a top-level group with a NULL
                ' parent.
                Sql = "UPDATE A_detailGroup SET parentId=NULL " & " WHERE groupId=" & Mid(ClipNode.Name, 2)
                JMPub.SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            Else
                Sql = "UPDATE A_detailGroup SET parentId=" & Mid(currentNode.Name, 2) & " WHERE groupId=" & Mid(ClipNode.Name, 2)
                JMPub.SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            End If
            ' The node leaves its old place; Add_Tree below adds it back under the new parent,
            ' since its key is no longer found there.
            ClipNode.Remove()
        Else
            ' Reads the target row to get the GroupId used as the new row's parentId.
            Record = JMPUB.SQLLib.useX("A_detailGroup", "groupId=" & Mid(currentNode.Name, 2), Nothing, "", 0, 200, False, 3600)
            If currentNode.Name = "R0" Then
                ' Single quotes in the name are doubled so the SQL string literal stays intact;
                ' groupCode goes in unquoted.
                Sql = "INSERT INTO A_detailGroup (groupCode,groupName,parentId) VALUES (" & RecordClip.Rows(0).Item("groupCode") & ",'" & Replace(RecordClip.Rows(0).Item("groupName").ToString(), "'", "''") & "',NULL)"
                JMPub.SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            Else
                Sql = "INSERT INTO A_detailGroup (groupCode,groupName,parentId) VALUES (" & RecordClip.Rows(0).Item("groupCode") & ",'" & Replace(RecordClip.Rows(0).Item("groupName").ToString(), "'", "''") & "'," & Record.Rows(0).Item("GroupId") & ")"
                JMPub.SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            End If
            Record.Dispose()
            RecordClip.Dispose()
        End If
        ' The pasted group is marked unloaded so its children are fetched when it is next clicked.
        NodeFlag(CInt(Mid(ClipNode.Name, 2))) = False
        ' Reloads the target's children, and only rows without a node are added, so the pasted
        ' group appears.
        Add_Tree(currentNode.Name)
    End Sub
	
	''' <summary>
	''' The node under the mouse becomes both currentNode and the selection, and all the pop_
	''' handlers act on it.
	''' </summary>
	Private Sub TreeView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
		Dim HitInfo As System.Windows.Forms.TreeViewHitTestInfo
        HitInfo = TreeView1.HitTest(e.X, e.Y)
        currentNode = HitInfo.Node

        If currentNode Is Nothing Then Exit Sub
        TreeView1.SelectedNode = currentNode


        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Err.Clear()
            If Err.Number = 0 Then
                contextpop_gcat.Show(System.Windows.Forms.Control.MousePosition)

            End If
        Else
            ' A left-click on a node whose children were never fetched loads them once.
            If Not (NodeFlag(CInt(Mid(currentNode.Name, 2)))) Then
                Add_Tree(currentNode.Name)
            End If
        End If

	End Sub

    Private Sub TreeView1_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Selection stays disabled until a node has been clicked.
        Command1.Enabled = True
    End Sub

    Private Sub contextpop_new_Click(sender As System.Object, e As System.EventArgs) Handles contextpop_new.Click
        pop_new()
    End Sub

    Private Sub contextpop_Modify_Click(sender As System.Object, e As System.EventArgs) Handles contextpop_Modify.Click
        pop_Modify()
    End Sub

    Private Sub contextpop_del_Click(sender As System.Object, e As System.EventArgs) Handles contextpop_del.Click
        pop_del()
    End Sub

    Private Sub contextpop_copy_Click(sender As System.Object, e As System.EventArgs)
        pop_copy()
    End Sub

    Private Sub contextpop_cut_Click(sender As System.Object, e As System.EventArgs)
        pop_cut()
    End Sub

    Private Sub contextpop_gcatpast_Click(sender As System.Object, e As System.EventArgs)
        pop_paste()
    End Sub

    Private Sub CmdExp_Click(sender As System.Object, e As System.EventArgs) Handles CmdExp.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the selected group's code and name into the open frmCompany form and closes; the root
    ''' is not a real group and is refused.
    ''' </summary>
    Private Sub Command1_Click(sender As System.Object, e As System.EventArgs) Handles Command1.Click
        If Not IsNothing(currentNode) Then
            If currentNode.Name <> "R0" Then
                Dim rec As DataTable
                rec = JMPUB.SQLLib.useX("A_detailGroup", "groupId=" & Mid(currentNode.Name, 2), Nothing, "", 0, 200, False, 3600)
                Dim frm As frmCompany = Application.OpenForms.Item("frmCompany")
                frm.detailGroupCode.Text = rec.Rows(0).Item("groupCode")
                frm.detailGroupName.Text = rec.Rows(0).Item("groupName")

                Me.Close()
            Else
                MsgBox("گروه كالاي مورد نظرتان را مجددا انتخاب كنيد")
                Exit Sub
            End If
        Else
            MsgBox("گروه كالاي مورد نظرتان را مجددا انتخاب كنيد")
            Exit Sub
        End If
    End Sub
End Class
