' Maps the SOAP message for an incoming SMS notification onto objects for XmlSerializer.
' EnvelopeHeader holds a NotifySOAPHeader, and EnvelopeBody holds a notifySmsReception. That
' element carries a correlator and one message entry with the text, sender, activation number and
' an optional time. This header class has the same XML name and namespace as the one in the
' delivery-receipt file, but it adds linkid and is a separate .NET type, so an instance of one
' cannot be used as the other. The only logic beyond plain storage is the dateTime and
' dateTimeSpecified pair, which together decide whether a time is present.
Option Strict On
Option Explicit On

Imports System

Namespace notifySmsReception
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class EnvelopeHeader
        
        Private notifySOAPHeaderField As NotifySOAPHeader
        
        ''' <summary>
        ''' The Namespace argument moves the header child out of the SOAP namespace. Without it,
        ''' incoming headers would not bind and this would stay Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1")>  _
        Public Property NotifySOAPHeader() As NotifySOAPHeader
            Get
                Return Me.notifySOAPHeaderField
            End Get
            Set
                Me.notifySOAPHeaderField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Seven string fields, all written as elements qualified in the common namespace, because no
    ''' property sets Form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.huawei.com.cn/schema/common/v2_1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.huawei.com.cn/schema/common/v2_1", IsNullable:=false)>  _
    Public Class NotifySOAPHeader
        
        Private spRevIdField As String
        
        Private spRevpasswordField As String
        
        Private spIdField As String
        
        Private serviceIdField As String
        
        Private timeStampField As String
        
        ''' <summary>
        ''' Exists only in this header variant. If the delivery-receipt header class reads a linkid
        ''' element, it ignores it as an unknown element, and the value is lost.
        ''' </summary>
        Private linkidField As String
        
        Private traceUniqueIDField As String
        
        Public Property spRevId() As String
            Get
                Return Me.spRevIdField
            End Get
            Set
                Me.spRevIdField = value
            End Set
        End Property
        
        Public Property spRevpassword() As String
            Get
                Return Me.spRevpasswordField
            End Get
            Set
                Me.spRevpasswordField = value
            End Set
        End Property
        
        Public Property spId() As String
            Get
                Return Me.spIdField
            End Get
            Set
                Me.spIdField = value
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
        
        ''' <summary>
        ''' Raw text with no date parsing. Any format the sender uses is kept as it is.
        ''' </summary>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
        
        Public Property linkid() As String
            Get
                Return Me.linkidField
            End Get
            Set
                Me.linkidField = value
            End Set
        End Property
        
        Public Property traceUniqueID() As String
            Get
                Return Me.traceUniqueIDField
            End Get
            Set
                Me.traceUniqueIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body content. Its single child sits in the notification namespace, not in the SOAP namespace
    ''' of this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class EnvelopeBody
        
        Private notifySmsReceptionField As notifySmsReception
        
        ''' <summary>
        ''' The property, its type and the VB namespace are all named notifySmsReception, so outside
        ''' code must qualify the type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local")>  _
        Public Property notifySmsReception() As notifySmsReception
            Get
                Return Me.notifySmsReceptionField
            End Get
            Set
                Me.notifySmsReceptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlRoot allows this element to be serialized standalone as well as inside EnvelopeBody. The
    ''' correlator element defaults to qualified in the notification namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local", IsNullable:=false)>  _
    Public Class notifySmsReception
        
        Private correlatorField As String
        
        ''' <summary>
        ''' Holds one message object, not an array.
        ''' </summary>
        Private messageField As notifySmsReceptionMessage
        
        Public Property correlator() As String
            Get
                Return Me.correlatorField
            End Get
            Set
                Me.correlatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlElement name here only restates the property name. It sets no Form, so the
        ''' message element stays qualified in the notification namespace, while the four fields
        ''' inside it are unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("message")>  _
        Public Property message() As notifySmsReceptionMessage
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local")>  _
    Public Class notifySmsReceptionMessage
        
        ''' <summary>
        ''' The text itself, which the XML nests as a message element inside the outer message
        ''' element.
        ''' </summary>
        Private messageField As String
        
        Private senderAddressField As String
        
        Private smsServiceActivationNumberField As String
        
        ''' <summary>
        ''' Date is a value type, so it can never be Nothing. When no time element arrives, it keeps
        ''' its default Date value, which cannot be told apart from a real time except by the flag
        ''' below.
        ''' </summary>
        Private dateTimeField As Date
        
        ''' <summary>
        ''' The serializer treats a member named dateTimeSpecified as the presence flag for
        ''' dateTime.
        ''' </summary>
        Private dateTimeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property senderAddress() As String
            Get
                Return Me.senderAddressField
            End Get
            Set
                Me.senderAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property smsServiceActivationNumber() As String
            Get
                Return Me.smsServiceActivationNumberField
            End Get
            Set
                Me.smsServiceActivationNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written in xs:dateTime text form. On read, the serializer sets dateTimeSpecified to True
        ''' only when the element is present. Otherwise this returns the default Date, so check
        ''' dateTimeSpecified before using it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dateTime() As Date
            Get
                Return Me.dateTimeField
            End Get
            Set
                ' Setting dateTime does not set dateTimeSpecified. For example, if dateTime is set
                ' while dateTimeSpecified stays False, no dateTime element is written, so a caller
                ' building a message must set both.
                Me.dateTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still reads it to
        ''' decide whether to write dateTime.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dateTimeSpecified() As Boolean
            Get
                Return Me.dateTimeFieldSpecified
            End Get
            Set
                Me.dateTimeFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
