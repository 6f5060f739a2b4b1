' Shows a message dialog whose caller sets MsgInput1 (button style) and MsgInput2 (text) before it
' loads. Load picks the visible buttons from the style and fills the text, and each button stores
' its MsgBoxResult in MsgOutput before closing the form.
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress


Friend Class frmMsg
    Inherits DevExpress.XtraEditors.XtraForm
    Public MsgInput1 As MsgBoxStyle
    Public MsgInput2 As String
    Dim MsgOutput As Integer

    Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
        MsgOutput = MsgBoxResult.No
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        MsgOutput = MsgBoxResult.Ok
        Me.Close()
    End Sub

    Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
        MsgOutput = MsgBoxResult.Yes
        Me.Close()
    End Sub

    Private Sub frmMsg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        JMPUB.Tools.CFP(Me)

        ' Only YesNo and OkCancel change the buttons; any other style leaves Ok, Yes and No all
        ' visible.
        Select Case MsgInput1
            Case MsgBoxStyle.YesNo
                cmdOk.Visible = False
            Case MsgBoxStyle.OkCancel
                cmdNo.Visible = False
                cmdYes.Visible = False
        End Select

        Text1.Text = MsgInput2

    End Sub

    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
        ' Focus moves off the message text onto Ok when it shows, else onto No, so the text box
        ' never keeps focus.
        If cmdOk.Visible = True Then
            cmdOk.Focus()
        Else
            cmdNo.Focus()
        End If
    End Sub
End Class
