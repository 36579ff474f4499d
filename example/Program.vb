' Calls SelreVex as a host application does, once for each job that a host calls directly, and
' prints what comes back. Usage: Example spId password MSISDN productID
Module Program

    Sub Main(ByVal args As String())
        ' Any argument count other than four exits with code 2, which keeps a usage error apart
        ' from the code 1 used when the SDP refuses a call.
        If args.Length <> 4 Then
            Console.Error.WriteLine("usage: Example spId password MSISDN productID")
            Environment.Exit(2)
        End If
        ' The arguments are taken by position, in the order the usage text gives.
        Dim spId As String = args(0), password As String = args(1), msisdn As String = args(2), productID As String = args(3)

        Try
            ' The subscription made here is the one undone at the end with the same number,
            ' product and channel.
            Dim subscribed As SelreVex.APIResponses.SubscribeProduct = SelreVex.SelreVex.Subscribe(msisdn, productID, "", SelreVex.APICalls.Channels.SMS, spId, password)
            Console.WriteLine("Subscribe: result " & subscribed.Result & ", " & subscribed.ResultDescription)

            Dim list As SelreVex.APIResponses.GetSubscriptionList = SelreVex.SelreVex.GetSubscriptionList(msisdn, "1", spId, password)
            Console.WriteLine("GetSubscriptionList (active): " & list.RecordSum & " record(s)")
            For Each info As SelreVex.APIResponses.GetSubscriptionList.SubscriptionInfo In list.SubscriptionInfos
                ' The HH pattern is a 24-hour clock, so a three in the afternoon subscription
                ' prints as 15:00:00.
                Console.WriteLine("  " & info.ProductID & ", " & info.SubscriptionState.ToString() & " since " & info.SubTime.ToString("yyyy-MM-dd HH:mm:ss") & ", channel " & info.ChannelID.ToString())
            Next

            ' The reference is EX- and the time to the second, so two runs in the same second send
            ' the same reference.
            SelreVex.SelreVex.Charge(msisdn, 10, "Example charge", "EX-" & Now.ToString("yyyyMMddHHmmss"), spId, password, "0001")
            ' This line is reached only if Charge returned without throwing.
            Console.WriteLine("Charge: 10 charged")

            SelreVex.SelreVex.StartSMSNotifications("16000", "http://localhost:9000/notify", spId, password, "0001")
            Console.WriteLine("StartSMSNotifications: short code 16000 notifies http://localhost:9000/notify")

            Dim unsubscribed As SelreVex.APIResponses.UnsubscribeProduct = SelreVex.SelreVex.Unsubscribe(msisdn, productID, "", SelreVex.APICalls.Channels.SMS, spId, password)
            Console.WriteLine("Unsubscribe: result " & unsubscribed.Result & ", " & unsubscribed.ResultDescription)
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            ' A SOAP fault: the SDP's refusal is in the reply.
            Console.Error.WriteLine("The SDP refused the call: " & New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd())
            ' Only a WebException that carries a response is caught here; any other exception
            ' leaves Main uncaught.
            Environment.Exit(1)
        End Try

        ' This runs only when no call was refused, because the catch exits first.
        Console.WriteLine("FixTelNo: " & SelreVex.General.FixTelNo(msisdn))
    End Sub

End Module
