''' <summary>
''' Lists report groups for the current system code in a FlexGrid, loaded from
''' z_vwReportInGroupSort. Column 1 holds the group id, and column 3 holds the order the user edits.
''' OK checks every row's order first, then writes each row's order to z_reportGroup with one UPDATE
''' per row. The two show buttons put the selected row's id into a shared JMPUB.Pub1 field and then
''' open a child dialog modally.
''' </summary>
Friend Class frmSortGroup
    Inherits DevExpress.XtraEditors.XtraForm
    Private UserAcR As JMPUB.Pub1.typAccess

    Public GroupId As Integer
    Public ParentId As Integer
    Private colock(5) As Boolean

    Private Sub cmdShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShow.Click
        ' Row 0 is the header, so a value below 1 means no data row is selected.
        If Me.fgList.Row < 1 Then
            Exit Sub
        End If
        ' The shared field is set before ShowDialog, so it already holds the selected id while the
        ' child dialog is open.
        JMPUB.Pub1.Send_ParentId = Val(Me.fgList.get_TextMatrix(Me.fgList.Row, 1))
        With New frmSortGroupChild
            .ShowDialog()
        End With

    End Sub

    Private Sub cmdShowReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowReport.Click
        If Me.fgList.Row < 1 Then
            Exit Sub
        End If
        JMPUB.Pub1.Send_GroupId = Val(Me.fgList.get_TextMatrix(Me.fgList.Row, 1))
        With New frmSortGroupChild2
            .ShowDialog()
        End With
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Columns 1 and 2 are locked, which keeps the id used in the WHERE clause from being
        ' edited.
        If e.Col = 1 Or e.Col = 2 Then
            e.Cancel = True
        End If

    End Sub

    Private Sub frmSortGroup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
        colock(1) = True
        colock(2) = True
        JMPUB.Tools.ReportFGOLE("z_vwReportInGroupSort", Me.fgList, " systemid = " & JMPUB.Pub1.objConnect.SystemCode)
    End Sub

    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim i As Int16
        Dim iRecordsAffected As Int32
        Dim _strSql As String
        ' This first pass checks all rows before any update runs, so a single bad order aborts the
        ' whole save. Val turns non-numeric text such as "abc" into 0, which also fails the check.
        For i = 1 To Me.fgList.Rows - 1
            If Val(Me.fgList.get_TextMatrix(i, 3)) <= 0 Then
                Debug.Print(Val(Me.fgList.get_TextMatrix(i, 3)))
                MsgBox("")
                Exit Sub
            End If
        Next

        For i = 1 To Me.fgList.Rows - 1
            ' For example, a row with id 7 and order 3 produces "set Grouporder = 3 where groupid
            ' = 7", scoped to the current system code.
            _strSql = " Update  z_reportGroup " & " set  Grouporder = " & Val(Me.fgList.get_TextMatrix(i, 3)) & " where  groupid  =  " & Val(Me.fgList.get_TextMatrix(i, 1)) & " and  systemid  = " & JMPUB.Pub1.objConnect.SystemCode
            Debug.Print((_strSql))
            iRecordsAffected = JMPUB.SQLLib.ExecuteX(_strSql, False, 200, False)
        Next
        MsgBox("عمليات با موفقيت انجام شد ")
    End Sub


End Class
