' Menu actions for the report tree on the open frmReports form. Every routine looks that form up
' by name in Application.OpenForms and reads its CurNode.Name. It either drops the first character
' to get a group id, or splits at the first "R" to get the group id before it and the report id
' after it. Each routine then opens a dialog preloaded with those ids, or runs a delete through
' SQLLib.ExecuteX, treating a negative return as failure. Deletes need DeveloperFlag plus a
' confirmation, and designing or adding reports needs Tools.MenuAccess with code 900.
Option Strict Off
Option Explicit On
Imports JMPUB

Module mjlReports
    Sub RTG_AddReport()
        Dim addgroup As New addform
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        ' The node name without its first character must be numeric, otherwise CInt throws here
        ' and no dialog opens.
        addgroup.GroupId = CInt(Mid(af.CurNode.Name, 2))
        addgroup.ShowDialog()
    End Sub


    Sub RTG_SortGroup()
        Dim addgroup As New frmSortGroup
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        addgroup.GroupId = CInt(Mid(af.CurNode.Name, 2))
        ' Opened modeless, unlike the other group dialogs, so this routine returns while the sort
        ' form stays open.
        addgroup.Show()
    End Sub

    Sub RTG_PushGroupInGroup()
        Dim addgroup As New frmPushGinGroup
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        addgroup.GroupId = CInt(Mid(af.CurNode.Name, 2))
        addgroup.ShowDialog()
    End Sub

    Sub RTG_pop_Modify()
        ' Errors are skipped, so if the id is not numeric GroupId stays unset and the rename
        ' dialog still opens.
        On Error Resume Next
        Dim addgroup As New frmrenameG
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        addgroup.GroupId = CInt(Mid(af.CurNode.Name, 2))
        addgroup.ShowDialog()
    End Sub
    Sub RTG_GroupDelete()
        Dim sql As String
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        On Error GoTo err_Renamed

        If objConnect.DeveloperFlag = False Then
            MsgBox("تنها مدير سيستم مجاز به حذف است.")
            Exit Sub
        End If

        If MsgBox("ايا مطمئن به حذف گروه هستيد؟", MsgBoxStyle.YesNoCancel, "اخطار") <> MsgBoxResult.Yes Then Exit Sub

        ' Val turns a non-numeric id into 0 instead of raising an error. The tree node is removed
        ' only after ExecuteX returns zero or more, and any raised error jumps to the handler that
        ' shows its message.
        sql = "delete from z_reportGroup where groupId = " & Val(Mid(af.CurNode.Name, 2))
        Dim lngRetVal As Integer
        lngRetVal = SQLLib.ExecuteX(sql, False, 200, False, True, 0, Nothing)
        If lngRetVal < 0 Then Exit Sub

        af.removeGroup(af.CurNode)
        Exit Sub

