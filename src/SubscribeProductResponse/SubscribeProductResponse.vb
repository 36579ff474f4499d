' Describes the reply to a subscribe-product call for XmlSerializer to read:
' subscribeProductResponse holds one subscribeProductRsp, which carries a result code and a text
' description. Both are kept as strings, so nothing here checks or converts the code, and any
' numeric meaning has to be read by the code that uses it.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace SubscribeProductResponse
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"), XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local", IsNullable:=False)> _
  Public Class subscribeProductResponse
    Private SubscribeProductRspField As subscribeProductResponseSubscribeProductRsp

    ''' <summary>
    ''' The explicit name subscribeProductRsp, with a lower-case first letter, is what the reader
    ''' matches; the property's capitalised name has no effect on the XML.
    ''' </summary>
    <XmlElementAttribute("subscribeProductRsp")> _
    Public Property SubscribeProductRsp() As subscribeProductResponseSubscribeProductRsp
      Get
        Return Me.SubscribeProductRspField
      End Get
      Set(ByVal value As subscribeProductResponseSubscribeProductRsp)
        Me.SubscribeProductRspField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local")> _
  Public Class subscribeProductResponseSubscribeProductRsp

    Private resultField As String

    Private resultDescriptionField As String

    ''' <summary>
    ''' When the reply lacks result or resultDescription, the matching property stays Nothing after
    ''' deserialization.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property result() As String
      Get
        Return Me.resultField
      End Get
      Set(ByVal value As String)
        Me.resultField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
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
