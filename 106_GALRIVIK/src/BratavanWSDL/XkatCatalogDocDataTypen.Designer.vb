Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BratavanWSDL
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatTitel)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatDocumentTitel)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class XkatBaseTitel
    Inherits Object
    
    Private idField As String
    
    Private katField As String
    
    Private mdtField As String
    
    Private viewField As String
    
    Private webViewField As String
    
    Private infoField As XkatInfo
    
    Private titelLinksField As BratavanLink
    
    Private herstellerLinksField As BratavanLink
    
    Private annoTypenField() As XkatAnnoInfo
    
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property Kat() As String
        Get
            Return Me.katField
        End Get
        Set
            Me.katField = value
        End Set
    End Property
    
    Public Property Mdt() As String
        Get
            Return Me.mdtField
        End Get
        Set
            Me.mdtField = value
        End Set
    End Property
    
    Public Property View() As String
        Get
            Return Me.viewField
        End Get
        Set
            Me.viewField = value
        End Set
    End Property
    
    Public Property WebView() As String
        Get
            Return Me.webViewField
        End Get
        Set
            Me.webViewField = value
        End Set
    End Property
    
    Public Property Info() As XkatInfo
        Get
            Return Me.infoField
        End Get
        Set
            Me.infoField = value
        End Set
    End Property
    
    Public Property TitelLinks() As BratavanLink
        Get
            Return Me.titelLinksField
        End Get
        Set
            Me.titelLinksField = value
        End Set
    End Property
    
    Public Property HerstellerLinks() As BratavanLink
        Get
            Return Me.herstellerLinksField
        End Get
        Set
            Me.herstellerLinksField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("AnnoTypen")>  _
    Public Property AnnoTypen() As XkatAnnoInfo()
        Get
            Return Me.annoTypenField
        End Get
        Set
            Me.annoTypenField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class XkatInfo
    Inherits Object
    
    Private flagField As String
    
    Private pluField As Integer
    
    Private pluFieldSpecified As Boolean
    
    Private pluCField As String
    
    Private vlgField As String
    
    Private textField As String
    
    Private wgrField As String
    
    Private einbField As String
    
    Private msField As String
    
    Private bestField As Integer
    
    Private bestFieldSpecified As Boolean
    
    Private ortField As String
    
    Private statusField As String
    
    Private filField As String
    
    Private relField As String
    
    Private eanField As String
    
    Private mwstField As Integer
    
    Private mwstFieldSpecified As Boolean
    
    Private idField As String
    
    Private linrField As String
    
    Private mBestField As Integer
    
    Private mBestFieldSpecified As Boolean
    
    Private mWgrField As String
    
    Private appField As String
    
    Private bandField As String
    
    Private trendField As String
    
    Public Property Flag() As String
        Get
            Return Me.flagField
        End Get
        Set
            Me.flagField = value
        End Set
    End Property
    
    Public Property Plu() As Integer
        Get
            Return Me.pluField
        End Get
        Set
            Me.pluField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PluSpecified() As Boolean
        Get
            Return Me.pluFieldSpecified
        End Get
        Set
            Me.pluFieldSpecified = value
        End Set
    End Property
    
    Public Property PluC() As String
        Get
            Return Me.pluCField
        End Get
        Set
            Me.pluCField = value
        End Set
    End Property
    
    Public Property Vlg() As String
        Get
            Return Me.vlgField
        End Get
        Set
            Me.vlgField = value
        End Set
    End Property
    
    Public Property Text() As String
        Get
            Return Me.textField
        End Get
        Set
            Me.textField = value
        End Set
    End Property
    
    Public Property Wgr() As String
        Get
            Return Me.wgrField
        End Get
        Set
            Me.wgrField = value
        End Set
    End Property
    
    Public Property Einb() As String
        Get
            Return Me.einbField
        End Get
        Set
            Me.einbField = value
        End Set
    End Property
    
    Public Property Ms() As String
        Get
            Return Me.msField
        End Get
        Set
            Me.msField = value
        End Set
    End Property
    
    Public Property Best() As Integer
        Get
            Return Me.bestField
        End Get
        Set
            Me.bestField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BestSpecified() As Boolean
        Get
            Return Me.bestFieldSpecified
        End Get
        Set
            Me.bestFieldSpecified = value
        End Set
    End Property
    
    Public Property Ort() As String
        Get
            Return Me.ortField
        End Get
        Set
            Me.ortField = value
        End Set
    End Property
    
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property Fil() As String
        Get
            Return Me.filField
        End Get
        Set
            Me.filField = value
        End Set
    End Property
    
    Public Property Rel() As String
        Get
            Return Me.relField
        End Get
        Set
            Me.relField = value
        End Set
    End Property
    
    Public Property Ean() As String
        Get
            Return Me.eanField
        End Get
        Set
            Me.eanField = value
        End Set
    End Property
    
    Public Property Mwst() As Integer
        Get
            Return Me.mwstField
        End Get
        Set
            Me.mwstField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MwstSpecified() As Boolean
        Get
            Return Me.mwstFieldSpecified
        End Get
        Set
            Me.mwstFieldSpecified = value
        End Set
    End Property
    
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property Linr() As String
        Get
            Return Me.linrField
        End Get
        Set
            Me.linrField = value
        End Set
    End Property
    
    Public Property MBest() As Integer
        Get
            Return Me.mBestField
        End Get
        Set
            Me.mBestField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MBestSpecified() As Boolean
        Get
            Return Me.mBestFieldSpecified
        End Get
        Set
            Me.mBestFieldSpecified = value
        End Set
    End Property
    
    Public Property MWgr() As String
        Get
            Return Me.mWgrField
        End Get
        Set
            Me.mWgrField = value
        End Set
    End Property
    
    Public Property App() As String
        Get
            Return Me.appField
        End Get
        Set
            Me.appField = value
        End Set
    End Property
    
    Public Property Band() As String
        Get
            Return Me.bandField
        End Get
        Set
            Me.bandField = value
        End Set
    End Property
    
    Public Property Trend() As String
        Get
            Return Me.trendField
        End Get
        Set
            Me.trendField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class BratavanLink
    Inherits Object
    
    Private typField As String
    
    Private linkidField As String
    
    Private displayField As String
    
    Private refField() As BratavanLinkRef
    
    Public Property typ() As String
        Get
            Return Me.typField
        End Get
        Set
            Me.typField = value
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
    
    Public Property display() As String
        Get
            Return Me.displayField
        End Get
        Set
            Me.displayField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("ref")>  _
    Public Property ref() As BratavanLinkRef()
        Get
            Return Me.refField
        End Get
        Set
            Me.refField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class BratavanLinkRef
    Inherits Object
    
    Private typField As String
    
    Private refField As String
    
    Public Property typ() As String
        Get
            Return Me.typField
        End Get
        Set
            Me.typField = value
        End Set
    End Property
    
    Public Property ref() As String
        Get
            Return Me.refField
        End Get
        Set
            Me.refField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class XkatAnnoInfo
    Inherits Object
    
    Private annoTypField As String
    
    Private formatField As String
    
    Private hashField As String
    
    Public Property AnnoTyp() As String
        Get
            Return Me.annoTypField
        End Get
        Set
            Me.annoTypField = value
        End Set
    End Property
    
    Public Property Format() As String
        Get
            Return Me.formatField
        End Get
        Set
            Me.formatField = value
        End Set
    End Property
    
    Public Property Hash() As String
        Get
            Return Me.hashField
        End Get
        Set
            Me.hashField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class XkatTitel
    Inherits XkatBaseTitel
    
    Private viewTypeField As String
    
    Private herstellerField As Object
    
    Private annotationenField As Object
    
    Private productField As Object
    
    Private markierungenField As Object
    
    Private empfehlungenField As Object
    
    Private paramField As BratavanParameter
    
    Private mandantinternField As Object
    
    Private wwsinternField As Object
    
    Private zusatzField As Object
    
    Public Property ViewType() As String
        Get
            Return Me.viewTypeField
        End Get
        Set
            Me.viewTypeField = value
        End Set
    End Property
    
    Public Property hersteller() As Object
        Get
            Return Me.herstellerField
        End Get
        Set
            Me.herstellerField = value
        End Set
    End Property
    
    Public Property annotationen() As Object
        Get
            Return Me.annotationenField
        End Get
        Set
            Me.annotationenField = value
        End Set
    End Property
    
    Public Property product() As Object
        Get
            Return Me.productField
        End Get
        Set
            Me.productField = value
        End Set
    End Property
    
    Public Property markierungen() As Object
        Get
            Return Me.markierungenField
        End Get
        Set
            Me.markierungenField = value
        End Set
    End Property
    
    Public Property empfehlungen() As Object
        Get
            Return Me.empfehlungenField
        End Get
        Set
            Me.empfehlungenField = value
        End Set
    End Property
    
    Public Property param() As BratavanParameter
        Get
            Return Me.paramField
        End Get
        Set
            Me.paramField = value
        End Set
    End Property
    
    Public Property mandantintern() As Object
        Get
            Return Me.mandantinternField
        End Get
        Set
            Me.mandantinternField = value
        End Set
    End Property
    
    Public Property wwsintern() As Object
        Get
            Return Me.wwsinternField
        End Get
        Set
            Me.wwsinternField = value
        End Set
    End Property
    
    Public Property zusatz() As Object
        Get
            Return Me.zusatzField
        End Get
        Set
            Me.zusatzField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatDocumentData))>  _
