''' <summary>
''' Normalises a phone number to start with 880. It removes "tel:", "+00", "+0" and "+" anywhere,
''' ignoring case, then one leading "00" and one leading "0", so "0171" becomes "880171". Empty or
''' Nothing input returns Nothing through the caught exception.
''' </summary>
Public Class General
    Public Shared Function FixTelNo(ByVal TelNo As String) As String
        Try
            TelNo = Replace(TelNo, "tel:", "", , , CompareMethod.Text)
            TelNo = Replace(TelNo, "+00", "", , , CompareMethod.Text)
            TelNo = Replace(TelNo, "+0", "", , , CompareMethod.Text)
            TelNo = Replace(TelNo, "+", "", , , CompareMethod.Text)
            If TelNo.StartsWith("00") Then
                TelNo = Replace(TelNo, "00", "", , 1, CompareMethod.Text)
            End If

            If TelNo.StartsWith("0") Then
                TelNo = Replace(TelNo, "0", "", , 1, CompareMethod.Text)
            End If

            If Not TelNo.StartsWith("880") Then
                TelNo = "880" + TelNo
            End If
        Catch ex As Exception
        End Try
        Return TelNo
    End Function
End Class
