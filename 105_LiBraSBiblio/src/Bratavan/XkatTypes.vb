' Generated proxy data types of the catalogue SOAP service that Katalog (Reference.vb) sends and
' receives; taken over from 106_GALRIVIK/src/BratavanWSDL, where the same types stand.
Imports System.Xml.Serialization

Namespace Bratavan

    ''' <summary>
    ''' Handlers receive the sender and a XkatCallCompletedEventArgs when an asynchronous Xkat call
    ''' ends. Reading e.Result after a failed or cancelled call throws, so check Error and Cancelled
    ''' first.
    ''' </summary>
    Public Delegate Sub XkatCallCompletedEventHandler(ByVal sender As Object, ByVal e As XkatCallCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18047"),  _
 Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatDocumentData))>  _
Partial Public Class XkatBaseData
    Inherits XkatGetData
    
    ''' <summary>
    ''' XkatBaseData adds answer fields to the request fields of XkatGetData. Its XmlInclude lets
    ''' XmlSerializer write and read a XkatDocumentData where a XkatBaseData is declared.
    ''' Serializable and DebuggerStepThrough on these types allow binary serialization and make the
    ''' debugger step over the accessors.
    ''' </summary>
    Private onixField As String
    
    ''' <summary>
    ''' An Integer cannot tell 0 from a missing element, so errorFieldSpecified records whether
    ''' Error was actually present.
    ''' </summary>
    Private errorField As Integer
    
    ''' <summary>
    ''' Under the XmlSerializer convention, an element is written only when its Specified flag is
    ''' True, and reading the element sets the flag to True. Setting Error without ErrorSpecified
    ''' leaves Error out of the XML.
    ''' </summary>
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
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; it only controls whether Error is written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ErrorSpecified() As Boolean
        Get
            Return Me.errorFieldSpecified
        End Get
        Set
            Me.errorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The array is written as repeated Lookup elements directly inside the parent, with no
    ''' wrapping element, and Nothing writes none.
    ''' </summary>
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
    
    ''' <summary>
    ''' XkatGetData holds the fields of a data request, and its XmlInclude entries let both derived
    ''' types travel where XkatGetData is declared. Handle pairs an Integer with a Specified flag,
    ''' and that flag must be set for the value to be sent.
    ''' </summary>
    Private handleField As Integer
    
    Private handleFieldSpecified As Boolean
    
    ''' <summary>
    ''' Kat, ViewType, View and WebView are plain strings. A Nothing string is left out of the XML,
    ''' so these need no flag.
    ''' </summary>
    Private katField As String
    
    Private viewTypeField As String
    
    Private viewField As String
    
    Private fromField As Integer
    
    Private fromFieldSpecified As Boolean
    
    Private countField As Integer
    
    Private countFieldSpecified As Boolean
    
    Private webViewField As String
    
    ''' <summary>
    ''' DocIds is written as one repeated DocIds element per array entry.
    ''' </summary>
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
    
    ''' <summary>
    ''' From and Count follow the same flag rule as Handle. If FromSpecified or CountSpecified stays
    ''' False, that value is not sent, whatever it holds.
    ''' </summary>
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
    
    ''' <summary>
    ''' XkatIndex is the answer to an index request and inherits the request fields of XkatGetIndex,
    ''' so an answer also carries Handle, Kat, Name, From, Count and Search. Total and Pos each have
    ''' a Specified flag that tells a received 0 from an absent element.
    ''' </summary>
    Private totalField As Integer
    
    Private totalFieldSpecified As Boolean
    
    Private posField As Integer
    
    Private posFieldSpecified As Boolean
    
    ''' <summary>
    ''' The index lines travel as repeated Data elements, with no wrapping element.
    ''' </summary>
    Private dataField() As XkatIndexLine
    
    ''' <summary>
    ''' The Error of the index answer behaves as in XkatBaseData: its value counts only when
    ''' ErrorSpecified is True.
    ''' </summary>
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
    
    ''' <summary>
    ''' XkatIndexLine is one entry of an index answer. The namespace in XmlType ties it, like every
    ''' type here, to the service's schema, and elements in any other namespace are not matched.
    ''' </summary>
    Private keyField As String
    
    Private valueField As String
    
    Private sortField As String
    
    ''' <summary>
    ''' Count is the only non-string member of a line, so it alone needs a Specified flag.
    ''' </summary>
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
    
    ''' <summary>
    ''' XkatGetIndex holds the fields of an index request. Its XmlInclude lets XmlSerializer accept
    ''' a XkatIndex where a XkatGetIndex is declared.
    ''' </summary>
    Private handleField As Integer
    
    Private handleFieldSpecified As Boolean
    
    Private katField As String
    
    Private nameField As String
    
    ''' <summary>
    ''' From and Count are sent only when their Specified flags are True, as in XkatGetData.
    ''' </summary>
    Private fromField As Integer
    
    Private fromFieldSpecified As Boolean
    
    Private countField As Integer
    
    Private countFieldSpecified As Boolean
    
    ''' <summary>
    ''' Search is a plain string and is left out of the XML when it is Nothing.
    ''' </summary>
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
    
    ''' <summary>
    ''' SoapParameter holds the session and log-in fields shared by calls, and XkatCallParam is
    ''' included as a type derived from it. Each string member becomes its own element and is left
    ''' out when Nothing.
    ''' </summary>
    Private soapSessionField As String
    
    ''' <summary>
    ''' SoapIid and SoappIid are two separate Integer members that differ by one letter, each with
    ''' its own Specified flag; setting one does not set the other.
    ''' </summary>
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
    
    ''' <summary>
    ''' SoapLogout is sent only when SoapLogoutSpecified is True, so an explicit False also needs
    ''' the flag set.
    ''' </summary>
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
    
    ''' <summary>
    ''' SoapCmd, like SoapVersion and SoapSession, has no Specified flag, so only a Nothing value
    ''' keeps it out of the request.
    ''' </summary>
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
    
    ''' <summary>
    ''' Holds the raw results of the asynchronous call as objects; Result reads the first entry.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only this assembly creates these arguments. The base class keeps the
    ''' exception, the cancel flag and the caller's state object.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As XkatCallResponse
        Get
            ' Throws InvalidOperationException if the call was cancelled, and a
            ' TargetInvocationException wrapping Error if it failed. The cast below runs only for
            ' a completed call.
            Me.RaiseExceptionIfNecessary
            ' A Nothing first result gives Nothing, and any type other than XkatCallResponse
            ' throws InvalidCastException.
            Return CType(Me.results(0),XkatCallResponse)
        End Get
    End Property
End Class

End Namespace
