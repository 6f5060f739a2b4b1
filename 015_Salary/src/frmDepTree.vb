' Shows the department chart stored in P_Chart as a tree whose children load on demand. It lets
' the user add, edit, delete, cut, copy and paste units, or pick a node and send its group code
' and name back to the open frmCompany. Each unit node is keyed "R" plus its DepId, so Mid(name,
' 2) recovers the id; the company node "R0" stands for units whose PDepId is NULL. A mouse press
' sets currentNode and SelectedNode, and every pop_ routine and Add_Tree depend on that. Cut or
' copy records the source in ClipNode and Operation, and a later paste writes the change to
' P_Chart, then reloads the target's children.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.Utils
Friend Class frmDepTree
	Inherits DevExpress.XtraEditors.XtraForm
	Public Check_ As Short
	Dim X As Short 
	''' <summary>
	''' The node under the last mouse press, set in TreeView1_MouseDown; it is Nothing when the
	''' press missed every node.
	''' </summary>
	Dim currentNode As TreeNode
	''' <summary>
	''' The node chosen by the last cut or copy; pop_paste moves or duplicates its P_Chart row.
	''' </summary>
	Dim ClipNode As TreeNode
	Dim PasteToNode As TreeNode
	Dim IsClip As Boolean
    ''' <summary>
    ''' The clipped unit's own P_Chart row, fetched at copy time so the paste can insert its
    ''' DepCode, DepDesc and ManagPcode.
    ''' </summary>
    Dim RecordClip As DataTable
    ''' <summary>
    ''' Tree depth per DepId, used both for the child's depth and to pick its image index; ids
    ''' beyond 10000 fall outside the array.
    ''' </summary>
    Dim Depth As Short() = new Short(10000){}
    ''' <summary>
    ''' True once a node's children have been queried, so a left press on that node does not query
    ''' it again.
    ''' </summary>
    Dim NodeFlag(10000) As Boolean
    ''' <summary>
    ''' "Copy" or "Cut"; pop_paste does nothing while it holds any other value.
    ''' </summary>
    Dim Operation As String
	''' <summary>
	''' Permission flags read by pop_del, pop_Modify and pop_new before they act.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
    
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim MyCompanyFace As frmCompany
        
		' The digits after "R" in the key are used as groupId in the A_detailGroup lookup; the
		' root has no such id, so a message is shown instead.
		If currentNode IsNot Nothing AndAlso currentNode.Name <> "R0" Then

            Dim rs = JMPUB.SQLLib.UseX("A_detailGroup", "groupId=" & Mid(currentNode.Name, 2), Nothing, "", 0, 200, False, 3600)

            MyCompanyFace = CType(Application.OpenForms.Item("frmCompany"), frmCompany)
            MyCompanyFace.detailGroupCode.Text = rs.Rows(0).Item("groupCode")
            MyCompanyFace.detailGroupName.Text = rs.Rows(0).Item("groupName")

            Me.Close()
        Else
            MsgBox("گروه كالاي مورد نظرتان را مجددا انتخاب كنيد")
        End If
              	
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        
		Me.Close()
		
	End Sub

    Private Sub frmDepTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        IsClip = False
        ' Starts with no node marked as loaded, so the first left press on any node fetches its
        ' children.
        For I As Short = 0 To 10000
            NodeFlag(I) = False
        Next
        Me.Left = VB6.TwipsToPixelsX(1)
        Me.Top = VB6.TwipsToPixelsY(1)
        ' The root node is keyed "R0", so Mid gives 0 and its Depth and NodeFlag entries sit at
        ' index 0.
        TreeView1.Nodes.Add("R0", CStr(JMPUB.Pub1.rsConfig(0)("CompanyName")), 0)
        Depth(0) = 0
        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 902)
    End Sub

    Public Sub Add_Tree(ParentKey As String)
        On Error Resume Next
        Dim RecordTree As DataTable
        ' Marks the node as loaded before querying. For "R17", Mid gives "17" and NodeFlag(17)
        ' becomes True.
        NodeFlag(Int(Mid(ParentKey, 2))) = True
        ' The root loads units whose PDepId is NULL and adds them at the top level of the tree,
        ' beside the company node rather than under it.
        If ParentKey = "R0" Then
            Depth(Int(Mid(ParentKey, 2))) = 1
            RecordTree = JMPUB.SQLLib.UseX("P_Chart", "PDepId is Null", Nothing, "", 0, 200, False, 3600)
            For Each row As DataRow In RecordTree.Rows
                Depth(Int(CDbl(row.Item("DepId")))) =
                    Depth(Int(Mid(ParentKey, 2))) + 1
                If TreeView1.Nodes.IndexOfKey("R" & row.Item("DepId")) < 0 Then
                    ' Image index is depth plus one, capped at 10. A top-level unit gets depth 1 +
                    ' 1 = 2 and image 3.
                    TreeView1.Nodes.Add("R" & row.Item("DepId"), row.Item("DepDesc") & " " & row.Item("DepCode"), IIf(Depth(row.Item("DepId")) > 9, 10, Depth(row.Item("DepId")) + 1))
                End If
            Next
        Else
            ' For any other node, children are added under TreeView1.SelectedNode, so the caller
            ' must have selected the node named by ParentKey.
            RecordTree = JMPUB.SQLLib.UseX("P_Chart", "PDepId=" + Mid(ParentKey, 2), Nothing, "", 0, 200, False, 3600)
            For Each row As DataRow In RecordTree.Rows
                Depth(row.Item("DepId")) =
                    Depth(Int(Mid(ParentKey, 2))) + 1
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & row.Item("DepId")) < 0 Then
                    ' IndexOfKey skips ids already present, so reloading after a paste or edit
                    ' adds only new children. A child of a depth-2 node gets depth 3 and image 3,
                    ' capped at 10.
                    TreeView1.SelectedNode.Nodes.Add("R" & row.Item("DepId"), Trim(row.Item("DepDesc")) & " " & row.Item("DepCode"), IIf(Depth(Int(CDbl(row.Item("DepId")))) > 9, 10, Depth(Int(CDbl(row.Item("DepId"))))))
                End If
            Next
        End If
    End Sub
	
	Private Sub frmDepTree_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Setting Height or Width raises Resize again, so the handler exits and lets that second
		' call do the layout.
		If VB6.PixelsToTwipsY(Me.Height) < 4000 Then
			Me.Height = VB6.TwipsToPixelsY(4000)
			Exit Sub
		End If
		If VB6.PixelsToTwipsX(Me.Width) < 4000 Then
			Me.Width = VB6.TwipsToPixelsX(4000)
			Exit Sub
		End If
		' The tree fills the form less 100 twips across and 1000 twips down; both buttons sit at
		' the tree's bottom edge.
		TreeView1.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - 100)
		TreeView1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - 1000)
		Command1.Top = TreeView1.Height
        Command2.Top = TreeView1.Height
		
	End Sub
	
    Private Sub frmDepTree_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
	
	
	Public Sub pop_copy()
		If currentNode.Name = "R0" Then
			MsgBox("اين كپي مورد قبول نيست.")
			Exit Sub
		End If
		IsClip = True
		ClipNode = currentNode
        ' Reads the row now, so a later paste copies the values as they were at copy time.
        RecordClip = JMPUB.SQLLib.UseX("P_Chart", "DepId=" + Mid(ClipNode.Name, 2), Nothing, "", 0, 200, False, 3600)
        Operation = "Copy"
	End Sub
	
	
	
	''' <summary>
	''' Only marks the node; P_Chart changes when the cut is pasted.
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
	
	
	
	Public Sub pop_del()
		Dim MyRecord, QSql As String
		If currentNode.Name = "R0" Then
			MsgBox("اين حذف مورد قبول نيست.")
			Exit Sub
		End If
		If UserAcR.IsDel = False Then
			MsgBox("اجازه حذف نداريد")
			Exit Sub
		End If
		MyRecord = "(آيا براي حذف مطمئن هستيد؟(توجه: واحدهاي زير شاخه حذف خواهند شد"
        If JMPUB.Message.Msg(MyRecord, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
			Exit Sub
		End If
        ' This removes the unit's own row, and the next statements remove all rows below this
        ' unit.
        QSql = "DELETE FROM P_Chart WHERE DepId=" + Mid(currentNode.Name, 2)
        JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)

        DeleteDescendants(Mid(currentNode.Name, 2))
        QSql = "DELETE FROM P_Chart WHERE PDepId=" + Mid(currentNode.Name, 2)
        JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)

        ' Finds the node by key anywhere in the tree, searching all levels, then removes it with
        ' its whole subtree.
        TreeView1.SelectedNode = TreeView1.Nodes.Find(currentNode.Name, True)(0)
        TreeView1.SelectedNode.Remove()
        NodeFlag(Mid(currentNode.Name, 2)) = False
	End Sub
	
	
    ' Removes every row below the given unit, the deepest rows first.
    Private Sub DeleteDescendants(ByVal DepId As String)
        ' Clears the children's subtrees first, then their rows. For unit 3 with child 7 and
        ' grandchild 9: the call for 9 deletes nothing, the call for 7 deletes 9, then unit 3's
        ' call deletes 7.
        Dim RecordChild As DataTable = JMPUB.SQLLib.UseX("P_Chart", "PDepId=" + DepId, Nothing, "", 0, 200, False, 3600)
        For Each row As DataRow In RecordChild.Rows
            DeleteDescendants(row.Item("DepId").ToString)
        Next
        JMPUB.SQLLib.ExecuteX("DELETE FROM P_Chart WHERE PDepId=" + DepId, False, 200, False, True, 0, Nothing)
    End Sub

	Public Sub pop_Modify()
        If UserAcR.IsMod = False Then
            MsgBox("اجازه اصلاح نداريد")
            Exit Sub
        End If
        Dim MyDepEdit As New frmDepEdit
        ' frmDepEdit receives the node and a mode value (3 here, 2 in pop_new). Add_Tree then
        ' re-queries the node's children so any change shows.
        MyDepEdit.outcall(currentNode, 3)
        Add_Tree(currentNode.Name)
	End Sub
	
	
	
	Public Sub pop_new()
        If UserAcR.IsWrite = False Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        End If
        Dim MyDepEdit As New frmDepEdit
        MyDepEdit.outcall(currentNode, 2)
        Add_Tree(currentNode.Name)
	End Sub
	
	
	
	Public Sub pop_paste()
        Dim RecordPaste As DataTable
        Dim QSql As String
        If Operation <> "Cut" AndAlso Operation <> "Copy" Then
            Exit Sub
        End If
        ' Walks from the paste target up through its parents. If the cut node is found, the target
        ' is that node or lies inside it, and moving there would make the unit its own ancestor.
        If Operation = "Cut" Then
            Dim N As TreeNode = currentNode
            Do While N IsNot Nothing
                If N Is ClipNode Then
                    MsgBox("اين برش مورد قبول نيست.")
                    Exit Sub
                End If
                N = N.Parent
            Loop
        End If
        IsClip = False

        If Operation = "Cut" Then
            ' Pasting onto the company node sets PDepId to NULL, turning the unit into a top-level
            ' unit.
            If (currentNode.Name = "R0") Then
                QSql = "UPDATE P_Chart SET PDepId=NULL  WHERE DepId=" + Mid(ClipNode.Name, 2)
                JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)
            Else
                QSql = "UPDATE P_Chart SET PDepId=" + Mid(currentNode.Name, 2) & " WHERE DepId=" & Mid(ClipNode.Name, 2)
                JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)
            End If
            ' The tree node is removed and comes back when Add_Tree reloads the target's children.
            ClipNode.Remove()
        Else
            ' A copy inserts one new row with the clipped unit's values. Single quotes in DepDesc
            ' are doubled for the SQL literal, and units below it are not copied.
            RecordPaste = JMPUB.SQLLib.UseX("P_Chart", "DepId=" + Mid(currentNode.Name, 2), Nothing, "", 0, 200, False, 3600)

            If currentNode.Name = "R0" Then
                QSql = "INSERT INTO P_Chart (DepCode,DepDesc,PDepId,ManagPcode) VALUES (" & RecordClip.Rows(0).Item("Depcode") & ",'" & Replace(RecordClip.Rows(0).Item("DepDesc").ToString, "'", "''") & "',NULL,"
                QSql = QSql & RecordClip.Rows(0).Item("ManagPcode") & ")"
                JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)
            Else
                QSql = "INSERT INTO P_Chart (DepCode,DepDesc,PDepId,ManagPcode) VALUES (" & RecordClip.Rows(0).Item("Depcode") & ",'" & Replace(RecordClip.Rows(0).Item("DepDesc").ToString, "'", "''") & "'," & RecordPaste.Rows(0).Item("DepId") & ","
                QSql = QSql & RecordClip.Rows(0).Item("ManagPcode") & ")"
                JMPUB.SQLLib.ExecuteX(QSql, False, 200, False, True, 0, Nothing)
            End If
            RecordPaste.Dispose()

            RecordClip.Dispose()
        End If

        ' Clears the clipped unit's loaded flag so its children are fetched again after it
        ' reappears.
        NodeFlag(Mid(ClipNode.Name, 2)) = False
		Add_Tree(currentNode.Name)
	End Sub
	
	
	Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
		Dim info As System.Windows.Forms.TreeViewHitTestInfo = TreeView1.HitTest(e.X, e.Y)
		currentNode = info.Node
		If currentNode Is Nothing Then
			Exit Sub
		End If
		
		TreeView1.SelectedNode = currentNode
		' A right press opens the context menu at the cursor; any other press loads the node's
		' children once.
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Err.Clear()
			If Err.Number = 0 Then
				contextpop_gcat.Show(System.Windows.Forms.Control.MousePosition)
			End If
		Else
			If NodeFlag(Mid(currentNode.Name, 2)) = False Then
				Add_Tree(currentNode.Name)
			End If
		End If
	End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Command1.Enabled = True
    End Sub

    Private Sub contextpop_new_Click(sender As Object, e As EventArgs) Handles contextpop_new.Click
        pop_new()
    End Sub

    Private Sub contextpop_Modify_Click(sender As Object, e As EventArgs) Handles contextpop_Modify.Click
        pop_Modify()

    End Sub

    Private Sub contextpop_del_Click(sender As Object, e As EventArgs) Handles contextpop_del.Click
        pop_del()

    End Sub

    Private Sub contextpop_copy_Click(sender As Object, e As EventArgs)
        pop_copy()

    End Sub

    Private Sub contextpop_cut_Click(sender As Object, e As EventArgs)
        pop_cut()

    End Sub

    Private Sub contextpop_gcatpast_Click(sender As Object, e As EventArgs)
        pop_paste()

    End Sub

    Private Sub CmdExp_Click(sender As Object, e As EventArgs) Handles CmdExp.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()

    End Sub

    Private Sub CmdChap_Click(sender As Object, e As EventArgs) Handles CmdChap.Click
        Dim ps As New PrintingSystem
        Dim Tlink As New TreeViewLink(ps)
        Tlink.TreeView = TreeView1
        ' A placeholder link fills slot 0 so it can be replaced by the tree link. The document is
        ' laid out on portrait A3 with smart vertical splitting before the preview opens, owned by
        ' this form.
        ps.Links.Add(New Link)
        ps.Links(0) = Tlink
        ps.Links(0).VerticalContentSplitting = VerticalContentSplitting.Smart
        ps.Links(0).PaperKind = Drawing.Printing.PaperKind.A3
        ps.Links(0).Landscape = False
        ps.Links(0).CreateDocument()
        ps.PreviewFormEx.Owner = Me
        ps.PreviewFormEx.Show()
    End Sub
End Class
