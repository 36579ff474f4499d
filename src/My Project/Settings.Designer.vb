Namespace My

    ''' <summary>
    ''' The services' URLs, the part of MySettings that the calls read. The defaults point at this
    ''' machine; a host application sets the real SDP's in the applicationSettings section
    ''' SelreVex.My.MySettings of its own config file.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8310/AmountChargingService/services/AmountCharging")> _
        Public ReadOnly Property AmountChargingURL() As String
            Get
                Return CType(Me("AmountChargingURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8310/SmsNotificationManagerService/services/SmsNotificationManager")> _
        Public ReadOnly Property SmsNotificationManagerURL() As String
            Get
                Return CType(Me("SmsNotificationManagerURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8310/SubscribeManageService/services/SubscribeManage")> _
        Public ReadOnly Property SubscribeManageURL() As String
            Get
                Return CType(Me("SubscribeManageURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8310/SubscriptionListService/services/SubscriptionList")> _
        Public ReadOnly Property SubscriptionListURL() As String
            Get
                Return CType(Me("SubscriptionListURL"), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' My.Settings: the shared MySettings instance.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