Partial Public Class XkatBaseData
    Inherits XkatGetData
    
    Private onixField As String
    
    Private errorField As Integer
    
    Private errorFieldSpecified As Boolean
    
    Private lookupField() As String
    
    Public Property Onix() As String
        Get
            Return Me.onixField
        End Get
        Set
            Me.onixField = value
        End Set
    End Property
    
    Public Property [Error]() As Integer
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ErrorSpecified() As Boolean
        Get
            Return Me.errorFieldSpecified
        End Get
        Set
            Me.errorFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("Lookup")>  _
    Public Property Lookup() As String()
        Get
            Return Me.lookupField
        End Get
        Set
            Me.lookupField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatBaseData)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatDocumentData))>  _
Partial Public Class XkatGetData
    Inherits Object
    
    Private handleField As Integer
    
    Private handleFieldSpecified As Boolean
    
    Private katField As String
    
    Private viewTypeField As String
    
    Private viewField As String
    
    Private fromField As Integer
    
    Private fromFieldSpecified As Boolean
    
    Private countField As Integer
    
    Private countFieldSpecified As Boolean
    
    Private webViewField As String
    
    Private docIdsField() As String
    
    Public Property Handle() As Integer
        Get
            Return Me.handleField
        End Get
        Set
            Me.handleField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HandleSpecified() As Boolean
        Get
            Return Me.handleFieldSpecified
        End Get
        Set
            Me.handleFieldSpecified = value
        End Set
    End Property
    
    Public Property Kat() As String
        Get
            Return Me.katField
        End Get
        Set
            Me.katField = value
        End Set
    End Property
    
    Public Property ViewType() As String
        Get
            Return Me.viewTypeField
        End Get
        Set
            Me.viewTypeField = value
        End Set
    End Property
    
    Public Property View() As String
        Get
            Return Me.viewField
        End Get
        Set
            Me.viewField = value
        End Set
    End Property
    
    Public Property From() As Integer
        Get
            Return Me.fromField
        End Get
        Set
            Me.fromField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FromSpecified() As Boolean
        Get
            Return Me.fromFieldSpecified
        End Get
        Set
            Me.fromFieldSpecified = value
        End Set
    End Property
    
    Public Property Count() As Integer
        Get
            Return Me.countField
        End Get
        Set
            Me.countField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CountSpecified() As Boolean
        Get
            Return Me.countFieldSpecified
        End Get
        Set
            Me.countFieldSpecified = value
        End Set
    End Property
    
    Public Property WebView() As String
        Get
            Return Me.webViewField
        End Get
        Set
            Me.webViewField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("DocIds")>  _
    Public Property DocIds() As String()
        Get
            Return Me.docIdsField
        End Get
        Set
            Me.docIdsField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class XkatIndex
    Inherits XkatGetIndex
    
    Private totalField As Integer
    
    Private totalFieldSpecified As Boolean
    
    Private posField As Integer
    
    Private posFieldSpecified As Boolean
    
    Private dataField() As XkatIndexLine
    
    Private errorField As Integer
    
    Private errorFieldSpecified As Boolean
    
    Public Property Total() As Integer
        Get
            Return Me.totalField
        End Get
        Set
            Me.totalField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TotalSpecified() As Boolean
        Get
            Return Me.totalFieldSpecified
        End Get
        Set
            Me.totalFieldSpecified = value
        End Set
    End Property
    
    Public Property Pos() As Integer
        Get
            Return Me.posField
        End Get
        Set
            Me.posField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PosSpecified() As Boolean
        Get
            Return Me.posFieldSpecified
        End Get
        Set
            Me.posFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("Data")>  _
    Public Property Data() As XkatIndexLine()
        Get
            Return Me.dataField
        End Get
        Set
            Me.dataField = value
        End Set
    End Property
    
    Public Property [Error]() As Integer
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ErrorSpecified() As Boolean
        Get
            Return Me.errorFieldSpecified
        End Get
        Set
            Me.errorFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
