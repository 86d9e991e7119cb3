Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The service's application settings: the addresses the web-service proxies start with.
    ''' Values can be changed in the applicationSettings section of the service's app.config.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/Soap/Screen.asmx")>
        Public ReadOnly Property QuataRo_AcumaticaWebReference_Screen() As String
            Get
                Return CType(Me("QuataRo_AcumaticaWebReference_Screen"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/CurrencyConvertor.asmx")>
        Public ReadOnly Property QuataRo_currencyconverter_Converter() As String
            Get
                Return CType(Me("QuataRo_currencyconverter_Converter"), String)
            End Get
        End Property
    End Class
End Namespace
