' Maps the SOAP message for an SMS delivery-receipt notification onto objects for XmlSerializer.
' EnvelopeHeader carries a NotifySOAPHeader of identity, password, service, time and trace
' strings. EnvelopeBody carries a notifySmsDeliveryReceipt holding a correlator and one
' delivery-status entry made of an address and a status. Every class is plain field storage with
' no validation or shared state, so any order of property sets is valid and unset members stay
' Nothing. Option Strict On forbids implicit narrowing conversions and late binding in this file.
Option Strict On
Option Explicit On

Imports System

Namespace notifySmsDeliveryReceipt
    
    ''' <summary>
    ''' XmlRoot lets this element be serialized on its own as well as inside EnvelopeBody. Its two
    ''' properties set no Form, so they default to elements qualified in this class's namespace. The
    ''' address and deliveryStatus elements one level down are unqualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local", IsNullable:=false)>  _
    Public Class notifySmsDeliveryReceipt
        
        Private correlatorField As String
        
        ''' <summary>
        ''' A single object, not an array, so this mapping holds exactly one delivery-status entry.
        ''' </summary>
        Private deliveryStatusField As notifySmsDeliveryReceiptDeliveryStatus
        
        ''' <summary>
        ''' Kept exactly as received. Nothing in these classes compares it with anything or looks it
        ''' up.
        ''' </summary>
        Public Property correlator() As String
            Get
                Return Me.correlatorField
            End Get
            Set
                Me.correlatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same element name as the string property inside the class it returns, so the XML
        ''' nests deliveryStatus inside deliveryStatus. The outer element is qualified and the inner
        ''' one is unqualified.
        ''' </summary>
        Public Property deliveryStatus() As notifySmsDeliveryReceiptDeliveryStatus
            Get
                Return Me.deliveryStatusField
            End Get
            Set
                Me.deliveryStatusField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local")>  _
    Public Class notifySmsDeliveryReceiptDeliveryStatus
        
        Private addressField As String
        
        Private deliveryStatusField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The status is plain text, not an enum. Any value the sender uses is accepted, and
        ''' callers must compare strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deliveryStatus() As String
            Get
                Return Me.deliveryStatusField
            End Get
            Set
                Me.deliveryStatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Content of the SOAP Header element. The class sits in the SOAP envelope namespace, while its
    ''' one child is placed in a separate common namespace by the attribute below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class EnvelopeHeader
        
        Private notifySOAPHeaderField As NotifySOAPHeader
        
        ''' <summary>
        ''' Without this Namespace argument, the child would be expected in the SOAP namespace. An
        ''' incoming header would then not bind, and NotifySOAPHeader would stay Nothing.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.xmlsoap.org/soap/envelope/")>  _
    Public Class EnvelopeBody
        
        Private notifySmsDeliveryReceiptField As notifySmsDeliveryReceipt
        
        ''' <summary>
        ''' The property, its type and the enclosing VB namespace all share the name
        ''' notifySmsDeliveryReceipt. Code outside this namespace must qualify the type to tell them
        ''' apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/sms/notification/v2_2/local")>  _
        Public Property notifySmsDeliveryReceipt() As notifySmsDeliveryReceipt
            Get
                Return Me.notifySmsDeliveryReceiptField
            End Get
            Set
                Me.notifySmsDeliveryReceiptField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header fields kept as plain strings. No property sets Form, so every child element is
    ''' qualified in the common namespace. XmlRoot also allows the header to be serialized by
    ''' itself.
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
        
        ''' <summary>
        ''' Kept as a string, so no date format is checked or parsed. Conversion, and handling of
        ''' bad text, is left to the caller.
        ''' </summary>
        Private timeStampField As String
        
        ''' <summary>
        ''' Copied through unchanged. No uniqueness is checked here.
        ''' </summary>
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
        
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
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
End Namespace
