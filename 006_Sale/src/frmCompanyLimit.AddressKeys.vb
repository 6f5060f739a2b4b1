' Handles keyboard and focus events for the telephone and address fields. Key-down in either field
' passes its key code to JMPUB.Tools.MoveHandle. Entering the address field selects its text, and
' any keypress there enables the save button.
Partial Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Tel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Tel.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub Address_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.Enter
        ' Selecting all lets the first typed character replace the whole existing address.
        Address.SelectAll()
    End Sub
    Private Sub Address_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Address.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Save is enabled on every keypress, even one that leaves the text unchanged.
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        ' A character code of 0 is marked handled, so it is never inserted.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Address_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Address.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
End Class
