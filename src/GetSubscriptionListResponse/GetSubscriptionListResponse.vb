' XML-serialisation classes describing a subscription-list reply, which GetSubscriptionList
' deserialises and then converts into its own SubscriptionInfo objects. getSubScriptionListRsp is
' the root and holds a record count and a wrapped array of subscription records. Each record holds
' identifiers and times as text, four integer codes, and five wrapped arrays of names,
' descriptions and amounts. These classes only store what XmlSerializer reads, and all conversion
' happens in GetSubscriptionList.
Imports System.Xml.Serialization

Namespace GetSubscriptionListResponse
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local", IsNullable:=false)>  _
Public Class getSubScriptionListRsp
    
    ''' <summary>
    ''' Kept as text so XmlSerializer accepts any content here. GetSubscriptionList converts it with
    ''' CInt.
    ''' </summary>
    Private recordSumField As String
    
    Private subScriptionInfosField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfo
    
    Public Property recordSum() As String
        Get
            Return Me.recordSumField
        End Get
        Set
            Me.recordSumField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Expects a subScriptionInfos wrapper containing one subScriptionInfo element per record.
    ''' Without the wrapper the property stays Nothing, which GetSubscriptionList treats as no
    ''' records.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("subScriptionInfo", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfo), IsNullable:=false)>  _
    Public Property subScriptionInfos() As getSubScriptionListRspSubScriptionInfosSubScriptionInfo()
        Get
            Return Me.subScriptionInfosField
        End Get
        Set
            Me.subScriptionInfosField = value
        End Set
    End Property
End Class

''' <summary>
''' One record, read here inside the subScriptionInfos wrapper. Its child elements carry no Form
''' setting, so they must be qualified with the subscription namespace. Elements in another
''' namespace are ignored and leave the property at its default.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sdp.com/schema/subscription/v1_0/local")>  _
Public Class getSubScriptionListRspSubScriptionInfosSubScriptionInfo
    
    Private orderKeyField As String
    
    Private userIDField As String
    
    Private productIDField As String
    
    Private parentIDField As String
    
    ''' <summary>
    ''' Stored as text even though GetSubscriptionList reads it as an integer code through CInt.
    ''' </summary>
    Private parentTypeField As String
    
    Private spIDField As String
    
    ''' <summary>
    ''' The time fields stay raw strings here, and GetSubscriptionList parses them with the
    ''' yyyyMMddHHmmss pattern.
    ''' </summary>
    Private subTimeField As String
    
    Private unSubTimeField As String
    
    Private nextChargeTimeField As String
    
    ''' <summary>
    ''' XmlSerializer parses the four Integer fields itself, so non-integer text makes Deserialize
    ''' throw. An absent element leaves 0, which means no auto-extend for isAutoExtend and
    ''' ToTakeEffect for subScriptionState.
    ''' </summary>
    Private isAutoExtendField As Integer
    
    Private subScriptionStateField As Integer
    
    Private payTypeField As Integer
    
    Private srcProductIDField As String
    
    Private channelIDField As Integer
    
    Private subApplyTimeField As String
    
    Private subExpireTimeField As String
    
    ''' <summary>
    ''' Each of the five array fields below holds the items of one wrapper element, and a missing
    ''' wrapper leaves the field Nothing.
    ''' </summary>
    Private productNamesField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductName
    
    Private productDescsField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesc
    
    Private parentNamesField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentName
    
    Private spNamesField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpName
    
    Private amountInfosField() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoAmountInfosAmountInfo
    
    Public Property orderKey() As String
        Get
            Return Me.orderKeyField
        End Get
        Set
            Me.orderKeyField = value
        End Set
    End Property
    
    Public Property userID() As String
        Get
            Return Me.userIDField
        End Get
        Set
            Me.userIDField = value
        End Set
    End Property
    
    Public Property productID() As String
        Get
            Return Me.productIDField
        End Get
        Set
            Me.productIDField = value
        End Set
    End Property
    
    Public Property parentID() As String
        Get
            Return Me.parentIDField
        End Get
        Set
            Me.parentIDField = value
        End Set
    End Property
    
    Public Property parentType() As String
        Get
            Return Me.parentTypeField
        End Get
        Set
            Me.parentTypeField = value
        End Set
    End Property
    
    Public Property spID() As String
        Get
            Return Me.spIDField
        End Get
        Set
            Me.spIDField = value
        End Set
    End Property
    
    Public Property subTime() As String
        Get
            Return Me.subTimeField
        End Get
        Set
            Me.subTimeField = value
        End Set
    End Property
    
    Public Property unSubTime() As String
        Get
            Return Me.unSubTimeField
        End Get
        Set
            Me.unSubTimeField = value
        End Set
    End Property
    
    Public Property nextChargeTime() As String
        Get
            Return Me.nextChargeTimeField
        End Get
        Set
            Me.nextChargeTimeField = value
        End Set
    End Property
    
    Public Property isAutoExtend() As Integer
        Get
            Return Me.isAutoExtendField
        End Get
        Set
            Me.isAutoExtendField = value
        End Set
    End Property
    
    Public Property subScriptionState() As Integer
        Get
            Return Me.subScriptionStateField
        End Get
        Set
            Me.subScriptionStateField = value
        End Set
    End Property
    
    Public Property payType() As Integer
        Get
            Return Me.payTypeField
        End Get
        Set
            Me.payTypeField = value
        End Set
    End Property
    
    Public Property srcProductID() As String
        Get
            Return Me.srcProductIDField
        End Get
        Set
            Me.srcProductIDField = value
        End Set
    End Property
    
    Public Property channelID() As Integer
        Get
            Return Me.channelIDField
        End Get
        Set
            Me.channelIDField = value
        End Set
    End Property
    
    Public Property subApplyTime() As String
        Get
            Return Me.subApplyTimeField
        End Get
        Set
            Me.subApplyTimeField = value
        End Set
    End Property
    
    Public Property subExpireTime() As String
        Get
            Return Me.subExpireTimeField
        End Get
        Set
            Me.subExpireTimeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Items must be named productName. The other four arrays use productDesc, parentName, spName
    ''' and amountInfo in the same way.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("productName", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductName), IsNullable:=false)>  _
    Public Property productNames() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductName()
        Get
            Return Me.productNamesField
        End Get
        Set
            Me.productNamesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("productDesc", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesc), IsNullable:=false)>  _
    Public Property productDescs() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesc()
        Get
            Return Me.productDescsField
        End Get
        Set
            Me.productDescsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("parentName", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentName), IsNullable:=false)>  _
    Public Property parentNames() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentName()
        Get
            Return Me.parentNamesField
        End Get
        Set
            Me.parentNamesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("spName", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpName), IsNullable:=false)>  _
    Public Property spNames() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpName()
        Get
            Return Me.spNamesField
        End Get
        Set
            Me.spNamesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("amountInfo", GetType(getSubScriptionListRspSubScriptionInfosSubScriptionInfoAmountInfosAmountInfo), IsNullable:=false)>  _
    Public Property amountInfos() As getSubScriptionListRspSubScriptionInfosSubScriptionInfoAmountInfosAmountInfo()
        Get
            Return Me.amountInfosField
        End Get
        Set
            Me.amountInfosField = value
        End Set
    End Property
End Class
End Namespace
