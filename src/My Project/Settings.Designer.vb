'------------------------------------------------------------------------------
' The settings of My Project/Settings.settings, read through My.Settings.
'------------------------------------------------------------------------------

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property CONFIG_CLIENT_Afficher_Commentaire() As Boolean
            Get
                Return CType(Me("CONFIG_CLIENT_Afficher_Commentaire"), Boolean)
            End Get
            Set(value As Boolean)
                Me("CONFIG_CLIENT_Afficher_Commentaire") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property CONFIG_CLIENT_Afficher_Log() As Boolean
            Get
                Return CType(Me("CONFIG_CLIENT_Afficher_Log"), Boolean)
            End Get
            Set(value As Boolean)
                Me("CONFIG_CLIENT_Afficher_Log") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property CONFIG_BON_Afficher_Commentaire() As Boolean
            Get
                Return CType(Me("CONFIG_BON_Afficher_Commentaire"), Boolean)
            End Get
            Set(value As Boolean)
                Me("CONFIG_BON_Afficher_Commentaire") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property CONFIG_BON_Afficher_Log() As Boolean
            Get
                Return CType(Me("CONFIG_BON_Afficher_Log"), Boolean)
            End Get
            Set(value As Boolean)
                Me("CONFIG_BON_Afficher_Log") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://gestion-site.example/fr/logiciel/")>
        Public ReadOnly Property serveurUrl() As String
            Get
                Return CType(Me("serveurUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property proxyUtilisateur() As String
            Get
                Return CType(Me("proxyUtilisateur"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property proxyMotDePasse() As String
            Get
                Return CType(Me("proxyMotDePasse"), String)
            End Get
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ObvaRel.My.MySettings
            Get
                Return Global.ObvaRel.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
