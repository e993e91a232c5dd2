' Address and AddressCountry describe one address element of the ebInterface invoice schema so
' that XmlSerializer can read or write it. Address holds the postal and contact strings plus a
' nested AddressCountry, whose CountryCode is written as an attribute and whose Value is the
' element text. Each property only passes through to its private backing field, so any checking of
' values has to happen in the calling code.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
''' <summary>
''' The type and root attributes put the element in the ebInterface namespace and let an Address be
''' serialized as a document root; IsNullable False on the root means a Nothing root is not written
''' as a nil element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.ebinterface.at/schema/4p1/"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ebinterface.at/schema/4p1/", IsNullable:=False)> _
Public Class Address

    ''' <summary>
    ''' XmlSerializer leaves out string fields that are Nothing, while an empty string produces an
    ''' empty element.
    ''' </summary>
    Private salutationField As String

    Private nameField As String

    Private streetField As String

    Private townField As String

    Private zIPField As String

    Private contactField As String

    Private emailField As String

    Private phoneField As String

    Private countryField As AddressCountry

    Public Property Salutation() As String
        Get
            Return Me.salutationField
        End Get
        Set(ByVal value As String)
            Me.salutationField = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property Street() As String
        Get
            Return Me.streetField
        End Get
        Set(ByVal value As String)
            Me.streetField = value
        End Set
    End Property

    Public Property Town() As String
        Get
            Return Me.townField
        End Get
        Set(ByVal value As String)
            Me.townField = value
        End Set
    End Property

    Public Property ZIP() As String
        Get
            Return Me.zIPField
        End Get
        Set(ByVal value As String)
            Me.zIPField = value
        End Set
    End Property

    Public Property Contact() As String
        Get
            Return Me.contactField
        End Get
        Set(ByVal value As String)
            Me.contactField = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Me.emailField
        End Get
        Set(ByVal value As String)
            Me.emailField = value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set(ByVal value As String)
            Me.phoneField = value
        End Set
    End Property

    ''' <summary>
    ''' IsNullable True makes XmlSerializer write a Country element marked xsi:nil when countryField
    ''' is Nothing, instead of leaving the element out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Country", IsNullable:=True)> _
    Public Property Country() As AddressCountry
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As AddressCountry)
            Me.countryField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.ebinterface.at/schema/4p1/")> _
Public Class AddressCountry

    Private countryCodeField As String

    Private valueField As String

    ''' <summary>
    ''' Qualified form gives the attribute the namespace prefix, so it appears as eb:CountryCode,
    ''' the same form clsERechnung writes by hand for its Country elements.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property CountryCode() As String
        Get
            Return Me.countryCodeField
        End Get
        Set(ByVal value As String)
            Me.countryCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlText maps Value to the element's own text, so the country name sits inside the Country
    ''' element while the code stays in the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class
