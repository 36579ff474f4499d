Namespace APICalls

    ''' <summary>
    ''' getSubScriptionList of the subscription list service.
    ''' </summary>
    Public Class GetSubscriptionList
        Inherits APICall

        Public MSISDN As String
        Public ActionType As String

        ''' <summary>
        ''' The header carries only spId, spPassword and timeStamp, with no serviceId.
        ''' </summary>
        Public Function GetResponse() As APIResponses.GetSubscriptionList
            Dim header As New GetSubscriptionListHeader.RequestSOAPHeader()
            header.spId = Me.Headers.spId
            header.spPassword = Me.Headers.spPassword
            header.timeStamp = Me.Headers.timeStamp

            Dim body As New GetSubscriptionListBody.getSubScriptionListReq()
            body.actionType = Me.ActionType
            body.userID = New GetSubscriptionListBody.getSubScriptionListReqUserID()
            body.userID.ID = Me.MSISDN
            ' Type "0" marks the ID as the number, the same type the subscribe and unsubscribe
            ' calls give as a number.
            body.userID.type = "0"

            ' The reply is read into a GetSubscriptionList before it returns.
            Return New APIResponses.GetSubscriptionList(Post(My.Settings.SubscriptionListURL, header, body))
        End Function
    End Class
End Namespace
