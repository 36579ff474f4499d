''' <summary>
''' The SOAP 1.1 envelope text that the SDP sends, around a header, left out when Nothing, and a
''' body element.
''' </summary>
Module Soap

    Function Envelope(ByVal header As XElement, ByVal body As XElement) As String
        Dim message As XElement = <soapenv:Envelope xmlns:soapenv="http://schemas.xmlsoap.org/soap/envelope/">
                                      <soapenv:Header><%= header %></soapenv:Header>
                                      <soapenv:Body><%= body %></soapenv:Body>
                                  </soapenv:Envelope>
        If header Is Nothing Then message.Elements().First().Remove()
        Return message.ToString()
    End Function

End Module
