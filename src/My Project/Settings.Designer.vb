Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Set to "Activated" once the product is activated; any other value shows Registration at start.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BrarevelRegType() As String
            Get
                Return CType(Me("BrarevelRegType"), String)
            End Get
            Set(ByVal value As String)
                Me("BrarevelRegType") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.SelmeVan.My.MySettings
            Get
                Return Global.SelmeVan.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
