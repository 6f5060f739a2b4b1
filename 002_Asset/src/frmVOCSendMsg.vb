' Collects a message type and text from the user and inserts them into vocMessage with the current
' user code and SystemID. On load, the message-type list is filled from the vocMsgType data.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.UseData

Friend Class frmVOCSendMsg
	Inherits DevExpress.XtraEditors.XtraForm


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        On Error GoTo L0
        Dim q_str As String
        ' Single quotes in the message text are doubled so the text stays one SQL string literal.
        q_str = "Insert into vocMessage " _
                  & "(ownerID , SystemID , msgDesc , MsgType) " _
                  & " Values (" & MyUserCode & " , " & SystemID & " , '" & Replace(msgDesc.Text, "'", "''") & "' , " & msgType.SelectedValue & " ) "
        ' The form stays open unless ExecuteX returns 0.
        If ExecuteX(q_str, False, 200, False, True, 0, Nothing) = 0 Then
            Me.Close()
        End If

        Exit Sub
L0:
        ' Any error while building or running the insert lands here and leaves the form open.
        Msg(".خطا در ثبت پيام", MsgBoxStyle.OkOnly)

    End Sub


    Private Sub frmVOCSendMsg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim dt As DataTable
        CFP(Me)

        dt = UseX("vocMsgType", "", Nothing, "", 0, 200, False, 3600)

        msgType.DataSource = dt

    End Sub
End Class
