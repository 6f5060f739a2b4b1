' The window size and place that frmSettingsTree, frmMethodTreeNet and frmMethodEdit keep for the user between runs.
Friend NotInheritable Class MainFormSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("800, 600")>
    Public Property Size() As Size
        Get
            Return CType(Me("Size"), Size)
        End Get
        Set(ByVal value As Size)
            Me("Size") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0, 0")>
    Public Property Location() As Point
        Get
            Return CType(Me("Location"), Point)
        End Get
        Set(ByVal value As Point)
            Me("Location") = value
        End Set
    End Property
End Class
