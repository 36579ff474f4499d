' Describes the subscribe-product request body for XmlSerializer as a chain of nested classes:
' subscribeProductRequest holds subscribeProductReq, which pairs a userID (ID and type) with a
' subInfo (product, operation code, auto-extend flag, channel and optional named parameters). Only
' the two outer elements are namespace-qualified; every element below them is written without a
' namespace. Value-typed members have no presence flag, so they are always written, as 0 when
' unset.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace SubscribeProductBody
  ''' <summary>
  ''' The root element subscribeProductRequest is written in the subscribe management namespace and
  ''' may not be nil.
  ''' </summary>
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"), XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local", IsNullable:=False)> _
  Public Class subscribeProductRequest

    ''' <summary>
    ''' Serialized under the fixed name subscribeProductReq; leaving it null writes no request
    ''' element, so it must be set.
    ''' </summary>
    Private subscribeProductReqField As subscribeProductRequestSubscribeProductReq

    <XmlElementAttribute("subscribeProductReq")> _
    Public Property subscribeProductReq() As subscribeProductRequestSubscribeProductReq
      Get
        Return Me.subscribeProductReqField
      End Get
      Set(ByVal value As subscribeProductRequestSubscribeProductReq)
        Me.subscribeProductReqField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class subscribeProductRequestSubscribeProductReq

    Private userIDField As subscribeProductRequestSubscribeProductReqUserID

    Private subInfoField As subscribeProductRequestSubscribeProductReqSubInfo

    ''' <summary>
    ''' userID and subInfo are unqualified, and so is every element under them.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property userID() As subscribeProductRequestSubscribeProductReqUserID
      Get
        Return Me.userIDField
      End Get
      Set(ByVal value As subscribeProductRequestSubscribeProductReqUserID)
        Me.userIDField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property subInfo() As subscribeProductRequestSubscribeProductReqSubInfo
      Get
        Return Me.subInfoField
      End Get
      Set(ByVal value As subscribeProductRequestSubscribeProductReqSubInfo)
        Me.subInfoField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class subscribeProductRequestSubscribeProductReqUserID

    Private idField As String

    Private typeField As Integer

    ''' <summary>
    ''' No element name is given, so the element is named after the property, ID in capitals;
    ''' renaming the property changes the XML.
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
    ''' An Integer, so an unset type is still written as 0 rather than omitted.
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
  Public Class subscribeProductRequestSubscribeProductReqSubInfo

    Private productIDField As String

    Private operCodeField As String

    Private isAutoExtendField As Short

    Private channelIDField As Integer

    Private extensionInfoField() As subscribeProductRequestSubscribeProductReqSubInfoExtensionInfoNamedParameters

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

    ''' <summary>
    ''' isAutoExtend is a Short and channelID an Integer, both value types written even when left at
    ''' 0. The public Subscribe method takes an APICalls.Channels value, while this field holds a
    ''' plain number.
    ''' </summary>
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
    ''' extensionInfo becomes a wrapper element with one namedParameters child per entry; IsNullable
    ''' False means a null entry gets no xsi:nil element, and a null array leaves the wrapper out.
    ''' </summary>
    <XmlArrayAttribute(Form:=XmlSchemaForm.Unqualified), XmlArrayItemAttribute("namedParameters", GetType(subscribeProductRequestSubscribeProductReqSubInfoExtensionInfoNamedParameters), Form:=XmlSchemaForm.Unqualified, IsNullable:=False)> _
    Public Property extensionInfo() As subscribeProductRequestSubscribeProductReqSubInfoExtensionInfoNamedParameters()
      Get
        Return Me.extensionInfoField
      End Get
      Set(ByVal value As subscribeProductRequestSubscribeProductReqSubInfoExtensionInfoNamedParameters())
        Me.extensionInfoField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class subscribeProductRequestSubscribeProductReqSubInfoExtensionInfoNamedParameters

    ''' <summary>
    ''' key and value are free strings; nothing here stops duplicate keys, which are written in
    ''' array order.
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
