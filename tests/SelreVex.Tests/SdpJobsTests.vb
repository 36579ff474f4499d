Imports SelreVex.APICalls

''' <summary>
''' The stand-in SDP on its default port, shared by the tests that reach it.
''' </summary>
Public Class SdpFixture
    Implements IDisposable

    ''' <summary>
    ''' Each job must send, as spPassword, the MD5 of this spId, this password and its timeStamp,
    ''' which the server recomputes for every request.
    ''' </summary>
    Public Const SpId As String = "35000001"
    Public Const Password As String = "secret"

    ''' <summary>
    ''' xUnit builds an IClassFixture once for the test class and disposes it after the last test,
    ''' so every test here shares this server and its lists. That is why each test uses a phone
    ''' number of its own.
    ''' </summary>
    Public ReadOnly Sdp As New SdpServer.Server(New Dictionary(Of String, String) From {{SpId, Password}})

    Public Sub New()
        Sdp.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sdp.Dispose()
    End Sub
End Class

''' <summary>
''' Jobs 1 to 5, called as a host application calls them. Each test uses a number of its own.
''' </summary>
Public Class SdpJobsTests
    Implements IClassFixture(Of SdpFixture)

    Private Const SpId As String = SdpFixture.SpId
    Private Const Password As String = SdpFixture.Password
    Private ReadOnly sdp As SdpServer.Server

    ''' <summary>
    ''' The shared fixture is passed in by xUnit, and the tests read the server's lists directly to
    ''' see what the jobs sent.
    ''' </summary>
    Public Sub New(ByVal fixture As SdpFixture)
        sdp = fixture.Sdp
    End Sub

    <Fact>
    Public Sub SubscribeAddsAnActiveSubscription()
        ' The new subscription is checked through the list job with actionType 1, so this test
        ' also depends on GetSubscriptionList working.
        Dim rsp As SelreVex.APIResponses.SubscribeProduct = SelreVex.SelreVex.Subscribe("8801710000001", "NEWS", "BD", Channels.SMS, SpId, Password)

        Assert.Equal("0", rsp.Result)
        Dim info As SelreVex.APIResponses.GetSubscriptionList.SubscriptionInfo = Assert.Single(SelreVex.SelreVex.GetSubscriptionList("8801710000001", "1", SpId, Password).SubscriptionInfos)
        Assert.Equal("NEWS", info.ProductID)
        Assert.Equal(SpId, info.spID)
        Assert.Equal(Channels.SMS, info.ChannelID)
        Assert.Equal(SelreVex.APIResponses.GetSubscriptionList.SubscriptionInfo.SubscriptionStates.Normal, info.SubscriptionState)
        ' The server stamps SubTime with Now and writes it to whole seconds, so the value read
        ' back is never later than Now here.
        Assert.InRange(info.SubTime, Now.AddMinutes(-5), Now)
    End Sub

    <Fact>
    Public Sub UnsubscribeCancelsTheSubscription()
        SelreVex.SelreVex.Subscribe("8801710000002", "NEWS", "BD", Channels.WEB, SpId, Password)

        ' Unsubscribe sets state 3 and unSubTime, and the list with actionType 0 must still return
        ' the cancelled record.
        Dim rsp As SelreVex.APIResponses.UnsubscribeProduct = SelreVex.SelreVex.Unsubscribe("8801710000002", "NEWS", "BD", Channels.WEB, SpId, Password)

        Assert.Equal("0", rsp.Result)
        Dim info As SelreVex.APIResponses.GetSubscriptionList.SubscriptionInfo = Assert.Single(SelreVex.SelreVex.GetSubscriptionList("8801710000002", "0", SpId, Password).SubscriptionInfos)
        Assert.Equal(SelreVex.APIResponses.GetSubscriptionList.SubscriptionInfo.SubscriptionStates.Canceled, info.SubscriptionState)
        ' Both times are cut to whole seconds, so UnsubTime can equal SubTime when both calls fall
        ' in one second. InRange accepts its end values.
        Assert.InRange(info.UnsubTime, info.SubTime, Now)
    End Sub

    <Fact>
    Public Sub GetSubscriptionListFiltersByActionType()
        SelreVex.SelreVex.Subscribe("8801710000003", "NEWS", "BD", Channels.SMS, SpId, Password)
        SelreVex.SelreVex.Subscribe("8801710000003", "GAMES", "BD", Channels.SMS, SpId, Password)
        ' The number now holds NEWS active (state 1) and GAMES cancelled (state 3). So actionType
        ' 0 gives both, 1 gives NEWS and 2 gives GAMES.
        SelreVex.SelreVex.Unsubscribe("8801710000003", "GAMES", "BD", Channels.SMS, SpId, Password)

        Dim all As SelreVex.APIResponses.GetSubscriptionList = SelreVex.SelreVex.GetSubscriptionList("8801710000003", "0", SpId, Password)
        Assert.Equal(2, all.RecordSum)
        Assert.Equal(2, all.SubscriptionInfos.Count)
        Assert.Equal("NEWS", Assert.Single(SelreVex.SelreVex.GetSubscriptionList("8801710000003", "1", SpId, Password).SubscriptionInfos).ProductID)
        Assert.Equal("GAMES", Assert.Single(SelreVex.SelreVex.GetSubscriptionList("8801710000003", "2", SpId, Password).SubscriptionInfos).ProductID)
    End Sub

    <Fact>
    Public Sub ChargeReachesTheSdp()
        ' The server's charge reply is empty, so the values the job sent are checked in the
        ' server's Charges list, found by this test's number.
        Dim rsp As SelreVex.APIResponses.ChargeAmount = SelreVex.SelreVex.Charge("8801710000004", 25, "Daily news", "TX-4", SpId, Password, "0001")

        Assert.NotNull(rsp)
        Dim charge As SdpServer.Server.Charge = Assert.Single(sdp.Charges, Function(c) c.EndUserIdentifier = "8801710000004")
        Assert.Equal(25, charge.Amount)
        Assert.Equal("TX-4", charge.ReferenceCode)
        Assert.Equal("Daily news", charge.Description)
    End Sub

    <Fact>
    Public Sub StartSMSNotificationsRecordsTheEndpoint()
        ' The server keys Notifications by smsServiceActivationNumber, here 16005.
        Dim rsp As SelreVex.APIResponses.StartSMSNotification = SelreVex.SelreVex.StartSMSNotifications("16005", "http://localhost:9000/notify", SpId, Password, "0001")

        Assert.NotNull(rsp)
        Assert.Equal("http://localhost:9000/notify", sdp.Notifications("16005").Endpoint)
        ' The recorded correlator equals the short code, so the job sends the short code as the
        ' correlator.
        Assert.Equal("16005", sdp.Notifications("16005").Correlator)
    End Sub

    <Fact>
    Public Sub SdpRefusalsReachTheCaller()
        ' A SOAP fault throws.
        Assert.Throws(Of Net.WebException)(Function() SelreVex.SelreVex.Subscribe("8801710000006", "NEWS", "BD", Channels.SMS, SpId, "wrong"))
        ' Authenticate runs before any handler, so the request with the wrong password leaves no
        ' subscription for this number.
        Assert.Empty(sdp.Subscriptions.FindAll(Function(s) s.UserID = "8801710000006"))

        ' A refused subscription returns its result and why.
        Dim rsp As SelreVex.APIResponses.SubscribeProduct = SelreVex.SelreVex.Subscribe("", "NEWS", "BD", Channels.SMS, SpId, Password)
        ' An empty userID passes authentication, but Subscribe returns its reason. That reason
        ' comes back as result 1 with HTTP 200, not as a fault.
        Assert.NotEqual("0", rsp.Result)
        Assert.Equal("userID is empty", rsp.ResultDescription)
    End Sub

End Class
