' Wraps each remote operation in a static method that builds an APICalls request object, fills an
' APICalls.Headers with the caller's spId, a digest input and a timestamp, copies the arguments
' onto the request, and returns what that object's GetResponse yields. Every method computes its
' timestamp once and uses that same string both in the spPassword digest input and as the
' timeStamp header, so the two always agree. Only Charge and StartSMSNotifications set serviceId;
' the subscription methods send spId, spPassword and timeStamp alone. No state is kept between
' calls.
Imports SelreVex.APIResponses

Public Class SelreVex

  ''' <summary>
  ''' Charge amt to given number
  ''' </summary>
  Public Shared Function Charge(ByVal MSISDN As String, ByVal ChargeAmount As Integer, ByVal ChargeDescription As String, ByVal TransactionID As String, ByVal spId As String, ByVal spPassword As String, ByVal serviceId As String) As APIResponses.ChargeAmount
    ' Both the OA and FA headers below are set to the charged MSISDN, and ChargeAmount passes
    ' through as the Integer given, with no range check here.
    Dim API As New APICalls.ChargeAmount
    'Build Headers
    Dim Headers As APICalls.Headers = New APICalls.Headers()
    ' Local time in 24-hour form as 14 digits, so a call at 14:05:09 ends in 140509. It is
    ' captured once because calling Now again for the header could land in the next second and no
    ' longer match the digest input.
    Dim timeStamp As String = Now.ToString("yyyyMMddHHmmss")
    Headers.spId = spId
    ' The digest input is spId, then spPassword, then timeStamp joined with no separator, so id A1
    ' and password p give A1p followed by the 14 digits; reordering the pieces changes the value
    ' sent.
    Headers.spPassword = IMSLibrary.Encryption.MD5Encrypt(spId + spPassword + timeStamp, False)
    Headers.serviceId = serviceId
    Headers.timeStamp = timeStamp
    Headers.OA = MSISDN
    Headers.FA = MSISDN

    'fill values required to send
    API.Headers = Headers
    API.MSISDN = MSISDN
    API.ChargeAmount = ChargeAmount
    API.ChargeDescription = ChargeDescription
    API.TransactionID = TransactionID

    ' Every property, Headers included, is assigned before this call, the only one whose result
    ' reaches the caller.
    Return API.GetResponse()
  End Function

#Region "SDP API"
  ''' <summary>
  ''' Issue this command to start Velrolor SMS Notifications
  ''' </summary>
  Public Shared Function StartSMSNotifications(ByVal ShortCode As String, ByVal Endpoint As String, ByVal spId As String, ByVal spPassword As String, ByVal serviceId As String) As APIResponses.StartSMSNotification
    ' ShortCode and Endpoint go onto the request as given; the headers carry the same four values
    ' that StartSMSNotificationHeader.RequestSOAPHeader declares.
    Dim API As New APICalls.StartSMSNotification
    'Build Headers
    Dim Headers As APICalls.Headers = New APICalls.Headers()
    Dim timeStamp As String = Now.ToString("yyyyMMddHHmmss")
    Headers.spId = spId
    Headers.spPassword = IMSLibrary.Encryption.MD5Encrypt(spId + spPassword + timeStamp, False)
    Headers.serviceId = serviceId
    Headers.timeStamp = timeStamp

    'fill values required to send
    API.Headers = Headers
    API.ShortCode = ShortCode
    API.Endpoint = Endpoint

    Return API.GetResponse()
  End Function

  ''' <summary>
  ''' Subscribe to Velrolor product
  ''' </summary>
  Public Shared Function Subscribe(ByVal MSISDN As String, ByVal ProductID As String, ByVal OperCode As String, ByVal ChannelID As APICalls.Channels, ByVal spId As String, ByVal spPassword As String) As APIResponses.SubscribeProduct
    Dim API As New APICalls.Subscribe
    'Build Headers
    Dim Headers As APICalls.Headers = New APICalls.Headers()
    Dim timeStamp As String = Now.ToString("yyyyMMddHHmmss")
    Headers.spId = spId
    Headers.spPassword = IMSLibrary.Encryption.MD5Encrypt(spId + spPassword + timeStamp, False)
    ' No serviceId is set here; the header for this call holds only spId, spPassword and
    ' timeStamp, matching SubscribeProductHeader.RequestSOAPHeader.
    Headers.timeStamp = timeStamp

    'fill values required to send
    API.Headers = Headers
    API.MSISDN = MSISDN
    API.ProductID = ProductID
    API.OperCode = OperCode
    API.ChannelID = ChannelID

    Return API.GetResponse()
  End Function

  ''' <summary>
  ''' unsubscribe from Velrolor product
  ''' </summary>
  Public Shared Function Unsubscribe(ByVal MSISDN As String, ByVal ProductID As String, ByVal OperCode As String, ByVal ChannelID As APICalls.Channels, ByVal spId As String, ByVal spPassword As String) As APIResponses.UnsubscribeProduct
    Dim API As New APICalls.Unsubscribe
    'Build Headers
    Dim Headers As APICalls.Headers = New APICalls.Headers()
    Dim timeStamp As String = Now.ToString("yyyyMMddHHmmss")
    Headers.spId = spId
    Headers.spPassword = IMSLibrary.Encryption.MD5Encrypt(spId + spPassword + timeStamp, False)
    Headers.timeStamp = timeStamp

    'fill values required to send
    API.Headers = Headers
    API.MSISDN = MSISDN
    API.ProductID = ProductID
    API.OperCode = OperCode
    API.ChannelID = ChannelID

    Return API.GetResponse()
  End Function

  ''' <summary>
  ''' Get subscription
  ''' </summary>
  ''' <param name="ActionType">eg. ActionType=1 or 2 or 3 0-All 1-Active 2-InActive</param>
  Public Shared Function GetSubscriptionList(ByVal MSISDN As String, ByVal ActionType As String, ByVal spId As String, ByVal spPassword As String) As APIResponses.GetSubscriptionList
    Dim API As New APICalls.GetSubscriptionList
    'Build Headers
    Dim Headers As APICalls.Headers = New APICalls.Headers()
    Dim timeStamp As String = Now.ToString("yyyyMMddHHmmss")
    Headers.spId = spId
    Headers.spPassword = IMSLibrary.Encryption.MD5Encrypt(spId + spPassword + timeStamp, False)
    Headers.timeStamp = timeStamp
    'fill values required to send
    API.Headers = Headers
    API.MSISDN = MSISDN
    ' ActionType passes through as a string without validation; per the summary 0 means all, 1
    ' active and 2 inactive.
    API.ActionType = ActionType

    Return API.GetResponse()
  End Function

#End Region

End Class
