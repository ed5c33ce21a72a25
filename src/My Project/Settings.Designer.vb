Option Strict On
Option Explicit On

Namespace My

    'The program's connection settings: the folder that holds the databases (the server's
    'Data Source), the database name (Initial Catalog), the user and the password; and the
    'passwords of the two mail accounts that SendEmail and SendEmail01 send from.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SqlData")> _
        Public Property SqlServerName() As String
            Get
                Return CType(Me("SqlServerName"), String)
            End Get
            Set(value As String)
                Me("SqlServerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WINAPP")> _
        Public Property SqlDbName() As String
            Get
                Return CType(Me("SqlDbName"), String)
            End Get
            Set(value As String)
                Me("SqlDbName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("sa")> _
        Public Property SqlUserName() As String
            Get
                Return CType(Me("SqlUserName"), String)
            End Get
            Set(value As String)
                Me("SqlUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SqlPwd() As String
            Get
                Return CType(Me("SqlPwd"), String)
            End Get
            Set(value As String)
                Me("SqlPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<SMTP_PASSWORD>")> _
        Public Property SupportMailPwd() As String
            Get
                Return CType(Me("SupportMailPwd"), String)
            End Get
            Set(value As String)
                Me("SupportMailPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<SMTP_PASSWORD>")> _
        Public Property NotifyMailPwd() As String
            Get
                Return CType(Me("NotifyMailPwd"), String)
            End Get
            Set(value As String)
                Me("NotifyMailPwd") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.WINAPP.My.MySettings
            Get
                Return Global.WINAPP.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
