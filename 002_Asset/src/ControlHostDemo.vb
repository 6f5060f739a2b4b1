' A date box on the ribbon of the import screens: a masked text box hosted as a ribbon item.
Namespace ControlHostDemo
    Public Class userControlHost
        Inherits C1.Win.C1Ribbon.RibbonControlHost

        Public Sub New()
            MyBase.New(New MaskedTextBox)
        End Sub

        Public Sub Focus()
            Me.Control.Focus()
        End Sub
    End Class
End Namespace
