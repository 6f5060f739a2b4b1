' Small form: loading it passes the form to Tools.CFP, and the first button closes it.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class FrmDiskinf
	Inherits DevExpress.XtraEditors.XtraForm
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
	End Sub
	
	
	
	Private Sub FrmDiskinf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Runs once on each load, before either button can be clicked.
        Tools.CFP(Me)
	End Sub
End Class
