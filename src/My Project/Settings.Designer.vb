Namespace My

    ''' <summary>
    ''' MySettings holds the services' URLs that the calls read. The defaults point at this
    ''' machine; a host application sets the real SDP's in the applicationSettings section
    ''' SelreVex.My.MySettings of its own config file.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
     Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized returns a wrapper that serializes access to the settings values, so the
        ''' shared instance can be read from several threads.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        ''' <summary>
        ''' Set once the Shutdown handler is attached, so the handler is added at most once per
        ''' process.
        ''' </summary>
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Settings are written at shutdown only when the application asks for it. Otherwise
            ' changed user settings are not persisted here.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' The outer check avoids taking the lock on every read once the handler exists.
                   ' The inner check stops two threads that both passed the outer check from
                   ' attaching the handler twice.
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                ' When _MyType is not WindowsForms, this is all the getter does, and nothing saves
                ' the settings automatically.
                Return defaultInstance
            End Get
        End Property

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
