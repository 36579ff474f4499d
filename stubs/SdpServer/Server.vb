' Stand-in for the operator's SDP (service delivery platform), which cannot be had here. It answers
' the SOAP 1.1 requests of the four services that SelreVex reaches (subscribe management,
' subscription list, amount charging, SMS notification manager) on one localhost port, from
' state that it keeps in memory, and checks each request's spPassword digest itself.
Imports System.Net
Imports System.Xml.Linq

''' <summary>
''' One background thread takes each HTTP request in turn, checks the header digest, then under a
''' lock on the instance hands the body's first element to a handler that reads or changes the
''' public Subscriptions, Charges and Notifications collections, which callers can read directly.
''' Any exception in reading or answering a request becomes a SOAP Client fault with HTTP 500, while
''' a refused subscribe or unsubscribe is a normal reply with result 1. Start must be called before
''' any request is served, and Dispose closes the listener, which ends the worker.
''' </summary>
Public Class Server
    Implements IDisposable

    Public Const DefaultPrefix As String = "http://localhost:8310/"

    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly Common As XNamespace = "http://www.huawei.com.cn/schema/common/v2_1"
    Private Shared ReadOnly Manage As XNamespace = "http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"
    Private Shared ReadOnly SubscriptionList As XNamespace = "http://www.sdp.com/schema/subscription/v1_0/local"
    Private Shared ReadOnly AmountCharging As XNamespace = "http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local"
    Private Shared ReadOnly NotificationManager As XNamespace = "http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local"

    Private ReadOnly credentials As Dictionary(Of String, String)
    Private ReadOnly listener As New HttpListener()

    Public ReadOnly Subscriptions As New List(Of Subscription)
    Public ReadOnly Charges As New List(Of Charge)
    ''' <summary>
    ''' The notification endpoint of each short code.
    ''' </summary>
    Public ReadOnly Notifications As New Dictionary(Of String, Notification)

    ''' <param name="credentials">spId to password.</param>
    Public Sub New(ByVal credentials As Dictionary(Of String, String))
        Me.credentials = credentials
        listener.Prefixes.Add(DefaultPrefix)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub

    Private Sub Serve()
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return
            End Try

            ' Every refusal is a SOAP fault with HTTP 500.
            Dim status As Integer = 200
            Dim reply As XElement
            Try
                reply = Answer(XDocument.Load(context.Request.InputStream).Root)
            Catch ex As Exception
                status = 500
                reply = New XElement(Soap + "Fault", New XElement("faultcode", "soapenv:Client"), New XElement("faultstring", ex.Message))
            End Try

            Dim envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soapenv", Soap.NamespaceName), New XElement(Soap + "Body", reply))
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
            context.Response.StatusCode = status
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal envelope As XElement) As XElement
        Dim header As XElement = envelope.Element(Soap + "Header")?.Element(Common + "RequestSOAPHeader")
        If header Is Nothing Then Throw New InvalidOperationException("no RequestSOAPHeader")
        Dim spId As String = CStr(header.Element(Common + "spId"))
        Authenticate(spId, CStr(header.Element(Common + "spPassword")), CStr(header.Element(Common + "timeStamp")))

        Dim request As XElement = envelope.Element(Soap + "Body")?.Elements().FirstOrDefault()
        If request Is Nothing Then Throw New InvalidOperationException("empty soap Body")
        SyncLock Me
            If request.Name = Manage + "subscribeProductRequest" Then
                Return Result(Manage + "subscribeProductResponse", Manage + "subscribeProductRsp", Subscribe(request.Element(Manage + "subscribeProductReq"), spId))
            ElseIf request.Name = Manage + "unSubscribeProductRequest" Then
                Return Result(Manage + "unSubscribeProductResponse", Manage + "unSubscribeProductRsp", Unsubscribe(request.Element(Manage + "unSubscribeProductReq")))
            ElseIf request.Name = SubscriptionList + "getSubScriptionListReq" Then
                Return List(request)
            ElseIf request.Name = AmountCharging + "chargeAmount" Then
                Return ChargeAmount(request)
            ElseIf request.Name = NotificationManager + "startSmsNotification" Then
                Return StartSmsNotification(request)
            End If
        End SyncLock
        Throw New InvalidOperationException("unknown operation " & request.Name.ToString())
    End Function

    ''' <summary>
    ''' spPassword must be the MD5 of spId, the spId's password and timeStamp, in hex digits of
    ''' either case.
    ''' </summary>
    Private Sub Authenticate(ByVal spId As String, ByVal spPassword As String, ByVal timeStamp As String)
        Dim password As String = Nothing
        If spId Is Nothing OrElse Not credentials.TryGetValue(spId, password) Then Throw New UnauthorizedAccessException("unknown spId")
        Dim digest As String = Convert.ToHexString(System.Security.Cryptography.MD5.HashData(Text.Encoding.UTF8.GetBytes(spId & password & timeStamp)))
        If Not String.Equals(digest, spPassword, StringComparison.OrdinalIgnoreCase) Then Throw New UnauthorizedAccessException("spPassword does not match")
    End Sub

    ''' <summary>
    ''' A subscribe or unsubscribe reply: result 0 where there is no error, else 1 and the error.
    ''' </summary>
    Private Shared Function Result(ByVal response As XName, ByVal rsp As XName, ByVal failure As String) As XElement
        Return New XElement(response, New XElement(rsp, New XElement("result", If(failure Is Nothing, "0", "1")), New XElement("resultDescription", If(failure, "success"))))
    End Function

    Private Function Active(ByVal userID As String, ByVal productID As String) As Subscription
        Return Subscriptions.Find(Function(s) s.UserID = userID AndAlso s.ProductID = productID AndAlso s.State = 1)
    End Function

    ''' <returns>Nothing, or why the request fails.</returns>
    Private Function Subscribe(ByVal req As XElement, ByVal spId As String) As String
        Dim userID As String = CStr(req?.Element("userID")?.Element("ID"))
        Dim productID As String = CStr(req?.Element("subInfo")?.Element("productID"))
        If String.IsNullOrEmpty(userID) Then Return "userID is empty"
        If String.IsNullOrEmpty(productID) Then Return "productID is empty"
        If Active(userID, productID) IsNot Nothing Then Return userID & " already holds product " & productID

        Dim s As New Subscription()
        s.OrderKey = CStr(Subscriptions.Count + 1)
        s.UserID = userID
        s.ProductID = productID
        s.SpID = spId
        s.ChannelID = CInt(req.Element("subInfo").Element("channelID"))
        s.State = 1
        s.SubTime = Now
        Subscriptions.Add(s)
        Return Nothing
    End Function

    ''' <returns>Nothing, or why the request fails.</returns>
    Private Function Unsubscribe(ByVal req As XElement) As String
        Dim userID As String = CStr(req?.Element("userID")?.Element("ID"))
        Dim productID As String = CStr(req?.Element("subInfo")?.Element("productID"))
        Dim s As Subscription = Active(userID, productID)
        If s Is Nothing Then Return userID & " does not hold product " & productID
        s.State = 3
        s.UnsubTime = Now
        Return Nothing
    End Function

    ''' <summary>
    ''' actionType 0 lists all of the number's subscriptions, 1 the active ones, 2 the others.
    ''' </summary>
    Private Function List(ByVal req As XElement) As XElement
        Dim userID As String = CStr(req.Element(SubscriptionList + "userID")?.Element("ID"))
        Dim actionType As String = CStr(req.Element(SubscriptionList + "actionType"))
        If actionType <> "0" AndAlso actionType <> "1" AndAlso actionType <> "2" Then Throw New ArgumentException("actionType must be 0, 1 or 2")
        Dim records As List(Of Subscription) = Subscriptions.FindAll(Function(s) s.UserID = userID AndAlso (actionType = "0" OrElse (s.State = 1) = (actionType = "1")))

        Dim sdp As XNamespace = SubscriptionList
        Return New XElement(sdp + "getSubScriptionListRsp",
            New XElement(sdp + "recordSum", records.Count),
            New XElement(sdp + "subScriptionInfos", records.Select(Function(s) New XElement(sdp + "subScriptionInfo",
                New XElement(sdp + "orderKey", s.OrderKey),
                New XElement(sdp + "userID", s.UserID),
                New XElement(sdp + "productID", s.ProductID),
                New XElement(sdp + "spID", s.SpID),
                New XElement(sdp + "subTime", s.SubTime.ToString("yyyyMMddHHmmss")),
                If(s.UnsubTime.HasValue, New XElement(sdp + "unSubTime", s.UnsubTime.Value.ToString("yyyyMMddHHmmss")), Nothing),
                New XElement(sdp + "subScriptionState", s.State),
                New XElement(sdp + "channelID", s.ChannelID),
                New XElement(sdp + "productNames"),
                New XElement(sdp + "productDescs"),
                New XElement(sdp + "parentNames"),
                New XElement(sdp + "spNames"),
                New XElement(sdp + "amountInfos")))))
    End Function

    Private Function ChargeAmount(ByVal req As XElement) As XElement
        Dim c As New Charge()
        c.EndUserIdentifier = CStr(req.Element(AmountCharging + "endUserIdentifier"))
        c.ReferenceCode = CStr(req.Element(AmountCharging + "referenceCode"))
        c.Description = CStr(req.Element(AmountCharging + "charge")?.Element("description"))
        If String.IsNullOrEmpty(c.EndUserIdentifier) Then Throw New ArgumentException("endUserIdentifier is empty")
        If Not Integer.TryParse(CStr(req.Element(AmountCharging + "charge")?.Element("amount")), Globalization.NumberStyles.None, Nothing, c.Amount) OrElse c.Amount <= 0 Then
            Throw New ArgumentException("amount must be a positive whole number")
        End If
        ' Unlike a real SDP, nothing is debited from the user here: the charge is only kept in
        ' Charges and written to the console.
        Charges.Add(c)
        Console.WriteLine("charged " & c.Amount & " to " & c.EndUserIdentifier & " (" & c.ReferenceCode & ", " & c.Description & ")")
        Return New XElement(AmountCharging + "chargeAmountResponse")
    End Function

    Private Function StartSmsNotification(ByVal req As XElement) As XElement
        Dim shortCode As String = CStr(req.Element(NotificationManager + "smsServiceActivationNumber"))
        Dim n As New Notification()
        n.Endpoint = CStr(req.Element(NotificationManager + "reference")?.Element("endpoint"))
        n.Correlator = CStr(req.Element(NotificationManager + "reference")?.Element("correlator"))
        If String.IsNullOrEmpty(shortCode) OrElse String.IsNullOrEmpty(n.Endpoint) Then Throw New ArgumentException("smsServiceActivationNumber and endpoint are needed")
        ' In a ParlayX SDP, starting a notification makes the platform post each message sent to
        ' this short code to the endpoint; this stub only records the endpoint and correlator and
        ' never sends anything to it.
        Notifications(shortCode) = n
        Console.WriteLine("notifications for " & shortCode & " go to " & n.Endpoint & " (correlator " & n.Correlator & ")")
        Return New XElement(NotificationManager + "startSmsNotificationResponse")
    End Function

    Public Class Subscription
        Public OrderKey As String
        Public UserID As String
        Public ProductID As String
        Public SpID As String
        Public ChannelID As Integer
        ''' <summary>
        ''' 1 active, 3 cancelled.
        ''' </summary>
        Public State As Integer
        Public SubTime As Date
        Public UnsubTime As Date?
    End Class

    Public Class Charge
        Public EndUserIdentifier As String
        Public Amount As Integer
        Public ReferenceCode As String
        Public Description As String
    End Class

    Public Class Notification
        Public Endpoint As String
        Public Correlator As String
    End Class

End Class
