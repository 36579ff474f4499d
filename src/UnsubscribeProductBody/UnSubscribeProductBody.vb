' Describes the unsubscribe-product request body, laid out like the subscribe body but under the
' root unSubscribeProductRequest with child unSubscribeProductReq. That child pairs userID (ID and
' type) with subInfo (product, operation code, auto-extend flag, channel and named parameters),
' and everything below it is written with no namespace. Root and child share the subscribe
' namespace, so the two requests are told apart only by their element names.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace UnsubscribeProductBody
  ''' <summary>
  ''' The root is declared non-nullable and uses the same namespace string as
  ''' subscribeProductRequest.
  ''' </summary>
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"), XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local", IsNullable:=False)> _
  Public Class unSubscribeProductRequest

    ''' <summary>
    ''' The field name differs from the element; the XmlElement attribute fixes the serialized name
    ''' as unSubscribeProductReq, with a lower-case u and capital S, and that spelling must be kept
    ''' exactly.
    ''' </summary>
    Private UnsubscribeProductRequestField As unSubscribeProductRequestUnSubscribeProductReq

    <XmlElementAttribute("unSubscribeProductReq")> _
    Public Property unSubscribeProductReq() As unSubscribeProductRequestUnSubscribeProductReq
      Get
        Return Me.UnsubscribeProductRequestField
      End Get
      Set(ByVal value As unSubscribeProductRequestUnSubscribeProductReq)
        Me.UnsubscribeProductRequestField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class unSubscribeProductRequestUnSubscribeProductReq

    Private userIDField As unSubscribeProductRequestUnSubscribeProductReqUserID

    Private subInfoField As unSubscribeProductRequestUnSubscribeProductReqSubInfo

    ''' <summary>
    ''' userID and subInfo carry an unqualified form, so no namespace appears on them or on their
    ''' child elements.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property userID() As unSubscribeProductRequestUnSubscribeProductReqUserID
      Get
        Return Me.userIDField
      End Get
      Set(ByVal value As unSubscribeProductRequestUnSubscribeProductReqUserID)
        Me.userIDField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property subInfo() As unSubscribeProductRequestUnSubscribeProductReqSubInfo
      Get
        Return Me.subInfoField
      End Get
      Set(ByVal value As unSubscribeProductRequestUnSubscribeProductReqSubInfo)
        Me.subInfoField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class unSubscribeProductRequestUnSubscribeProductReqUserID

    Private idField As String

    Private typeField As Integer

    ''' <summary>
    ''' With no name in the attribute, the element takes the property name ID as spelled.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property ID() As String
      Get
        Return Me.idField
      End Get
      Set(ByVal value As String)
        Me.idField = value
      End Set
    End Property

    ''' <summary>
    ''' type is an Integer, so an unassigned value goes out as 0 instead of being left out.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property type() As Integer
      Get
        Return Me.typeField
      End Get
      Set(ByVal value As Integer)
        Me.typeField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class unSubscribeProductRequestUnSubscribeProductReqSubInfo

    ''' <summary>
    ''' productID and operCode are strings passed through without format checks in this class.
    ''' </summary>
    Private productIDField As String

    Private operCodeField As String

    ''' <summary>
    ''' isAutoExtend (Short) and channelID (Integer) appear in the XML even at 0. The public
    ''' Unsubscribe method takes an APICalls.Channels argument, whereas this field stores a plain
    ''' Integer.
    ''' </summary>
    Private isAutoExtendField As Short

    Private channelIDField As Integer

    Private extensionInfoField() As unSubscribeProductRequestUnSubscribeProductReqSubInfoExtensionInfoNamedParameters

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property productID() As String
      Get
        Return Me.productIDField
      End Get
      Set(ByVal value As String)
        Me.productIDField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property operCode() As String
      Get
        Return Me.operCodeField
      End Get
      Set(ByVal value As String)
        Me.operCodeField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property isAutoExtend() As Short
      Get
        Return Me.isAutoExtendField
      End Get
      Set(ByVal value As Short)
        Me.isAutoExtendField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property channelID() As Integer
      Get
        Return Me.channelIDField
      End Get
      Set(ByVal value As Integer)
        Me.channelIDField = value
      End Set
    End Property

    ''' <summary>
    ''' Serialized as an extensionInfo element enclosing one namedParameters element per array
    ''' entry; a null array omits the enclosing element and null entries get no xsi:nil.
    ''' </summary>
    <XmlArrayAttribute(Form:=XmlSchemaForm.Unqualified), XmlArrayItemAttribute("namedParameters", GetType(unSubscribeProductRequestUnSubscribeProductReqSubInfoExtensionInfoNamedParameters), Form:=XmlSchemaForm.Unqualified, IsNullable:=False)> _
    Public Property extensionInfo() As unSubscribeProductRequestUnSubscribeProductReqSubInfoExtensionInfoNamedParameters()
      Get
        Return Me.extensionInfoField
      End Get
      Set(ByVal value As unSubscribeProductRequestUnSubscribeProductReqSubInfoExtensionInfoNamedParameters())
        Me.extensionInfoField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class unSubscribeProductRequestUnSubscribeProductReqSubInfoExtensionInfoNamedParameters

    ''' <summary>
    ''' Each pair is two unqualified strings; entries are written in array order and duplicates are
    ''' not rejected here.
    ''' </summary>
    Private keyField As String

    Private valueField As String

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property key() As String
      Get
        Return Me.keyField
      End Get
      Set(ByVal value As String)
        Me.keyField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property value() As String
      Get
        Return Me.valueField
      End Get
      Set(ByVal value As String)
        Me.valueField = value
      End Set
    End Property
  End Class

End Namespace