Partial Public Class XkatIndexLine
    Inherits Object
    
    Private keyField As String
    
    Private valueField As String
    
    Private sortField As String
    
    Private countField As Integer
    
    Private countFieldSpecified As Boolean
    
    Public Property Key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    Public Property Sort() As String
        Get
            Return Me.sortField
        End Get
        Set
            Me.sortField = value
        End Set
    End Property
    
    Public Property Count() As Integer
        Get
            Return Me.countField
        End Get
        Set
            Me.countField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CountSpecified() As Boolean
        Get
            Return Me.countFieldSpecified
        End Get
        Set
            Me.countFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatIndex))>  _
Partial Public Class XkatGetIndex
    Inherits Object
    
    Private handleField As Integer
    
    Private handleFieldSpecified As Boolean
    
    Private katField As String
    
    Private nameField As String
    
    Private fromField As Integer
    
    Private fromFieldSpecified As Boolean
    
    Private countField As Integer
    
    Private countFieldSpecified As Boolean
    
    Private searchField As String
    
    Public Property Handle() As Integer
        Get
            Return Me.handleField
        End Get
        Set
            Me.handleField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property HandleSpecified() As Boolean
        Get
            Return Me.handleFieldSpecified
        End Get
        Set
            Me.handleFieldSpecified = value
        End Set
    End Property
    
    Public Property Kat() As String
        Get
            Return Me.katField
        End Get
        Set
            Me.katField = value
        End Set
    End Property
    
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property From() As Integer
        Get
            Return Me.fromField
        End Get
        Set
            Me.fromField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FromSpecified() As Boolean
        Get
            Return Me.fromFieldSpecified
        End Get
        Set
            Me.fromFieldSpecified = value
        End Set
    End Property
    
    Public Property Count() As Integer
        Get
            Return Me.countField
        End Get
        Set
            Me.countField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CountSpecified() As Boolean
        Get
            Return Me.countFieldSpecified
        End Get
        Set
            Me.countFieldSpecified = value
        End Set
    End Property
    
    Public Property Search() As String
        Get
            Return Me.searchField
        End Get
        Set
            Me.searchField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatCallParam))>  _
