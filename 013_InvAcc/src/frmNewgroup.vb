' Dialog that adds a named group row to z_reportgroup, tagged with the current system code. A
' caller uses outcall to pass the parent's node key and group id, and outcall shows the form
' modally. OK takes the next id as the current maximum groupid plus one. The row is a child of the
' passed group when that id is positive and Check1 is unchecked; otherwise it is top-level with a
' null parentid. The new id stays in the public field id after the dialog closes.
Imports JMPUB
Imports JMPUB.Pub1
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Friend Class frmNewgroup

    Dim CurNode As TreeNode
    ''' <summary>
    ''' Set only by outcall. A value of zero or less means no parent.
    ''' </summary>
    Dim parentGroupId As Integer
    Dim parentNodeKey As String
    ''' <summary>
    ''' After OK, holds the groupid that was just computed, for the caller to read once ShowDialog
    ''' returns.
    ''' </summary>
    Public id As Integer

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        ' Exit leaves the name box empty, whereas OK closes with the entered name still in it.
        groupname.Text = ""
        Me.Close()
    End Sub


    Private Sub frmNewgroup_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.LostFocus

    End Sub

    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim BigDs As DataTable
        Dim Sql As String

        On Error GoTo MyErrHandler


        ' A blank or whitespace-only name inserts nothing, but the form still closes.
        If Trim(Me.groupname.Text) <> "" Then

            ' Unchecked means the parent may be used; a checked box always creates a top-level
            ' group.
            If Me.Check1.CheckState = 0 Then
                ' isnull makes an empty table yield 0, so the first group gets id 1. If the
                ' maximum is 7, the new id is 8.
                Sql = " select isnull(max(groupid),0)as maxid from z_reportgroup  "
                BigDs = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
                id = BigDs.Rows(0).Item("MaxID") + 1

                If parentGroupId > 0 Then
                    Sql = "INSERT INTO z_reportgroup (groupid,parentid,name,systemid) " & _
                      " VALUES (" & (id) & "," & parentGroupId & ",'" & Replace(Me.groupname.Text, "'", "''") & "'," & _
                      objConnect.SystemCode & ")"
                    Call SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
                Else
                    Sql = "INSERT INTO z_reportgroup (groupid,parentid,name,systemid) " & _
                      " VALUES (" & (id) & "," & "null" & ",'" & Replace(Me.groupname.Text, "'", "''") & "'," & _
                      objConnect.SystemCode & ")"
                    Call SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
                End If


            Else
                Sql = " select isnull(max(groupid),0)as maxid from z_reportgroup  "
                BigDs = SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
                id = BigDs.Rows(0).Item("MaxID") + 1

                Sql = "INSERT INTO z_reportgroup (groupid,parentid,name,systemid) " & _
                 " VALUES (" & (id) & "," & "null" & ",'" & Replace(Me.groupname.Text, "'", "''") & "'," & _
                 objConnect.SystemCode & ")"
                Call SQLLib.ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            End If

        End If
        Me.Close()
        Exit Sub
' On error the message is shown and Me.Close is skipped, so the dialog stays open.
MyErrHandler:
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Blocks until the dialog closes, so the caller can read id right afterwards.
    ''' </summary>
    Public Sub outcall(ByVal nodeKey As String, ByVal GroupId As Integer)

        Me.parentGroupId = GroupId
        Me.parentNodeKey = nodeKey
        Me.ShowDialog()
    End Sub

End Class
