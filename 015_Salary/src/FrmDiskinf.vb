' Small form that passes itself to Tools.CFP when it loads and closes itself when Command1 is
' clicked.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class FrmDiskinf

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
    End Sub

    Private Sub FrmDiskinf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Tools.CFP(Me)

    End Sub
End Class
