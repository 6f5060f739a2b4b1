' Displays cheque details in a form that reformats its fields on every activation and relabels
' them when the current operation is a payment.
Option Strict Off
Option Explicit On 
Namespace RP
Partial Friend Class frmCheq
    Inherits DevExpress.XtraEditors.XtraForm

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	Private Sub frmCheq_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus, so the price is reformatted every
        ' time.
        Price.Text = JMPUB.Tools.PriceFormat(Price.Text)

        JMPUB.Tools.RetDetailAcc(DetailCode1.Text, DetailDesc1.Text)

        ' For payments, the account field shows whether the current row's Duration is zero instead
        ' of an account.
        If JMPUB.Pub1.RecOrPay = 2 Then
            Me.Text = " مشخصات برگ پرداخت"
            BankName.Text = DetailDesc2.Text
            Account.Text = IIf(dtc1Source.Current("Duration") = 0, "روز", "مدتدار")
            lblAccount.Text = ": مدت"
        End If
	End Sub

	Private Sub frmCheq_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)

	End Sub

	Private Sub frmCheq_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

	End Sub
End Class
End Namespace
