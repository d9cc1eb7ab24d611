Namespace My

    Partial Friend Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As New MySettings

        <UserScopedSetting()> Property ip As String
            Get
                Return Me("ip")
            End Get
            Set(value As String)
                Me("ip") = value
            End Set
        End Property

        <UserScopedSetting()> Property user As String
            Get
                Return Me("user")
            End Get
            Set(value As String)
                Me("user") = value
            End Set
        End Property

        <UserScopedSetting()> Property pass As String
            Get
                Return Me("pass")
            End Get
            Set(value As String)
                Me("pass") = value
            End Set
        End Property

        <UserScopedSetting()> Property pass_confirm As String
            Get
                Return Me("pass_confirm")
            End Get
            Set(value As String)
                Me("pass_confirm") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("False")> Property admin As Boolean
            Get
                Return Me("admin")
            End Get
            Set(value As Boolean)
                Me("admin") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings As MySettings = MySettings.Default
    End Module
End Namespace
