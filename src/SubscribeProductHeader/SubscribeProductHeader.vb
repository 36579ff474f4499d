' Describes the SOAP header for subscription calls: a RequestSOAPHeader root with spId, spPassword
' and timeStamp, matching the three header values Subscribe, Unsubscribe and GetSubscriptionList
' set in SelreVex. Unlike the start-notification header it has no serviceId element.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace SubscribeProductHeader
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.huawei.com.cn/schema/common/v2_1"), XmlRootAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=False)> _
  Public Class RequestSOAPHeader

    Private spIdField As String

    Private spPasswordField As String

    ''' <summary>
    ''' Kept as text so the 14-digit local time is sent exactly as formatted.
    ''' </summary>
    Private timeStampField As String

    Public Property spId() As String
      Get
        Return Me.spIdField
      End Get
      Set(ByVal value As String)
        Me.spIdField = value
      End Set
    End Property

    Public Property spPassword() As String
      Get
        Return Me.spPasswordField
      End Get
      Set(ByVal value As String)
        Me.spPasswordField = value
      End Set
    End Property

    Public Property timeStamp() As String
      Get
        Return Me.timeStampField
      End Get
      Set(ByVal value As String)
        Me.timeStampField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.huawei.com.cn/schema/common/v2_1"), XmlRootAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=False)> _
  Public Class NewDataSet

    ''' <summary>
    ''' NewDataSet lists several headers as sibling RequestSOAPHeader elements with no wrapper; a
    ''' null array writes none.
    ''' </summary>
    Private itemsField() As RequestSOAPHeader

    <XmlElementAttribute("RequestSOAPHeader")> _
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
