' Shows a tree of report groups and reports for the current system and opens a clicked report in a
' child window inside this form. On load, the top-level groups are read and addTreeNode fills each
' one recursively, so the whole tree is built before the form is shown. Node names carry the
' database keys: groups are "N" plus the group id, and reports are the parent group's name plus "
' R" plus the report id. MouseDown stores the clicked node in CurNode, and every popup-menu
' handler then parses its id from that node's name. The search box highlights matching tree nodes
' and keeps a list of report strings for its drop-down.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Collections
Imports CRAXDRT
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB.SQLLib
Imports JMPUB.Tools


#End Region

Public Class frmReports
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Consts"

    ''' <summary>
    ''' Tag values mark what a node holds. The expand, collapse and click handlers compare a node's
    ''' Tag against these strings to tell groups from reports.
    ''' </summary>
    Private Const GROUP_NODE_TAG As String = "groupNode"
    Private Const PROCESSED_GROUP_NODE_TAG As String = "processedGroupNode"
    Private Const REPORT_NODE_TAG As String = "reportNode"

#End Region

#Region "Vars"

    ''' <summary>
    ''' Set from the caller's class argument in showForm; any value other than 2 hides the cancel
    ''' toolbar item.
    ''' </summary>
    Dim pricingClass As Short
    Dim pricingMask As Short
    Dim unloadFlag As Boolean

#End Region

    Public idAutoDoc As Integer
    Private prjDetailFlag As Boolean

