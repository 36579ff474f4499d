' Starts the stand-in for the operator's SDP (see Server.vb) with the credentials given as
' spId=password pairs, and serves until the process is stopped.
Module Program

    Sub Main(ByVal args As String())
        Dim credentials As New Dictionary(Of String, String)
        For Each pair As String In args
            Dim parts As String() = pair.Split("="c, 2)
            If parts.Length <> 2 Then
                Console.Error.WriteLine("usage: SdpServer spId=password [spId=password ...]")
                Environment.Exit(2)
            End If
            credentials(parts(0)) = parts(1)
        Next

        Dim sdp As New Server(credentials)
        sdp.Start()
        Console.WriteLine("Stand-in SDP listening on " & Server.DefaultPrefix & " for spId " & String.Join(", ", credentials.Keys))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
