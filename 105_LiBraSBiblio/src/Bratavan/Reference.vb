' Calls one SOAP web service operation, XkatCall, and defines the XML-serializable classes that
' carry its request and reply. Katalog reads its endpoint address from application settings, then
' sends an XkatCallParam in one of two ways. Invoke sends it synchronously and returns an
' XkatCallResponse directly; InvokeAsync sends it asynchronously and delivers the reply through
' the XkatCallCompleted event. Katalog keeps one flag recording whether UseDefaultCredentials was
' set by the caller or switched on automatically for a localhost address, and its Url and
' UseDefaultCredentials properties work together to keep that flag correct. The remaining classes
' are property bags; their element names, nesting and Specified flags decide what XmlSerializer
' writes and reads.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Bratavan

    ''' <summary>
    ''' Client proxy for the binding named KatalogSoap. The XmlInclude attributes register
    ''' SoapResult, XkatBaseTitel and SoapParameter with the serializer. That lets an object reached
    ''' through one of those base types, such as an XkatCallResponse held as a SoapResult, be
    ''' written and read with its concrete type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="KatalogSoap", [Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SoapResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatBaseTitel)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SoapParameter))>  _
    Public Class Katalog
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegate for XkatCallAsync. It is created on the first asynchronous call and
        ''' reused for every later call, so each call does not build a new delegate.
        ''' </summary>
        Private XkatCallOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local address. It stays False only while default credentials
        ''' were switched on automatically for a localhost address. The Url setter reads this flag
        ''' to decide whether to undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Assigns the configured address through the shadowing Url setter. At that moment the base
        ''' Url is still unset, which IsLocalFileSystemWebService reports as non-local, so the
        ''' setter leaves credentials alone. A localhost address on port 1024 or higher then turns
        ''' default credentials on automatically; any other address marks the state as explicit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.LiBraSBiblio_Bratavan_Katalog
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing property, which sets the explicit
                ' flag to True. The next line must therefore clear the flag afterwards. In the
                ' reverse order, the automatic choice would count as a caller choice, and a later
                ' switch to a remote address would leave default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Nothing was chosen automatically for a remote or empty address. Marking the
                ' state as explicit means the Url setter will never reset credentials for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url rather than overriding it. The credential check below only runs
        ''' when the proxy is used through a Katalog reference; setting Url through a
        ''' SoapHttpClientProtocol reference writes the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Resets default credentials in exactly one case: the current address is local,
                ' the credentials were switched on automatically, and the new address is not
                ' local. Example: moving from localhost port 8080 to a remote host with no caller
                ' choice turns UseDefaultCredentials from True to False. Moving from localhost
                ' port 8080 to localhost port 9090 changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays False. Going through Me
                    ' would record this automatic reset as a caller choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check must see the
                ' old value in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any write through this property counts as a caller choice, even writing the value it
        ''' already has. From then on the Url setter no longer changes credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writes the base property first and then marks the choice as explicit; the base
                ' property alone would not record who made the choice.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised once for each finished XkatCallAsync call, carrying the result array, any error,
        ''' the cancel state and the caller's userState.
        ''' </summary>
        Public Event XkatCallCompleted As XkatCallCompletedEventHandler

        ''' <summary>
        ''' Document-literal style with bare parameters: the XkatCallParam object becomes the SOAP
        ''' body element itself, and the XkatCallResponse body element is read back as the result.
        ''' Invoke throws on transport failures, and a SOAP fault surfaces as a
        ''' System.Web.Services.Protocols.SoapException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("XkatCall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function XkatCall(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")> ByVal XkatCallParam As XkatCallParam) As <System.Xml.Serialization.XmlElementAttribute("XkatCallResponse", [Namespace]:="http://hahnkamp.de/webservice/wsdl")> XkatCallResponse
            ' The parameter goes in as a one-element array. The reply comes back as an array whose
            ' first element holds the response element.
            Dim results() As Object = Me.Invoke("XkatCall", New Object() {XkatCallParam})
            ' CType throws InvalidCastException if that first element is not an XkatCallResponse.
            Return CType(results(0),XkatCallResponse)
        End Function

        ''' <summary>
        ''' Starts the call with Nothing as userState, so the completion event reports Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub XkatCallAsync(ByVal XkatCallParam As XkatCallParam)
            Me.XkatCallAsync(XkatCallParam, Nothing)
        End Sub

        ''' <summary>
        ''' Returns at once; the reply arrives later through OnXkatCallOperationCompleted and then
        ''' the XkatCallCompleted event. userState is handed back in the event arguments and is the
        ''' key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub XkatCallAsync(ByVal XkatCallParam As XkatCallParam, ByVal userState As Object)
            If (Me.XkatCallOperationCompleted Is Nothing) Then
                Me.XkatCallOperationCompleted = AddressOf Me.OnXkatCallOperationCompleted
            End If
            ' Passes the parameter in the same one-element array shape as XkatCall, so the
            ' synchronous and asynchronous paths send the same message.
            Me.InvokeAsync("XkatCall", New Object() {XkatCallParam}, Me.XkatCallOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when InvokeAsync finishes, with arg being the InvokeCompletedEventArgs supplied by
        ''' the base class. Failures are not thrown here; they travel in the Error member of the
        ''' event arguments, and a handler has to inspect it.
        ''' </summary>
        Private Sub OnXkatCallOperationCompleted(ByVal arg As Object)
            ' XkatCallCompletedEvent is the hidden backing field Visual Basic declares for the
            ' XkatCallCompleted event. It is Nothing while no handler is attached; in that case
            ' the completed call is dropped without building event arguments.
            If (Not (Me.XkatCallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole Results array rather than its first element, together with the
                ' error, cancel state and userState from the same call.
                RaiseEvent XkatCallCompleted(Me, New XkatCallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class. Only an outstanding call started with this same userState
        ''' object is cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before any parsing, so an unset address counts
            ' as non-local instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for a relative or malformed
            ' address, and that exception escapes from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port holds the explicit port, or the scheme default when none is written. A
            ' localhost address on the default http or https port is therefore not treated as
            ' local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request body for XkatCall, derived from SoapParameter and written in the service namespace.
    ''' Each member is optional: a property left Nothing produces no element, so a caller fills in
    ''' only the parts of the request it needs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatCallParam
        Inherits SoapParameter

        Private qryField As XkatQuery

        Private dataField() As XkatGetData

        Private idxField As XkatGetIndex

        Private closeField() As Integer

        Private metaField As String

        Private stammField() As String

        ''' <summary>
        ''' Carries a single XkatQuery tree; the reply carries an XkatQuery of the same type in
        ''' XkatCallResponse.Qry.
        ''' </summary>
        Public Property Qry() As XkatQuery
            Get
                Return Me.qryField
            End Get
            Set
                Me.qryField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement makes each array item a Data element placed directly in the request, with no
        ''' wrapping element. A Nothing array writes no Data element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Data")>  _
        Public Property Data() As XkatGetData()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' The request index uses XkatGetIndex, whereas the reply's Idx uses XkatIndex, so the two
        ''' cannot be swapped.
        ''' </summary>
        Public Property Idx() As XkatGetIndex
            Get
                Return Me.idxField
            End Get
            Set
                Me.idxField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as repeated Close elements holding one integer each; for example, {3, 7} becomes
        ''' two Close elements containing 3 and 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Close")>  _
        Public Property Close() As Integer()
            Get
                Return Me.closeField
            End Get
            Set
                Me.closeField = value
            End Set
        End Property

        ''' <summary>
        ''' A single string here, while the reply carries Meta as an array of XkatBaseMeta under the
        ''' same element name.
        ''' </summary>
        Public Property Meta() As String
            Get
                Return Me.metaField
            End Get
            Set
                Me.metaField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated Stamm string elements. The reply uses the same element name but carries
        ''' XkatStammDocument objects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Stamm")>  _
        Public Property Stamm() As String()
            Get
                Return Me.stammField
            End Get
            Set
                Me.stammField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Query description that can appear in the request and in XkatCallResponse.Qry. It mixes
    ''' string and list members with Integer and Boolean members that each have a Specified flag.
    ''' Child queries go in Query, so one object can describe a tree.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatQuery

        ''' <summary>
        ''' Child queries of this same type, which makes the structure recursive; a Nothing array
        ''' ends a branch.
        ''' </summary>
        Private queryField() As XkatQuery

        Private katField As String

        Private sourceField As String

        Private handleField As Integer

        ''' <summary>
        ''' XmlSerializer writes Handle only when this flag is True, and sets the flag to True when
        ''' it reads a Handle element. Setting Handle alone therefore sends nothing: Handle = 5 with
        ''' HandleSpecified False leaves Handle out of the XML.
        ''' </summary>
        Private handleFieldSpecified As Boolean

        Private statisticsField As Boolean

        ''' <summary>
        ''' Same rule for Statistics. Without this flag, a read False cannot be told apart from a
        ''' missing Statistics element.
        ''' </summary>
        Private statisticsFieldSpecified As Boolean

        Private statementField As String

        Private fieldsField() As String

        Private combineField As String

        Private matchField As String

        Private selectField As String

        Private searchField As String

        Private valuesField() As String

        Private lookupsField() As String

        Private rangeField As String

        Private countField As Integer

        Private countFieldSpecified As Boolean

        Private totalField As Integer

        Private totalFieldSpecified As Boolean

        Private usedField As Boolean

        Private usedFieldSpecified As Boolean

        Private errorField As Integer

        Private errorFieldSpecified As Boolean

        ''' <summary>
        ''' Each child becomes its own Query element nested directly inside this query's element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Query")>  _
        Public Property Query() As XkatQuery()
            Get
                Return Me.queryField
            End Get
            Set
                Me.queryField = value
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

        Public Property Source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                Me.sourceField = value
            End Set
        End Property

        ''' <summary>
        ''' After a read, 0 may mean either an absent element or a real zero; only HandleSpecified
        ''' tells the two apart.
        ''' </summary>
        Public Property Handle() As Integer
            Get
                Return Me.handleField
            End Get
            Set
                Me.handleField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; its only job is to decide whether Handle
        ''' is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HandleSpecified() As Boolean
            Get
                Return Me.handleFieldSpecified
            End Get
            Set
                Me.handleFieldSpecified = value
            End Set
        End Property

        Public Property Statistics() As Boolean
            Get
                Return Me.statisticsField
            End Get
            Set
                Me.statisticsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatisticsSpecified() As Boolean
            Get
                Return Me.statisticsFieldSpecified
            End Get
            Set
                Me.statisticsFieldSpecified = value
            End Set
        End Property

        Public Property Statement() As String
            Get
                Return Me.statementField
            End Get
            Set
                Me.statementField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated Fields elements, one string each, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Fields")>  _
        Public Property Fields() As String()
            Get
                Return Me.fieldsField
            End Get
            Set
                Me.fieldsField = value
            End Set
        End Property

        Public Property Combine() As String
            Get
                Return Me.combineField
            End Get
            Set
                Me.combineField = value
            End Set
        End Property

        Public Property Match() As String
            Get
                Return Me.matchField
            End Get
            Set
                Me.matchField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets are needed because Select is a Visual Basic keyword; the XML element is
        ''' still named Select.
        ''' </summary>
        Public Property [Select]() As String
            Get
                Return Me.selectField
            End Get
            Set
                Me.selectField = value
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

        ''' <summary>
        ''' Repeated Values elements; Nothing sends none, and an array with one entry sends exactly
        ''' one element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Values")>  _
        Public Property Values() As String()
            Get
                Return Me.valuesField
            End Get
            Set
                Me.valuesField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated Lookups elements, written in array order like Values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Lookups")>  _
        Public Property Lookups() As String()
            Get
                Return Me.lookupsField
            End Get
            Set
                Me.lookupsField = value
            End Set
        End Property

        Public Property Range() As String
            Get
                Return Me.rangeField
            End Get
            Set
                Me.rangeField = value
            End Set
        End Property

        ''' <summary>
        ''' Count is written only when CountSpecified is True; Count = 20 with the flag False sends
        ''' no Count element.
        ''' </summary>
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

        ''' <summary>
        ''' On a reply, check TotalSpecified before trusting Total, since a missing element leaves
        ''' Total at 0.
        ''' </summary>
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

        ''' <summary>
        ''' Used is a Boolean, so a missing element and an explicit False both read as False;
        ''' UsedSpecified tells them apart.
        ''' </summary>
        Public Property Used() As Boolean
            Get
                Return Me.usedField
            End Get
            Set
                Me.usedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UsedSpecified() As Boolean
            Get
                Return Me.usedFieldSpecified
            End Get
            Set
                Me.usedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Error is a Visual Basic keyword; the element name stays Error.
        ''' </summary>
        Public Property [Error]() As Integer
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be True for Error to be written; on read it shows whether the element was present.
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
    End Class

    ''' <summary>
    ''' Key and value string pair, used for the param entries of XkatTitel. The lower-case property
    ''' names are the XML element names. XML names are case-sensitive, so renaming these properties
    ''' would change the elements written and stop incoming key and value elements from being
    ''' matched.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class BratavanParameter

        Private keyField As String

        Private valueField As String

        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of XkatCallResponse.Stamm, made of three strings that are passed through as read,
    ''' with no checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatStammDocument

        Private katField As String

        Private nameField As String

        Private stammField As String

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

        Public Property Stamm() As String
            Get
                Return Me.stammField
            End Get
            Set
                Me.stammField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One sort field listed in XkatBaseMeta.SortField. Ignore and Reverse are Booleans with
    ''' Specified flags, so an explicit False and a missing element read back the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatSortField

        Private idField As String

        Private displayField As String

        Private ignoreField As Boolean

        ''' <summary>
        ''' Must be True for Ignore to be written, even when Ignore is True; setting Ignore = True
        ''' alone sends nothing.
        ''' </summary>
        Private ignoreFieldSpecified As Boolean

        Private reverseField As Boolean

        ''' <summary>
        ''' Same rule for Reverse: without ReverseSpecified set to True, Reverse never reaches the
        ''' XML.
        ''' </summary>
        Private reverseFieldSpecified As Boolean

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property Display() As String
            Get
                Return Me.displayField
            End Get
            Set
                Me.displayField = value
            End Set
        End Property

        Public Property Ignore() As Boolean
            Get
                Return Me.ignoreField
            End Get
            Set
                Me.ignoreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IgnoreSpecified() As Boolean
            Get
                Return Me.ignoreFieldSpecified
            End Get
            Set
                Me.ignoreFieldSpecified = value
            End Set
        End Property

        Public Property Reverse() As Boolean
            Get
                Return Me.reverseField
            End Get
            Set
                Me.reverseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReverseSpecified() As Boolean
            Get
                Return Me.reverseFieldSpecified
            End Get
            Set
                Me.reverseFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of XkatCallResponse.Meta, with Name, Display and DrvVer strings passed through
    ''' unparsed, plus its SortField list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatBaseMeta

        Private nameField As String

        Private displayField As String

        Private drvVerField As String

        Private sortFieldField() As XkatSortField

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        Public Property Display() As String
            Get
                Return Me.displayField
            End Get
            Set
                Me.displayField = value
            End Set
        End Property

        Public Property DrvVer() As String
            Get
                Return Me.drvVerField
            End Get
            Set
                Me.drvVerField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated SortField elements placed directly inside each Meta element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SortField")>  _
        Public Property SortField() As XkatSortField()
            Get
                Return Me.sortFieldField
            End Get
            Set
                Me.sortFieldField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base class of XkatCallResponse, holding the Soap-prefixed session, version, identifier and
    ''' error members. XmlInclude of XkatCallResponse lets the serializer handle a SoapResult
    ''' reference that actually holds the reply type. The SoapException property here is only a
    ''' string and is unrelated to the exception type Invoke throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatCallResponse))>  _
    Public Class SoapResult

        Private soapSessionField As String

        Private soapVersionField As String

        Private soapIidField As Integer

        ''' <summary>
        ''' Must be True for SoapIid to be written; after a read it shows whether the element was
        ''' present, because 0 is also the default.
        ''' </summary>
        Private soapIidFieldSpecified As Boolean

        Private soapErrField As Integer

        ''' <summary>
        ''' Check this before reading SoapErr, since an absent SoapErr element also leaves SoapErr
        ''' at 0.
        ''' </summary>
        Private soapErrFieldSpecified As Boolean

        Private soapErrMsgField As String

        Private soapExceptionField As String

        Public Property SoapSession() As String
            Get
                Return Me.soapSessionField
            End Get
            Set
                Me.soapSessionField = value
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

        Public Property SoapErr() As Integer
            Get
                Return Me.soapErrField
            End Get
            Set
                Me.soapErrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoapErrSpecified() As Boolean
            Get
                Return Me.soapErrFieldSpecified
            End Get
            Set
                Me.soapErrFieldSpecified = value
            End Set
        End Property

        Public Property SoapErrMsg() As String
            Get
                Return Me.soapErrMsgField
            End Get
            Set
                Me.soapErrMsgField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string that XmlSerializer fills from the SoapException element; no exception is
        ''' created or thrown from it.
        ''' </summary>
        Public Property SoapException() As String
            Get
                Return Me.soapExceptionField
            End Get
            Set
                Me.soapExceptionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of XkatCall. Through SoapResult it has two independent integer error slots, SoapErr
    ''' from the base and Error declared here, each with its own Specified flag. Data and Idx use
    ''' XkatDocumentData and XkatIndex rather than the request's XkatGetData and XkatGetIndex, so
    ''' request and reply objects are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatCallResponse
        Inherits SoapResult

        Private qryField As XkatQuery

        Private dataField() As XkatDocumentData

        Private idxField As XkatIndex

        Private metaField() As XkatBaseMeta

        Private stammField() As XkatStammDocument

        Private errorField As Integer

        Private errorFieldSpecified As Boolean

        Public Property Qry() As XkatQuery
            Get
                Return Me.qryField
            End Get
            Set
                Me.qryField = value
            End Set
        End Property

        ''' <summary>
        ''' Filled from repeated Data elements in the reply; each one becomes an XkatDocumentData.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Data")>  _
        Public Property Data() As XkatDocumentData()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        Public Property Idx() As XkatIndex
            Get
                Return Me.idxField
            End Get
            Set
                Me.idxField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("Meta")>  _
        Public Property Meta() As XkatBaseMeta()
            Get
                Return Me.metaField
            End Get
            Set
                Me.metaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("Stamm")>  _
        Public Property Stamm() As XkatStammDocument()
            Get
                Return Me.stammField
            End Get
            Set
                Me.stammField = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of the inherited SoapErr; the reply XML sets each one separately, and
        ''' ErrorSpecified shows whether Error was present.
        ''' </summary>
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

    ''' <summary>
    ''' Derived from XkatBaseData and adds two title lists of different types. Titel holds
    ''' XkatDocumentTitel and TitelData holds XkatTitel; both derive from XkatBaseTitel, but they
    ''' type Hersteller, Annotationen and Empfehlungen differently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatDocumentData
        Inherits XkatBaseData

        Private titelField() As XkatDocumentTitel

        Private titelDataField() As XkatTitel

        ''' <summary>
        ''' Repeated Titel elements, each read as an XkatDocumentTitel.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Titel")>  _
        Public Property Titel() As XkatDocumentTitel()
            Get
                Return Me.titelField
            End Get
            Set
                Me.titelField = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated TitelData elements, each read as an XkatTitel with its Object-typed members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TitelData")>  _
        Public Property TitelData() As XkatTitel()
            Get
                Return Me.titelDataField
            End Get
            Set
                Me.titelDataField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Variant of XkatBaseTitel whose Hersteller, Annotationen and Empfehlungen are plain strings
    ''' under capitalised element names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatDocumentTitel
        Inherits XkatBaseTitel

        Private herstellerField As String

        Private annotationenField As String

        Private empfehlungenField As String

        Public Property Hersteller() As String
            Get
                Return Me.herstellerField
            End Get
            Set
                Me.herstellerField = value
            End Set
        End Property

        Public Property Annotationen() As String
            Get
                Return Me.annotationenField
            End Get
            Set
                Me.annotationenField = value
            End Set
        End Property

        Public Property Empfehlungen() As String
            Get
                Return Me.empfehlungenField
            End Get
            Set
                Me.empfehlungenField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Members shared by XkatTitel and XkatDocumentTitel. The XmlInclude attributes let an
    ''' XkatBaseTitel-typed reference hold either subclass; the serializer then marks the element
    ''' with xsi:type so the concrete class is known when it is read back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatTitel)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(XkatDocumentTitel))>  _
    Public Class XkatBaseTitel

        Private idField As String

        Private katField As String

        Private mdtField As String

        Private viewField As String

        Private webViewField As String

        Private infoField As XkatInfo

        ''' <summary>
        ''' TitelLinks and HerstellerLinks use the same BratavanLink type but separate element
        ''' names, so the two lists never mix.
        ''' </summary>
        Private titelLinksField() As BratavanLink

        Private herstellerLinksField() As BratavanLink

        ''' <summary>
        ''' Repeated AnnoTypen elements, each an XkatAnnoInfo.
        ''' </summary>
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

        ''' <summary>
        ''' Single nested XkatInfo element; Nothing writes no Info element.
        ''' </summary>
        Public Property Info() As XkatInfo
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("TitelLinks")>  _
        Public Property TitelLinks() As BratavanLink()
            Get
                Return Me.titelLinksField
            End Get
            Set
                Me.titelLinksField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("HerstellerLinks")>  _
        Public Property HerstellerLinks() As BratavanLink()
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

    ''' <summary>
    ''' Info block attached to a title. Most members are strings, which are not written when
    ''' Nothing. The four Integer members Plu, Best, Mwst and MBest follow the Specified rule, so a
    ''' read 0 only counts as a real value when the matching flag is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatInfo

        Private flagField As String

        Private pluField As Integer

        ''' <summary>
        ''' Must be True for Plu to be written or trusted after a read. PluC is a separate string
        ''' element, and nothing here keeps the two consistent.
        ''' </summary>
        Private pluFieldSpecified As Boolean

        Private pluCField As String

        Private vlgField As String

        Private textField As String

        Private wgrField As String

        Private einbField As String

        Private msField As String

        Private bestField As Integer

        ''' <summary>
        ''' Same rule for Best; MBest further down is a separate element with its own flag.
        ''' </summary>
        Private bestFieldSpecified As Boolean

        Private ortField As String

        Private statusField As String

        Private filField As String

        Private relField As String

        Private eanField As String

        Private mwstField As Integer

        ''' <summary>
        ''' Must be True for Mwst to be written; an absent Mwst element reads as 0 with this flag
        ''' False.
        ''' </summary>
        Private mwstFieldSpecified As Boolean

        Private idField As String

        Private linrField As String

        Private mBestField As Integer

        ''' <summary>
        ''' Same rule for MBest, independent of Best and BestSpecified.
        ''' </summary>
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

    ''' <summary>
    ''' Link entry used in TitelLinks and HerstellerLinks. The lower-case property names are written
    ''' unchanged as the element names typ, linkid, display and ref.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class BratavanLink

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

        ''' <summary>
        ''' The brackets only escape the name; each array item becomes its own ref element directly
        ''' inside the link element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ref")>  _
        Public Property [ref]() As BratavanLinkRef()
            Get
                Return Me.refField
            End Get
            Set
                Me.refField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' typ and ref strings of one link target. Here ref is a single string element, whereas
    ''' BratavanLink.ref is an array of these objects, so the same element name carries different
    ''' shapes at the two levels.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class BratavanLinkRef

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

        Public Property [ref]() As String
            Get
                Return Me.refField
            End Get
            Set
                Me.refField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnnoTyp, Format and Hash are carried as plain strings; nothing here checks or computes the
    ''' Hash value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatAnnoInfo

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

    ''' <summary>
    ''' Full title variant of XkatBaseTitel. Most content members are typed Object, so the runtime
    ''' type of a read value depends on the incoming XML, and callers must check it before casting.
    ''' param is the only typed list, holding BratavanParameter key and value pairs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://hahnkamp.de/webservice/wsdl")>  _
    Public Class XkatTitel
        Inherits XkatBaseTitel

        ''' <summary>
        ''' ViewType is an element separate from the View string inherited from XkatBaseTitel.
        ''' </summary>
        Private viewTypeField As String

        ''' <summary>
        ''' Lower-case hersteller here and capitalised Hersteller in XkatDocumentTitel are different
        ''' XML element names, so data written in one form is not read into the other class.
        ''' </summary>
        Private herstellerField As Object

        Private annotationenField As Object

        Private productField As Object

        Private markierungenField As Object

        Private empfehlungenField As Object

        Private paramField() As BratavanParameter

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

        ''' <summary>
        ''' Repeated param elements, each one key and value pair in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("param")>  _
        Public Property param() As BratavanParameter()
            Get
                Return Me.paramField
            End Get
            Set
                Me.paramField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed Object like the other content members, so the value's type after a read must be
        ''' checked before use.
        ''' </summary>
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

End Namespace