#Region "Consts"

    ''' <summary>
    ''' Image indexes into the tree's image list. A report node and a closed group both use image 0.
    ''' </summary>
    Private Const TREE_NODE_REPORT As Short = 0
    Private Const TREE_NODE_GROUP_OPEN As Short = 1
    Private Const TREE_NODE_GROUP_CLOSE As Short = 0

#End Region

#Region "Vars"

    ''' <summary>
    ''' The mouse button from the last MouseDown on the tree. NodeMouseClick reads it to decide
    ''' whether to open a report.
    ''' </summary>
    Private Last_Mouse_Click_Insert As System.Windows.Forms.MouseButtons
    ''' <summary>
    ''' The node under the last mouse press on the tree. Every popup-menu handler parses group or
    ''' report ids from this node's Name.
    ''' </summary>
    Public CurNode As TreeNode = New TreeNode
    Public GroupId As Integer
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Holds the drop-down strings built by FillCombo, in the form "name | id| system". FilterArray
    ''' reads from it, and nothing in this form clears it.
    ''' </summary>
    Dim StrCollect As ArrayList = New ArrayList

#End Region

#Region "Functions"

    ''' <summary>
    ''' Stores the class value before showing the form. For any class other than 2, the toolbar's
    ''' cancel item is hidden after Show.
    ''' </summary>
    Public Sub showForm(Optional ByRef pvarCallType As JMPUB.Pub1.CallTypeEnum = JMPUB.Pub1.CallTypeEnum.CT_NORMAL, Optional ByRef pFactClass As Short = 2)
        pricingClass = CShort(pFactClass)
        unloadFlag = False
        Me.Show()
        If pricingClass <> 2 Then
            tlbMain.Items("Tlbcancel").Visible = False
        End If
        If unloadFlag Then

            Me.Close()
            Exit Sub
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Ctrl with key code 72 (Keys.H) hides the docking tab, and key code 113 (F2) moves focus to
    ''' the search box.
    ''' </summary>
    Private Sub frmReports_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.KeyValue = 72 Then
            Me.C1DockingTab1.Hide()
        End If
        If e.KeyValue = 113 Then

            TLSearchrwep.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the tree: a root node named "root", then one child for each group with a null
    ''' parentId in this system, in GroupOrder order. Each child is filled by addTreeNode. Any error
    ''' shows its message and restores the cursor, leaving the tree as far as it got.
    ''' </summary>
    Public Sub frmReports_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo L0
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Text = "گزارشها سیستم " & JMPUB.Pub1.objConnect.systemName

        reportTree.Nodes.Add("root", "گزارشها", TREE_NODE_GROUP_CLOSE)
        reportTree.SelectedNode = reportTree.Nodes("root")
        reportTree.SelectedNode.Tag = GROUP_NODE_TAG

        Dim rs_AddNodes As DataTable
        Dim Msqll_AddNodes As String
        Msqll_AddNodes = "Z_ReportGroup"
        Dim add As String = "parentId is Null and systemId=" & JMPUB.Pub1.objConnect.SystemCode & " Order By GroupOrder "


        ' UseX is given the table name and a filter string whose trailing "Order By" clause sets
        ' the row order.
        rs_AddNodes = UseX(Msqll_AddNodes, add, Nothing, "", 0, 200, False, 3600)

        For Each r_addnodes As DataRow In rs_AddNodes.Rows
            ' The root is re-selected on each pass because the previous iteration moved the
            ' selection to the new group node.
            reportTree.SelectedNode = reportTree.Nodes.Find("root", True)(0)

            reportTree.SelectedNode.Nodes.Add("N" & r_addnodes("GroupId"), r_addnodes("Name"), TREE_NODE_GROUP_CLOSE)
            ' Find searches every level for the key just added, so the new group becomes the
            ' selected node before it is tagged and filled.
            reportTree.SelectedNode = reportTree.Nodes.Find("N" & r_addnodes("GroupId"), True)(0)
            reportTree.SelectedNode.Tag = GROUP_NODE_TAG
            addTreeNode(reportTree.SelectedNode)
        Next r_addnodes
        reportTree.SelectedNode = reportTree.Nodes.Find("root", True)(0)
        reportTree.SelectedNode.Expand()
        reportTree.SelectedNode.ImageIndex = 1
        rs_AddNodes.Dispose()
        ' Fills the primary screen, except that the height is reduced by the
        ' VB6.PixelsToTwipsY(1.7) conversion.
        Me.Height = CInt(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - VB6.PixelsToTwipsY(1.7))
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Top
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Left
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox(Err.Description)
        Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    Private Sub pop_temp_Click()

    End Sub

    Private Sub reportTree_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles reportTree.AfterCollapse
        If e.Node.Tag = GROUP_NODE_TAG Then
            e.Node.SelectedImageIndex = TREE_NODE_GROUP_CLOSE
        End If
    End Sub

    Private Sub reportTree_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles reportTree.AfterExpand
        If e.Node.Tag = GROUP_NODE_TAG Then
            e.Node.SelectedImageIndex = TREE_NODE_GROUP_OPEN
        End If
    End Sub

    ''' <summary>
    ''' Runs before NodeMouseClick, which relies on the button recorded here. A press on empty space
    ''' still updates the button but leaves CurNode Nothing and shows no menu.
    ''' </summary>
    Private Sub reportTree_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles reportTree.MouseDown
        CurNode = reportTree.HitTest(eventArgs.X, eventArgs.Y).Node
        Last_Mouse_Click_Insert = eventArgs.Button
        If CurNode Is Nothing Then
            Exit Sub
        End If
        reportTree.SelectedNode = CurNode
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            On Error Resume Next
            Err.Clear()
            If Err.Number = 0 Then

                ' Binary compare looks for uppercase "R". Report nodes contain " R", while "root"
                ' and "N"-keyed group names do not, so groups and the root get the group menu.
                ' Both menus appear only for developers.
                If InStr(1, CurNode.Name, "R", CompareMethod.Binary) > 0 Then
                    If JMPUB.Pub1.objConnect.DeveloperFlag = True Then
                        RT_pop_reportTree.Show(MousePosition)
                    End If
                Else
                    If JMPUB.Pub1.objConnect.DeveloperFlag = True Then
                        RTG_pop_deptree.Show(MousePosition)
                    End If

                End If
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Opens a report only on a left click of a node tagged as a report. The text after the first
    ''' "R" in the node name is converted to the report id, e.g. "N12 R34" gives 34. The node's full
    ''' path and text are passed along.
    ''' </summary>
    Private Sub reportTree_NodeMouseClick(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles reportTree.NodeMouseClick

        On Error GoTo L0
        If Last_Mouse_Click_Insert = System.Windows.Forms.MouseButtons.Left Then
            If eventArgs.Node.Tag = REPORT_NODE_TAG Then

                Cursor = System.Windows.Forms.Cursors.WaitCursor

                ' Image 6 marks the report node as opened once it is selected.
                eventArgs.Node.SelectedImageIndex = 6

                Dim frm As frmReportGenerator = New frmReportGenerator
                frm.LookAndFeel.SkinName = "Caramel"
                frm.LookAndFeel.UseDefaultLookAndFeel = True
                frm.MdiParent = Me
                ' Auto-hiding of the docking tab is switched off while the child form is created
                ' and switched back on afterwards.
                C1DockingTab1.AutoHiding = False
                frm.outcall(CType(Mid(eventArgs.Node.Name, InStr(eventArgs.Node.Name, "R") + 1), Integer), False, eventArgs.Node.FullPath, Nothing, "", True, eventArgs.Node.Text, False)


                C1CommandDock1.FloatHide = C1.Win.C1Command.FloatHide.Always
                frm.Focus()

                C1DockingTab1.AutoHiding = True
                Cursor = System.Windows.Forms.Cursors.Default

            End If
        End If
        Exit Sub

L0:
        MsgBox(Err.Description)


    End Sub

    ''' <summary>
    ''' Adds children to a group node whose name is "N" plus its group id. Subgroups come first,
    ''' each filled by a recursive call, so the tree is built depth-first. The group's reports
    ''' follow. An error shows its message and stops filling this node, but the caller carries on.
    ''' </summary>
    Private Sub addTreeNode(ByVal parentNode As System.Windows.Forms.TreeNode)

        On Error GoTo L0


        Dim rs_reportGroup As DataTable
        Dim rs_ReportsInGroup As DataTable
        Dim Msqll_AddNodes As String
        Dim Add As String
        Msqll_AddNodes = "Z_ReportGroup"
        Add = "parentId = " & Mid(parentNode.Name, 2) & " and systemId=" & JMPUB.Pub1.objConnect.SystemCode & " Order By GroupOrder,GroupId "

        rs_reportGroup = UseX(Msqll_AddNodes, Add, Nothing, "", 0, 200, False, 3600)

        Dim report_Status As Short

        ' Developers see every report linked to the group. Other users see only reports with a
        ' Z_UserAccess row for this system and user type where IsRead is 1. That row's OpCode must
        ' equal the report id plus 9000000.
        If JMPUB.Pub1.objConnect.DeveloperFlag Then
            Dim mSql As String = "select  a.reportId,a.[status],a.reportName from Z_Report a join Z_ReportInGroup b on a.reportId = b.reportId join Z_reportGroup c on b.groupId = c.groupId where c.groupId=" & Mid(parentNode.Name, 2)
            ' The "ReportOrder" argument is passed to SelectX along with the query.
            rs_ReportsInGroup = SelectX(mSql, Nothing, "ReportOrder", True, 0, 200, False, False, 3600)
        Else
            Dim mSql As String = "select a.reportId,a.[status],a.reportName from Z_Report a join Z_ReportInGroup b on a.reportId = b.reportId join Z_reportGroup c on b.groupId = c.groupId join Z_UserAccess d on (9000000 + a.reportId) = d.OpCode " &
                                " where c.groupId =" & Mid(parentNode.Name, 2) & " And d.SysCode =" & JMPUB.Pub1.objConnect.SystemCode & " AND d.UserTypeCode=" & JMPUB.Pub1.objConnect.UserTypeCode &
                                " And d.IsRead =1 "


            rs_ReportsInGroup = SelectX(mSql, Nothing, "ReportOrder", True, 0, 200, False, False, 3600)

        End If

        ' LastNode is the node just added, which is how the new node gets tagged and recursed into
        ' without a Find.
        For Each r_addnode As DataRow In rs_reportGroup.Rows
            parentNode.Nodes.Add("N" & r_addnode("GroupId"), r_addnode("Name"), TREE_NODE_GROUP_CLOSE)

            parentNode.LastNode.Tag = GROUP_NODE_TAG

            addTreeNode(parentNode.LastNode)
        Next r_addnode
        rs_reportGroup.Dispose()

        For Each r_addnodes As DataRow In rs_ReportsInGroup.Rows
            report_Status = 0
            report_Status = CShort(r_addnodes("Status"))
            ' The node key embeds the parent group, e.g. group node "N12" with report 34 gives
            ' "N12 R34". The image index comes from the report's Status column, and the text is
            ' the name, two spaces, then the id.
            parentNode.Nodes.Add(parentNode.Name & " R" & r_addnodes("ReportID"), r_addnodes("reportName") & "  " & r_addnodes("ReportID"), report_Status)
            parentNode.LastNode.Tag = REPORT_NODE_TAG
        Next r_addnodes
        rs_ReportsInGroup.Dispose()

        Exit Sub

