Namespace APIResponses

    ''' <summary>
    ''' Base of every reply: reads the SOAP envelope, whose Body holds the first element inside soap
    ''' Body, and hands that element to Deserialize as a document of its own.
    ''' </summary>
    Public MustInherit Class APIResponse

        Public Sub New(ByVal SoapXML As String)
            Dim envelopeSerial As New System.Xml.Serialization.XmlSerializer(GetType(SoapEnvelope.Envelope))
            Dim envelope As SoapEnvelope.Envelope = DirectCast(envelopeSerial.Deserialize(New System.IO.StringReader(SoapXML)), SoapEnvelope.Envelope)
            Dim document As New System.Xml.XmlDocument()
            document.AppendChild(document.ImportNode(envelope.Body, True))
            Deserialize(document)
        End Sub

        Protected MustOverride Sub Deserialize(ByVal SoapXML As System.Xml.XmlDocument)

        ''' <summary>
        ''' Reads the document with XmlSerializer as the given response class.
        ''' </summary>
        Protected Shared Function Read(Of T)(ByVal SoapXML As System.Xml.XmlDocument) As T
            Return DirectCast(New System.Xml.Serialization.XmlSerializer(GetType(T)).Deserialize(New System.Xml.XmlNodeReader(SoapXML)), T)
        End Function
    End Class
End Namespace
