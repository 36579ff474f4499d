' XML-serialisation classes for the body of a subscription-list request. getSubScriptionListReq
' carries an action type and a nested user identity, and NewDataSet groups several requests under
' one root, all in the subscription schema namespace. The user identity's ID and type are the only
' unqualified elements.
Imports System.Xml.Serialization

Namespace GetSubscriptionListBody
''' <summary>
''' Items entries are written as repeated getSubScriptionListReq elements directly under NewDataSet,
''' with no array wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local", IsNullable:=false)>  _
Public Class NewDataSet
    
    Private itemsField() As getSubScriptionListReq
    
    <System.Xml.Serialization.XmlElementAttribute("getSubScriptionListReq")>  _
    Public Property Items() As getSubScriptionListReq()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class

''' <summary>
''' actionType has no attribute, so it is written as a qualified actionType element. A Nothing
''' actionType or userID is left out of the output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local", IsNullable:=false)>  _
Public Class getSubScriptionListReq
    
    Private actionTypeField As String
    
    Private userIDField As getSubScriptionListReqUserID
    
    Public Property actionType() As String
        Get
            Return Me.actionTypeField
        End Get
        Set
            Me.actionTypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name is fixed as userID, and its content comes from
    ''' getSubScriptionListReqUserID.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("userID")>  _
    Public Property userID() As getSubScriptionListReqUserID
        Get
            Return Me.userIDField
        End Get
        Set
            Me.userIDField = value
        End Set
    End Property
End Class

''' <summary>
''' Has no XmlRoot attribute and appears here as the userID child of getSubScriptionListReq. Element
''' names follow the property names, so ID keeps its upper-case form.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")>  _
Public Class getSubScriptionListReqUserID
    
    Private idField As String
    
    Private typeField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class
End Namespace
