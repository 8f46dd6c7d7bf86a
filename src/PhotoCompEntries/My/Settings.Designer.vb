' The program's application settings: the web-entry service's address, read by the WSEntrant
' proxy's constructor (getWSEntrantReference then sets it from optPCSServer). The default points at
' this machine.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8099/WSEntrant.asmx")>
        Public ReadOnly Property BelneNia_wsEntrant_WSEntrant() As String
            Get
                Return CType(Me("BelneNia_wsEntrant_WSEntrant"), String)
            End Get
        End Property
    End Class

End Namespace
