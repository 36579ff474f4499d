''' <summary>
''' Checks that FixTelNo turns each accepted spelling of one number, with a tel:, +, 00 or 0 prefix
''' or none, into the same 880 form, and removes only the leading zero.
''' </summary>
Public Class GeneralTests

    <Theory>
    <InlineData("tel:+8801712345678")>
    <InlineData("+008801712345678")>
    <InlineData("008801712345678")>
    <InlineData("+01712345678")>
    <InlineData("01712345678")>
    <InlineData("1712345678")>
    <InlineData("8801712345678")>
    Public Sub FixTelNoGivesThe880Form(ByVal telNo As String)
        Assert.Equal("8801712345678", SelreVex.General.FixTelNo(telNo))
    End Sub

    <Fact>
    Public Sub FixTelNoStripsOnlyTheLeadingZero()
        Assert.Equal("8801700012345", SelreVex.General.FixTelNo("01700012345"))
    End Sub

End Class
