Namespace My
    ' User settings: FilePath and DefaultLot (Fm_sets); application settings: the roots of the
    ' version server and of the open-codes server.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FilePath() As String
            Get
                Return CType(Me("FilePath"), String)
            End Get
            Set(ByVal value As String)
                Me("FilePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultLot() As String
            Get
                Return CType(Me("DefaultLot"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultLot") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8011")> _
        Public ReadOnly Property UpdateServer() As String
            Get
                Return CType(Me("UpdateServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8180")> _
        Public ReadOnly Property OpenCodesServer() As String
            Get
                Return CType(Me("OpenCodesServer"), String)
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.zenbevex.My.MySettings
            Get
                Return Global.zenbevex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
