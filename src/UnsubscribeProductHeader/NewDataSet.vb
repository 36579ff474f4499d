' XML-serializable root element in the common schema namespace that wraps an array of
' RequestSOAPHeader elements, which the serializer fills and reads through Items.
Namespace UnsubscribeProductHeader
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.huawei.com.cn/schema/common/v2_1"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=False)> _
Public Class NewDataSet

    ''' <summary>
    ''' Nothing until assigned; a null or empty array serializes with no RequestSOAPHeader children.
    ''' </summary>
    Private itemsField() As RequestSOAPHeader

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RequestSOAPHeader")> _
    Public Property Items() As RequestSOAPHeader()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As RequestSOAPHeader())
            Me.itemsField = value
        End Set
    End Property
End Class
End Namespace
