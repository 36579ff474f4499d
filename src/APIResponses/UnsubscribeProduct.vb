Namespace APIResponses

    ''' <summary>
    ''' Result and description of an unSubscribeProductRsp.
    ''' </summary>
    Public Class UnsubscribeProduct
        Inherits APIResponse

        ''' <summary>
        ''' Result stays text, so callers must parse it to compare it as a number.
        ''' </summary>
        Public Result As String
        Public ResultDescription As String

        Public Sub New(ByVal SoapXML As String)
            MyBase.New(SoapXML)
        End Sub

        ''' <summary>
        ''' The base constructor calls this method, so adding field initializers here would
        ''' overwrite Result after it is read.
        ''' </summary>
        Protected Overrides Sub Deserialize(ByVal SoapXML As System.Xml.XmlDocument)
            ' If the reply has no unSubscribeProductRsp element, rsp is Nothing and the next line
            ' throws.
            Dim rsp As UnsubscribeProductResponse.unSubscribeProductResponseUnSubscribeProductRsp = Read(Of UnsubscribeProductResponse.unSubscribeProductResponse)(SoapXML).unSubscribeProductRsp
            Me.Result = rsp.result
            Me.ResultDescription = rsp.resultDescription
        End Sub
    End Class
End Namespace
