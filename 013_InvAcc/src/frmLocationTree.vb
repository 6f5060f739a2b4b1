''' <summary>
''' A form that shows storage locations from I_Location as a tree under one company root node and
''' lets the user pick, add, modify, delete, copy, cut and paste them. outcall stores the filter
''' values and PopulateTree builds the tree in the chosen mode: All nests rows by LcnPID through
''' GetChildNode, while the stock and batch modes join locations to stock functions and label nodes
''' with quantities. Each mouse press on a node sets CurNode, and the context-menu actions and
''' Command1_Click all work on it, so they depend on a node having been clicked first. Copy or cut
''' holds the source in ClipNode and RecordClip until paste writes to the database and rebuilds the
''' tree.
''' </summary>
Friend Class frmLocationTree
    Public Check_ As Short
    '----
    Public pLcnType As DevTools.LcnType
    '-----
    Dim X As Short
    ''' <summary>
    ''' Node under the last mouse press in the tree. It stays Nothing until a node is clicked, and a
    ''' later mouse press on empty space keeps the previous node.
    ''' </summary>
    Dim CurNode As TreeNode
    ''' <summary>
    ''' Node chosen by copy or cut. For a cut, paste uses its Name as the LcnID to re-parent and
    ''' removes it from the view.
    ''' </summary>
    Dim ClipNode As TreeNode
    Dim PasteToNode As TreeNode
    ''' <summary>
    ''' Set by copy and cut, and cleared at the start of paste.
    ''' </summary>
    Dim IsClip As Boolean
    ''' <summary>
    ''' I_Location row of the copied node, read at copy time. Later edits to that location before
    ''' pasting are therefore not carried into the copy. Paste disposes it after inserting.
    ''' </summary>
    Dim RecordClip As DataTable
    ''' <summary>
    ''' Either "Copy" or "Cut". Paste follows the cut branch only for "Cut" and treats any other
    ''' value as a copy.
    ''' </summary>
    Dim Operation As String
    ''' <summary>
    ''' Access flags read once on form load. IsDel, IsMod and IsWrite gate delete, modify and new
    ''' respectively.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    '-----
    Dim RstLocation As DataView
    ''' <summary>
    ''' DataTable from the most recent PopulateTree query. In All mode it also backs RstLocation.
    ''' </summary>
    Private DSTLocation As DataTable
    Private _LcnID As Long
    ''' <summary>
    ''' -1 means no inventory filter in All mode. The stock and batch modes pass it unchanged as the
    ''' first argument to their stock functions.
    ''' </summary>
    Private _InvCode As Short
    ''' <summary>
    ''' Defaults to "%" from outcall and is embedded as a quoted string, with quotes doubled, in the
    ''' stock and batch queries.
    ''' </summary>
    Private _GoodCode As String
    Private _RDType As Short
    Private _RDNo As Integer
    Private _ToDate As Integer
    ''' <summary>
    ''' Mode remembered after outcall, so that refresh, new, modify and paste rebuild the tree the
    ''' same way.
    ''' </summary>
    Private _TreeMode As enmTreeDataMode

    ''' <summary>
    ''' PopulateTree has branches only for All, OnlyStock and OnlyGoodBatch. The other values leave
    ''' just the root node in the tree.
    ''' </summary>
    Private Enum enmTreeDataMode As Short
        All = 0
        OnlyReceive = 1
        OnlyDelivery = 2
        OnlyStock = 3
        OnlyGood = 4
        OnlyGoodBatch = 5
    End Enum

    ''' <summary>
    ''' Entry point for callers. The filters are stored before PopulateTree runs because the stock
    ''' and batch queries read them. With RePop False the existing nodes are kept. Without an owner
    ''' the form is prepared but not shown here. For example, outcall(t, 3, True, owner, 5, "G1")
    ''' builds the stock tree for inventory 5 and good G1 and shows the form over owner.
    ''' </summary>
    Public Sub outcall(ByRef pLcnType_ As DevTools.LcnType, TreeDataMode As Short, ByVal RePop As Boolean, Optional _Owner As System.Windows.Forms.Form = Nothing, Optional InvCode As Short = -1, Optional GoodCode As String = "%", Optional ToDate As Integer = 0, Optional RDType As Integer = -1, Optional RDNo As Integer = -1)
        pLcnType = pLcnType_
        _InvCode = InvCode
        _GoodCode = GoodCode
        _ToDate = ToDate
        _RDType = RDType
        _RDNo = RDNo
        ' A non-All mode drops the All-mode view. Paste then sees RstLocation as Nothing and
        ' always rebuilds the tree.
        If TreeDataMode <> 0 Then RstLocation = Nothing
        PopulateTree(TreeView1, RePop, TreeDataMode)
        _TreeMode = CType(TreeDataMode, enmTreeDataMode)
        If IsNothing(_Owner) Then
            Exit Sub
        Else
            Me.Show(_Owner)
        End If
    End Sub
    ''' <summary>
    ''' Needs a selected non-root node. In cell mode the LcnCode of the node's row is handed to the
    ''' form that Pub1.WhichOpenForm points to: 1 writes into the grid of the open frmGoodInOut, and
    ''' 2 fills Dsc_Srch with the code and LcnID. The form closes in any mode. The root or an empty
    ''' selection only shows a message.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim StrSelectLcnID As String

        Dim TLcn As DataTable
        If (CurNode IsNot Nothing) AndAlso CurNode.Name <> "0" Then
            StrSelectLcnID = CurNode.Name
            ' Row 0 is read below, so the LcnID taken from the node name must still exist in
            ' I_Location.
            TLcn = UseX("I_Location", "LcnID=" & StrSelectLcnID, Nothing, "", 0, 200, False, 3601)
            If pLcnType = DevTools.LcnType.LcnCell Then
                If Pub1.WhichOpenForm = 1 Then
                    ' Assumes frmGoodInOut is currently open; OpenForms returns Nothing for a name
                    ' that is not open.
                    Dim ObjFrm As frmGoodInOut = System.Windows.Forms.Application.OpenForms.Item("frmGoodInOut")
                    ObjFrm.vsfGoodList.Text = TLcn.Rows(0)("LcnCode")
                End If
                If Pub1.WhichOpenForm = 2 Then
                    Dsc_Srch.fvpCode = TLcn.Rows(0)("LcnCode")
                    Dsc_Srch.fvpDesc = TLcn.Rows(0)("LcnID")
                End If
            Else

            End If
            Me.Close()

        Else

            MsgBox("مکان استقرار مورد نظرتان را مجددا انتخاب كنيد")
        End If

    End Sub
    Private Sub frmLocationTree_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.FocusControl = TreeView1
    End Sub

    ''' <summary>
    ''' Enter accepts only nodes at Level 3, which is three steps below the root at Level 0. Any
    ''' other Enter press is marked handled and does nothing.
    ''' </summary>
    Private Sub frmLocationTree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                If TreeView1.SelectedNode Is Nothing Then
                    e.Handled = True
                Else
                    If TreeView1.SelectedNode.Level = 3 Then
                        e.Handled = False
                        Me.DialogResult = DialogResult.OK
                    Else
                        e.Handled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On Enter this handler accepts any node without children, because LastNode is Nothing only
    ''' for a leaf. That is looser than the Level 3 test in KeyPress, so a childless node at a
    ''' higher level can also close the form with OK. Left expands and Right collapses the selected
    ''' node.
    ''' </summary>
    Private Sub frmLocationTree_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TreeView1.SelectedNode Is Nothing Then
                    e.Handled = False
                Else
                    If TreeView1.SelectedNode.LastNode Is Nothing Then
                        e.Handled = False
                        Me.DialogResult = DialogResult.OK
                    Else
                        e.Handled = False
                    End If
                End If
            Case Keys.Left
                If TreeView1.SelectedNode Is Nothing Then
                Else
                    If TreeView1.SelectedNode.IsExpanded Then
                    Else
                        TreeView1.SelectedNode.Expand()
                    End If
                End If
            Case Keys.Right

                If TreeView1.SelectedNode Is Nothing Then
                Else
                    If TreeView1.SelectedNode.IsExpanded = False Then
                    Else
                        TreeView1.SelectedNode.Collapse()
                    End If
                End If

        End Select

        ' Ctrl+F toggles the find box and its button. The text is cleared on both open and close,
        ' so the next search always starts a fresh match list.
        If (e.Control) And (e.KeyCode = Keys.F) Then
            If txtfind.Visible = False Then
                txtfind.Text = ""
                txtfind.Visible = True
                BtnFindClose.Visible = True
                txtfind.Focus()
            Else
                txtfind.Text = ""
                txtfind.Visible = False
                BtnFindClose.Visible = False
                TreeView1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Access rights must be loaded before any context-menu action runs, since those actions read
    ''' UserAcR.
    ''' </summary>
    Public Sub frmLocationTree_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        UserAcR = UserAccess.AccessRight(Pub1.MyUserCode, Pub1.objConnect.SystemCode, 602)

    End Sub
    Private Sub frmLocationTree_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub
    ''' <summary>
    ''' The root, named "0", has no I_Location row, so copying it is refused with a message.
    ''' </summary>
    Sub gpop_copy()
        If CurNode.Name = "0" Then
            MsgBox("اين كپي مورد قبول نيست.")
        Else
            IsClip = True
            ClipNode = CurNode
            RecordClip = UseX("I_Location", "LcnID=" & ClipNode.Name, Nothing, "", 0, 200, False, 3600)
            Operation = "Copy"
        End If
    End Sub
    ''' <summary>
    ''' Only the node is remembered here. Nothing is read from the database until paste re-parents
    ''' the row by its id.
    ''' </summary>
    Sub gpop_cut()
        If CurNode.Name = "0" Then
            MsgBox("اين برش مورد قبول نيست.")
        Else
            IsClip = True
            ClipNode = CurNode
            Operation = "Cut"
        End If
    End Sub

    ''' <summary>
    ''' Requires IsDel. The prompt warns about sub-branches when the node has children. The DELETE
    ''' statement names only this node's LcnID, while removing the node from the view also drops its
    ''' whole subtree.
    ''' </summary>
    Sub gpop_del()
        If UserAcR.IsDel = False Then
            MsgBox("اجازه حذف نداريد")
            Exit Sub
        Else

            If CurNode.Nodes.Count > 0 Then
                If JMPUB.Message.Msg("آيا براي حذف مطمئن هستيد؟(توجه: واحدهاي زير شاخه حذف خواهند شد)", MsgBoxStyle.YesNo) <> vbYes Then Exit Sub
            Else
                If JMPUB.Message.Msg("آيا براي حذف مطمئن هستيد؟", MsgBoxStyle.YesNo) <> vbYes Then Exit Sub
            End If
            SQLLib.ExecuteX("DELETE FROM I_Location WHERE LcnID=" & CurNode.Name)
            TreeView1.Nodes.Remove(CurNode)
        End If
    End Sub

    ''' <summary>
    ''' Opens frmModLcn in mode 3 for CurNode, then rebuilds the tree and reselects the node by
    ''' Name. Find(...)(0) expects a node with that id to exist after the rebuild.
    ''' </summary>
    Sub gpop_Modify()
        If UserAcR.IsMod = False Then
            MsgBox("اجازه اصلاح نداريد")
            Exit Sub
        Else
            Dim S As New frmModLcn
            S.outcall(CurNode, 3, pLcnType, Me)


            PopulateTree(TreeView1, True, _TreeMode)
            TreeView1.SelectedNode = TreeView1.Nodes.Find(CurNode.Name, True)(0)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as modify but with mode 2. After the rebuild the clicked parent is expanded so
    ''' that a newly added child is visible.
    ''' </summary>
    Sub gpop_new()
        If UserAcR.IsWrite = False Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        Else
            Dim S As New frmModLcn
            S.outcall(CurNode, 2, pLcnType, Me)
            PopulateTree(TreeView1, True, _TreeMode)
            TreeView1.SelectedNode = TreeView1.Nodes.Find(CurNode.Name, True)(0)
            TreeView1.SelectedNode.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' A cut only changes LcnPID, so the moved location keeps its own children in the database. A
    ''' copy inserts a single new row and does not copy the source's children. Either way the whole
    ''' tree is rebuilt at the end.
    ''' </summary>
    Sub gpop_paste()
        Dim X As System.Data.DataTableReader
        Dim TID As String
        Dim Tstr As String

        IsClip = False
        If Operation = "Cut" Then
            If CurNode.Name = "0" Then
                ' Pasting onto the root makes the cut location top level by nulling its parent.
                Tstr = "UPDATE I_Location SET LcnPID=NULL  WHERE LcnID=" & ClipNode.Name
                SQLLib.ExecuteX(Tstr)
            Else
                Tstr = "UPDATE I_Location SET LcnPID=" & CurNode.Name & " WHERE LcnID=" & ClipNode.Name
                SQLLib.ExecuteX(Tstr)
            End If
            TreeView1.Nodes.Remove(ClipNode)
        Else
            ' Reader over the target row. For the root no row exists, and the reader is only read
            ' in the non-root branch.
            X = UseX("I_Location", "LcnID=" & CurNode.Name, Nothing, "", 0, 200, False, 3600).CreateDataReader
            If CurNode.Name = "0" Then
                TID = RecordClip.Rows(0).Item("LcnCode") & ",'" & RecordClip.Rows(0).Item("LcnName") & "',NULL," & Str(pLcnType) & ")"
                ' Root target: Capacity and Logo are set to NULL. LcnCode is written unquoted and
                ' Str adds a leading space to positive numbers, so code 12, name O'Neil and type 1
                ' give VALUES (12,'O''Neil',NULL, 1,Null,Null).
                Tstr = "INSERT INTO I_Location (LcnCode,LcnName,LcnPID,LcnType,Capacity,Logo) VALUES (" & _
                        RecordClip.Rows(0).Item("LcnCode") & ",'" & Replace(RecordClip.Rows(0).Item("LcnName").ToString(), "'", "''") & "',NULL," & Str(pLcnType) & ",Null,Null" & ")"
                SQLLib.ExecuteX(Tstr)
            Else
                ' Moves onto the target row so that its LcnID becomes the new parent.
                X.Read()
                ' Capacity and Logo are trimmed, and blank values become NULL. For example, "  50
                ' " is stored as '50' and "" is stored as NULL. The type comes from pLcnType,
                ' which the right-click set to the target's level plus one.
                Tstr = "INSERT INTO I_Location (LcnCode,LcnName,LcnPID,LcnType,Capacity,Logo) VALUES (" & _
                                      RecordClip.Rows(0).Item("LcnCode") & ",'" & Replace(RecordClip.Rows(0).Item("LcnName").ToString(), "'", "''") & "'," & X.Item("LcnID") & "," & Str(pLcnType) & "," & _
                                      IIf(Trim(RecordClip.Rows(0).Item("Capacity")) = "", "NULL", "'" & Replace(Trim(RecordClip.Rows(0).Item("Capacity")), "'", "''") & "'") & "," & _
                                      IIf(Trim(RecordClip.Rows(0).Item("Logo")) = "", "NULL", "'" & Replace(Trim(RecordClip.Rows(0).Item("Logo")), "'", "''") & "'") & ")"
                SQLLib.ExecuteX(Tstr)
            End If
            X.Close()
            X = Nothing
            RecordClip.Dispose()
            '-----------
        End If
        ' Skipped only when an All-mode view exists but has no rows. PopulateTree with Repop True
        ' clears the nodes again and adds its own root, so the root added here is replaced.
        If RstLocation Is Nothing OrElse RstLocation.Count > 0 Then
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("0", (JMPUB.Pub1.rsConfig(0)("CompanyName") + " ● " + JMPUB.Pub1.rsConfig(0)("companyShareType")), 1)
            TreeView1.SelectedNode = TreeView1.Nodes.Find("0", False)(0)
            PopulateTree(TreeView1, True, _TreeMode)
            TreeView1.EndUpdate()
        End If
    End Sub

    Private Sub pop_new_Click(sender As Object, e As EventArgs) Handles pop_new.Click
        gpop_new()
    End Sub


    Private Sub pop_Modify_Click(sender As Object, e As EventArgs) Handles pop_Modify.Click
        gpop_Modify()
    End Sub

    Private Sub pop_del_Click(sender As Object, e As EventArgs) Handles pop_del.Click
        gpop_del()
    End Sub

    ''' <summary>
    ''' Double-clicking the form surface accepts a selected node at Level 3, the same rule as Enter
    ''' in KeyPress.
    ''' </summary>
    Private Sub frmLocationTree_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick
        If TreeView1.SelectedNode Is Nothing Then

        Else
            If TreeView1.SelectedNode.Level = 3 Then
                Me.DialogResult = DialogResult.OK
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' With Repop False no nodes change; only the cursor and CmdClose are reset at the end.
    ''' Otherwise the tree is cleared and a root named "0" is added, showing company name and share
    ''' type. Nodes are named by LcnID, and their Tag holds InvCode as text.
    ''' </summary>
    Private Sub PopulateTree(ByVal objTreeView As TreeView, ByVal Repop As Boolean, ByVal TreeMode As enmTreeDataMode, Optional ByVal ExpandAll As Boolean = True)
        '------------
        Dim NodeParent As TreeNode
        If Repop = True Then

            objTreeView.BeginUpdate()
            objTreeView.Nodes.Clear()
            Dim root As New TreeNode
            root.Name = "0"
            root.Text = JMPUB.Pub1.rsConfig(0)("CompanyName") + " ● " + JMPUB.Pub1.rsConfig(0)("companyShareType")
            root.ImageIndex = 1
            root.ForeColor = Color.Maroon
            objTreeView.Nodes.Add(root)
            '----------Loading
            Me.Cursor = Cursors.WaitCursor
            CmdClose.Enabled = False
            Select Case TreeMode
                Case enmTreeDataMode.All
                    ' An InvCode of -1 gives an empty filter, so every location is loaded.
                    DSTLocation = UseX("I_Location", IIf(_InvCode = -1, "", " InvCode = " & CInt(_InvCode)), Nothing, "LcnID", 0, 200, False, 3601)
                    If DSTLocation IsNot Nothing Then
                        RstLocation = New DataView(DSTLocation)
                    Else
                        RstLocation = New DataView
                    End If

                    If RstLocation.Count > 0 Then
                        For Each row As DataRowView In Me.RstLocation
                            ' Only rows with no parent go directly under the root. Their
                            ' descendants are attached recursively by GetChildNode.
                            If IsDBNull(row("LcnPID")) Then
                                NodeParent = New TreeNode
                                If Not IsDBNull(row("LcnID")) Then
                                    NodeParent.Text = row("LcnCode").ToString() + " ● " + row("LcnName").ToString()
                                    NodeParent.Name = row("LcnID").ToString()
                                    NodeParent.Tag = row("InvCode").ToString
                                    ' Image index is LcnType plus 2, with a null type treated as
                                    ' 0. Type 1 therefore uses image 3, and the root uses image 1.
                                    NodeParent.ImageIndex = (IIf(IsDBNull(row("LcnType")), 0, row("LcnType"))) + 2
                                    NodeParent.ForeColor = Color.Blue
                                    root.Nodes.Add(NodeParent)
                                    GetChildNode(NodeParent, RstLocation, Convert.ToInt64(NullCheck(row("LcnID"), -1)), True)
                                End If
                            End If
                        Next row
                    End If
                Case enmTreeDataMode.OnlyStock
                    Dim RstStock As DataView
                    ' Joins each location to the rows returned by I_ToDateStock_Lcn for the stored
                    ' inventory, good, date and document filters, and joins GoodV to get the good
                    ' name and count unit.
                    Dim SQLCommand As String = _
                        "SELECT " & _
                        "ILS.LcnID,ILS.Stock,G.CountUnit,GName,IL.LcnPID,IL.LcnCode,ILS.InvCode,IL.LcnName,IL.LcnType " & _
                        "FROM " & _
                        "dbo.I_Location IL inner join    dbo.I_ToDateStock_Lcn(" & _InvCode.ToString & ",'" & Replace(_GoodCode, "'", "''") & "'," & _ToDate.ToString & "," & _RDType.ToString & "," & _RDNo.ToString & ") ILS " & _
                        "ON IL.LcnID = ILS.LcnID  " & _
                        "Inner Join GoodV G on ILS.GoodCode = G.GoodCode  "

                    DSTLocation = SelectX(SQLCommand, Nothing, "LcnID", True, 0, 200, False, False, 3600)
                    If DSTLocation IsNot Nothing Then
                        RstStock = New DataView(DSTLocation)
                    Else
                        RstStock = New DataView
                    End If

                    If RstStock.Count > 0 Then
                        For Each row As DataRowView In RstStock
                            NodeParent = New TreeNode
                            If Not IsDBNull(row("LcnID")) Then
                                ' Leaf label: code, then name, then stock, unit and good name in
                                ' parentheses, with a null stock shown as 0. For example, A1,
                                ' Rack, 25, Box, Nail gives "A1 ● Rack(م:25-Box-Nail)".
                                NodeParent.Text = row("LcnCode").ToString() + " ● " + row("LcnName").ToString() + "(م:" + NullCheck(row("Stock"), 0).ToString() + "-" + row("CountUnit") + "-" + row("GName") + ")"
                                NodeParent.Name = row("LcnID").ToString()
                                NodeParent.Tag = row("InvCode").ToString
                                NodeParent.ImageIndex = NullCheck(row("LcnType"), 0) + 2
                                NodeParent.ForeColor = Color.Blue
                                root.Nodes.Add(NodeParent)
                                GetChildNode(NodeParent, RstStock, Convert.ToInt64(NullCheck(row("LcnID"), -1)), True)
                            End If
                        Next row
                    End If


                Case enmTreeDataMode.OnlyGoodBatch
                    Dim RstBatch As DataView
                    ' Same join as the stock mode but against I_ToDateStock_LcnBatch, which adds
                    ' batch number, description, expiry text and price columns.
                    Dim SQLCommand As String = _
                        "SELECT " & _
                        "ILS.InvCode,ILS.GoodCode,ILS.BatchNo,ILS.BatchYear, ILS.batchDsc,ILS.strExpireDate,ILS.LcnID,ILS.Stock,ILS.StockPrice,G.GName,G.CountUnit,IL.LcnPID,IL.LcnCode,ILS.InvCode,IL.LcnName,IL.LcnType " & _
                        "FROM " & _
                        "dbo.I_Location IL inner join    dbo.I_ToDateStock_LcnBatch(" & _InvCode.ToString & ",'" & Replace(_GoodCode, "'", "''") & "'," & _ToDate.ToString & "," & _RDType.ToString & "," & _RDNo.ToString & ") ILS " & _
                        "ON IL.LcnID = ILS.LcnID " & _
                        "Inner Join GoodV G on ILS.GoodCode = G.GoodCode  "
                    DSTLocation = SelectX(SQLCommand, Nothing, " cast(dbo.extractinteger(IL.LcnCode) as Float ) ", True, 0, 200, False, False, 3600)
                    If DSTLocation IsNot Nothing Then
                        RstBatch = New DataView(DSTLocation)
                    Else
                        RstBatch = New DataView
                    End If

                    If RstBatch.Count > 0 Then
                        For Each row As DataRowView In RstBatch
                            NodeParent = New TreeNode
                            If Not IsDBNull(row("LcnID")) Then
                                NodeParent.Text = row("LcnCode").ToString() + " ● " + row("LcnName").ToString() + _
                                                  "(م:" + NullCheck(row("Stock"), 0).ToString() + "-" + row("CountUnit") + "-" + row("BatchNo").ToString + "-" + row("batchDsc") + "-" + row("strExpireDate") + "-" + row("GName") + ")"
                                NodeParent.Name = row("LcnID").ToString()
                                NodeParent.Tag = row("InvCode").ToString
                                NodeParent.ImageIndex = NullCheck(row("LcnType"), 0) + 2
                                NodeParent.ForeColor = Color.Blue
                                root.Nodes.Add(NodeParent)
                                GetChildNode(NodeParent, RstBatch, Convert.ToInt64(NullCheck(row("LcnID"), -1)), True)
                            End If
                        Next row
                    End If
            End Select
            '----------
            objTreeView.EndUpdate()
            ' Only the root is expanded; deeper levels stay collapsed until the user opens them.
            If objTreeView.Nodes.Count > 0 Then
                objTreeView.Nodes(0).Expand()
            End If
        End If
        ' Runs whether or not the tree was rebuilt, so the form always returns to an idle state.
        Me.Cursor = Cursors.Default
        CmdClose.Enabled = True
    End Sub
    ''' <summary>
    ''' Walks each collection backwards so that removing a node does not shift indexes still to be
    ''' visited. Children are trimmed first, so a parent that loses all its children becomes a leaf
    ''' and is judged on its own id. A leaf stays only when some row in l has its LcnID. In the
    ''' stock and batch modes a kept leaf also gets the quantity suffix. For example, A with
    ''' children B and C, and only C in l, keeps A and C and removes B.
    ''' </summary>
    Private Sub TrimTree(ByVal nodes As TreeNodeCollection, ByVal l As List(Of DataRow), TreeMode As enmTreeDataMode)
        For c = nodes.Count To 1 Step -1
            With nodes(c - 1)
                TrimTree(.Nodes, l, TreeMode)
                If .Nodes.Count = 0 AndAlso Not l.Any(Function(row) row("LcnID").Equals(.Name)) Then
                    nodes.Remove(nodes(c - 1))
                Else
                    If nodes(c - 1).Nodes.Count = 0 Then
                        Select Case TreeMode
                            Case enmTreeDataMode.OnlyStock
                                With nodes(c - 1)
                                    .Text = nodes(c - 1).Text + "(م:" + NullCheck(l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("Stock"), 0).ToString() + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("CountUnit") + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("GName") + ")"
                                End With
                            Case enmTreeDataMode.OnlyGoodBatch
                                With nodes(c - 1)
                                    .Text = nodes(c - 1).Text + "(م:" + NullCheck(l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("Stock"), 0).ToString() + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("CountUnit") + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("BatchNo").ToString + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("batchDsc") + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("strExpireDate") + "-" + l.First(Function(Row) Row("LcnID").Equals(nodes(c - 1).Name))("GName") + ")"
                                End With
                        End Select
                    End If

                End If
            End With
        Next c
    End Sub
    ''' <summary>
    ''' Climbs Parent links until it reaches a node with no parent and returns that node.
    ''' </summary>
    Private Function FindRootNode(ByVal treeNode As TreeNode) As TreeNode
        While treeNode.Parent IsNot Nothing
            treeNode = treeNode.Parent
        End While
        Return treeNode
    End Function
    ''' <summary>
    ''' Only Repop is passed through. The tree and mode always come from TreeView1 and _TreeMode.
    ''' </summary>
    Private Sub RemoveNodes(ByVal objTreeView As TreeView, ByVal Repop As Boolean, ByVal TreeMode As enmTreeDataMode, Optional ByVal ExpandAll As Boolean = True)
        PopulateTree(TreeView1, Repop, _TreeMode)
    End Sub
    ''' <summary>
    ''' Depth-first: the shared view is filtered to rows whose LcnPID equals parentid, one node is
    ''' added per row, and the function recurses with that row's LcnID. Type 1 is drawn dark green,
    ''' type 2 purple, and other types keep the default color.
    ''' </summary>
    Private Sub GetChildNode(ByVal ParrentNode As TreeNode, ByVal DataSource As DataView, ByVal parentid As Long, Optional ByVal ExpandAll As Boolean = True)
        Dim RowFilter As String = "LcnPID=" & parentid.ToString & ""
        DataSource.RowFilter = RowFilter

        If DataSource.Count > 0 Then
            For Each row As DataRowView In DataSource
                Dim ChildNode As TreeNode = New TreeNode
                ChildNode.Text = row("LcnCode").ToString() + " ● " + row("LcnName").ToString()
                ChildNode.Name = row("LcnID").ToString()
                ChildNode.Tag = row("InvCode").ToString
                ChildNode.ImageIndex = row("LcnType") + 2
                Select Case row("LcnType")
                    Case 1
                        ChildNode.ForeColor = Color.DarkGreen
                    Case 2
                        ChildNode.ForeColor = Color.Purple
                End Select
                ParrentNode.Nodes.Add(ChildNode)
                GetChildNode(ChildNode, DataSource, Convert.ToInt64(row("LcnID")), True)
            Next
        Else
        End If
    End Sub

    ''' <summary>
    ''' Checks whether a node named with _LcnID exists at or below n. A node that has children is
    ''' not compared itself, only its descendants; a leaf is compared directly.
    ''' </summary>
    Public Function FindNode(ByVal n As TreeNode) As Boolean
        If n.Nodes.Count = 0 Then
            If n.Name = _LcnID.ToString Then
                Return True
            Else
                Return False
            End If
        Else
            For Each node As TreeNode In n.Nodes
                If node.Name = _LcnID.ToString Then
                    Return True
                ElseIf FindNode(node) Then
                    Return True
                End If
            Next node
            Return False
        End If
    End Function

    ''' <summary>
    ''' Colors siblings alternately by even or odd index. When recursing into a child painted with
    ''' firstColor, the pair is swapped, so that child's index-0 child gets secondColor, which keeps
    ''' parent and first child in different colors.
    ''' </summary>
    Protected Sub ColorNodes(ByVal root As TreeNode, ByVal firstColor As Color, ByVal secondColor As Color)
        Dim myColor As Color

        'Choose the first color based on the index of the node
        root.ForeColor = If((root.Index Mod 2 = 0), firstColor, secondColor)

        'Loop all of the Child Nodes and recursively Process them
        For Each node As TreeNode In root.Nodes
            'Set the Color based on whether the index of the node is odd/even
            myColor = If((node.Index Mod 2 = 0), firstColor, secondColor)

            node.ForeColor = myColor

            'Call this routine recursively on all child nodes
            If node.Nodes.Count > 0 Then
                If myColor = firstColor Then
                    ColorNodes(node, secondColor, firstColor)
                Else
                    ColorNodes(node, firstColor, secondColor)
                End If
            End If
        Next
    End Sub
    Private Sub TreeView1_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterExpand
    End Sub

    ''' <summary>
    ''' Any button press on a node updates CurNode. A right click also sets the menu state and
    ''' pLcnType, the type that new or pasted children of this node receive. The root gives LcnZone;
    ''' any other node gives its Level plus one, so a Level 2 node gives 3. New is disabled at Level
    ''' 3, which caps the depth below the root.
    ''' </summary>
    Private Sub TreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseDown
        Dim ht As TreeViewHitTestInfo = TreeView1.HitTest(e.X, e.Y)

        If ht.Node Is Nothing Then
            Exit Sub
        End If
        CurNode = ht.Node
        If e.Button = MouseButtons.Right Then
            On Error Resume Next
            Err.Clear()
            If Err.Number = 0 Then
                If CurNode.Name = 0 Then
                    pop_Modify.Enabled = False
                    pop_del.Enabled = False
                    pLcnType = DevTools.LcnType.LcnZone
                Else
                    pop_Modify.Enabled = True
                    pop_del.Enabled = True
                    pLcnType = CurNode.Level + 1
                End If
                If CurNode.Level = 3 Then
                    pop_new.Enabled = False
                Else
                    pop_new.Enabled = True
                End If
                pop_gcat.Show(MousePosition)
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' With OK and a childless selected node, the text before the first "●", trimmed, goes into the
    ''' owner C1TextBox Value, and the LcnID goes into its Tag. For example, "A1 ● Rack(...)" yields
    ''' "A1". OwnerControl must be a C1TextBox for the casts to succeed.
    ''' </summary>
    Private Sub frmLocationTree_PostChanges(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PostChanges
        Dim Str_ As String = ""
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If Not (Me.TreeView1.SelectedNode Is Nothing) Then
                If Me.TreeView1.SelectedNode.LastNode Is Nothing Then
                    Str_ = Me.TreeView1.SelectedNode.Text.Split("●"c)(0).Trim()
                    CType(Me.OwnerControl, C1.Win.C1Input.C1TextBox).Tag = Me.TreeView1.SelectedNode.Name
                    CType(Me.OwnerControl, C1.Win.C1Input.C1TextBox).Value = Str_
                End If
            End If
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

#Region "Find"
    ''' <summary>
    ''' Nodes that matched the current search text, in tree order.
    ''' </summary>
    Private CurrentNodeMatches As New List(Of TreeNode)
    ''' <summary>
    ''' Index of the next match to select; it moves forward one step each time the same text is
    ''' searched again.
    ''' </summary>
    Private LastNodeIndex As Integer = 0
    ''' <summary>
    ''' A change in the text is detected by comparing with this value, and that triggers a new match
    ''' list.
    ''' </summary>
    Private LastSearchText As String = ""
    ''' <summary>
    ''' Each click steps to the next match of the text in txtfind.
    ''' </summary>
    Private Sub BtnFindClose_Click(sender As Object, e As EventArgs) Handles BtnFindClose.Click
        FindNodeAll(txtfind.Text)
    End Sub
    ''' <summary>
    ''' New text clears the matches and collects them again from the root. Repeating the same text
    ''' selects the next match. Once every match has been shown, further calls do nothing until the
    ''' text changes; with three matches, the fourth call selects nothing.
    ''' </summary>
    Public Sub FindNodeAll(ByVal StrF As String)
        Dim SearchText As String = StrF.Trim()
        If String.IsNullOrEmpty(SearchText) Then Exit Sub


        'if this is the first search of the text, populate the list of matching nodes
        If LastSearchText <> SearchText Then
            CurrentNodeMatches.Clear()
            LastSearchText = SearchText
            LastNodeIndex = 0
            If TreeView1.Nodes.Count > 0 Then
                SearchNodes(SearchText, TreeView1.Nodes(0))
            End If
        End If
        'If a match was found, select it
        If LastNodeIndex >= 0 AndAlso CurrentNodeMatches.Count > 0 AndAlso LastNodeIndex < CurrentNodeMatches.Count Then
            Dim SelectedNode As TreeNode = CurrentNodeMatches(LastNodeIndex)
            LastNodeIndex += 1
            TreeView1.SelectedNode = SelectedNode
            TreeView1.SelectedNode.Expand()
            TreeView1.Select()
        End If
    End Sub
    ''' <summary>
    ''' Visits StartNode and its following siblings through NextNode, recursing into each first
    ''' child, so matches are collected in pre-order. Matching is a case-insensitive substring test.
    ''' Text containing "+" is split into at most three parts, and all of them must occur. "rack+12"
    ''' needs both "rack" and "12"; "a+b+c+d" leaves "c+d" as the third part.
    ''' </summary>
    Private Sub SearchNodes(ByVal SearchText As String, ByVal StartNode As TreeNode)
        While Not StartNode Is Nothing
            'For exact searching
            If Not SearchText.Contains("+") Then
                If StartNode.Text.ToLower().Contains(SearchText.ToLower()) Then
                    CurrentNodeMatches.Add(StartNode)
                End If
            Else
                Dim sp As String() = SearchText.Split(CType("+", Char()), 3)
                If sp.Length = 0 Then
                    Exit Sub
                    'قدم اول
                ElseIf sp.Length = 1 Then
                    If StartNode.Text.ToLower().Contains(sp(0).ToLower()) Then
                        CurrentNodeMatches.Add(StartNode)
                    End If
                    'قدم سوم
                ElseIf sp.Length > 2 Then
                    If StartNode.Text.ToLower().Contains(sp(0).ToLower()) And StartNode.Text.ToLower().Contains(sp(1).ToLower()) And StartNode.Text.ToLower().Contains(sp(2).ToLower()) Then
                        CurrentNodeMatches.Add(StartNode)
                    End If
                    'قدم دوم
                ElseIf sp.Length > 1 Then
                    If StartNode.Text.ToLower().Contains(sp(0).ToLower()) And StartNode.Text.ToLower().Contains(sp(1).ToLower()) Then
                        CurrentNodeMatches.Add(StartNode)
                    End If
                End If
            End If
            ' The child count is used as a Boolean here, so any non-zero count means there are
            ' children to search.
            If StartNode.Nodes.Count Then
                SearchNodes(SearchText, StartNode.Nodes(0))
            End If
            StartNode = StartNode.NextNode
        End While
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the tree using the mode and filter values from the last outcall.
    ''' </summary>
    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        PopulateTree(TreeView1, True, _TreeMode)
    End Sub

End Class
