' XML-serializable classes for an unsubscribe response. The root element holds one
' unSubscribeProductRsp child, which carries result and resultDescription as plain strings.
' Deserializing builds the outer object first, then the inner one, and fills the two strings from
' elements with those names.
Namespace UnsubscribeProductResponse
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local", IsNullable:=False)> _
Public Class unSubscribeProductResponse

    ''' <summary>
    ''' Stays Nothing when the document has no unSubscribeProductRsp element, so code reading result
    ''' must check this first.
    ''' </summary>
    Private unSubscribeProductRspField As unSubscribeProductResponseUnSubscribeProductRsp

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("unSubscribeProductRsp")> _
    Public Property unSubscribeProductRsp() As unSubscribeProductResponseUnSubscribeProductRsp
        Get
            Return Me.unSubscribeProductRspField
        End Get
        Set(ByVal value As unSubscribeProductResponseUnSubscribeProductRsp)
            Me.unSubscribeProductRspField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
Public Class unSubscribeProductResponseUnSubscribeProductRsp

    ''' <summary>
    ''' Kept as text, so the element's content passes through unparsed. The unqualified form means
    ''' both child elements are written and matched without a namespace, unlike their parent.
    ''' </summary>
    Private resultField As String

    Private resultDescriptionField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property result() As String
        Get
            Return Me.resultField
        End Get
        Set(ByVal value As String)
            Me.resultField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property resultDescription() As String
        Get
            Return Me.resultDescriptionField
        End Get
        Set(ByVal value As String)
            Me.resultDescriptionField = value
        End Set
    End Property
End Class
End Namespace