Partial Public Class SoapParameter
    Inherits Object
    
    Private soapSessionField As String
    
    Private soapIidField As Integer
    
    Private soapIidFieldSpecified As Boolean
    
    Private soapVersionField As String
    
    Private soapCmdField As String
    
    Private soappIidField As Integer
    
    Private soappIidFieldSpecified As Boolean
    
    Private soapLoginField As String
    
    Private soapPwdField As String
    
    Private soapUserInfoField As String
    
    Private soapInfoField As String
    
    Private soapLogoutField As Boolean
    
    Private soapLogoutFieldSpecified As Boolean
    
    Public Property SoapSession() As String
        Get
            Return Me.soapSessionField
        End Get
        Set
            Me.soapSessionField = value
        End Set
    End Property
    
    Public Property SoapIid() As Integer
        Get
            Return Me.soapIidField
        End Get
        Set
            Me.soapIidField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SoapIidSpecified() As Boolean
        Get
            Return Me.soapIidFieldSpecified
        End Get
        Set
            Me.soapIidFieldSpecified = value
        End Set
    End Property
    
    Public Property SoapVersion() As String
        Get
            Return Me.soapVersionField
        End Get
        Set
            Me.soapVersionField = value
        End Set
    End Property
    
    Public Property SoapCmd() As String
        Get
            Return Me.soapCmdField
        End Get
        Set
            Me.soapCmdField = value
        End Set
    End Property
    
    Public Property SoappIid() As Integer
        Get
            Return Me.soappIidField
        End Get
        Set
            Me.soappIidField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SoappIidSpecified() As Boolean
        Get
            Return Me.soappIidFieldSpecified
        End Get
        Set
            Me.soappIidFieldSpecified = value
        End Set
    End Property
    
    Public Property SoapLogin() As String
        Get
            Return Me.soapLoginField
        End Get
        Set
            Me.soapLoginField = value
        End Set
    End Property
    
    Public Property SoapPwd() As String
        Get
            Return Me.soapPwdField
        End Get
        Set
            Me.soapPwdField = value
        End Set
    End Property
    
    Public Property SoapUserInfo() As String
        Get
            Return Me.soapUserInfoField
        End Get
        Set
            Me.soapUserInfoField = value
        End Set
    End Property
    
    Public Property SoapInfo() As String
        Get
            Return Me.soapInfoField
        End Get
        Set
            Me.soapInfoField = value
        End Set
    End Property
    
    Public Property SoapLogout() As Boolean
        Get
            Return Me.soapLogoutField
        End Get
        Set
            Me.soapLogoutField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SoapLogoutSpecified() As Boolean
        Get
            Return Me.soapLogoutFieldSpecified
        End Get
        Set
            Me.soapLogoutFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class XkatCallCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As XkatCallResponse
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),XkatCallResponse)
        End Get
    End Property
End Class

End Namespace
