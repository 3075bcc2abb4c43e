Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:")>
        Public Property Letter() As String
            Get
                Return CType(Me("Letter"), String)
            End Get
            Set
                Me("Letter") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property autocheckupdates() As Boolean
            Get
                Return CType(Me("autocheckupdates"), Boolean)
            End Get
            Set
                Me("autocheckupdates") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SkipParimiter() As Boolean
            Get
                Return CType(Me("SkipParimiter"), Boolean)
            End Get
            Set
                Me("SkipParimiter") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property nohiddenmessage1() As Integer
            Get
                Return CType(Me("nohiddenmessage1"), Integer)
            End Get
            Set
                Me("nohiddenmessage1") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("https://updates.example/discordcacheviewer/")>
        Public Property updateurl() As String
            Get
                Return CType(Me("updateurl"), String)
            End Get
            Set
                Me("updateurl") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.Discord_Cache_View.My.MySettings
            Get
                Return Global.Discord_Cache_View.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
