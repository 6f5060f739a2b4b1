' Provides the application's typed settings and the My.Settings shortcut to them. One synchronized
' MySettings instance is created once and returned by Default, and the module's Settings property
' forwards to Default. In Windows Forms builds, the first read of Default also hooks application
' shutdown, so settings are saved on exit when that option is on.
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGenerated()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.5.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Wrapped by Synchronized so access is thread-safe, and every caller shares this one
        ''' instance.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Saves only when the project's save-on-exit option is enabled; otherwise run-time
            ' changes are not written.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    ' Double-checked lock: the outer test skips locking once the handler exists,
                    ' and the inner test stops two threads that both passed it from adding the
                    ' handler twice.
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Application-scoped, so it has no setter; this default applies unless the config file
        ''' overrides it.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Data Source=10.4.4.18;Initial Catalog=idmrasatest4")> _
        Public ReadOnly Property KaboliConnectionString() As String
            Get
                ' Reads the value by key through the base class indexer and casts it to String.
                Return CType(Me("KaboliConnectionString"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Asset.My.MySettings
            Get
                ' Going through Default means any use of My.Settings also triggers the one-time
                ' shutdown hook.
                Return Global.Asset.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