L0:


        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' One handler serves all ten toolbar buttons and switches on the clicked item's Name. "Exit"
    ''' closes the form; "add" jumps to the label below, which opens the add dialog for the current
    ''' group.
    ''' </summary>
    Private Sub tlbMain_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _tlbMain_Button1.Click, _
        _tlbMain_Button2.Click, _tlbMain_Button3.Click, _tlbMain_Button4.Click, _tlbMain_Button5.Click, _tlbMain_Button6.Click, _tlbMain_Button7.Click, _
        _tlbMain_Button8.Click, _tlbMain_Button9.Click, _tlbMain_Button10.Click

        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        Select Case Button.Name
            Case "Exit"
                Me.Close()
            Case "add"


                GoTo L0
            Case "change"


        End Select
        Exit Sub

L0:
        ' Errors are ignored here, so the dialog still opens even if the current node name does
        ' not convert to a group id.
        On Error Resume Next
        Dim fGroupAdd As New addform
        fGroupAdd.GroupId = CType(Mid(CurNode.Name, 2), Integer)
        fGroupAdd.ShowDialog()
    End Sub

    ''' <summary>
    ''' After removing the node, a parent left with no children gets image 0 and is collapsed. A
    ''' node with no parent raises an error, which is shown as a message.
    ''' </summary>
    Public Sub removeGroup(ByVal node As System.Windows.Forms.TreeNode)

        On Error GoTo L0
        Dim parentNode As System.Windows.Forms.TreeNode
        parentNode = node.Parent
        reportTree.Nodes.Remove(node)
        If parentNode.GetNodeCount(False) = 0 Then
            parentNode.ImageIndex = TREE_NODE_REPORT
            parentNode.Collapse(True)
        End If
        Exit Sub

L0:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' The parent is looked up by key at any depth. If no node has that key, indexing the empty
    ''' result raises an error, which is shown as a message.
    ''' </summary>
    Public Sub addNewGroup(ByVal parentNodeKey As String, ByVal GroupId As Integer, ByVal groupname As String)

        On Error GoTo L0
        reportTree.SelectedNode = reportTree.Nodes.Find(parentNodeKey, True)(0)
        reportTree.SelectedNode.Nodes.Add("N" & GroupId, groupname, TREE_NODE_GROUP_CLOSE)
        reportTree.SelectedNode.Tag = GROUP_NODE_TAG
        reportTree.SelectedNode.EnsureVisible()
        Exit Sub

L0:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Needs menu access 900 for the current user and system. The report id is taken after the
    ''' first "R" and must be numeric. Its digits then fill the design form: digits 2 and 3 give the
    ''' system, e.g. "5071" gives 7. The first digit picks the cmbIndiv index: 1 gives 1, 5 gives 0
    ''' and 9 gives 2. Any other first digit leaves the index unchanged.
    ''' </summary>
    Private Sub RT_reportDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RT_reportDesign.Click
        Dim strId As String
        If JMPUB.Tools.MenuAccess(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 900) = True Then

            strId = Mid(CurNode.Name, InStr(CurNode.Name, "R") + 1)
            If Not IsNumeric(strId) Then
                Exit Sub
            End If
            Dim frmDesign As New InvAcc.frmReportDesign
            Dim sys_code As Short
            sys_code = CType(Val(Mid(strId, 2, 2)), Short)
            frmDesign.cmbsystem.SelectedValue = sys_code
            Select Case CType(Val(Mid(strId, 1, 1)), Short)

                Case 1

                    frmDesign.cmbIndiv.SelectedIndex = 1
                Case 5
                    frmDesign.cmbIndiv.SelectedIndex = 0
                Case 9
                    frmDesign.cmbIndiv.SelectedIndex = 2

            End Select

            frmDesign.ReportID.Text = strId
            Dim rsReportName As DataTable
            ' Rows(0) assumes the report exists. The description is copied only when it is not
            ' DBNull.
            Dim Cmd As String = "Select Description from Z_Report where ReportId = " & strId
            rsReportName = SelectX(Cmd, Nothing, "", True, 0, 200, False, False, 3600)
            If Not IsDBNull(rsReportName.Rows(0)("Description")) Then
                frmDesign.txtDesc.Text = rsReportName.Rows(0)("Description")
            End If

            frmDesign.GetData()

            frmDesign.Show(Me)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only the group–report link is deleted; the report row stays. For node "N12 R34", dropping
    ''' the "N" gives "12 R34". The text after "R" gives report 34, and the trimmed text before "R"
    ''' gives group 12.
    ''' </summary>
    Private Sub RT_reportDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RT_reportDelete.Click
        Dim ReportId As String = Mid(CurNode.Name, 2)
        Dim reportId1 As String = ReportId
        Dim reportId2 As String = ReportId


        reportId1 = Mid(reportId1, InStr(1, reportId1, "R"), Len(reportId1) - InStr(1, reportId1, "R") + 1)
        reportId1 = Mid(reportId1, 2, Len(reportId1) - InStr(1, reportId1, "R"))
        reportId2 = Trim(Mid(reportId2, 1, InStr(1, reportId2, "R") - 1))


        If (JMPUB.Pub1.objConnect.DeveloperFlag = False) Then

            MsgBox("تنها مدير سيستم مجاز به حذف است.")
        Else
            Dim intAnswer As Short = MsgBox("ايا مطمئن به حذف گزارش  از گروه جاري هستيد؟", MsgBoxStyle.YesNo, "اخطار")
            If intAnswer = MsgBoxResult.Yes Then
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim Edel As String = "delete from z_ReportInGroup  where reportid = " & Val(reportId1) & " and Groupid = " & Val(reportId2)
                ExecuteX(Edel, False, 200, False, True, 0, Nothing)
                ' The node is removed without checking ExecuteX's result.
                reportTree.SelectedNode.Remove()
                Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(" حذف انجام شد")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Does the same as a left click on a report node but from the popup menu, passing an empty
    ''' title. All errors are ignored.
    ''' </summary>
    Private Sub RT_reportexecute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RT_reportexecute.Click
        On Error Resume Next

        Dim frm As New frmReportGenerator
        frm.LookAndFeel.SkinName = "Caramel"
        C1DockingTab1.CanAutoHide = False
        frm.MdiParent = Me
        Me.C1CommandDock1.FloatHide = C1.Win.C1Command.FloatHide.Always
        frm.outcall(CType(Mid(CurNode.Name, InStr(CurNode.Name, "R") + 1), Integer), False, CurNode.FullPath, Nothing, "", True, "", False)

        frm.Focus()
        C1DockingTab1.CanAutoHide = True
    End Sub

    ''' <summary>
    ''' The root maps to parent id -1, and any other group to the number after its leading "N". A
    ''' group is added to the tree only if the dialog's name box is non-blank afterwards. It goes
    ''' under the root when Check1 is ticked, otherwise under the current node.
    ''' </summary>
    Private Sub RTG_pop_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTG_pop_new.Click

        Dim parentId As Integer
        Dim frmNewGroup As frmNewgroup
        If CurNode.Name = "root" Then
            parentId = -1
        Else
            parentId = CType(Val(Mid(CurNode.Name, 2)), Integer)
        End If
        frmNewGroup = New frmNewgroup
        frmNewGroup.outcall(CurNode.Name, parentId)
        If Not Trim(frmNewGroup.groupname.Text) = "" Then

            addNewGroup(If(frmNewGroup.Check1.Checked, "root", CurNode.Name), frmNewGroup.id, frmNewGroup.groupname.Text)

        End If
        frmNewGroup.Dispose()
    End Sub

    Private Sub RTG_GroupDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTG_GroupDelete.Click

        On Error GoTo L0
        If JMPUB.Pub1.objConnect.DeveloperFlag = False Then

            MsgBox("تنها مدير سيستم مجاز به حذف است.")
            Exit Sub
        End If

        ' Only a Yes answer continues; No and Cancel both leave the group in place.
        If MsgBox("ايا مطمئن به حذف گروه هستيد؟", MsgBoxStyle.YesNoCancel, "اخطار") <> MsgBoxResult.Yes Then Exit Sub

        Dim retVal As Integer
        retVal = ExecuteX("delete from z_reportGroup where groupId = " & Mid(CurNode.Name, 2), False, 200, False, True, 0, Nothing)
        ' The tree node is removed only when ExecuteX returns a value of zero or more.
        If retVal >= 0 Then
            removeGroup(CurNode)
        End If
        Exit Sub

L0:
        MsgBox(Err.Description)

    End Sub

    Private Sub pushGroupInGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pushGroupInGroup.Click

        Dim frmPsh As frmPushGinGroup
        frmPsh = New frmPushGinGroup
        ' The text after the leading "N" is assigned to GroupId and converted implicitly.
        frmPsh.GroupId = Mid(CurNode.Name, 2)
        frmPsh.ShowDialog()

    End Sub

    Private Sub RTG_AddReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTG_AddReport.Click

        Dim frm As addform = New addform
        frm.GroupId = Mid(CurNode.Name, 2)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Needs menu access 900. Both branches take the name after its first character, so a report
    ''' node such as "N12 R34" gives "12 R34". That is not numeric and the handler exits, as it also
    ''' does for "root". Only group nodes open the design form, with system and group preselected.
    ''' </summary>
    Private Sub RTG_newReportInGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTG_newReportInGroup.Click
        Dim COde As String
        Dim groupid As Integer

        If JMPUB.Tools.MenuAccess(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 900) = True Then

            If InStr(CurNode.Name, "R") = 0 Then
                COde = Mid(CurNode.Name, 2)
            Else
                COde = Mid(CurNode.Name, 2)
            End If

            If Not IsNumeric(COde) Then Exit Sub
            Dim frmDesign As New InvAcc.frmReportDesign
            groupid = CType(Val(COde), Integer)
            frmDesign.cmbsystem.SelectedValue = JMPUB.Pub1.objConnect.SystemCode
            frmDesign.group.SelectedValue = COde
            frmDesign.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub RTG_pop_Modify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTG_pop_Modify.Click
        mjlReports.RTG_pop_Modify()
        ' After the modify routine runs, the group's name is read back with a parameterized query
        ' so the tree text matches the database.
        Dim t As DataTable = DevTools.ParamSelect("select name from z_reportgroup where groupid = @p0", Nothing, CInt(Val(Mid(CurNode.Name, 2))))
        If t.Rows.Count > 0 Then CurNode.Text = t.Rows(0)("name")
    End Sub

    Private Sub sortGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sortGroup.Click

        Dim frmsort As frmSortGroup

        frmsort = New frmSortGroup
        frmsort.GroupId = Mid(CurNode.Name, 2)
        frmsort.Show()

    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.ArrangeIcons)
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click


    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusBar1.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        reportTree.Visible = Not reportTree.Visible
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

    End Sub
    ''' <summary>
    ''' Walks every node depth-first. Each node is colored blue if its trimmed text contains the
    ''' search string, and plain otherwise. The raw and ConvertArabicToFarsi forms are compared in
    ''' all four pairings. Every match becomes the selected node in turn, so the last match in the
    ''' walk stays selected. A blank search resets every node's color.
    ''' </summary>
    Private Sub FindInTreeView(ByVal tncoll As TreeNodeCollection, ByVal strNode As String)
        For Each tn As TreeNode In tncoll
            If Trim(strNode) <> "" And (ConvertArabicToFarsi(Trim(tn.Text)).Contains(ConvertArabicToFarsi(strNode)) Or Trim(tn.Text).Contains(strNode) Or Trim(tn.Text).Contains(ConvertArabicToFarsi(strNode)) Or ConvertArabicToFarsi(Trim(tn.Text)).Contains(strNode)) Then
                tn.ForeColor = Blue
                tn.TreeView.SelectedNode = tn
            Else
                tn.ForeColor = SystemColors.WindowText
            End If

            'self reference loop which finds the nodes.
            FindInTreeView(tn.Nodes, strNode)
        Next
    End Sub

    ''' <summary>
    ''' F2 loads every report with its system description, appends the entries to StrCollect and
    ''' opens the drop-down. Enter replaces the list with the entries containing the typed text. In
    ''' both cases the typed text is saved first and restored, because changing DataSource replaces
    ''' the box's text.
    ''' </summary>
    Private Sub TLSearchrwep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TLSearchrwep.KeyDown
        Dim FA As String
        If e.KeyCode = Keys.F2 Then
            Dim rs As DataTable
            Dim Msql As String = "SELECT DISTINCT  R.reportName , R.reportId,  S.SysDesc  FROM dbo.Z_ReportSys RepSys INNER JOIN dbo.Z_Report R ON R.reportId = RepSys.reportId " +
                                 "INNER JOIN dbo.Z_Systems S ON RepSys.systemId = S.SysCode  ORDER BY R.reportName"
            rs = SelectX(Msql, Nothing, "", True, 0, 200, False, False, 3600)
            If rs.Rows.Count > 0 Then
                FA = Me.TLSearchrwep.Text
                FillCombo(rs)
                Me.TLSearchrwep.ComboBox.DataSource = Me.StrCollect
                Me.TLSearchrwep.Text = FA
                ' The box is widened to the form width less 450 so the long entries fit.
                TLSearchrwep.Width = Me.Width - 450
                TLSearchrwep.DroppedDown = True

            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Enter Then
            Me.TLSearchrwep.ComboBox.DataSource = Nothing
            If Me.StrCollect.Count > 0 Then
                FA = Me.TLSearchrwep.Text
                Me.TLSearchrwep.ComboBox.DataSource = FilterArray(Me.StrCollect, ConvertArabicToFarsi(Me.TLSearchrwep.Text))
                Me.TLSearchrwep.Text = FA
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs on each edit made by typing. While text is present the docking tab cannot auto-hide.
    ''' The first tab is selected and the tree highlighting is redone for the trimmed text.
    ''' </summary>
    Private Sub TLSearchrwep_TextChanged(sender As Object, e As EventArgs) Handles TLSearchrwep.TextUpdate
        Dim strNode As String
        strNode = Me.TLSearchrwep.Text
        If Trim(strNode) <> "" Then
            Me.C1DockingTab1.CanAutoHide = False
        Else
            Me.C1DockingTab1.CanAutoHide = True
            Me.TLSearchrwep.Focus()
        End If
        C1DockingTab1.SelectedIndex = 0
        FindInTreeView(reportTree.Nodes, Trim(strNode))

    End Sub
    ''' <summary>
    ''' Returns the entries that contain the search text either as typed or after
    ''' ConvertArabicToFarsi, keeping the input order. An empty search string matches every entry.
    ''' </summary>
    Private Function FilterArray(ByVal InputArray As ArrayList, ByVal StrFind As String) As ArrayList
        Dim FilterArr As ArrayList = New ArrayList
        For Each item As String In InputArray
            If item.Contains(StrFind) Or item.Contains(ConvertArabicToFarsi(StrFind)) Then
                FilterArr.Add(item)
            End If

        Next

        Return FilterArr
    End Function
    ''' <summary>
    ''' Appends one entry per row, e.g. name "Sales", id 34 and system "Inv" give "Sales | 34| Inv".
    ''' </summary>
    Public Sub FillCombo(ByVal RS As DataTable)
        For Each RSRows As DataRow In RS.Rows

            StrCollect.Add(RSRows("reportName") + " " + "|" + " " + RSRows("reportId").ToString + "|" + " " + RSRows("SysDesc").ToString)

        Next

    End Sub

End Class
