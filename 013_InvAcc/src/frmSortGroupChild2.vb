''' <summary>
''' Lets the user set the display order of the reports in one group. On load, fgList is filled from
''' Z_vuReportInGroup filtered by the shared Send_GroupId, with columns 1 to 4 locked and column 1
''' hidden. On OK, the order in column 5 of every row is first checked to be positive. Then each row
''' is written to Z_ReportInGroup.ReportOrder, keyed by the group in column 1 and the report in
''' column 3.
''' </summary>
Friend Class frmSortGroupChild2
	Inherits DevExpress.XtraEditors.XtraForm
    Dim UserAcR As JMPUB.Pub1.typAccess
    Public GroupId As Integer
    Dim colock(5) As Boolean

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
		Me.Close()
	End Sub
    Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Column 5 is the only editable column, because edits to columns 1 to 4 are cancelled
        ' here.
        If e.Col = 1 Or e.Col = 2 Or e.Col = 3 Or e.Col = 4 Then
            e.Cancel = True
        End If
    End Sub
    Private Sub frmSortGroupChild2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fgList.ColumnCollection(1).AllowEditing = False
        fgList.ColumnCollection(2).AllowEditing = False
        fgList.ColumnCollection(3).AllowEditing = False
        fgList.ColumnCollection(4).AllowEditing = False
        fgList.ColHidden(1) = True
        Dim strSql As String

        strSql = "Z_vuReportInGroup"
        JMPUB.Tools.ReportFGOLE(strSql, fgList, " Groupid = " & Val(JMPUB.Pub1.Send_GroupId), False, True, False, -1, 1, Nothing, "")

        Debug.Print(" systemid = " & CInt(JMPUB.Pub1.objConnect.SystemCode) & "  and  groupid  = " & Val(JMPUB.Pub1.Send_GroupId))

    End Sub
    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim i As Short
        Dim strsql As String

        ' Row 0 is the header, so a count of 1 means no data rows and nothing is updated.
        If fgList.Rows = 1 Then
            MsgBox("جدول خالي است ")
            Me.Close()
            Exit Sub
        End If
        ' Every order is checked before any update runs, so a blank or non-positive entry stops
        ' the save before any row is written.
        For i = 1 To fgList.Rows - 1

            If Val(fgList.TextMatrix(i, 5)) <= 0 Then
                Debug.Print(Val(fgList.TextMatrix(i, 5)))

                MsgBox(" ")
                Exit Sub
            End If

        Next i

        For i = 1 To fgList.Rows - 1
            ' Val turns every cell into a number before it is concatenated into the SQL.
            strsql = " Update  Z_ReportInGroup  set  ReportOrder = " & Val(fgList.TextMatrix(i, 5)) & " where  GroupId  =  " & Val(fgList.TextMatrix(i, 1)) & " and  reportid  = " & Val(fgList.TextMatrix(i, 3))
            Debug.Print(strsql)
            JMPUB.SQLLib.ExecuteX(strsql, False, 200, False, True, 0, Nothing)
        Next i


        MsgBox("عمليات با موفقيت انجام شد ")

    End Sub

End Class
