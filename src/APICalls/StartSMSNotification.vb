Namespace APICalls

    ''' <summary>
    ''' startSmsNotification of the SMS notification manager: the SDP then calls the
    ''' notifySmsReception interface at Endpoint for messages to ShortCode.
    ''' </summary>
    Public Class StartSMSNotification
        Inherits APICall

        Public ShortCode As String
        ''' <summary>
        ''' The SDP calls this URL back for each message to ShortCode.
        ''' </summary>
        Public Endpoint As String

        ''' <summary>
        ''' Headers must be set first; serviceId goes in the header, but OA and FA do not.
        ''' </summary>
        Public Function GetResponse() As APIResponses.StartSMSNotification
            Dim header As New StartSMSNotificationHeader.RequestSOAPHeader()
            header.spId = Me.Headers.spId
            header.spPassword = Me.Headers.spPassword
            header.serviceId = Me.Headers.serviceId
            header.timeStamp = Me.Headers.timeStamp

            Dim body As New StartSMSNotificationBody.startSmsNotification()
            body.smsServiceActivationNumber = Me.ShortCode
            body.reference = New StartSMSNotificationBody.startSmsNotificationReference()
            body.reference.endpoint = Me.Endpoint
            ' The interface name is fixed, so this call can only register notifySmsReception.
            body.reference.interfaceName = "notifySmsReception"
            ' ShortCode doubles as the correlator, so starting notifications twice for one short
            ' code sends the same correlator both times.
            body.reference.correlator = Me.ShortCode

            Return New APIResponses.StartSMSNotification(Post(My.Settings.SmsNotificationManagerURL, header, body))
        End Function
    End Class
End Namespace
