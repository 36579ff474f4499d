' Stand-in for the outside IMSLibrary, which no registry serves: it holds only the member that
' SelreVex calls to sign its requests.
Public Class Encryption

    ''' <summary>
    ''' The MD5 digest of the text's UTF-8 bytes as 32 hex digits, upper case when UpperCase is True.
    ''' </summary>
    Public Shared Function MD5Encrypt(ByVal Text As String, ByVal UpperCase As Boolean) As String
        Dim digest As String = Convert.ToHexString(System.Security.Cryptography.MD5.HashData(System.Text.Encoding.UTF8.GetBytes(Text)))
        Return If(UpperCase, digest, digest.ToLowerInvariant())
    End Function

End Class
