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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")> _
        Public Property BackupInaktivitaetsMinuten() As Integer
            Get
                Return CType(Me("BackupInaktivitaetsMinuten"), Integer)
            End Get
            Set(value As Integer)
                Me("BackupInaktivitaetsMinuten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BackupOrdner() As String
            Get
                Return CType(Me("BackupOrdner"), String)
            End Get
            Set(value As String)
                Me("BackupOrdner") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("20:00")> _
        Public Property BackupZeit() As String
            Get
                Return CType(Me("BackupZeit"), String)
            End Get
            Set(value As String)
                Me("BackupZeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property BackupArt() As Integer
            Get
                Return CType(Me("BackupArt"), Integer)
            End Get
            Set(value As Integer)
                Me("BackupArt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DateienAusschliessen() As Boolean
            Get
                Return CType(Me("DateienAusschliessen"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DateienAusschliessen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FlexX_Datenverzeichnis() As String
            Get
                Return CType(Me("FlexX_Datenverzeichnis"), String)
            End Get
            Set(value As String)
                Me("FlexX_Datenverzeichnis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FlexX_Datenverzeichnis2() As String
            Get
                Return CType(Me("FlexX_Datenverzeichnis2"), String)
            End Get
            Set(value As String)
                Me("FlexX_Datenverzeichnis2") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.GalviTec.My.MySettings
            Get
                Return Global.GalviTec.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
