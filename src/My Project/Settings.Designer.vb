Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user-scoped settings of Settings.settings: the Xplosion delay, the opponent and the
    ''' response delay, each kept as text.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono writes a setting that was never set back as empty, which loses its default on the
        ''' next read; each setting is therefore set to its current value before it is saved.
        ''' </summary>
        Public Overrides Sub Save()
            For Each Setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("250")> _
        Public Property SleepTime() As String
            Get
                Return CType(Me("SleepTime"), String)
            End Get
            Set(value As String)
                Me("SleepTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Human")> _
        Public Property Opponent() As String
            Get
                Return CType(Me("Opponent"), String)
            End Get
            Set(value As String)
                Me("Opponent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public Property Response_time() As String
            Get
                Return CType(Me("Response_time"), String)
            End Get
            Set(value As String)
                Me("Response_time") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Xplosion.My.MySettings
            Get
                Return Global.Xplosion.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
