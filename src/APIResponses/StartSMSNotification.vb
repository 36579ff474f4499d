Namespace APIResponses

    ''' <summary>
    ''' Reply to startSmsNotification: startSmsNotificationResponse carries no data, so a reply that
    ''' is not a fault is all there is to it.
    ''' </summary>
    Public Class StartSMSNotification
        Inherits APIResponse

        Public Sub New(ByVal SoapXML As String)
            MyBase.New(SoapXML)
        End Sub

        Protected Overrides Sub Deserialize(ByVal SoapXML As System.Xml.XmlDocument)
        End Sub
    End Class
End Namespace