err_Renamed:
        MsgBox(Err.Description)
    End Sub
    Sub RTG_newReportInGroup()
        Dim groupId As String
        Dim intGroupId As Integer
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")

        If Not Tools.MenuAccess(CShort(MyUserCode), objConnect.SystemCode, 900) Then Exit Sub
        If InStr(af.CurNode.Name, "R") = 0 Then
            groupId = Mid(af.CurNode.Name, 2)
        Else
            groupId = Mid(af.CurNode.Name, 2)
        End If
        ' Only a numeric group id opens the designer, preset to the current system and to that
        ' group.
        If IsNumeric(groupId) Then
            Dim ReportD As New frmReportDesign
            intGroupId = Val(groupId)
            ReportD.cmbsystem.SelectedValue = objConnect.SystemCode
            ReportD.group.SelectedValue = groupId

            ReportD.ShowDialog()
        End If
    End Sub


    Public Sub RT_reportDelete()
        Dim sql As String
        Dim reportId As String
        Dim reportId2 As String
        Dim groupId As String

        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")

        reportId = Mid(af.CurNode.Name, 2)
        reportId2 = reportId
        groupId = reportId
        ' Trace for a node named X12R5034: reportId is 12R5034, reportId2 becomes R5034 and then
        ' 5034, and groupId is 12.
        reportId2 = Mid(reportId2, InStr(1, reportId2, "R"), Len(reportId2) - InStr(1, reportId2, "R") + 1)
        reportId2 = Mid(reportId2, 2, Len(reportId2) - InStr(1, reportId2, "R"))
        groupId = Trim(Mid(groupId, 1, InStr(1, groupId, "R") - 1))

        If objConnect.DeveloperFlag = False Then
            MsgBox("تنها مدير سيستم مجاز به حذف است.")
            Exit Sub
        End If
        Dim msg As Short
        msg = CShort(MsgBox("ايا مطمئن به حذف گزارش  از گروه جاري هستيد؟", MsgBoxStyle.YesNo, "اخطار"))
        ' No only shows the tree form again. Yes deletes just this report's link to the group,
        ' then clears the tree and reruns frmReports_Load to rebuild it. The cursor is reset on
        ' both failure and success.
        If msg = MsgBoxResult.No Then
            af.Show()
        End If
        If msg = MsgBoxResult.Yes Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            sql = "delete from z_ReportInGroup  where reportid = " & Val(reportId2) & " and Groupid = " & Val(groupId)
            Dim lngRetVal As Integer

            lngRetVal = SQLLib.ExecuteX(sql, False, 200, False, True, 0, Nothing)
            If lngRetVal < 0 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            af.reportTree.Nodes.Clear()
            af.frmReports_Load(Nothing, New System.EventArgs())
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(" حذف انجام شد")
        End If
    End Sub


    Sub RTG_pop_new()
        Dim parentcode As Integer
        Dim defaultCode As Integer
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")


        ' The root node has no numeric id, so -1 is passed as its parent code.
        If af.CurNode.Name = "root" Then
            parentcode = -1
        Else
            parentcode = CInt(Val(Mid(af.CurNode.Name, 2)))
        End If

        Dim addgroup As New frmNewgroup
        addgroup.outcall(af.CurNode.Name, parentcode)
    End Sub
    Public Sub RT_reportDesign()
        Dim reportId As String
        Dim L_iSystem As Short
        Dim Myrs As DataTable
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        If Tools.MenuAccess(CShort(MyUserCode), objConnect.SystemCode, 900) = False Then Exit Sub
        ' The report id is everything after the first R. Its first digit picks cmbIndiv (1 gives
        ' index 1, 5 gives 0, 9 gives 2, anything else leaves it unchanged), and digits two and
        ' three give the system code. For example, 5034 gives index 0 and system 3.
        reportId = Mid(af.CurNode.Name, InStr(af.CurNode.Name, "R") + 1)

        If IsNumeric(reportId) Then
            Dim ReportD As New frmReportDesign
            L_iSystem = CShort(Val(Mid(reportId, 2, 2)))
            ReportD.cmbsystem.SelectedValue = L_iSystem
            Select Case CShort(Val(Microsoft.VisualBasic.Left(reportId, 1)))
                Case 1
                    ReportD.cmbIndiv.SelectedIndex = 1
                Case 5
                    ReportD.cmbIndiv.SelectedIndex = 0
                Case 9
                    ReportD.cmbIndiv.SelectedIndex = 2
            End Select
            ReportD.ReportID.Text = reportId
            Dim SQL As String
            SQL = "Select Description from Z_Report where ReportId = " & reportId
            ' Rows(0) needs at least one row for this id. A null description leaves the text box
            ' unchanged.
            Myrs = SQLLib.SelectX(SQL, Nothing, "", True, 0, 200, False, False, 3600)
            If Not IsDBNull(Myrs.Rows(0).Item("Description")) Then ReportD.txtDesc.Text = CStr(Myrs.Rows(0).Item("Description"))

            ReportD.GetData()

            ReportD.ShowDialog()
        End If
    End Sub
    Public Sub RT_reportexecute()
        ' Errors are skipped, so a missing form or a non-numeric id makes the ReportG.outcall
        ' statement be skipped without any message.
        On Error Resume Next
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")

        Dim ReportG As New frmReportGenerator

        ReportG.outcall(CInt(Mid(af.CurNode.Name, InStr(af.CurNode.Name, "R") + 1)), False, af.CurNode.FullPath, Nothing, "", True, "", False)
    End Sub
End Module
