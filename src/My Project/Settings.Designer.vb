Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        <Configuration.UserScopedSetting, Configuration.DefaultSettingValue("C:")>
        Public Property Letter() As String
            Get
                Return CType(Me("Letter"), String)
            End Get
            Set
                Me("Letter") = Value
            End Set
        End Property

        <Configuration.UserScopedSetting, Configuration.DefaultSettingValue("True")>
        Public Property autocheckupdates() As Boolean
            Get
                Return CType(Me("autocheckupdates"), Boolean)
            End Get
            Set
                Me("autocheckupdates") = Value
            End Set
        End Property

        <Configuration.UserScopedSetting, Configuration.DefaultSettingValue("False")>
        Public Property SkipParimiter() As Boolean
            Get
                Return CType(Me("SkipParimiter"), Boolean)
            End Get
            Set
                Me("SkipParimiter") = Value
            End Set
        End Property

        <Configuration.UserScopedSetting, Configuration.DefaultSettingValue("0")>
        Public Property nohiddenmessage1() As Integer
            Get
                Return CType(Me("nohiddenmessage1"), Integer)
            End Get
            Set
                Me("nohiddenmessage1") = Value
            End Set
        End Property

        <Configuration.UserScopedSetting, Configuration.DefaultSettingValue("https://updates.example/discordcacheviewer/")>
        Public Property updateurl() As String
            Get
                Return CType(Me("updateurl"), String)
            End Get
            Set
                Me("updateurl") = Value
            End Set
        End Property
    End Class

    <HideModuleName>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
