'------------------------------------------------------------------------------
' Strongly typed access to My Project\Settings.settings, in the form Visual Studio generates it.
'------------------------------------------------------------------------------

Namespace My

    ''' <summary>
    ''' The connection to the database: server, port, schema, user and password.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")>
        Public ReadOnly Property Servidor() As String
            Get
                Return CType(Me("Servidor"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3306")>
        Public ReadOnly Property Porta() As Integer
            Get
                Return CType(Me("Porta"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("falcon")>
        Public ReadOnly Property Banco() As String
            Get
                Return CType(Me("Banco"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("falcon")>
        Public ReadOnly Property Usuario() As String
            Get
                Return CType(Me("Usuario"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("falcon")>
        Public ReadOnly Property Senha() As String
            Get
                Return CType(Me("Senha"), String)
            End Get
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Falcon_Ger.My.MySettings
            Get
                Return Global.Falcon_Ger.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
