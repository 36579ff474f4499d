Namespace APICalls

    ''' <summary>
    ''' unSubscribeProduct of the subscribe management service. The number goes as a userID of type 0.
    ''' </summary>
    Public Class Unsubscribe
        Inherits APICall

        Public MSISDN As String
        Public ProductID As String
        ''' <summary>
        ''' OperCode is copied unchanged into subInfo.operCode, and an empty string goes as it is.
        ''' </summary>
        Public OperCode As String
        Public ChannelID As APICalls.Channels

        ''' <summary>
        ''' Headers must be set first; the header carries spId, spPassword and timeStamp only, with
        ''' no serviceId.
        ''' </summary>
        Public Function GetResponse() As APIResponses.UnsubscribeProduct
            Dim header As New UnsubscribeProductHeader.RequestSOAPHeader()
            header.spId = Me.Headers.spId
            header.spPassword = Me.Headers.spPassword
            header.timeStamp = Me.Headers.timeStamp

            ' The inner request filled here is wrapped at the end in an unSubscribeProductRequest,
            ' and that wrapper is the body that Post sends.
            Dim req As New UnsubscribeProductBody.unSubscribeProductRequestUnSubscribeProductReq()
            req.userID = New UnsubscribeProductBody.unSubscribeProductRequestUnSubscribeProductReqUserID()
            req.userID.ID = Me.MSISDN
            req.userID.type = 0
            req.subInfo = New UnsubscribeProductBody.unSubscribeProductRequestUnSubscribeProductReqSubInfo()
            req.subInfo.productID = Me.ProductID
            req.subInfo.operCode = Me.OperCode
            req.subInfo.channelID = Me.ChannelID
            Dim body As New UnsubscribeProductBody.unSubscribeProductRequest()
            body.unSubscribeProductReq = req

            ' The URL is the one Subscribe uses, so the body element alone makes this an
            ' unsubscribe.
            Return New APIResponses.UnsubscribeProduct(Post(My.Settings.SubscribeManageURL, header, body))
        End Function
    End Class
End Namespace
