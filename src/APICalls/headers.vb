' Value structure of six public string fields for one request header's values.
Namespace APICalls

    '''<remarks/>
    Public Structure Headers
        Public spId As String
        Public spPassword As String
        Public serviceId As String
        Public timeStamp As String
        Public OA As String
        Public FA As String
    End Structure

End Namespace
