Namespace APICalls

    ''' <summary>
    ''' chargeAmount of the amount charging service.
    ''' </summary>
    Public Class ChargeAmount
        Inherits APICall

        Public MSISDN As String
        ''' <summary>
        ''' The amount goes out as text through CStr, so 10 is sent as "10" with no change of unit.
        ''' </summary>
        Public ChargeAmount As Integer
        Public ChargeDescription As String
        Public TransactionID As String

        ''' <summary>
        ''' Headers must be set before this call, or reading its fields throws a
        ''' NullReferenceException.
        ''' </summary>
        Public Function GetResponse() As APIResponses.ChargeAmount
            ' Of the five calls, only this one and StartSMSNotification send serviceId, and only
            ' this one sends OA and FA.
            Dim header As New ChargeAmountHeader.RequestSOAPHeader()
            header.spId = Me.Headers.spId
            header.spPassword = Me.Headers.spPassword
            header.serviceId = Me.Headers.serviceId
            header.timeStamp = Me.Headers.timeStamp
            header.OA = Me.Headers.OA
            header.FA = Me.Headers.FA

            Dim body As New ChargeAmountRequestBody.chargeAmount()
            body.endUserIdentifier = Me.MSISDN
            body.referenceCode = Me.TransactionID
            body.charge = New ChargeAmountRequestBody.chargeAmountCharge()
            body.charge.description = Me.ChargeDescription
            body.charge.amount = CStr(Me.ChargeAmount)

            ' A fault makes Post throw a WebException, so a reply object is built only for a reply
            ' that is not a fault.
            Return New APIResponses.ChargeAmount(Post(My.Settings.AmountChargingURL, header, body))
        End Function
    End Class
End Namespace
