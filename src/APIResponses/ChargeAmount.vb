Namespace APIResponses

    ''' <summary>
    ''' Reply to a charge: chargeAmountResponse carries no data, so a reply that is not a fault is
    ''' all there is to it.
    ''' </summary>
    Public Class ChargeAmount
        Inherits APIResponse

        Public Sub New(ByVal SoapXML As String)
            MyBase.New(SoapXML)
        End Sub

        Protected Overrides Sub Deserialize(ByVal SoapXML As System.Xml.XmlDocument)
        End Sub
    End Class
End Namespace
