' Maps the XML of a subscription-list response onto plain .NET objects that
' System.Xml.Serialization.XmlSerializer fills on read and walks on write. NewDataSet is the only
' class here with an XmlRoot, and it holds the top-level getSubScriptionListRsp items. The other
' classes describe nested entries: four name/value entries, each with its own language/country
' class, and one amount record. Each class only stores fields, with no checks, shared state or
' required call order, so unset members stay Nothing. Option Strict Off lets this file use
' implicit narrowing conversions and late binding, unlike the two SMS files below, which set it
' On.
Option Strict Off
Option Explicit On


Namespace GetSubscriptionListResponse
''' <summary>
''' One product-name entry. Because AnonymousType:=True is set, the serializer never writes this
''' class's name into the XML. Renaming the class leaves the XML unchanged, but renaming a property
''' changes its element name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")>  _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductName
    
    ''' <summary>
    ''' Stays Nothing until it is set or read from XML. A Nothing value makes the serializer leave
    ''' the name element out when writing.
    ''' </summary>
    Private nameField As String
    
    Private valueField As String
    
    Private langInfoField As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductNameLangInfo
    
    ''' <summary>
    ''' With the Unqualified form, the element is written and matched with no namespace. An incoming
    ''' name element that carries the schema namespace is treated as unknown and ignored, and the
    ''' property stays Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            ' This Set has no parameter list, so VB supplies an implicit parameter named value.
            Me.nameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inside this property's own Set, the name value refers to the implicit parameter, not to the
    ''' property. So Me.valueField = value stores the incoming string and does not call the getter
    ''' recursively.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is a nested object, not a string. A missing langInfo element leaves it Nothing, so
    ''' check it before reading language or country.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property langInfo() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductNameLangInfo
        Get
            Return Me.langInfoField
        End Get
        Set
            Me.langInfoField = value
        End Set
    End Property
End Class

''' <summary>
''' Language and country pair for a product name. Its type name is spelled LangInfo, while the other
''' three language classes use langInfo. The XML element takes its name from the langInfo property,
''' not from this class, so the wire form is the same for all four.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductNameLangInfo

    ''' <summary>
    ''' Language and country are copied as raw text. No format or code list is checked, so empty or
    ''' unexpected values pass through unchanged.
    ''' </summary>
    Private languageField As String

    Private countryField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            ' This is the explicit-parameter form of the implicit Set used in the product-name
            ' class, and it behaves the same way.
            Me.languageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property country() As String
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property
End Class

''' <summary>
''' Has the same shape as the product-name entry but is a separate type. The XML of the two matches,
''' yet one cannot be passed where the other is expected, so code that handles both needs a branch
''' for each.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesc

    Private nameField As String

    Private valueField As String

    ''' <summary>
    ''' Uses the description's own language class, not the product-name one, even though both have
    ''' the same language/country layout.
    ''' </summary>
    Private langInfoField As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesclangInfo

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            ' The explicit parameter is also named value and shadows the property of the same
            ' name, so this line stores the argument.
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property langInfo() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesclangInfo
        Get
            Return Me.langInfoField
        End Get
        Set(ByVal value As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesclangInfo)
            Me.langInfoField = value
        End Set
    End Property
End Class

''' <summary>
''' Same language/country layout as the product-name language class. It is kept as a separate type
''' so that each parent entry owns its own langInfo type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesclangInfo

    Private languageField As String

    Private countryField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property country() As String
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property
End Class

''' <summary>
''' Parent-name entry with the same name, value and langInfo layout as the product entries. Its XML
''' element names are also the same: unqualified name, value and langInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentName

    Private nameField As String

    Private valueField As String

    ''' <summary>
    ''' If the XML omits langInfo, this stays Nothing while name and value can still be filled.
    ''' </summary>
    Private langInfoField As getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentNamelangInfo

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property langInfo() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentNamelangInfo
        Get
            Return Me.langInfoField
        End Get
        Set(ByVal value As getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentNamelangInfo)
            Me.langInfoField = value
        End Set
    End Property
End Class


''' <summary>
''' Language class owned by the parent-name entry. Swapping it for another entry's language class
''' would not compile, because the types differ.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentNamelangInfo

    Private languageField As String

    Private countryField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property country() As String
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property
End Class

''' <summary>
''' Fourth entry of the same name, value and langInfo shape, with the sp name used as it stands. It
''' follows every rule of the product-name entry.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpName

    Private nameField As String

    Private valueField As String

    Private langInfoField As getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpNamelangInfo

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property langInfo() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpNamelangInfo
        Get
            Return Me.langInfoField
        End Get
        Set(ByVal value As getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpNamelangInfo)
            Me.langInfoField = value
        End Set
    End Property
End Class

''' <summary>
''' Language class for the sp-name entry, with the same two unqualified string elements as its three
''' siblings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpNamelangInfo

    Private languageField As String

    Private countryField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property country() As String
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property
End Class

''' <summary>
''' One amount record. All five members are strings, so totalAmount and usableAmount are not parsed
''' as numbers. Text such as 10.5 or a non-numeric value loads without error, and arithmetic needs
''' an explicit conversion by the caller.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")> _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfoAmountInfosAmountInfo

    ''' <summary>
    ''' Stored exactly as given. Nothing here enforces any link between objectID and objectType.
    ''' </summary>
    Private objectIDField As String

    Private objectTypeField As String

    Private totalAmountField As String

    Private unitField As String

    Private usableAmountField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property objectID() As String
        Get
            Return Me.objectIDField
        End Get
        Set(ByVal value As String)
            Me.objectIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property objectType() As String
        Get
            Return Me.objectTypeField
        End Get
        Set(ByVal value As String)
            Me.objectTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Set independently of usableAmount. No rule here keeps usableAmount at or below totalAmount.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property totalAmount() As String
        Get
            Return Me.totalAmountField
        End Get
        Set(ByVal value As String)
            Me.totalAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' The unit is separate text next to the amounts. Nothing ties the two amount strings to it, so
    ''' read it before interpreting them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(ByVal value As String)
            Me.unitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property usableAmount() As String
        Get
            Return Me.usableAmountField
        End Get
        Set(ByVal value As String)
            Me.usableAmountField = value
        End Set
    End Property
End Class

''' <summary>
''' Document root. XmlRoot gives the root element this class's name, NewDataSet, in the subscription
''' namespace, and IsNullable:=False declares that root element not nillable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local", IsNullable:=False)> _
Public Class NewDataSet

    ''' <summary>
    ''' This is an array, not a list. Adding an item means building a new array, for example with
    ''' ReDim Preserve, and assigning it back.
    ''' </summary>
    Private itemsField() As getSubScriptionListRsp

    ''' <summary>
    ''' XmlElement on an array flattens it. Each item is written as its own getSubScriptionListRsp
    ''' element directly under the root, with no wrapping Items element. Two items therefore produce
    ''' two sibling elements, and the name Items never appears in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("getSubScriptionListRsp")> _
    Public Property Items() As getSubScriptionListRsp()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As getSubScriptionListRsp())
            ' Stores the caller's array reference as it is, so later changes to that array's
            ' elements show through Items.
            Me.itemsField = value
        End Set
    End Property
End Class
End Namespace
