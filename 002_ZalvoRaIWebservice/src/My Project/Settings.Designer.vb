Namespace My

    ''' <summary>
    ''' The application settings of the ZalvoRa.IWebservice library, read from the config file of
    ''' the program that uses it.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The address of the site's IWebservice web service that a new proxy starts at.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/DotNetNuke_IWeb/DesktopModules/IWebservice/webservice.asmx")> _
        Public ReadOnly Property IWeb_Connector_IWebservice_WebService() As String
            Get
                Return CType(Me("IWeb_Connector_IWebservice_WebService"), String)
            End Get
        End Property
    End Class
End Namespace
