Namespace APICalls

    ''' <summary>
    ''' The posting that the five calls share: header and body in a SOAP 1.1 envelope, sent to the
    ''' service's URL. A SOAP fault comes back as HTTP 500, which WebClient raises as a WebException.
    ''' </summary>
    Public MustInherit Class APICall

        Public Headers As APICalls.Headers

        Protected Shared Function Post(ByVal URL As String, ByVal Header As Object, ByVal Body As Object) As String
            ' Envelope writes each node inside its own soap Header or Body element.
            Dim envelope As New SoapEnvelope.Envelope()
            envelope.Header = ToElement(Header)
            envelope.Body = ToElement(Body)

            Dim request As New System.IO.StringWriter()
            Using writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(request, New System.Xml.XmlWriterSettings With {.OmitXmlDeclaration = True})
                Dim envelopeSerial As New System.Xml.Serialization.XmlSerializer(GetType(SoapEnvelope.Envelope))
                envelopeSerial.Serialize(writer, envelope)
            End Using

            Using client As New System.Net.WebClient()
                client.Encoding = System.Text.Encoding.UTF8
                client.Headers(System.Net.HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
                client.Headers("SOAPAction") = """"""
                Return client.UploadString(URL, request.ToString())
            End Using
        End Function

        ''' <summary>
        ''' The element that XmlSerializer writes for Content.
        ''' </summary>
        Private Shared Function ToElement(ByVal Content As Object) As System.Xml.XmlElement
            Dim document As New System.Xml.XmlDocument()
            Using writer As System.Xml.XmlWriter = document.CreateNavigator().AppendChild()
                Dim contentSerial As New System.Xml.Serialization.XmlSerializer(Content.GetType())
                contentSerial.Serialize(writer, Content)
            End Using
            Return document.DocumentElement
        End Function
    End Class
End Namespace
