Imports System.Data.SQLite

Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A RadioButtonArray raises one shared event for all its buttons and passes the index of the
    ''' button that fired.
    ''' </summary>
    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray

    'just for FormAccess
    'just for Exit from form

    Const clRemainDebt As Short = 5
    Const clRemainCred As Short = 6


    ''' <summary>
    ''' In VB.NET the single As clause applies to every name in the list, so sodzian, firstdoc and
    ''' Enddoc are all Short.
    ''' </summary>

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 11 Decimals, indexes 0 through 10, all starting
    ''' at 0.
    ''' </summary>
    Dim Remain(10) As Decimal

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent has run, so nothing may use them
    ''' before this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path other managed
        ' objects may already be gone and must not be touched.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
End Namespace
