' Lists the child report groups of the parent id held in the shared Send_ParentId and lets the
' user edit and save their sort order. Load fills fgList from a view filtered by system code and
' that parent id. Column 1 holds the group id and column 3 the order. Show sets Send_ParentId from
' the selected row and opens another instance of this form, which reloads for that group's
' children. OK checks every order before writing any.
Option Strict Off
Option Explicit On

Imports JMPUB
Imports JMPUB.Pub1
Friend Class frmSortGroupChild
    Dim UserAcR As typAccess
    Public GroupId As Integer
    Dim colock(5) As Boolean
    Private Sub cmdShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShow.Click

        If fgList.Row < 1 Then Exit Sub
        ' This must be set before Show, because the new form's Load reads Send_ParentId to build
        ' its filter.
        Send_ParentId = Val(fgList.TextMatrix(fgList.Row, 1))
        Dim frm As New InvAcc.frmSortGroupChild
        If fgList.Row <> 0 Then
            frm.Show()
        End If

    End Sub
    Private Sub cmdShow_Rep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShow_Rep.Click

        If fgList.Row < 1 Then Exit Sub
        Send_GroupId = Val(fgList.TextMatrix(fgList.Row, 1))
        Dim frm As New InvAcc.frmSortGroupChild2
        If fgList.Row <> 0 Then
            frm.Show()
        End If

    End Sub
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()

    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Columns 1 and 2 are locked, so only the order column can be edited. OK also uses column
        ' 1 as the update key.
        If e.Col = 1 Or e.Col = 2 Then

            e.Cancel = True
        End If
    End Sub

    Private Sub fgList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgList.MouseDown

    End Sub

    Private Sub frmSortGroupChild_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        colock(1) = True
        colock(2) = True

        ReportFGOLE( _
           "z_vwReportInGroupSortChild", _
           fgList, " systemid = " & objConnect.SystemCode & "  and  parentid  = " & Val(Send_ParentId), False, True, False, -1, 1, Nothing, "")
        Debug.Print(" systemid = " & objConnect.SystemCode & "  and  groupid  = " & Val(Send_ParentId))
    End Sub
    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim x, LngAns As Short
        Dim s As String
        ' A Rows value of 1 means only the header row is present.
        If fgList.Rows = 1 Then
            MsgBox("جدول خالي  است ")
            Me.Close()
            Return
        End If
        ' This pass finishes before any update runs. A zero, negative or non-numeric order (Val
        ' gives 0) aborts with nothing saved.
        For x = 1 To fgList.Rows - 1
            If Val(fgList.TextMatrix(x, 3)) <= 0 Then
                Debug.Print(Val(fgList.TextMatrix(x, 3)))
                MsgBox("")
                Exit Sub
            End If
        Next

        For x = 1 To fgList.Rows - 1
            s = " Update  z_reportGroup  set  Grouporder = " & Val(fgList.TextMatrix(x, 3)) & " where  groupid  =  " & Val(fgList.TextMatrix(x, 1)) & " and  systemid  = " & objConnect.SystemCode
            Debug.Print(s)
            ExecuteX(s, False, 200, False, True, 0, Nothing)
        Next

        MsgBox("عمليات با موفقيت انجام شد ")

    End Sub

End Class
