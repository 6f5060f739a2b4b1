' Builds a drop-down account tree from four tables and lets the user pick, add, edit or delete
' entries in it. Load fills four BindingSources and nests their rows under keyed nodes: "R" root,
' "R1".."R3" types, then "G"+group, "SG"+subgroup, "T"+total account and "Ast"+detail code. A
' right mouse-down stores the hit node in Accnod and shows the context menu, and the menu handlers
' call SubFormShow or DelNod, which read Accnod. After a delete, RefTree reloads the whole tree
' and re-expands the path. On OK, PostChanges writes the selected code into the owner text box
' according to _Type.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports JMPUB

Friend Class frmAccTreeview
    Inherits C1.Win.C1Input.DropDownForm
    ''' <summary>
    ''' Last hit-test result from TreeView1_MouseDown; DelNod, SubFormShow and RefTree act on its
    ''' Node, so a mouse-down must happen before any menu command.
    ''' </summary>
    Public Accnod As TreeViewHitTestInfo

    ''' <summary>
    ''' Rights for the current user, fetched on load; IsMod gates SubFormShow and IsDel gates
    ''' deletion, each together with IsWriteAll.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
    ''' <summary>
    ''' One source per level of the tree: groups, subgroups, total accounts and detail accounts.
    ''' Each is filled on load and refilled by RefTree.
    ''' </summary>
    Dim rsA_AccGroup As New BindingSource
    Dim rsA_TotalAccIdent As New BindingSource
    Dim rsA_AccSubGroup As New BindingSource
    Dim rsA_AstAcc As New BindingSource

    ''' <summary>
    ''' Chooses which key prefix PostChanges accepts and strips when writing the chosen code back to
    ''' the owner control.
    ''' </summary>
    Public _Type As Pub1.EnmAccLevel

    ''' <summary>
    ''' Collapses the tree on every activation, so each time the drop-down opens, the tree starts
    ''' folded.
    ''' </summary>
    Private Sub frmAccTreeview_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        TreeView1.CollapseAll()
    End Sub
    ''' <summary>
    ''' Builds the tree level by level, and the order is required. Each loop finds its parent with
    ''' Nodes.Find(key, True)(0), so every parent level must already be present and each row's
    ''' parent code must exist. Keys are a prefix plus Trim(Str(code)); Str(5) gives " 5", so Trim
    ''' is needed to get "G5".
    ''' </summary>
    Private Sub frmAccTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim NodeIndex, j As Int32
        Dim strFullCode, strG, strSG, strA, strAst As String

        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), 20, 7)
        TreeView1.Nodes.Add("R", "ساختار حسابها", 0)
        TreeView1.Nodes("R").Expand()
        TreeView1.SelectedNode = TreeView1.Nodes("R")
        TreeView1.SelectedNode.Nodes.Add("R1", "ترازنامه اي ", 1)
        TreeView1.SelectedNode.Nodes.Add("R2", " سود و زياني", 1)
        TreeView1.SelectedNode.Nodes.Add("R3", "اماري و انتظامي", 1)

        ' If any of the four tables comes back empty, the method stops after a message, leaving
        ' only the nodes added so far.
        rsA_AccGroup.DataSource = SQLLib.UseX("A_AccGroup", "", Nothing, "", 0, 200, False, 3600)

        If rsA_AccGroup.Count = 0 Then
            MsgBox("error open A_AccGroup")
            Exit Sub
        End If
        rsA_AccSubGroup.DataSource = SQLLib.UseX("A_AccSubGroup", "", Nothing, "", 0, 200, False, 3600)
        If rsA_AccSubGroup.Count = 0 Then
            MsgBox("error open A_AccSubGroup")
            Exit Sub
        End If
        rsA_TotalAccIdent.DataSource = SQLLib.UseX("A_TotalAccIdent", "", Nothing, "", 0, 200, False, 3600)
        If rsA_TotalAccIdent.Count = 0 Then
            MsgBox("error open A_TotalAccIdent")
            Exit Sub
        End If
        rsA_AstAcc.DataSource = SQLLib.UseX("A_AstAccIdent", "", Nothing, "", 0, 200, False, 3600)
        If rsA_AstAcc.Count = 0 Then
            MsgBox("error open A_AstAccIdent")
            Exit Sub
        End If

        strG = "G"
        rsA_AccGroup.Sort = "GrpCode"
        rsA_AccGroup.MoveFirst()
        NodeIndex = 0
        ' Groups go under "R"+GrpType. A row with GrpType 2 is added below "R2" with key
        ' "G"+GrpCode.
        Do Until NodeIndex = rsA_AccGroup.Count
            TreeView1.SelectedNode = TreeView1.Nodes.Find("R" & Trim(Str(rsA_AccGroup(NodeIndex).Item("GrpType"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(strG) & Trim(Str(rsA_AccGroup(NodeIndex).Item("GrpCode"))), rsA_AccGroup(NodeIndex).Item("GrpDesc"), 2)
            NodeIndex = NodeIndex + 1
        Loop

        '***********Add AccSubGroup node 
        rsA_AccSubGroup.Sort = "SubGrpCode"
        strSG = "SG"
        NodeIndex = 0
        ' Subgroups hang under their group key, e.g. GrpCode 3 means parent "G3" and the new key
        ' is "SG"+SubGrpCode.
        Do Until NodeIndex = rsA_AccSubGroup.Count
            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(strG) & Trim(Str(rsA_AccSubGroup(NodeIndex).Item("GrpCode"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(strSG) & Trim(Str(rsA_AccSubGroup(NodeIndex).Item("SubGrpCode"))), rsA_AccSubGroup(NodeIndex).Item("SubGrpDesc"), 3)
            NodeIndex = NodeIndex + 1
        Loop
        '************Add A_TotalAccIdent node
        rsA_TotalAccIdent.Sort = "TotalAccCode"
        rsA_TotalAccIdent.MoveFirst()
        strA = "T"
        NodeIndex = 0
        ' The total account text shows the description followed by the code. The key "T"+code is
        ' what PostChanges later strips for the Moein level.
        Do Until NodeIndex = rsA_TotalAccIdent.Count
            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(strSG) & Trim(Str(rsA_TotalAccIdent(NodeIndex).Item("SubGrpCode"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(strA) & Trim(Str(rsA_TotalAccIdent(NodeIndex).Item("TotalAccCode"))), rsA_TotalAccIdent(NodeIndex).Item("TotalAccDesc") & "   " & rsA_TotalAccIdent(NodeIndex).Item("TotalAccCode"), 4)
            NodeIndex = NodeIndex + 1
        Loop
        '**************Add A_AstAcIdent node
        strAst = "Ast"

        rsA_AstAcc.Sort = "AstAccCode"
        rsA_AstAcc.MoveFirst()
        NodeIndex = 0
        ' Detail accounts attach to their "T" node and get keys like "Ast7", which PostChanges and
        ' the delete and edit code parse from the fourth character.
        Do Until NodeIndex = rsA_AstAcc.Count
            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(strA) & Trim(Str(rsA_AstAcc(NodeIndex).Item("TotalAccCode"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(strAst) & Trim(Str(rsA_AstAcc(NodeIndex).Item("AstAccCode"))), rsA_AstAcc(NodeIndex).Item("AstAccDesc") & "   " & rsA_AstAcc(NodeIndex).Item("AstAccCode"), 5)
            NodeIndex = NodeIndex + 1
        Loop

        ' Collapse after building, since the SelectedNode assignments during the loops expand
        ' branches. RefTree relies on this and re-expands only the saved path.
        TreeView1.CollapseAll()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Lists index, key and text of TreeView1.Nodes in a message box. That collection holds only
    ''' top-level nodes, so only the root appears.
    ''' </summary>
    Private Sub frmAccTree_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
        Dim strResult As String = ""
        Dim intX As Short
        For intX = 0 To TreeView1.Nodes.Count - 1
            strResult = strResult & TreeView1.Nodes.Item(intX).Index & " Key: " & TreeView1.Nodes.Item(intX).Name & " Text: " & TreeView1.Nodes.Item(intX).Text & vbLf
        Next
        MsgBox(strResult)

    End Sub

    ''' <summary>
    ''' Releases the four BindingSources when the form closes.
    ''' </summary>
    Private Sub frmAccTree_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rsA_AccGroup.Dispose()
        rsA_AccSubGroup.Dispose()
        rsA_TotalAccIdent.Dispose()
        rsA_AstAcc.Dispose()

    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick

    End Sub

    ''' <summary>
    ''' Records the hit node on any button press, but root and type nodes cannot be edited. The menu
    ''' appears only for right clicks on group-level nodes or deeper.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown

        Accnod = TreeView1.HitTest(eventArgs.X, eventArgs.Y)
        If Accnod.Node Is Nothing Then
            Exit Sub
        End If
        If Accnod.Node.Name = "R" Then Exit Sub
        If Accnod.Node.Name = "R1" Then Exit Sub
        If Accnod.Node.Name = "R2" Then Exit Sub
        If Accnod.Node.Name = "R3" Then Exit Sub
        If (eventArgs.Button = Windows.Forms.MouseButtons.Right) Then
            On Error Resume Next
            ' The parent's key prefix gives the clicked node's level, and the menu offers
            ' inserting only the next level down. Parent "R" means a group (insert subgroup), "G"
            ' a subgroup (insert total), "SG" a total (insert detail), and "T" a detail node,
            ' which has no child level. "SG" is tested after "G" and does not clash with it,
            ' because "SG" starts with "S".
            If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                mInsertSubG.Visible = True
                mInsertTotal.Visible = False
                mInsertAst.Visible = False
                msep2.Visible = True
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then
                mInsertSubG.Visible = False
                mInsertTotal.Visible = True
                mInsertAst.Visible = False
                msep2.Visible = True
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                mInsertSubG.Visible = False
                mInsertTotal.Visible = False
                mInsertAst.Visible = True
                msep2.Visible = True
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                mInsertSubG.Visible = False
                mInsertTotal.Visible = False
                mInsertAst.Visible = False
                msep2.Visible = False
            End If
            ' Selecting the node makes RefTree and the visual state match the node the menu acts
            ' on.
            TreeView1.SelectedNode = Accnod.Node

            Accpop.Show(Control.MousePosition)
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick

    End Sub
    ''' <summary>
    ''' Deletes the database row behind Accnod.Node, but only a leaf, because GetNodeCount(True)
    ''' counts all descendants. The table and code come from the key and parent prefix. For "SG12"
    ''' under "G3", the subgroup delete uses CLng(Mid("SG12",3)) = 12.
    ''' </summary>
    Sub DelNod()
        On Error GoTo adoCheck
        Dim trN As SqlClient.SqlTransaction
        Dim RES As Short
        Dim ErrLevel As Short
        Dim InTrans As Boolean
        Dim stSql As String
        ErrLevel = 1
        stSql = ""
        If Accnod.Node.GetNodeCount(True) <> 0 Then
            MsgBox("امکان حذف نمي باشد!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        RES = MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation)
        If RES = MsgBoxResult.Yes Then
            If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                stSql = "Delete From A_AccGroup Where GrpCode=" & CLng(Mid(Accnod.Node.Name, 2))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then
                stSql = "Delete From A_AccSubGroup Where SubGrpCode=" & CLng(Mid(Accnod.Node.Name, 3))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                stSql = "Delete From A_TotalAccIdent Where TotalAccCode=" & CLng(Mid(Accnod.Node.Name, 2))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                stSql = "Delete From A_AstAccIdent Where AstAccCode=" & CLng(Mid(Accnod.Node.Name, 4))
            End If
            ' The delete runs in a transaction on Pub1.MyCn. A negative ExecuteX result jumps to
            ' RollBack, which undoes it while InTrans is still set.
            trN = Pub1.MyCn.BeginTransaction
            InTrans = True
            If SQLLib.ExecuteX(stSql, False, 200, False, True, ErrLevel + 1, trN) < 0 Then GoTo RollBack
            trN.Commit()
            InTrans = False
        End If
        ' Runs whether the user answered Yes or No, so the tree is reloaded and the path
        ' re-expanded either way.
        RefTree(Accnod.Node)
        Exit Sub
' Runtime errors land here, get classified and pushed, then fall through into RollBack. An open
' transaction is rolled back and the queued errors are shown.
adoCheck:
        If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
RollBack:
        If InTrans Then
            InTrans = False
            trN.Rollback()
        End If
        DevTools.QueryErrors(False)

    End Sub
    ''' <summary>
    ''' Opens the matching edit dialog for the node in Accnod, passing the state, the node's own
    ''' code (0 for a new entry) and its parent's code. With a matching WhatForm, NewMod opens the
    ''' child-level dialog with the node's own code as parent. Otherwise it opens the dialog for the
    ''' node's own level with the parent's code.
    ''' </summary>
    Public Sub SubFormShow(ByRef st As Pub1.enmAccTreeComState, Optional ByRef WhatForm As Pub1.enmTypeOfAcc = Nothing)
        Dim frmAccG As frmModAccGroup
        Dim frmSubAccG As frmModSubGroup
        Dim frmAstAcc As frmModAstAcc
        Dim frmTorAcc As frmModTotalAcc
        If Not (UserAcR.IsMod And UserAcR.IsWriteAll) Then JMPUB.Message.Msg("دسترسي نداريد", MsgBoxStyle.OkOnly) : Exit Sub
        Select Case st
            Case Pub1.enmAccTreeComState.NewMod
                ' Example: node "G5" under "R1". WhatForm SubGrp opens the subgroup dialog with
                ' parent 5; otherwise the group dialog gets type 1 from Mid("R1",2).
                If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                    If WhatForm = Pub1.enmTypeOfAcc.SubGrp Then
                        frmSubAccG = New frmModSubGroup
                        frmSubAccG.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Name, 2)))
                        frmSubAccG.ShowDialog()
                    Else
                        frmAccG = New frmModAccGroup
                        frmAccG.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        frmAccG.ShowDialog()
                    End If
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then
                    If WhatForm = Pub1.enmTypeOfAcc.TorAcc Then
                        frmTorAcc = New frmModTotalAcc
                        frmTorAcc.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Name, 3)))
                        frmTorAcc.ShowDialog()
                    Else
                        frmSubAccG = New frmModSubGroup
                        frmSubAccG.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        frmSubAccG.ShowDialog()
                    End If
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                    If WhatForm = Pub1.enmTypeOfAcc.AstAcc Then
                        frmAstAcc = New frmModAstAcc
                        frmAstAcc.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Name, 2)))
                        frmAstAcc.ShowDialog()
                    Else
                        frmTorAcc = New frmModTotalAcc
                        frmTorAcc.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Parent.Name, 3)))
                        frmTorAcc.ShowDialog()
                    End If
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                    frmAstAcc = New frmModAstAcc
                    frmAstAcc.outcall(Pub1.enmAccTreeComState.NewMod, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                    frmAstAcc.ShowDialog()

                End If
            ' Modify passes both codes. For node "T45" under "SG12", the total-account dialog gets
            ' 45 and 12, the latter from Mid with start 3 to skip "SG".
            Case Pub1.enmAccTreeComState.ModMod
                If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                    frmAccG = New frmModAccGroup
                    frmAccG.outcall(Pub1.enmAccTreeComState.ModMod, CInt(Mid(Accnod.Node.Name, 2)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                    frmAccG.ShowDialog()
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then

                    frmSubAccG = New frmModSubGroup
                    frmSubAccG.outcall(Pub1.enmAccTreeComState.ModMod, CInt(Mid(Accnod.Node.Name, 3)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                    frmSubAccG.ShowDialog()
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                    frmTorAcc = New frmModTotalAcc
                    frmTorAcc.outcall(Pub1.enmAccTreeComState.ModMod, CInt(Mid(Accnod.Node.Name, 2)), CInt(Mid(Accnod.Node.Parent.Name, 3)))
                    frmTorAcc.ShowDialog()
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                    frmAstAcc = New frmModAstAcc
                    frmAstAcc.outcall(Pub1.enmAccTreeComState.ModMod, CInt(Mid(Accnod.Node.Name, 4)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                    frmAstAcc.ShowDialog()
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Rebuilds the tree and reopens the branch that held nod. It counts "\" separators in FullPath
    ''' to get the depth, then saves the keys of the ancestors below the root. For
    ''' "root\R1\grp\sub", lastroot becomes 4, strArr(1) = group key and strArr(2) = "R1".
    ''' </summary>
    Sub RefTree(ByRef nod As TreeNode)
        Dim strArr() As String
        Dim strFullPath As String
        Dim strTmp As String
        Dim lastroot As Int32 = 1
        Dim i, j As Int32

        strFullPath = nod.FullPath
        strTmp = Mid(strFullPath, 1, InStr(1, strFullPath, "\"))

        Do Until strTmp = ""
            strFullPath = Mid(strFullPath, InStr(1, strFullPath, "\") + 1)
            strTmp = Mid(strFullPath, 1, InStr(1, strFullPath, "\"))
            lastroot = lastroot + 1
        Loop

        ' Walking up reassigns nod, which is ByRef, so the caller's variable can end at an
        ' ancestor.
        ReDim strArr(lastroot)
        For i = 1 To lastroot - 2
            strArr(i) = nod.Parent.Name
            nod = nod.Parent
        Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        TreeView1.Nodes.Clear()
        ' Binding is resumed before reloading so the sources can be refilled by the Load handler,
        ' which also clears the wait cursor.
        rsA_AccGroup.ResumeBinding()
        rsA_AccSubGroup.ResumeBinding()
        rsA_TotalAccIdent.ResumeBinding()
        rsA_AstAcc.ResumeBinding()

        frmAccTree_Load(Me, New System.EventArgs())
        ' Expands from the top ancestor down. When the loop ends, j is 0, so strArr(1), the node's
        ' direct parent, becomes the selection.
        For j = lastroot - 2 To 1 Step -1
            TreeView1.SelectedNode = TreeView1.Nodes.Find((strArr(j)), True)(0)
            TreeView1.SelectedNode.Expand()
        Next j
        TreeView1.SelectedNode = TreeView1.Nodes.Find((strArr(j + 1)), True)(0)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub CmdExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' With no WhatForm, SubFormShow takes its same-level branch: the dialog for the clicked node's
    ''' own level, given that node's parent code.
    ''' </summary>
    Private Sub mAccInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAccInsert.Click
        SubFormShow(Pub1.enmAccTreeComState.NewMod)
    End Sub
    Private Sub mAccModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAccModify.Click
        SubFormShow(Pub1.enmAccTreeComState.ModMod)

    End Sub
    ''' <summary>
    ''' Deletion needs both delete and write-all rights. Edit and insert are checked separately in
    ''' SubFormShow.
    ''' </summary>
    Private Sub mAccDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAccDel.Click
        If Not (UserAcR.IsDel And UserAcR.IsWriteAll) Then JMPUB.Message.Msg("دسترسي نداريد", MsgBoxStyle.OkOnly) : Exit Sub
        DelNod()

    End Sub

    Private Sub CmdCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TreeView1.CollapseAll()
    End Sub

    ''' <summary>
    ''' The three typed insert items pass the child level, so SubFormShow opens the dialog one level
    ''' below the clicked node.
    ''' </summary>
    Private Sub mInsertAst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mInsertAst.Click
        SubFormShow(Pub1.enmAccTreeComState.NewMod, Pub1.enmTypeOfAcc.AstAcc)

    End Sub

    Private Sub mInsertSubG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mInsertSubG.Click
        SubFormShow(Pub1.enmAccTreeComState.NewMod, Pub1.enmTypeOfAcc.SubGrp)

    End Sub

    Private Sub mInsertTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mInsertTotal.Click
        SubFormShow(Pub1.enmAccTreeComState.NewMod, Pub1.enmTypeOfAcc.TorAcc)

    End Sub
    ''' <summary>
    ''' Only on OK, the selected key is reduced to a bare code for the owner C1TextBox, or Nothing
    ''' when it is the wrong level. For the Moein level, "T45" becomes "45". For the detail level,
    ''' "Ast7" becomes "7", since Trim strips the listed characters from both ends.
    ''' </summary>
    Private Sub frmAccTreeview_PostChanges(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.PostChanges
        Dim str As String = ""
        If MyBase.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not (Me.TreeView1.SelectedNode Is Nothing) Then
                str = Me.TreeView1.SelectedNode.Name
            End If
            Select Case _Type
                Case Pub1.EnmAccLevel.A_MoeinAccIdent
                    CType(Me.OwnerControl, C1.Win.C1Input.C1TextBox).Value = IIf(str.Contains("T"), str.Trim(New Char() {"T"c}), Nothing)
                Case Pub1.EnmAccLevel.A_AstAccIdent
                    CType(Me.OwnerControl, C1.Win.C1Input.C1TextBox).Value = IIf(str.Contains("Ast"), str.Trim(New Char() {"A"c, "s"c, "t"c}), Nothing)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Enter confirms the selection, which is the OK result PostChanges checks. Right and Left
    ''' expand or collapse the selected node only when it is not already in that state.
    ''' </summary>
    Private Sub frmAccTreeview_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case Keys.Right
                If Not (TreeView1.SelectedNode Is Nothing) Then
                    If TreeView1.SelectedNode.IsExpanded Then Exit Sub
                    TreeView1.SelectedNode.Expand()
                End If
            Case Keys.Left
                If Not (TreeView1.SelectedNode Is Nothing) Then
                    If Not TreeView1.SelectedNode.IsExpanded Then Exit Sub
                    TreeView1.SelectedNode.Collapse()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' A double click confirms the current selection just like Enter.
    ''' </summary>
    Private Sub frmAccTreeview_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
