' Provides a modal dialog for adding or editing one row of A_detailGroup, a tree of groups shown
' in the open frmdetailGroup form. The caller passes a tree node and a mode through outcall. Mode
' 2 creates a child of that node and mode 3 edits the node's own row. Load sets a one-time flag so
' that Activated fills the fields only once. OK checks the input, writes the row with SQL and then
' updates the caller's tree.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Tools
Partial Friend Class frmdetailGroupItem
    Inherits DevExpress.XtraEditors.XtraForm
    Public groupCode_ As Short
    ''' <summary>
    ''' The node's Name holds a prefix character followed by the groupId, so "R15" stands for
    ''' groupId 15; "R0" stands for the root, which has no row.
    ''' </summary>
    Public currentNode As TreeNode
    ''' <summary>
    ''' A value of 2 inserts a new child and 3 updates the node's own row; any other value makes OK
    ''' save nothing.
    ''' </summary>
    Public state As Short
    Private first As Boolean
    ''' <summary>
    ''' Both fields must be set before ShowDialog, because the Activated and OK handlers read them
    ''' while the dialog is open.
    ''' </summary>
    Public Sub outcall(ByVal cNode As TreeNode, ByVal S As Short)
        currentNode = cNode
        state = S
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns True only when the code is non-empty and passes IsNormal, and, in mode 2 only, when
    ''' no existing row already has this code.
    ''' </summary>
    Public Function groupCode_Valid() As Boolean
        Dim rowA As DataView
        Dim S As String
        groupCode_Valid = False
        If Len(groupCode.Text) = 0 Then
            S = "كد را وارد كنيد"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            Exit Function
        End If
        If Not IsNormal(groupCode.Text) Then
            S = "كد بايستي يك عدد صحيح بزرگتر از صفر باشد"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            Exit Function
        End If
        If state = 2 Then
            'check for duplicate code
            rowA = New DataView(SQLLib.UseX("A_detailGroup", "groupCode=" & groupCode.Text))
            If rowA.Count > 0 Then
                S = "اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد"
                Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        groupCode_Valid = True
    End Function
    Private Sub frmdetailGroupItem_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        Dim Row As DataView
        ' Activated fires again each time the dialog regains focus, so the flag keeps user edits
        ' from being overwritten.
        If first Then
            first = False
            Select Case state
                Case 2 'New
                    groupCode.Text = ""
                    groupName.Text = ""
                    txtParent.Text = Trim(currentNode.Text)
                Case 3 'Edit
                    ' In edit mode Row(0) must exist, because an empty view would throw here.
                    Row = New DataView(SQLLib.UseX("A_detailGroup", "groupId=" & Mid(currentNode.Name, 2)))
                    groupName.Text = CStr(Row(0).Item("groupName"))
                    groupCode.Text = CStr(Row(0).Item("groupCode"))
            End Select
        End If
    End Sub

    Private Sub frmdetailGroupItem_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        ' The key code is passed on to MoveHandle; the Shift value is not used.
        MoveHandle(CShort(KeyCode))
    End Sub

    Private Sub frmdetailGroupItem_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        first = True
        Tools.CntFrm(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdOk.Click
        Dim S As String
        Dim Row As DataView
        Dim f As frmdetailGroup
        If Len(Trim(groupCode.Text)) = 0 Then
            S = "كد وارد نشده"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            groupCode.Focus()
            Exit Sub
        End If
        If Not IsNormal(Trim(groupCode.Text)) Then
            S = "كد بايستي يك عدد صحيح بزرگتر از صفر باشد"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            groupCode.Focus()
            Exit Sub
        End If
        If Len(groupName.Text) = 0 Then
            S = "شرح وارد نشده"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            groupName.Focus()
            Exit Sub
        End If
        'Find parent row
        Row = New DataView(SQLLib.UseX("A_detailGroup", "groupId=" & Mid(currentNode.Name, 2)))
        If Row.Count <> 0 Then
            Row.Sort = "groupId"
        End If
        ' Only the root may lack a row. Otherwise OK stays disabled until the dialog is reopened.
        If Row.Count = 0 And currentNode.Name <> "R0" Then
            S = "Internal Error, Parent record not found "
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            cmdOk.Enabled = False
            Exit Sub
        End If
        'check for duplicate code
        Row = New DataView(SQLLib.UseX("A_detailGroup", "groupCode=" & CStr(CLng(Trim(groupCode.Text))) & IIf(state = 3, " AND groupId<>" & Mid(currentNode.Name, 2), "")))
        If Row.Count > 0 Then
            S = "اين كد قبلا تعريف شده است.كد ديگري را انتخاب كنيد"
            Message.Msg(S, Global.Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            groupCode.Focus()
            Exit Sub
        End If
        f = CType(Application.OpenForms.Item("frmdetailGroup"), frmdetailGroup)

        Select Case state
            Case 2 'new
                ' Quotes in the name are doubled for the SQL literal. A child of "R0" gets a NULL
                ' parentId.
                S = "INSERT INTO A_detailGroup (groupCode,groupName,parentId) VALUES (" & CStr(CLng(Trim(groupCode.Text))) & ",'" & Replace(Trim(groupName.Text), "'", "''") & "'," & IIf(currentNode.Name = "R0", "NULL", Mid(currentNode.Name, 2)) & ")"
                SQLLib.ExecuteX(S)
                ' The caller's tree is rebuilt under the parent node so that the new row appears.
                f.Add_Tree(currentNode.Name)
            Case 3 'Edit
                S = "UPDATE A_detailGroup SET groupCode=" & CStr(CLng(Trim(groupCode.Text))) & ",groupName='" & Replace(groupName.Text, "'", "''") & "' WHERE groupId=" & Mid(currentNode.Name, 2)
                SQLLib.ExecuteX(S)
                ' The node label is written as name, a space, then the code, exactly as typed.
                currentNode.Text = groupName.Text & " " & groupCode.Text
                f.TreeView1.Refresh()
        End Select
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
