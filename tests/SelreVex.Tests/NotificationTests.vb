Imports System.Xml.Serialization

''' <summary>
''' What a host does with a notification that the SDP posts to its endpoint: read the envelope with
''' SoapEnvelope.Envelope, then its header and body with the notification's own types.
''' </summary>
Public Class NotificationTests

    ''' <summary>
    ''' Reads any node as T with XmlSerializer through an XmlNodeReader, so the Header and Body
    ''' nodes of one parsed envelope can each be read as a different type. A new serializer is built
    ''' on every call.
    ''' </summary>
    Private Shared Function Read(Of T)(ByVal node As Xml.XmlNode) As T
        Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(New Xml.XmlNodeReader(node)), T)
    End Function

    Private Shared Function ReadEnvelope(ByVal text As String) As SelreVex.SoapEnvelope.Envelope
        ' Setting InnerXml parses the whole text into a new document, which the serializer then
        ' reads from its root element.
        Return Read(Of SelreVex.SoapEnvelope.Envelope)(New Xml.XmlDocument() With {.InnerXml = text})
    End Function

    <Fact>
    Public Sub ReadsAnIncomingSms()
        ' The header carries linkid, which is read back below. Inside ns2:message, the fields have
        ' no prefix.
        Dim envelope As SelreVex.SoapEnvelope.Envelope = ReadEnvelope(Soap.Envelope(
            <ns1:NotifySOAPHeader xmlns:ns1="http://www.huawei.com.cn/schema/common/v2_1">
                <ns1:spRevId>35000001</ns1:spRevId><ns1:serviceId>0001</ns1:serviceId><ns1:linkid>12345</ns1:linkid>
            </ns1:NotifySOAPHeader>,
            <ns2:notifySmsReception xmlns:ns2="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local">
                <ns2:correlator>16000</ns2:correlator>
                <ns2:message>
                    <message>START NEWS</message>
                    <senderAddress>tel:8801712345678</senderAddress>
                    <smsServiceActivationNumber>tel:16000</smsServiceActivationNumber>
                    <dateTime>2026-12-15T10:20:30Z</dateTime>
                </ns2:message>
            </ns2:notifySmsReception>))

        Dim header As SelreVex.notifySmsReception.NotifySOAPHeader = Read(Of SelreVex.notifySmsReception.NotifySOAPHeader)(envelope.Header)
        Assert.Equal("12345", header.linkid)
        Dim reception As SelreVex.notifySmsReception.notifySmsReception = Read(Of SelreVex.notifySmsReception.notifySmsReception)(envelope.Body)
        Assert.Equal("16000", reception.correlator)
        Assert.Equal("START NEWS", reception.message.message)
        Assert.Equal("tel:8801712345678", reception.message.senderAddress)
        Assert.Equal("tel:16000", reception.message.smsServiceActivationNumber)
        ' dateTimeSpecified is True only because a dateTime element was present. The value is
        ' compared after ToUniversalTime because the serializer can hand back the Z time as local
        ' time, so the check holds in any time zone.
        Assert.True(reception.message.dateTimeSpecified)
        Assert.Equal(New Date(2026, 12, 15, 10, 20, 30, DateTimeKind.Utc), reception.message.dateTime.ToUniversalTime())
    End Sub

    <Fact>
    Public Sub ReadsADeliveryReceipt()
        ' This header has traceUniqueID but no serviceId or linkid. The body's deliveryStatus
        ' element holds another deliveryStatus element with the status text.
        Dim envelope As SelreVex.SoapEnvelope.Envelope = ReadEnvelope(Soap.Envelope(
            <ns1:NotifySOAPHeader xmlns:ns1="http://www.huawei.com.cn/schema/common/v2_1">
                <ns1:spRevId>35000001</ns1:spRevId><ns1:traceUniqueID>trace-1</ns1:traceUniqueID>
            </ns1:NotifySOAPHeader>,
            <ns2:notifySmsDeliveryReceipt xmlns:ns2="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local">
                <ns2:correlator>ref-7</ns2:correlator>
                <ns2:deliveryStatus>
                    <address>tel:8801712345678</address>
                    <deliveryStatus>DeliveredToTerminal</deliveryStatus>
                </ns2:deliveryStatus>
            </ns2:notifySmsDeliveryReceipt>))

        ' Each notification has its own NotifySOAPHeader type, so this header is read with the
        ' receipt's type, not the reception's.
        Assert.Equal("trace-1", Read(Of SelreVex.notifySmsDeliveryReceipt.NotifySOAPHeader)(envelope.Header).traceUniqueID)
        Dim receipt As SelreVex.notifySmsDeliveryReceipt.notifySmsDeliveryReceipt = Read(Of SelreVex.notifySmsDeliveryReceipt.notifySmsDeliveryReceipt)(envelope.Body)
        Assert.Equal("ref-7", receipt.correlator)
        Assert.Equal("tel:8801712345678", receipt.deliveryStatus.address)
        Assert.Equal("DeliveredToTerminal", receipt.deliveryStatus.deliveryStatus)
    End Sub

End Class
