Namespace My

    ''' <summary>
    ''' The library's settings: the address of the item web service.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ws.lormelio.com/Service.asmx")> _
        Public ReadOnly Property TransInfo_com_lormelio_ws_Service() As String
            Get
                Return CType(Me("TransInfo_com_lormelio_ws_Service"), String)
            End Get
        End Property
    End Class
End Namespace
