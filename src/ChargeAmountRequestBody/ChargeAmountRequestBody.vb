' XML-serialisation classes for the body of an amount-charging request. chargeAmount holds the
' end-user identifier, a reference code and a nested charge, and NewDataSet groups several
' chargeAmount elements under one root. The four charge fields are written with no namespace,
' while the other elements sit in the amount-charging schema namespace. That mix of qualified and
' unqualified names has to be kept when these classes are edited.
Imports System.Xml.Serialization

Namespace ChargeAmountRequestBody
''' <summary>
''' Each Items entry becomes a sibling chargeAmount element under NewDataSet, and no wrapper element
''' is written for the array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local", IsNullable:=false)>  _
Public Class NewDataSet
    
    Private itemsField() As chargeAmount
    
    <System.Xml.Serialization.XmlElementAttribute("chargeAmount")>  _
    Public Property Items() As chargeAmount()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class

''' <summary>
''' This class can be a root on its own through its XmlRoot attribute. endUserIdentifier and
''' referenceCode are namespace-qualified elements named like their properties, and each is omitted
''' when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local", IsNullable:=false)>  _
Public Class chargeAmount
    
    Private endUserIdentifierField As String
    
    Private referenceCodeField As String
    
    Private chargeField As chargeAmountCharge
    
    Public Property endUserIdentifier() As String
        Get
            Return Me.endUserIdentifierField
        End Get
        Set
            Me.endUserIdentifierField = value
        End Set
    End Property
    
    Public Property referenceCode() As String
        Get
            Return Me.referenceCodeField
        End Get
        Set
            Me.referenceCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a charge element whose children follow chargeAmountCharge's unqualified form.
    ''' Leaving it Nothing drops the whole charge element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("charge")>  _
    Public Property charge() As chargeAmountCharge
        Get
            Return Me.chargeField
        End Get
        Set
            Me.chargeField = value
        End Set
    End Property
End Class

''' <summary>
''' Has no XmlRoot attribute. In this file it appears only as the charge child of chargeAmount.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.csapi.org/schema/parlayx/payment/amount_charging/v2_1/local")>  _
Public Class chargeAmountCharge
    
    Private descriptionField As String
    
    Private currencyField As String
    
    Private amountField As String
    
    Private codeField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' amount is a String, so the serializer writes whatever text the caller supplies, and no
    ''' number or currency formatting happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property amount() As String
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
        End Set
    End Property
End Class
End Namespace
