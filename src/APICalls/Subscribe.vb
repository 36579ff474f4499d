Namespace APICalls

    ''' <summary>
    ''' subscribeProduct of the subscribe management service. The number goes as a userID of type 0.
    ''' </summary>
    Public Class Subscribe
        Inherits APICall

        Public MSISDN As String
        Public ProductID As String
        ''' <summary>
        ''' OperCode is copied unchanged, so an empty string goes out as an empty operCode.
        ''' </summary>
        Public OperCode As String
        Public ChannelID As APICalls.Channels

        ''' <summary>
        ''' Headers must be set first; the header carries spId, spPassword and timeStamp only.
        ''' </summary>
        Public Function GetResponse() As APIResponses.SubscribeProduct
            Dim header As New SubscribeProductHeader.RequestSOAPHeader()
            header.spId = Me.Headers.spId
            header.spPassword = Me.Headers.spPassword
            header.timeStamp = Me.Headers.timeStamp

            ' The inner request filled here is wrapped in a subscribeProductRequest, which becomes
            ' the body element that Post sends.
            Dim req As New SubscribeProductBody.subscribeProductRequestSubscribeProductReq()
            req.userID = New SubscribeProductBody.subscribeProductRequestSubscribeProductReqUserID()
            req.userID.ID = Me.MSISDN
            req.userID.type = 0
            req.subInfo = New SubscribeProductBody.subscribeProductRequestSubscribeProductReqSubInfo()
            req.subInfo.productID = Me.ProductID
            req.subInfo.operCode = Me.OperCode
            ' The Channels value is assigned directly, with no conversion in this class.
            req.subInfo.channelID = Me.ChannelID
            Dim body As New SubscribeProductBody.subscribeProductRequest()
            body.subscribeProductReq = req

            ' Subscribe and Unsubscribe post to the same URL, so only the body element tells the
            ' two calls apart.
            Return New APIResponses.SubscribeProduct(Post(My.Settings.SubscribeManageURL, header, body))
        End Function
    End Class
End Namespace
