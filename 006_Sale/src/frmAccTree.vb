' Shows the chart of accounts as a five-level tree and lets the user insert, edit and delete
' accounts from a right-click menu. The load handler reads four tables and hangs each row under
' its parent's node: groups under one of three category nodes, then subgroups, total accounts and
' Ast accounts. Node keys are a level prefix plus the row's code ("G", "SG", "T", "Ast"). Later
' handlers read the prefix of the clicked node's parent to tell its level and strip the prefix to
' get codes. MouseDown stores the hit node in Accnod, which SubFormShow and DelNod then read, and
' RefTree rebuilds the tree after a delete.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.Public_Object
Friend Class frmAccTree
    Inherits DevExpress.XtraEditors.XtraForm


    '=========================================================
    Public Accnod As TreeViewHitTestInfo
    '========================================================
    Dim UserAcR As JMPUB.Pub1.typAccess
    '=========================================================
    Dim rsA_AccGroup As New BindingSource
    ''' <summary>
    ''' Each source holds one tree level's table and is refilled on every call to the load handler,
    ''' including calls made from RefTree.
    ''' </summary>
    Dim rsA_TotalAccIdent As New BindingSource
    Dim rsA_AccSubGroup As New BindingSource
    Dim rsA_AstAcc As New BindingSource
    '====================================================
    Private Sub frmAccTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        Dim i As Int16, j As Int16, z As Int16
        '==================================================
        Dim part1 As String
        Dim part2 As String
        Dim Part3 As String
        Dim part4 As String
        Dim ndex As Integer
        '=======================================================================
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), 20, 7)
        ' 3600= one hour for cach 
        '========================= 
        TreeView1.Nodes.Add("R", "ساختار حسابها", 0)
        TreeView1.Nodes("R").Expand()
        TreeView1.SelectedNode = TreeView1.Nodes("R")
        TreeView1.SelectedNode.Nodes.Add("R1", "ترازنامه اي ", 1)
        TreeView1.SelectedNode.Nodes.Add("R2", " سود و زياني", 1)
        TreeView1.SelectedNode.Nodes.Add("R3", "اماري و انتظامي", 1)

        rsA_AccGroup.DataSource = UseX("A_AccGroup", "", Nothing, "", 0, 200, False, 3600)
        ' If any of the four tables fails to open, loading stops here (an empty one, e.g. once its
        ' last account is deleted, loads as no nodes). The cursor is not reset.
        If SqlError < 0 Then MsgBox("error open A_AccGroup") : Exit Sub

        rsA_AccSubGroup.DataSource = UseX("A_AccSubGroup", "", Nothing, "", 0, 200, False, 3600)
        If SqlError < 0 Then MsgBox("error open A_AccSubGroup") : Exit Sub


        rsA_TotalAccIdent.DataSource = UseX("A_TotalAccIdent", "", Nothing, "", 0, 200, False, 3600)
        If SqlError < 0 Then MsgBox("error open A_TotalAccIdent") : Exit Sub

        rsA_AstAcc.DataSource = UseX("A_AstAccIdent", "", Nothing, "", 0, 200, False, 3600)
        If SqlError < 0 Then MsgBox("error open A_AstAccIdent") : Exit Sub
        '=========================================================
        part1 = "G"
        ' Groups are added in code order, so siblings appear sorted. Example: GrpType 2, GrpCode
        ' 12 gives Str " 12", trimmed to the key "G12" under "R2". Find returns an empty array
        ' when no node has the key, so a GrpType without a matching R node makes the (0) index
        ' raise.
        rsA_AccGroup.Sort = "GrpCode"
        rsA_AccGroup.MoveFirst()
        Do Until ndex = rsA_AccGroup.Count

            TreeView1.SelectedNode = TreeView1.Nodes.Find("R" & Trim(Str(rsA_AccGroup.Item(ndex)("GrpType"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(part1) & Trim(Str(rsA_AccGroup.Item(ndex)("GrpCode"))), CStr(rsA_AccGroup.Item(ndex)("GrpDesc")), 2)
            ndex = ndex + 1
        Loop
        '============================================================
        rsA_AccSubGroup.Sort = "SubGrpCode"
        part2 = "SG"
        ndex = 0
        Do Until ndex = rsA_AccSubGroup.Count
            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(part1) & Trim(Str(rsA_AccSubGroup.Item(ndex)("GrpCode"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(part2) & Trim(Str(rsA_AccSubGroup.Item(ndex)("SubGrpCode"))), CStr(rsA_AccSubGroup.Item(ndex)("SubGrpDesc")), 3)
            ndex = ndex + 1
        Loop
        '========================================
        rsA_TotalAccIdent.Sort = "TotalAccCode"
        rsA_TotalAccIdent.MoveFirst()
        Part3 = "T"
        ndex = 0
        Do Until ndex = rsA_TotalAccIdent.Count

            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(part2) & Trim(Str(rsA_TotalAccIdent.Item(ndex)("SubGrpCode"))), True)(0)
            ' The text is the description, three spaces, then the code. Example: code 305 under
            ' subgroup 7 gets the key "T305" under "SG7".
            TreeView1.SelectedNode.Nodes.Add(Trim(Part3) & Trim(Str(rsA_TotalAccIdent.Item(ndex)("TotalAccCode"))), CStr(rsA_TotalAccIdent.Item(ndex)("TotalAccDesc") & "   " & rsA_TotalAccIdent.Item(ndex)("TotalAccCode")), 4)
            ndex = ndex + 1
        Loop
        '=============================================================
        part4 = "Ast"
        rsA_AstAcc.Sort = "AstAccCode"
        rsA_AstAcc.MoveFirst()
        ndex = 0
        Do Until ndex = rsA_AstAcc.Count

            ' Ast nodes use the three-letter prefix "Ast", which is why delete and edit strip four
            ' characters from the node name for this level.
            TreeView1.SelectedNode = TreeView1.Nodes.Find(Trim(Part3) & Trim(Str(rsA_AstAcc.Item(ndex)("TotalAccCode"))), True)(0)
            TreeView1.SelectedNode.Nodes.Add(Trim(part4) & Trim(Str(rsA_AstAcc.Item(ndex)("AstAccCode"))), CStr(rsA_AstAcc.Item(ndex)("AstAccDesc") & "   " & rsA_AstAcc.Item(ndex)("AstAccCode")), 5)
            ndex = ndex + 1
        Loop
        '========================================================================
        TreeView1.CollapseAll()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' TreeView1.Nodes holds only the top-level nodes, so this lists just the root "R" with its
    ''' index, key and text.
    ''' </summary>
    Private Sub frmAccTree_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Click

        Dim intX As Short
        Dim strResult As String
        '=========================
        strResult = ""
        For intX = 0 To TreeView1.Nodes.Count - 1
            strResult = strResult & (TreeView1.Nodes(intX).Index & " Key: ") + TreeView1.Nodes(intX).Name + " Text: " + TreeView1.Nodes(intX).Text + Chr(10)
        Next intX
        MsgBox(strResult)
    End Sub
    ''' <summary>
    ''' The four binding sources are disposed with the form.
    ''' </summary>
    Private Sub frmAccTree_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rsA_AccGroup.Dispose()
        rsA_AccSubGroup.Dispose()
        rsA_TotalAccIdent.Dispose()
        rsA_AstAcc.Dispose()

    End Sub
    ''' <summary>
    ''' Right-clicking a group-level or deeper node shows the popup. The root and category nodes
    ''' return early and get no menu.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown

        Accnod = TreeView1.HitTest(eventArgs.X, eventArgs.Y)
        If Accnod Is Nothing OrElse Accnod.Node Is Nothing Then Exit Sub
        If Accnod.Node.Name Is Nothing Then Exit Sub
        If Accnod.Node.Name = "frmAccTree" Then Exit Sub
        If Accnod.Node.Name = "R" Then Exit Sub
        If Accnod.Node.Name = "R1" Then Exit Sub
        If Accnod.Node.Name = "R2" Then Exit Sub
        If Accnod.Node.Name = "R3" Then Exit Sub

        ' The parent's prefix gives the clicked node's level. Only the insert item for the next
        ' level down is shown: a group offers a subgroup, a subgroup a total account, and a total
        ' account an Ast account.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            On Error Resume Next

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
            ' The node is selected before the menu opens at the screen position of the mouse.
            TreeView1.SelectedNode = Accnod.Node
            Accpop.Show(MousePosition)
        End If

    End Sub
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
    End Sub
    ''' <summary>
    ''' Deletes the account behind Accnod's node in one transaction, then rebuilds the tree with
    ''' RefTree.
    ''' </summary>
    Public Sub DelNod()

        On Error GoTo ER

        Dim tx As SqlClient.SqlTransaction
        Dim GoBackN As Short = 1
        Dim trnBegin As Boolean
        Dim SQLstring As String = ""

        ' GetNodeCount(True) counts all descendants, so only leaf accounts can be deleted.
        If Accnod.Node.GetNodeCount(True) <> 0 Then
            MsgBox("امکان حذف نمي باشد!")
            Exit Sub
        End If

        Dim Conf As Short = MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If Conf = MsgBoxResult.Yes Then


            ' The table is chosen by the node's level and the code is taken by stripping the key
            ' prefix. Examples: "G12" gives 12, "SG5" (from position 3) gives 5, "T7" gives 7, and
            ' "Ast9" (from position 4) gives 9.
            If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                SQLstring = "Delete From A_AccGroup Where GrpCode=" & Val(Mid(Accnod.Node.Name, 2))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then
                SQLstring = "Delete From A_AccSubGroup Where SubGrpCode=" & Val(Mid(Accnod.Node.Name, 3))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                SQLstring = "Delete From A_TotalAccIdent Where TotalAccCode=" & Val(Mid(Accnod.Node.Name, 2))
            ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                SQLstring = "Delete From A_AstAccIdent Where AstAccCode=" & Val(Mid(Accnod.Node.Name, 4))
            End If

            ' If ExecuteX returns a negative value, control jumps straight to ERTrans and skips
            ' the error classification under ER.
            tx = MyCn.BeginTransaction
            trnBegin = True
            '==================================
            If ExecuteX(SQLstring, False, 200, False, True, GoBackN + 1, tx) < 0 Then GoTo ERTrans
            tx.Commit()
            trnBegin = False
        End If
        '===============
        RefTree(Accnod.Node)

        Exit Sub
' A runtime error is checked as a database error, then as a VB error, and only otherwise pushed as
' unknown. Control then falls through into ERTrans.
ER:
        If CheckAdoErr(Err, GoBackN, False) = False Then
            If CheckVBErr(GoBackN) = False Then
                PushErr("CmdSave: Unknown Error! ", GoBackN)
            End If
        End If
ERTrans:
        ' The rollback runs only while a transaction begun above is still open.
        If trnBegin Then trnBegin = False : tx.Rollback()
        QueryErrors(False)

    End Sub
    ''' <summary>
    ''' Opens the matching edit dialog for Accnod's node. st picks insert or edit, and WhatForm says
    ''' whether a submenu asked for a child.
    ''' </summary>
    Public Sub SubFormShow(ByRef st As enmAccTreeComState, Optional ByRef WhatForm As enmTypeOfAcc = Nothing)

        ' The action is refused unless IsMod And IsWriteAll evaluates to true.
        If (UserAcR.IsMod And UserAcR.IsWriteAll) = False Then
            Msg("دسترسي نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Select Case st
            Case enmAccTreeComState.Insert
                ' Choosing a specific submenu inserts a child under the clicked node, while the
                ' generic insert (UnDefine) adds a sibling under the same parent. Example: for
                ' group "G12" under "R2", ToGroup passes 12 to frmModSubGroup, and any other value
                ' passes 2 to frmModAccGroup.
                If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                    If WhatForm = enmTypeOfAcc.ToGroup Then
                        With New frmModSubGroup
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Name, 2)))
                            .ShowDialog()
                        End With
                    Else
                        With New frmModAccGroup
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                            .ShowDialog()
                        End With
                    End If

                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then

                    If WhatForm = enmTypeOfAcc.ToTotalAcc Then
                        With New frmModTotalAcc
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Name, 3)))
                            .ShowDialog()
                        End With
                    Else
                        With New frmModSubGroup
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                            .ShowDialog()
                        End With
                    End If
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then

                    If WhatForm = enmTypeOfAcc.ToAstAcc Then
                        With New frmModAstAcc
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Name, 2)))
                            .ShowDialog()
                        End With

                    Else
                        With New frmModTotalAcc
                            Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Parent.Name, 3)))
                            .ShowDialog()
                        End With

                    End If
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                    ' Ast accounts have no lower level, so insert here always adds a sibling under
                    ' the same total account.
                    With New frmModAstAcc
                        Call .outcall(enmAccTreeComState.Insert, 0, CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        .ShowDialog()
                    End With
                End If


            ' Edit passes the node's own code first and its parent's code second. Insert passes 0
            ' in the first place.
            Case enmAccTreeComState.Edit


                If Mid(Accnod.Node.Parent.Name, 1, 1) = "R" Then
                    With New frmModAccGroup
                        Call .outcall(enmAccTreeComState.Edit, CInt(Mid(Accnod.Node.Name, 2)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        .ShowDialog()
                    End With
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "G" Then
                    With New frmModSubGroup
                        Call .outcall(enmAccTreeComState.Edit, CInt(Mid(Accnod.Node.Name, 3)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        .ShowDialog()
                    End With
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 2) = "SG" Then
                    With New frmModTotalAcc
                        Call .outcall(enmAccTreeComState.Edit, CInt(Mid(Accnod.Node.Name, 2)), CInt(Mid(Accnod.Node.Parent.Name, 3)))
                        .ShowDialog()
                    End With
                ElseIf Mid(Accnod.Node.Parent.Name, 1, 1) = "T" Then
                    With New frmModAstAcc
                        Call .outcall(enmAccTreeComState.Edit, CInt(Mid(Accnod.Node.Name, 4)), CInt(Mid(Accnod.Node.Parent.Name, 2)))
                        .ShowDialog()
                    End With
                End If

        End Select


    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree and then re-expands the branch that held nod, selecting nod's former
    ''' parent.
    ''' </summary>
    Public Sub RefTree(ByRef nod As TreeNode)
        Dim i, j As Integer
        Dim tool As String
        Dim Sar As String
        Dim s() As String

        ' j ends as the number of backslash-separated segments in FullPath. Example: an Ast node
        ' reads root\category\group\subgroup\total\Ast, which gives j = 6. A backslash inside a
        ' description adds to the count.
        tool = nod.FullPath
        j = 1


        Sar = Mid(tool, 1, InStr(1, tool, "\"))

        Do While Sar <> ""

            tool = Mid(tool, InStr(1, tool, "\") + 1)
            Sar = Mid(tool, 1, InStr(1, tool, "\"))
            j = j + 1
        Loop

        ' s(1) to s(j-2) hold ancestor keys, nearest first. nod itself is reassigned upward while
        ' walking. For the Ast example, s(1) to s(4) are the T, SG, G and R keys.
        ReDim s(j)
        For i = 1 To j - 2
            s(i) = nod.Parent.Name
            nod = nod.Parent
        Next i

        ' Clearing and reloading reruns the full load, which re-adds the root nodes and re-reads
        ' all four tables.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        TreeView1.Nodes.Clear()
        Me.rsA_AccGroup.ResumeBinding()
        Me.rsA_AccSubGroup.ResumeBinding()
        Me.rsA_TotalAccIdent.ResumeBinding()
        Me.rsA_AstAcc.ResumeBinding()
        Call frmAccTree_Load(Me, New System.EventArgs())
        ' Expansion runs from the top ancestor down, since Find searches the rebuilt tree by key.
        For i = j - 2 To 1 Step -1
            TreeView1.SelectedNode = Me.TreeView1.Nodes.Find(s(i), True)(0)
            TreeView1.SelectedNode.Expand()
        Next i

        ' After the loop runs, i is 0, so s(1), the nearest ancestor, becomes the selection.
        TreeView1.SelectedNode = TreeView1.Nodes.Find(s(i + 1), True)(0)

        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub CmdExp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExp.Click
        TreeView1.ExpandAll()
    End Sub
    ''' <summary>
    ''' Passes UnDefine, which SubFormShow treats as a sibling insert at the clicked node's level.
    ''' </summary>
    Private Sub mAccInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAccInsert.Click
        Dim helpt1 As enmAccTreeComState = enmAccTreeComState.Insert, helptt2 As enmTypeOfAcc = enmTypeOfAcc.UnDefine

        SubFormShow(helpt1, helptt2)
    End Sub

    ''' <summary>
    ''' In edit, WhatForm is not consulted, so UnDefine has no effect here.
    ''' </summary>
    Private Sub mAccModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAccModify.Click
        Dim helpt1 As enmAccTreeComState = enmAccTreeComState.Edit, helptt2 As enmTypeOfAcc = enmTypeOfAcc.UnDefine
        SubFormShow(helpt1, helptt2)
    End Sub

    ''' <summary>
    ''' Delete needs both the delete right and write-all before DelNod runs.
    ''' </summary>
    Private Sub mAccDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAccDel.Click
        If (UserAcR.IsDel And UserAcR.IsWriteAll) = False Then
            Msg("دسترسي نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DelNod()
    End Sub

    Private Sub CmdCol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCol.Click
        TreeView1.CollapseAll()
    End Sub
    ''' <summary>
    ''' ToAstAcc adds an Ast account under the clicked total account.
    ''' </summary>
    Private Sub mInsertAst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mInsertAst.Click
        Dim helpt1 As enmAccTreeComState = enmAccTreeComState.Insert, helptt2 As enmTypeOfAcc = enmTypeOfAcc.ToAstAcc

        SubFormShow(helpt1, helptt2)
    End Sub

    ''' <summary>
    ''' ToGroup adds a subgroup under the clicked group.
    ''' </summary>
    Private Sub mInsertSubG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mInsertSubG.Click
        Dim helpt1 As enmAccTreeComState = enmAccTreeComState.Insert, helptt2 As enmTypeOfAcc = enmTypeOfAcc.ToGroup

        SubFormShow(helpt1, helptt2)
    End Sub

    ''' <summary>
    ''' ToTotalAcc adds a total account under the clicked subgroup.
    ''' </summary>
    Private Sub mInsertTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mInsertTotal.Click
        Dim helpt1 As enmAccTreeComState = enmAccTreeComState.Insert, helptt2 As enmTypeOfAcc = enmTypeOfAcc.ToTotalAcc

        SubFormShow(helpt1, helptt2)
    End Sub
End Class
