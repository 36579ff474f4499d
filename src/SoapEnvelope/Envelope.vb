' Models the outer SOAP 1.1 envelope for XML serialization: the root element sits in the standard
' envelope namespace and holds a Header and a Body element.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace SoapEnvelope
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/"), XmlRootAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/envelope/", IsNullable:=False)> _
  Public Class Envelope
    ''' <summary>
    ''' Header and Body are untyped XmlNode values, so any header or body content can be placed here
    ''' without the envelope naming its type.
    ''' </summary>
    Private headerField As System.Xml.XmlNode

    Private bodyField As System.Xml.XmlNode

    <XmlElementAttribute("Header")> _
    Public Property Header() As System.Xml.XmlNode
      Get
        Return Me.headerField
      End Get
      Set(ByVal value As System.Xml.XmlNode)
        Me.headerField = value
      End Set
    End Property

    <XmlElementAttribute("Body")> _
    Public Property Body() As System.Xml.XmlNode
      Get
        Return Me.bodyField
      End Get
      Set(ByVal value As System.Xml.XmlNode)
        Me.bodyField = value
      End Set
    End Property
  End Class

End Namespace
