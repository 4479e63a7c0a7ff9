Namespace My

    ''' <summary>
    ''' Programın ayarları (RenriRen.exe.config, applicationSettings). Varsayılanlar bu makinedeki
    ''' SQL Server yerine geçen programı gösterir.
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
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,14333;Initial Catalog=SIRKET;User ID=renriren;Password=renriren;Encrypt=False")>
        Public ReadOnly Property Baglanti() As String
            Get
                Return CType(Me("Baglanti"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("SIRKET")>
        Public ReadOnly Property SirketName() As String
            Get
                Return CType(Me("SirketName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("IK")>
        Public ReadOnly Property IKName() As String
            Get
                Return CType(Me("IKName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("001")>
        Public ReadOnly Property KulKod() As String
            Get
                Return CType(Me("KulKod"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Filo Sorumlusu")>
        Public ReadOnly Property KulAdi() As String
            Get
                Return CType(Me("KulAdi"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("RenriRen")>
        Public ReadOnly Property ApplicationName() As String
            Get
                Return CType(Me("ApplicationName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Layout")>
        Public ReadOnly Property LayoutPath() As String
            Get
                Return CType(Me("LayoutPath"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.RenriRen.My.MySettings
            Get
                Return Global.RenriRen.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
