' Sets up and tears down a drop-down form. Its designer controls include text boxes, buttons, a
' group box and a radio button array, and three private values start at -1.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Namespace RP
Partial Friend Class frmAccOverViewPop
	Inherits C1.Win.C1Input.DropDownForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True; a finalizer call skips
        ' them.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in every case, after the component container.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents BtnTotalChap As System.Windows.Forms.Button
    Public WithEvents SumDebtRemainTotal As System.Windows.Forms.TextBox
    Public WithEvents txtrstotal As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPriceTotal As System.Windows.Forms.TextBox
    Public WithEvents SumCredPriceTotal As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents BtnTotalBook As System.Windows.Forms.Button
    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray

    ''' <summary>
    ''' The two strings start as the text "-1" and _docType as the Int16 value -1.
    ''' </summary>
    Private _SystemID As String = "-1", _Opcode As String = "-1", _docType As Int16 = -1

End Class
End Namespace
