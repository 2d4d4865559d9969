Namespace My

    ''' <summary>The application settings: the addresses of the two web services, read from app.config.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8089/valleToWS.asmx")> _
        Public ReadOnly Property WindowsApplication2_valleToWR_valleToWS() As String
            Get
                Return CType(Me("WindowsApplication2_valleToWR_valleToWS"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8089/iWebParam.asmx")> _
        Public ReadOnly Property lanraVan_com_lorvino_hostmaster_iWebParam() As String
            Get
                Return CType(Me("lanraVan_com_lorvino_hostmaster_iWebParam"), String)
            End Get
        End Property

    End Class

End Namespace
