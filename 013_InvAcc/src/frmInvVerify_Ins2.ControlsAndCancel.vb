' Declares the event-bound controls of a verification form: labels, limit and difference text
' boxes, filter, post and cancel buttons, and check boxes. Two handlers are defined here: key
' presses on the show-all check box go through the shared key routine, and the cancel button
' closes the form.
Imports C1.Win.C1FlexGrid
Imports C1.Framework
Imports System.Data.SqlClient
Imports JMPUB.Tools

Partial Friend Class frmInvVerify_Ins2
	Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents TxtLimit As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents TxtA1Diff As System.Windows.Forms.TextBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents TxtA3Diff As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents TxtA2Diff As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents chkShowAll As System.Windows.Forms.CheckBox
	Public WithEvents cmdPost As System.Windows.Forms.Button
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents ChkGoodCode As System.Windows.Forms.CheckBox
	Public WithEvents CmdFilterRem As System.Windows.Forms.Button
	Public WithEvents CmdFilter As System.Windows.Forms.Button
	Private WithEvents ChkCollapseGood As System.Windows.Forms.CheckBox
#End Region 

	Private Sub chkShowAll_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkShowAll.KeyPress
		' The typed character is turned into a key code so PrgKeyPress can work on it the same way
		' as for other controls.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii)
		' Writing the code back means any value PrgKeyPress leaves in KeyAscii replaces the typed
		' character.
		eventArgs.KeyChar = Chr(KeyAscii)
		' A code of zero marks the key handled, so the check box ignores it.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Closing the form takes no other step.
		Me.Close()
	End Sub
End Class
