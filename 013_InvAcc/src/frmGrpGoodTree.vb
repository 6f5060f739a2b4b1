' Shows the GoodGroup table as a tree that loads on demand, so the user can pick a group for a
' calling form or edit the hierarchy from a context menu. Each node's key is "R" plus its GId, and
' "R0" is the root that InitTree adds. Add_Tree loads a node's children the first time it is
' clicked and records this in NodeFlag and the level in Depth, both indexed by GId. Add_Tree also
' reads the user's access rights, which gpop_del, gpop_Modify and gpop_new check, so at least one
' Add_Tree call must come first.
Imports JMPUB

Public Class frmGrpGoodTree
    Public Check_ As Short
    ''' <summary>
    ''' Filters the top-level groups, picks the root caption and is written into pasted rows.
    ''' </summary>
    Public pCatType As Short
    Dim X As Short
    Dim CurNode As TreeNode
    Dim ClipNode As TreeNode
    Dim PasteToNode As TreeNode
    Dim IsClip As Boolean
    Dim RecordClip As DataTable
    ''' <summary>
    ''' Indexed directly by GId, so only ids 0 to 10000 fit; holds each loaded node's level.
    ''' </summary>
    Dim Depth(10000) As Short
    ''' <summary>
    ''' True once a node's children have been queried, so a later click does not query them again.
    ''' </summary>
    Dim NodeFlag(10000) As Boolean
    ''' <summary>
    ''' Set to "Copy" or "Cut"; gpop_paste branches on it.
    ''' </summary>
    Dim Operation As String
    Dim UserAcR As Pub1.typAccess

    ''' <summary>
    ''' Sets pCatType before showing, so the Load handler builds the tree for the right category;
    ''' with an owner the form is modal.
    ''' </summary>
    Public Sub outcall(ByRef pCatType_ As Short, Optional ByVal Owner As Form = Nothing)
        pCatType = pCatType_
        If IsNothing(Owner) Then
            Me.Show()
        Else
            Me.ShowDialog(Owner)
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim R As DataTable
        ' The root and an empty selection are rejected, because the root has no GoodGroup row.
        If CurNode IsNot Nothing AndAlso CurNode.Name <> "R0" Then
            ' Mid drops the "R" prefix, so key "R57" queries GId=57.
            R = SQLLib.UseX("GoodGroup", "GId=" & Mid(CurNode.Name, 2))
            If pCatType = 1 Then
                ' WhichOpenForm picks the receiver of the chosen group: 1 fills frmGood, 2 fills
                ' Dsc_Srch, and any other value changes nothing before the form closes.
                If Pub1.WhichOpenForm = 1 Then
                    With CType(Application.OpenForms("frmGood"), frmGood)
                        .GrpCode.Text = R.Rows(0).Item("GCode")
                        .GoodGroupId = R.Rows(0).Item("GId")
                        .GrpName.Text = R.Rows(0).Item("GName")
                    End With
                End If
                If Pub1.WhichOpenForm = 2 Then
                    Dsc_Srch.fvpCode = R.Rows(0).Item("GCode")
                    Dsc_Srch.fvpDesc = R.Rows(0).Item("GId")
                End If
            Else

            End If
            Me.Close()
        Else
            MsgBox("گروه مورد نظرتان را مجددا انتخاب كنيد")
        End If

    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Public Sub frmGrpGoodTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call InitTree()
    End Sub
    Sub Add_Tree(ByVal ParentKey As String)
        ' Any failure below, such as a missing node or a GId above 10000, is skipped silently.
        On Error Resume Next
        Dim R As DataTableReader
        UserAcR = UserAccess.AccessRight(Pub1.MyUserCode, Pub1.objConnect.SystemCode, 109)
        ' Marked as loaded before querying, so a failed query is not repeated on the next click.
        NodeFlag(Mid(ParentKey, 2)) = True
        If ParentKey = "R0" Then
            Depth(Mid(ParentKey, 2)) = 1
            ' Top-level groups have a null parent and must match the category; rows come ordered
            ' by GCode.
            R = SQLLib.UseX("GoodGroup", "PGId is Null and CatType = " & Str(pCatType), , " GCode ").CreateDataReader
            While R.Read
                ' A child's depth is its parent's depth plus one, so with the root at 1 a
                ' top-level group gets 2.
                Depth(R.Item("GId")) = Depth(Mid(ParentKey, 2)) + 1
                ' Find relocates the parent by key for each row, which also makes it the selected
                ' node.
                TreeView1.SelectedNode = TreeView1.Nodes.Find(ParentKey, True)(0)
                ' Top-level groups get depth 2, which selects image 2 in ImageList1; one already in the tree is skipped.
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & R.Item("GId")) < 0 Then TreeView1.SelectedNode.Nodes.Add("R" & R.Item("GId"), R.Item("GName") & " " & R.Item("GCode"), Depth(R.Item("GId")))
            End While
        Else
            R = SQLLib.UseX("GoodGroup", "PGId=" & Mid(ParentKey, 2), , " GCode ").CreateDataReader
            While R.Read
                Depth(R.Item("GId")) = Depth(Mid(ParentKey, 2)) + 1
                TreeView1.SelectedNode = TreeView1.Nodes.Find(ParentKey, True)(0)
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & R.Item("GId")) < 0 Then
                    ' The image index is capped at 10: depth 12 uses image 10.
                    TreeView1.SelectedNode.Nodes.Add("R" & R.Item("GId"), Trim(R.Item("GName")) & " " & R.Item("GCode"), IIf(Depth(R.Item("GId")) > 9, 10, Depth(R.Item("GId"))))
                End If
            End While
        End If

    End Sub

    Private Sub frmGrpGoodTree_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Hides the form after it closes.
        Me.Hide()
    End Sub

    Sub gpop_copy()
        If CurNode.Name = "R0" Then
            MsgBox("اين كپي مورد قبول نيست.")
            Exit Sub
        Else
            IsClip = True
            ' Copy keeps the node and a snapshot of its row, so a later paste inserts a duplicate
            ' even if the source changes.
            ClipNode = CurNode
            RecordClip = SQLLib.UseX("GoodGroup", "GId=" & Mid(ClipNode.Name, 2))
            Operation = "Copy"
        End If
    End Sub

    Sub gpop_cut()
        If CurNode.Name = "R0" Then
            MsgBox("اين برش مورد قبول نيست.")
            Exit Sub
        Else
            IsClip = True
            ' Cut keeps only the node; paste then moves it by updating its parent id.
            ClipNode = CurNode
            Operation = "Cut"
        End If
    End Sub

    Sub gpop_del()
        Dim Str_ As String
        Dim Ret As MsgBoxResult
        If UserAcR.IsDel = False Then
            MsgBox("اجازه حذف نداريد")
            Exit Sub
        End If
        Str_ = "آيا براي حذف مطمئن هستيد؟(توجه: واحدهاي زير شاخه حذف خواهند شد)"
        Ret = JMPUB.Message.Msg(Str_, MsgBoxStyle.YesNo)
        If Ret <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            ' The first delete removes the group itself. The second removes the rows whose PGId is
            ' this group's id.
            Str_ = "DELETE FROM GoodGroup WHERE GId=" & Mid(CurNode.Name, 2)
            SQLLib.ExecuteX(Str_)
            Str_ = "DELETE FROM GoodGroup WHERE PGId=" & Mid(CurNode.Name, 2)
            SQLLib.ExecuteX(Str_)
            TreeView1.Nodes.Remove(CurNode)
            ' Resets the flag, so a group later shown with the same id is queried again.
            NodeFlag(Mid(CurNode.Name, 2)) = False
        End If
    End Sub

    Sub gpop_Modify()
        Dim MyForm As frmGoodGrpEdit
        If UserAcR.IsMod = False Then
            MsgBox("اجازه اصلاح نداريد")
            Exit Sub
        End If
        MyForm = New frmGoodGrpEdit
        ' Opens the edit form for the clicked node, with a mode value that differs from gpop_new.
        MyForm.outcall(CurNode, 3, pCatType)
    End Sub

    Sub gpop_new()
        Dim MyForm As frmGoodGrpEdit
        If UserAcR.IsWrite = False Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        End If
        MyForm = New frmGoodGrpEdit
        MyForm.outcall(CurNode, 2, pCatType)
    End Sub

    Sub gpop_paste()
        Dim SNo, Sql As String
        Dim R As DataTableReader
        ' The clipboard state is cleared before any database work.
        IsClip = False
        If Operation = "Cut" Then
            If CurNode.Name = "R0" Then
                ' Pasting onto the root makes the cut group top-level by setting its parent to
                ' NULL.
                Sql = "UPDATE GoodGroup SET PGId=NULL  WHERE GId=" & Mid(ClipNode.Name, 2)
                SQLLib.ExecuteX(Sql)
            Else
                Sql = "UPDATE GoodGroup SET PGId=" & Mid(CurNode.Name, 2) & " WHERE GId=" & Mid(ClipNode.Name, 2)
                SQLLib.ExecuteX(Sql)
            End If
            ' The moved node is removed here and reappears when Add_Tree reloads the target.
            TreeView1.Nodes.Remove(ClipNode)
        Else
            R = SQLLib.UseX("GoodGroup", "GId=" & Mid(CurNode.Name, 2)).CreateDataReader
            If CurNode.Name = "R0" Then
                SNo = RecordClip.Rows(0).Item("GCode") & ",'" & RecordClip.Rows(0).Item("GName") & "',NULL," & Str(pCatType) & ")"
                ' A copy pasted on the root gets NULL Capacity and Logo. Single quotes in the name
                ' are doubled for the SQL literal.
                Sql = "INSERT INTO GoodGroup (GCode,GName,PGId,CatType,Capacity,Logo) VALUES (" & RecordClip.Rows(0).Item("GCode") & ",'" & Replace(RecordClip.Rows(0).Item("GName").ToString(), "'", "''") & "',NULL," & Str(pCatType) & ",Null,Null" & ")"
                SQLLib.ExecuteX(Sql)
            Else
                SNo = RecordClip.Rows(0).Item("GCode") & ",'" & RecordClip.Rows(0).Item("GName") & "'," & R.Item("GId") & "," & Str(pCatType) & "," & IIf(Trim(RecordClip.Rows(0).Item("Capacity")) = "", "NULL", "'" & Trim(RecordClip.Rows(0).Item("Capacity")) & "'") & "," & IIf(Trim(RecordClip.Rows(0).Item("Logo")) = "", "NULL", "'" & Trim(RecordClip.Rows(0).Item("Logo")) & "'") & ")"
                ' Under a group, blank Capacity or Logo becomes NULL and other values are quoted
                ' with inner quotes doubled.
                Sql = "INSERT INTO GoodGroup (GCode,GName,PGId,CatType,Capacity,Logo) VALUES (" & RecordClip.Rows(0).Item("GCode") & ",'" & Replace(RecordClip.Rows(0).Item("GName").ToString(), "'", "''") & "'," & R.Item("GId") & "," & Str(pCatType) & "," & IIf(Trim(RecordClip.Rows(0).Item("Capacity")) = "", "NULL", "'" & Replace(Trim(RecordClip.Rows(0).Item("Capacity")), "'", "''") & "'") & "," & IIf(Trim(RecordClip.Rows(0).Item("Logo")) = "", "NULL", "'" & Replace(Trim(RecordClip.Rows(0).Item("Logo")), "'", "''") & "'") & ")"
                SQLLib.ExecuteX(Sql)
            End If
            R.Close()
            R = Nothing
            RecordClip.Dispose()
        End If
        ' Clears the clipped group's loaded flag so its children are queried again when it is next
        ' expanded.
        NodeFlag(Mid(ClipNode.Name, 2)) = False
        ' Reloads the target's children; nodes already present are skipped by key, so only the new
        ' or moved group is added.
        Call Add_Tree(CurNode.Name)
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        Dim hTree As TreeViewHitTestInfo
        ' HitTest finds the node under the pointer; clicks on empty space are ignored.
        hTree = TreeView1.HitTest(e.X, e.Y)
        If hTree.Node Is Nothing Then Exit Sub
        CurNode = hTree.Node
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            On Error Resume Next
            Err.Clear()
            ' A right-click opens the context menu at the cursor for the node just recorded in
            ' CurNode.
            If Err.Number = 0 Then pop_gcat.Show(System.Windows.Forms.Control.MousePosition)
        Else
            ' A left-click loads a node's children only the first time.
            If NodeFlag(Mid(CurNode.Name, 2)) = False Then
                Add_Tree(CurNode.Name)
            End If
        End If
    End Sub

    Private Sub InitTree()
        Dim i As Short
        IsClip = False
        ' Clears every loaded flag, including the root's, so the first click on the root queries
        ' its groups.
        For i = 0 To 10000
            NodeFlag(i) = False
        Next
        ' The root caption depends on pCatType: 1, 2, or any other value. The root uses image 0.
        TreeView1.Nodes.Add("R0", IIf(pCatType = 1, "ساختار كالا", IIf(pCatType = 2, "ساختاراموال", "ساختارخدمات")), 0)
        ' The root depth is 1, so depths computed in Add_Tree start at 2.
        Depth(0) = 1
    End Sub

    Private Sub pop_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_new.Click
        Call gpop_new()
    End Sub

    Private Sub pop_Modify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_Modify.Click
        Call gpop_Modify()
    End Sub

    Private Sub pop_del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_del.Click
        Call gpop_del()
    End Sub
End Class
