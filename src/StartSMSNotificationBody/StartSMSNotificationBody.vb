' Describes for XmlSerializer the body of a request that starts SMS notifications: a
' startSmsNotification root holding the activation number, criteria and a reference block with
' endpoint, interface name and correlator. NewDataSet can carry several such roots in one
' document.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace StartSMSNotificationBody
  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local"), XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local", IsNullable:=False)> _
  Public Class startSmsNotification

    Private smsServiceActivationNumberField As String

    Private criteriaField As String

    Private referenceField As startSmsNotificationReference

    ''' <summary>
    ''' With no XmlElement attribute, this element and criteria take the default qualified form, so
    ''' they are written in the class namespace, unlike the reference children below.
    ''' </summary>
    Public Property smsServiceActivationNumber() As String
      Get
        Return Me.smsServiceActivationNumberField
      End Get
      Set(ByVal value As String)
        Me.smsServiceActivationNumberField = value
      End Set
    End Property

    Public Property criteria() As String
      Get
        Return Me.criteriaField
      End Get
      Set(ByVal value As String)
        Me.criteriaField = value
      End Set
    End Property

    ''' <summary>
    ''' The reference element itself is namespace-qualified; only its three children are
    ''' unqualified.
    ''' </summary>
    <XmlElementAttribute("reference")> _
    Public Property reference() As startSmsNotificationReference
      Get
        Return Me.referenceField
      End Get
      Set(ByVal value As startSmsNotificationReference)
        Me.referenceField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local")> _
  Public Class startSmsNotificationReference

    Private endpointField As String

    Private interfaceNameField As String

    Private correlatorField As String

    ''' <summary>
    ''' Unqualified form writes endpoint, interfaceName and correlator with no namespace, so
    ''' dropping the Form setting would change the XML a receiver sees.
    ''' </summary>
    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property endpoint() As String
      Get
        Return Me.endpointField
      End Get
      Set(ByVal value As String)
        Me.endpointField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property interfaceName() As String
      Get
        Return Me.interfaceNameField
      End Get
      Set(ByVal value As String)
        Me.interfaceNameField = value
      End Set
    End Property

    <XmlElementAttribute(Form:=XmlSchemaForm.Unqualified)> _
    Public Property correlator() As String
      Get
        Return Me.correlatorField
      End Get
      Set(ByVal value As String)
        Me.correlatorField = value
      End Set
    End Property
  End Class

  <GeneratedCodeAttribute("xsd", "2.0.50727.42"), SerializableAttribute(), DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local"), XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification_manager/v2_3/local", IsNullable:=False)> _
  Public Class NewDataSet

    ''' <summary>
    ''' Items serializes as repeated startSmsNotification elements directly under the root, with no
    ''' wrapper element; a null array writes none.
    ''' </summary>
    Private itemsField() As startSmsNotification

    <XmlElementAttribute("startSmsNotification")> _
    Public Property Items() As startSmsNotification()
      Get
        Return Me.itemsField
      End Get
      Set(ByVal value As startSmsNotification())
        Me.itemsField = value
      End Set
    End Property
  End Class

End Namespace
