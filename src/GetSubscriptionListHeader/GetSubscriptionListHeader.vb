' XML-serialisation classes for the SOAP request header of a subscription-list call. The header
' holds only spId, spPassword and timeStamp, and a NewDataSet wrapper holds an array of headers.
Imports System.Xml.Serialization

Namespace GetSubscriptionListHeader
''' <summary>
''' Shares its class name, root element name and XML namespace with the charge-amount header class.
''' It lacks serviceId, OA and FA, so serialising this type does not emit those elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.huawei.com.cn/schema/common/v2_1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=false)>  _
Public Class RequestSOAPHeader
    
    Private spIdField As String
    
    Private spPasswordField As String
    
    Private timeStampField As String
    
    Public Property spId() As String
        Get
            Return Me.spIdField
        End Get
        Set
            Me.spIdField = value
        End Set
    End Property
    
    Public Property spPassword() As String
        Get
            Return Me.spPasswordField
        End Get
        Set
            Me.spPasswordField = value
        End Set
    End Property
    
    Public Property timeStamp() As String
        Get
            Return Me.timeStampField
        End Get
        Set
            Me.timeStampField = value
        End Set
    End Property
End Class

''' <summary>
''' Each array entry is written as a repeated RequestSOAPHeader element under NewDataSet, with no
''' wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.huawei.com.cn/schema/common/v2_1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=false)>  _
Public Class NewDataSet
    
    Private itemsField() As RequestSOAPHeader
    
    <System.Xml.Serialization.XmlElementAttribute("RequestSOAPHeader")>  _
    Public Property Items() As RequestSOAPHeader()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class
End Namespace
