' Handles the type-number box: keystrokes pass through PrgKeyPress in numOnly mode, and on
' validation the typed text selects the matching dcmTypeNo entry before the click handler runs.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports JMPUB.mduRS
Imports JMPUB.Tools

Partial Public Class frmGoodInOut
    Inherits XtraForm

    Private Sub txtTypeNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTypeNo.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

    End Sub

    Private Sub txtTypeNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeNo.KeyPress

        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        PrgKeyPress(KeyAscii, KeyMode.numOnly)

        eventArgs.KeyChar = ChrW(KeyAscii)

        ' When KeyAscii comes back as 0, Handled keeps the key out of the box.
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    Private Sub txtTypeNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTypeNo.Leave

    End Sub

    Private Sub txtTypeNo_Validating(ByVal eventSender As System.Object, ByVal eventArgs As CancelEventArgs) Handles txtTypeNo.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        dcmTypeNo.SelectedValue = Trim(txtTypeNo.Text)

        ' Text matching no list value is blanked.
        If dcmTypeNo.SelectedIndex = -1 Then txtTypeNo.Text = ""

        ' Runs the click handler even after blanking, so the form follows the result.
        dcmTypeNo_Click(dcmTypeNo, New System.EventArgs())

        ' Cancel is returned unchanged, so this handler never holds focus.
        eventArgs.Cancel = Cancel
    End Sub

End Class
