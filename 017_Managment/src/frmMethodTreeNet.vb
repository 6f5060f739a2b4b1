' Shows the Method table as a tree and lets the user browse and edit it. Each node's key is "R"
' followed by the row's GId, and the root is "R0". Child rows are loaded only when a node is first
' clicked, and two arrays indexed by GId record which nodes are loaded and how deep each one sits.
' The right-click menu runs add, modify, delete, copy, cut and paste against the table, and each
' action is gated by the rights read in Load. Every action works on CurNode, which is set by the
' mouse-down handler before the menu opens.
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Message
Imports JMPUB.Tools
Imports JMPUB.UserAccess

Friend Class frmMethodTreeNet
    Inherits DevExpress.XtraEditors.XtraForm

    Public Check_ As Short 'اين متغير مشخص مي كند كه منوي فراخوان مربوط به كدامين فرم مي باشد 
    Public pCatType As Short
    Private X As Short
    ''' <summary>
    ''' The node under the last mouse-down. Every popup action reads its GId from this node's key.
    ''' </summary>
    Dim CurNode As TreeNode
    Dim ClipNode As TreeNode
    Dim PasteToNode As TreeNode
    Dim IsClip As Boolean
    ''' <summary>
    ''' A copy of the copied row, fetched when Copy is chosen, so paste inserts the values as they
    ''' were at that moment.
    ''' </summary>
    Dim RecordClip As DataTable
    ''' <summary>
    ''' Indexed directly by GId, so both arrays cover ids 0 through 10000. NodeFlag(n) is True once
    ''' the children of node "Rn" have been loaded.
    ''' </summary>
    Dim Depth(10000) As Short
    Dim NodeFlag(10000) As Boolean
    ''' <summary>
    ''' Either "Copy" or "Cut". It tells gpop_paste whether to insert a new row or to re-parent the
    ''' existing one.
    ''' </summary>
    Dim Operation As String


    Dim UserAcR As typAccess
    Dim FormMustBeUnload As Boolean
    Private _theSettings As MainFormSettings

    ''' <summary>
    ''' pCatType must be set before Show, because Show raises Load, and InitTree uses pCatType to
    ''' pick the root caption. The form is then sized to its parent form's client area, and
    ''' Me.ParentForm is used directly. After that, the root's children are loaded and the tree is
    ''' expanded.
    ''' </summary>
    Sub outcall(ByRef pCatType_ As Short, Optional ByVal Owner As Form = Nothing)
        pCatType = pCatType_
        If IsNothing(Owner) Then
            Me.Show()
        Else
            Me.Show()
        End If
        Me.Size = Me.ParentForm.ClientSize
        Me.Top = Me.ParentForm.ClientRectangle.Y
        Me.Left = Me.ParentForm.ClientRectangle.X
        Add_Tree("R0")
        TreeView1.ExpandAll()
    End Sub

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim mRst As DataTable
        ' Nothing selected, or the root selected, brings up the reselect message. For a real node,
        ' the row is fetched by the GId taken from its key.
        If CurNode IsNot Nothing AndAlso CurNode.Name <> "R0" Then
            mRst = UseX("Method", "GId=" & Mid(CurNode.Name, 2))
            If pCatType = 1 Then
                If WhichOpenForm = 1 Then
                End If
                ' Only when pCatType is 1 and WhichOpenForm is 2 is the choice passed on: the
                ' row's GCode and GId go into Dsc_Srch.
                If WhichOpenForm = 2 Then
                    'ضروري
                    Dsc_Srch.fvpCode = mRst.Rows(0).Item("GCode")
                    Dsc_Srch.fvpDesc = mRst.Rows(0).Item("GId")
                End If
            Else
            End If
            Me.Close()
        Else
            MsgBox("گروه مورد نظرتان را مجددا انتخاب كنيد")
            Exit Sub
        End If
    End Sub


    Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub frmMethodTreeNet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' When Load finds no menu access, it only sets this flag, and the form is closed here at
        ' the first activation.
        If FormMustBeUnload Then
            Me.Close()
        Else
            TreeView1.Refresh()
        End If
    End Sub

    Sub frmMethodTreeNet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FormMustBeUnload = False
        If Not MenuAccess(CType(MyUserCode, Short), objConnect.SystemCode, CType(Me.Tag, Integer)) Then
            FormMustBeUnload = True
        End If
        Me.UserAcR = AccessRight(CType(MyUserCode, Short), objConnect.SystemCode, CType(Me.Tag, Integer))
        _theSettings = New MainFormSettings
        Me.Size = _theSettings.Size
        Me.Location = _theSettings.Location
        InitTree()
    End Sub

    ''' <summary>
    ''' Loads the rows whose parent is ParentKey's GId, ordered by GCode, under that node. For
    ''' example, "R12" gives Mid = "12", so NodeFlag(12) becomes True and a child with GId 15 gets
    ''' Depth(15) = Depth(12) + 1. The root uses "PGId is Null" instead of a parent id.
    ''' </summary>
    Public Sub Add_Tree(ByVal ParentKey As String)
        ' Any failing step, such as a missing node or a bad index, is skipped and the loop goes
        ' on.
        On Error Resume Next
        Dim ImageIndex As Short
        NodeFlag(CType(Mid(ParentKey, 2), Integer)) = True
        If ParentKey = "R0" Then
            Depth(CType(Mid(ParentKey, 2), Integer)) = 1
            Dim DtRd As New DataTableReader(UseX("Method", " PGId is Null ", , " GCode "))
            While DtRd.Read
                ' The image index is 2 for a method row. Otherwise Modal 0 to 3 maps to images 3
                ' to 6, and any other value maps to 2.
                If DtRd.Item("IsMethod") Then
                    ImageIndex = 2
                Else
                    Select Case DtRd.Item("Modal")
                        Case 0 : ImageIndex = 3
                        Case 1 : ImageIndex = 4
                        Case 2 : ImageIndex = 5
                        Case 3 : ImageIndex = 6
                        Case Else : ImageIndex = 2
                    End Select
                End If
                Depth(DtRd.Item("GId")) = Depth(CType(Mid(ParentKey, 2), Integer)) + 1
                ' Find searches the whole tree for the parent key, and the first match becomes
                ' SelectedNode so that the child can be added under it.
                Me.TreeView1.SelectedNode = TreeView1.Nodes.Find(ParentKey, True)(0)
                Me.TreeView1.SelectedNode.Nodes.Add("R" & DtRd.Item("GId"), DtRd.Item("GName") & " " & DtRd.Item("GCode"), ImageIndex)
            End While
        Else
            Dim DtRd As New DataTableReader(UseX("Method", "PGId=" & Mid(ParentKey, 2), , " GCode "))
            While DtRd.Read
                If DtRd.Item("IsMethod") Then
                    ImageIndex = 2
                Else
                    Select Case DtRd.Item("Modal")
                        Case 0 : ImageIndex = 3
                        Case 1 : ImageIndex = 4
                        Case 2 : ImageIndex = 5
                        Case 3 : ImageIndex = 6
                        Case Else : ImageIndex = 2
                    End Select
                End If
                Depth(DtRd.Item("GId")) = Depth(CType(Mid(ParentKey, 2), Integer)) + 1
                Me.TreeView1.SelectedNode = TreeView1.Nodes.Find(ParentKey, True)(0)
                ' Children whose key is already present are skipped. This lets paste call Add_Tree
                ' again on a node that is already loaded without creating duplicates.
                If TreeView1.SelectedNode.Nodes.IndexOfKey("R" & DtRd.Item("GId")) < 0 Then
                    TreeView1.SelectedNode.Nodes.Add("R" & DtRd.Item("GId"), Trim(DtRd.Item("GName")) & " " & DtRd.Item("GCode"), IIf(Depth(DtRd.Item("GId")) > 9, ImageIndex, ImageIndex))
                End If
            End While
        End If
    End Sub
    Private Sub frmMethodTreeNet_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        If Not RecordClip Is Nothing Then RecordClip.Dispose()
        ' The size and location are stored only when the window is not minimized, but the settings
        ' are saved in every case.
        If Me.WindowState <> FormWindowState.Minimized Then
            _theSettings.Size = Me.Size
            _theSettings.Location = Me.Location
        End If
        _theSettings.Save()

    End Sub

    ''' <summary>
    ''' Copy only records the node and snapshots its row. Nothing changes in the database until
    ''' paste.
    ''' </summary>
    Public Sub gpop_copy()
        If Not Me.UserAcR.IsWrite Then Msg(".اجازه کپي نداريد", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Question) : Exit Sub
        If CurNode.Name = "R0" Then
            MsgBox("کپی ریشه امکان پذیر نیست.") : Exit Sub
        End If
        IsClip = True
        ClipNode = CurNode
        RecordClip = UseX("Method", "GId=" & Mid(ClipNode.Name, 2))
        Operation = "Copy"

    End Sub

    ''' <summary>
    ''' Cut stores only the node. Paste later re-parents the same row rather than copying it.
    ''' </summary>
    Public Sub gpop_cut()
        If Not Me.UserAcR.IsWrite Then Msg(".اجازه برش نداريد", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Question) : Exit Sub
        If CurNode.Name = "R0" Then
            MsgBox("برش ریشه امکان پذیر نیست.", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Question) : Exit Sub
        End If
        IsClip = True
        ClipNode = CurNode
        Operation = "Cut"
    End Sub

    Public Sub gpop_del()
        Dim X_, SSQL As String
        Dim Y As Integer
        If Not Me.UserAcR.IsDel Then Msg(".اجازه حذف نداريد", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Question) : Exit Sub
        X_ = "آيا براي حذف مطمئن هستيد؟(توجه: واحدهاي زير شاخه حذف خواهند شد)"
        Y = Msg(X_, MsgBoxStyle.YesNo)
        If Y = MsgBoxResult.Yes Then
            ' Deletes the node's row and then the rows whose PGId equals it, which are its direct
            ' children. After that, the node is removed from the tree and its loaded flag is
            ' cleared.
            SSQL = "DELETE FROM Method WHERE GId=" & Mid(CurNode.Name, 2)
            ExecuteX(SSQL, , , , True)
            SSQL = "DELETE FROM Method WHERE PGId=" & Mid(CurNode.Name, 2)
            ExecuteX(SSQL, , , , True)
            Me.TreeView1.Nodes.Remove(CurNode)
            NodeFlag(CType(Mid(CurNode.Name, 2), Integer)) = False
        End If
    End Sub

    Public Sub gpop_Modify()
        If Not Me.UserAcR.IsMod Then
            MsgBox("اجازه اصلاح نداريد")
            Exit Sub
        End If
        If CurNode.Name = "R0" Then
            MsgBox("اصلاح ریشه امکان پذیر نیست.") : Exit Sub
        Else
            With New frmMethodEdit
                ' Opens the editor in modify mode with this node's GId, the node itself and this
                ' form.
                .outcall(Mid(CurNode.Name, 2), JMPUB.Pub1.enmScreenState.MODIFY, CurNode, Me)
            End With
        End If
    End Sub

    Public Sub gpop_new()
        If Not Me.UserAcR.IsWrite Then
            MsgBox("اجازه نوشتن نداريد")
            Exit Sub
        Else
            With New frmMethodEdit
                ' Opens the editor in add mode with the current node's GId as the parent. On the
                ' root this is "0".
                .outcall(Mid(CurNode.Name, 2), JMPUB.Pub1.enmScreenState.ADD, CurNode, Me)
            End With
        End If
    End Sub

    Public Sub gpop_paste()
        Dim tmpRS As DataTable
        Dim CheckStr As String
        Dim RetVal, rsCount As Integer
        Dim SSQL As String
        Dim ErrTrap As Short
        IsClip = False
        If Not Me.UserAcR.IsWrite Then CheckStr = ".اجازه چسباندن نداريد" : Msg(CheckStr, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight) : Exit Sub
        ' A cut sets the clipped row's PGId to the target's GId, or to NULL when the target is the
        ' root. The clipped node is then removed from the tree.
        If Operation = "Cut" Then
            If CurNode.Name = "R0" Then
                SSQL = "UPDATE Method SET PGId=NULL  WHERE GId=" & Mid(ClipNode.Name, 2)
                rsCount = ExecuteX(SSQL, , , , True, ErrTrap)
                If rsCount < 0 Then GoTo Sub_Err_Paste
            Else
                SSQL = "UPDATE Method SET PGId=" & Mid(CurNode.Name, 2) & " WHERE GId=" & Mid(ClipNode.Name, 2)
                rsCount = ExecuteX(SSQL, , , , True, ErrTrap)
                If rsCount < 0 Then GoTo Sub_Err_Paste
            End If
            TreeView1.Nodes.Remove(ClipNode)
        Else
            tmpRS = UseX("Method", "GId=" & Mid(CurNode.Name, 2))
            If CurNode.Name = "R0" Then
                CheckStr = RecordClip.Rows(0).Item("GCode") & ",'" & RecordClip.Rows(0).Item("GName") & "',NULL," & Str(pCatType) & ")"
                ' A copy inserts a new row with the clipped GCode and GName and the target as its
                ' parent. Single quotes in GName are doubled so the SQL string literal stays
                ' intact.
                SSQL = "INSERT INTO Method (GCode,GName,PGId) VALUES (" & RecordClip.Rows(0).Item("GCode") & ",'" & Replace(RecordClip.Rows(0).Item("GName").ToString(), "'", "''") & "',NULL" & ")"
                rsCount = ExecuteX(SSQL, , , , True, ErrTrap)
                If rsCount < 0 Then GoTo Sub_Err_Paste
            Else
                SSQL = "INSERT INTO Method (GCode,GName,PGId) VALUES (" & RecordClip.Rows(0).Item("GCode") & ",'" & Replace(RecordClip.Rows(0).Item("GName").ToString(), "'", "''") & "'," & tmpRS.Rows(0).Item("GId") & ")"
                RetVal = ExecuteX(SSQL, , , , True, ErrTrap)
                If RetVal < 0 Then GoTo Sub_Err_Paste
            End If
            tmpRS.Dispose()
            RecordClip.Dispose()
        End If
        ' The source's loaded flag is cleared, and the target's children are reloaded so that the
        ' pasted row appears under it.
        NodeFlag(CType(Mid(ClipNode.Name, 2), Integer)) = False
        Add_Tree(CurNode.Name)
        Exit Sub

' Any negative result from ExecuteX jumps here. The error is checked as an ADO error and then as a
' VB error, and falls back to a generic message. Query errors are then shown and the cursor is
' reset.
Sub_Err_Paste:
        If CheckAdoErr(Err, ErrTrap) = False Then
            If CheckVBErr(ErrTrap) = False Then
                PushErr("CmdSave: Unknown Error! ", ErrTrap)
            End If
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown

        'Return the node at the current mouse pointer location
        Dim curloc As TreeViewHitTestInfo = TreeView1.HitTest(e.X, e.Y)

        If curloc.Node Is Nothing Then Exit Sub
        ' CurNode is set for both buttons, so the popup actions always act on the node that was
        ' right-clicked.
        CurNode = curloc.Node
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            On Error Resume Next
            Err.Clear()
            If Err.Number = 0 Then
                pop_gcat.Show(System.Windows.Forms.Control.MousePosition)

            End If
        Else
            ' A left click on a node whose children are not loaded yet loads them once.
            If NodeFlag(CType(Mid(CurNode.Name, 2), Integer)) = False Then
                Add_Tree(CurNode.Name)
            End If
        End If
    End Sub

    Private Sub InitTree()
        Dim I As Short
        IsClip = False
        ' Clears the loaded flag for every GId and adds the root "R0". Its caption depends on
        ' pCatType: 1, 2, or anything else.
        For I = 0 To 10000
            NodeFlag(I) = False
        Next I
        TreeView1.Nodes.Add("R0", IIf(pCatType = 1, "روشهاي سيستم", IIf(pCatType = 2, "ساختاراموال", "ساختارخدمات")), 11)
        Depth(0) = 1
    End Sub

    Private Sub pop_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_new.Click
        gpop_new()
    End Sub
    Private Sub pop_Modify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_Modify.Click
        gpop_Modify()
    End Sub

    Private Sub pop_del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pop_del.Click
        gpop_del()
    End Sub

    Private Sub Pop_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pop_Copy.Click
        gpop_copy()
    End Sub

    Private Sub Pop_Paste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pop_Paste.Click
        gpop_paste()
    End Sub

    Private Sub Pop_Cut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pop_Cut.Click
        gpop_cut()
    End Sub

    Private Sub Pop_ExpandAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pop_ExpandAll.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub Pop_CollapsedAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pop_CollapsedAll.Click
        TreeView1.CollapseAll()
    End Sub
End Class
