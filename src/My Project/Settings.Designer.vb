Option Strict On
Option Explicit On

Namespace My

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
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IsUpgrade() As Boolean
            Get
                Return CType(Me("IsUpgrade"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsUpgrade") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property UserID() As String
            Get
                Return CType(Me("UserID"), String)
            End Get
            Set(ByVal value As String)
                Me("UserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Passwd() As String
            Get
                Return CType(Me("Passwd"), String)
            End Get
            Set(ByVal value As String)
                Me("Passwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoStart() As Boolean
            Get
                Return CType(Me("AutoStart"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoStart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TrayIn() As Boolean
            Get
                Return CType(Me("TrayIn"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TrayIn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Maximize() As Boolean
            Get
                Return CType(Me("Maximize"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Maximize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Run() As Boolean
            Get
                Return CType(Me("Run"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Run") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("00:00")> _
        Public Property RunTime() As String
            Get
                Return CType(Me("RunTime"), String)
            End Get
            Set(ByVal value As String)
                Me("RunTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RunExe() As String
            Get
                Return CType(Me("RunExe"), String)
            End Get
            Set(ByVal value As String)
                Me("RunExe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Regist() As String
            Get
                Return CType(Me("Regist"), String)
            End Get
            Set(ByVal value As String)
                Me("Regist") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MSRSS.My.MySettings
            Get
                Return Global.MSRSS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
