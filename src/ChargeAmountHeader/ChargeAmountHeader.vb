' XML-serialisation classes for the SOAP request header of a charge-amount call. RequestSOAPHeader
' carries spId, spPassword, serviceId, timeStamp, OA and FA as strings, and NewDataSet wraps any
' number of such headers. Both classes are roots in the same common schema namespace. Each value
' is written as the caller set it, with no formatting or validation in these classes.
Imports System.Xml.Serialization

Namespace ChargeAmountHeader
''' <summary>
''' No property has an XmlElement attribute, so each one is written as an element named exactly like
''' the property, qualified with the class's namespace. OA and FA therefore stay upper-case. A
''' property left Nothing is omitted from the output.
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
    
    Private serviceIdField As String
    
    Private timeStampField As String
    
    Private oaField As String
    
    Private faField As String
    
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
    
    Public Property serviceId() As String
        Get
            Return Me.serviceIdField
        End Get
        Set
            Me.serviceIdField = value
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
    
    Public Property OA() As String
        Get
            Return Me.oaField
        End Get
        Set
            Me.oaField = value
        End Set
    End Property
    
    Public Property FA() As String
        Get
            Return Me.faField
        End Get
        Set
            Me.faField = value
        End Set
    End Property
End Class

''' <summary>
''' Each array entry is written as a repeated RequestSOAPHeader element directly under NewDataSet,
''' with no wrapping array element. A Nothing array yields no children.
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
