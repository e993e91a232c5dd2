' Wraps a SOAP endpoint with six remote operations, three prefixed BugZilla_ and three prefixed
' SMS_, in a SoapHttpClientProtocol subclass. Each operation has a blocking method and two Async
' overloads. The blocking method sends its arguments through Invoke and copies the reply into its
' ByRef parameters. The Async overloads start InvokeAsync and report back through a private
' completion handler that raises a public Completed event. The endpoint address comes from
' application settings at construction. The shadowed Url and UseDefaultCredentials properties
' share one flag, which decides whether default credentials are dropped when the address leaves a
' localhost port of 1024 or above.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace de.quatero.ftp
    
    ''' <summary>
    ''' WebServiceBinding ties the class to the named binding in the given XML namespace.
    ''' DesignerCategory("code") makes the designer open it as code rather than as a component
    ''' surface. DebuggerStepThrough makes the debugger step over its methods instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="evrovanSoap", [Namespace]:="http://ftp.quatero.example/sql")>  _
    Public Class evrovan
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one SendOrPostCallback. It stays Nothing until that operation's first
        ''' Async call, then is kept and reused, so later Async calls pass the same delegate to
        ''' InvokeAsync.
        ''' </summary>
        Private BugZilla_GetPosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BugZilla_SendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BugZilla_SetStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SMS_LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SMS_SendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SMS_VerbindungsLogOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Is False only while default credentials were switched on by the constructor for a local
        ''' high-port address. Any assignment through the shadowed UseDefaultCredentials setter
        ''' makes it True, as does a non-local address at construction. While it is False, the Url
        ''' setter may turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            ' Assigning Me.Url on the next line goes through the shadowed setter, not straight to
            ' the base property. MyBase.Url has no address yet at that point, so the setter's
            ' check finds it non-local and only stores the new value.
            MyBase.New
            Me.Url = My.MySettings.Default.LiBraSBibliographie_de_quatero_ftp_evrovan
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment uses the shadowed setter, which marks the flag True. The next
                ' line must follow it to reset the flag to False. That keeps this automatic choice
                ' open to being undone by a later Url change.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local address leaves UseDefaultCredentials at its base value. The flag is
                ' still marked True, so later Url changes never alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when the object is used as evrovan. Setting Url
        ''' through a SoapHttpClientProtocol or HttpWebClientProtocol reference skips the credential
        ''' check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False. Because the
                    ' stored address is now non-local, this branch cannot run again until the
                    ' address returns to a local one. Even then, only the constructor ever
                    ' switches credentials back on.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check reads the previous address
                ' through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment marks the flag, even one that repeats the current value. From then on,
        ''' Url changes leave credentials as the caller set them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once per finished Async call of its operation, including failed and
        ''' cancelled calls. The error and cancel state reach handlers through the event arguments,
        ''' not as an exception. No event is raised if no handler is attached.
        ''' </summary>
        Public Event BugZilla_GetPosCompleted As BugZilla_GetPosCompletedEventHandler
        
        Public Event BugZilla_SendCompleted As BugZilla_SendCompletedEventHandler
        
        Public Event BugZilla_SetStatusCompleted As BugZilla_SetStatusCompletedEventHandler
        
        Public Event SMS_LoginCompleted As SMS_LoginCompletedEventHandler
        
        Public Event SMS_SendCompleted As SMS_SendCompletedEventHandler
        
        Public Event SMS_VerbindungsLogCompleted As SMS_VerbindungsLogCompletedEventHandler
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header. Literal with Wrapped puts one element
        ''' named after the operation, in the request namespace, around one child element per
        ''' parameter, in declaration order. The attributes on the return type list the item kinds
        ''' the reply array may hold, each chosen by its element name in the result-stream
        ''' namespace. Callers must type-test each returned item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlBugZilla_GetPos", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_GetPos(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' The current values of the ByRef parameters are sent in the request along with the
            ' ByVal ones. Invoke returns the deserialized return value at index 0, followed by the
            ' ByRef parameters in declaration order.
            Dim results() As Object = Me.Invoke("BugZilla_GetPos", New Object() {Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt})
            ' With three ByRef parameters the reply maps as follows: index 1 is AnzVorher, 2 is
            ' rc, 3 is FehlerTxt. Reordering the parameters in the signature would shift these
            ' indexes.
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            ' Hands back the mixed result array unchanged. The cast fails only if index 0 is not
            ' an Object array; a missing value comes back as Nothing.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot be singled out later through CancelAsync
        ''' with a state object. Here the would-be ByRef values are ByVal and only sent. Values
        ''' returned by the service reach the caller through the Completed event arguments.
        ''' </summary>
        Public Overloads Sub BugZilla_GetPosAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString)
            Me.BugZilla_GetPosAsync(Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created lazily on the first call and reused afterwards. userState is
        ''' handed back in the event arguments and is also the key CancelAsync uses for this call.
        ''' </summary>
        Public Overloads Sub BugZilla_GetPosAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal userState As Object)
            If (Me.BugZilla_GetPosOperationCompleted Is Nothing) Then
                Me.BugZilla_GetPosOperationCompleted = AddressOf Me.OnBugZilla_GetPosOperationCompleted
            End If
            ' Returns at once. When the call finishes, fails or is cancelled, the stored callback
            ' receives an InvokeCompletedEventArgs.
            Me.InvokeAsync("BugZilla_GetPos", New Object() {Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt}, Me.BugZilla_GetPosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an Async call ends. It repackages the base completion data into the
        ''' operation-specific event arguments and raises the public event.
        ''' </summary>
        Private Sub OnBugZilla_GetPosOperationCompleted(ByVal arg As Object)
            ' BugZilla_GetPosCompletedEvent is the backing field Visual Basic creates for the
            ' event. Testing it skips building the arguments object when no handler is attached.
            If (Not (Me.BugZilla_GetPosCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always passing an InvokeCompletedEventArgs to
                ' this callback. Results, Error, Cancelled and UserState are copied from it into
                ' the event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BugZilla_GetPosCompleted(Me, New BugZilla_GetPosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlBugZilla_Send", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_Send(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal component_id As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal cf_info As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' bug_id is ByRef here, unlike in BugZilla_GetPos and BugZilla_SetStatus, so it is
            ' both sent and read back. It takes index 1 of the reply and pushes the other outputs
            ' one place along.
            Dim results() As Object = Me.Invoke("BugZilla_Send", New Object() {Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt})
            ' Mapping for four ByRef parameters: index 1 is bug_id, 2 is AnzVorher, 3 is rc, 4 is
            ' FehlerTxt.
            bug_id = CType(results(1),System.Data.SqlTypes.SqlInt64)
            AnzVorher = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Same pattern as the other Async overloads without userState. bug_id goes out only as a
        ''' value; the service's bug_id comes back in the event arguments.
        ''' </summary>
        Public Overloads Sub BugZilla_SendAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal component_id As System.Data.SqlTypes.SqlInt32, ByVal cf_info As System.Data.SqlTypes.SqlString, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString)
            Me.BugZilla_SendAsync(Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must list the parameters in the same order as the blocking
        ''' BugZilla_Send. The serializer matches them by position to the operation's parameter
        ''' list.
        ''' </summary>
        Public Overloads Sub BugZilla_SendAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal component_id As System.Data.SqlTypes.SqlInt32, ByVal cf_info As System.Data.SqlTypes.SqlString, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal userState As Object)
            If (Me.BugZilla_SendOperationCompleted Is Nothing) Then
                Me.BugZilla_SendOperationCompleted = AddressOf Me.OnBugZilla_SendOperationCompleted
            End If
            Me.InvokeAsync("BugZilla_Send", New Object() {Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt}, Me.BugZilla_SendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises BugZilla_SendCompleted with the raw result array of the finished call. The
        ''' array's layout matches the Invoke reply in BugZilla_Send.
        ''' </summary>
        Private Sub OnBugZilla_SendOperationCompleted(ByVal arg As Object)
            If (Not (Me.BugZilla_SendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BugZilla_SendCompleted(Me, New BugZilla_SendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlBugZilla_SetStatus", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_SetStatus(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_status As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal thetext As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' bug_status and thetext are request-only values. AnzVorher, rc and FehlerTxt travel
            ' both ways.
            Dim results() As Object = Me.Invoke("BugZilla_SetStatus", New Object() {Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt})
            ' Mapping for three ByRef parameters: index 1 is AnzVorher, 2 is rc, 3 is FehlerTxt,
            ' the same layout as BugZilla_GetPos.
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub BugZilla_SetStatusAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal bug_status As System.Data.SqlTypes.SqlString, ByVal thetext As System.Data.SqlTypes.SqlString, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString)
            Me.BugZilla_SetStatusAsync(Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and InvokeAsync pattern as the other operations, with
        ''' this operation's own callback field.
        ''' </summary>
        Public Overloads Sub BugZilla_SetStatusAsync(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal bug_status As System.Data.SqlTypes.SqlString, ByVal thetext As System.Data.SqlTypes.SqlString, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal userState As Object)
            If (Me.BugZilla_SetStatusOperationCompleted Is Nothing) Then
                Me.BugZilla_SetStatusOperationCompleted = AddressOf Me.OnBugZilla_SetStatusOperationCompleted
            End If
            Me.InvokeAsync("BugZilla_SetStatus", New Object() {Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt}, Me.BugZilla_SetStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises BugZilla_SetStatusCompleted when a handler is attached; otherwise the
        ''' completion is dropped.
        ''' </summary>
        Private Sub OnBugZilla_SetStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.BugZilla_SetStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BugZilla_SetStatusCompleted(Me, New BugZilla_SetStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlSMS_Login", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Login(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef UserID As System.Data.SqlTypes.SqlInt32) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' Username and Password go out as ordinary elements of the wrapped request body,
            ' together with the current UserID value.
            Dim results() As Object = Me.Invoke("SMS_Login", New Object() {Username, Password, UserID})
            ' UserID is the only ByRef parameter, so the reply holds it at index 1 directly after
            ' the return value at index 0.
            UserID = CType(results(1),System.Data.SqlTypes.SqlInt32)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub SMS_LoginAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal UserID As System.Data.SqlTypes.SqlInt32)
            Me.SMS_LoginAsync(Username, Password, UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The UserID passed here is only sent. The value the service returns is read from the
        ''' SMS_LoginCompleted event arguments.
        ''' </summary>
        Public Overloads Sub SMS_LoginAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal userState As Object)
            If (Me.SMS_LoginOperationCompleted Is Nothing) Then
                Me.SMS_LoginOperationCompleted = AddressOf Me.OnSMS_LoginOperationCompleted
            End If
            Me.InvokeAsync("SMS_Login", New Object() {Username, Password, UserID}, Me.SMS_LoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SMS_LoginCompleted with the base completion data repackaged as
        ''' SMS_LoginCompletedEventArgs.
        ''' </summary>
        Private Sub OnSMS_LoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.SMS_LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SMS_LoginCompleted(Me, New SMS_LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlSMS_Send", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Send(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal TelefonNr As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal SenderNr As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Nachricht As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' TelefonNr, SenderNr and Nachricht are request-only values. rc and FehlerTxt are sent
            ' and then overwritten from the reply.
            Dim results() As Object = Me.Invoke("SMS_Send", New Object() {Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt})
            ' Mapping for two ByRef parameters: index 1 is rc, 2 is FehlerTxt.
            rc = CType(results(1),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(2),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub SMS_SendAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal TelefonNr As System.Data.SqlTypes.SqlString, ByVal SenderNr As System.Data.SqlTypes.SqlString, ByVal Nachricht As System.Data.SqlTypes.SqlString, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString)
            Me.SMS_SendAsync(Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the other Async overloads. The reply's rc and FehlerTxt
        ''' reach the caller only through SMS_SendCompleted.
        ''' </summary>
        Public Overloads Sub SMS_SendAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal TelefonNr As System.Data.SqlTypes.SqlString, ByVal SenderNr As System.Data.SqlTypes.SqlString, ByVal Nachricht As System.Data.SqlTypes.SqlString, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal userState As Object)
            If (Me.SMS_SendOperationCompleted Is Nothing) Then
                Me.SMS_SendOperationCompleted = AddressOf Me.OnSMS_SendOperationCompleted
            End If
            Me.InvokeAsync("SMS_Send", New Object() {Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt}, Me.SMS_SendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises SMS_SendCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSMS_SendOperationCompleted(ByVal arg As Object)
            If (Not (Me.SMS_SendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SMS_SendCompleted(Me, New SMS_SendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.example/sqlSMS_VerbindungsLog", RequestNamespace:="http://ftp.quatero.example/sql", ResponseNamespace:="http://ftp.quatero.example/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_VerbindungsLog(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzGesendet As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzGuthaben As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' Only Username and Password carry input meaning here. The four ByRef values are sent
            ' as they stand and then replaced from the reply.
            Dim results() As Object = Me.Invoke("SMS_VerbindungsLog", New Object() {Username, Password, AnzGesendet, AnzGuthaben, rc, FehlerTxt})
            ' Mapping for four ByRef parameters: index 1 is AnzGesendet, 2 is AnzGuthaben, 3 is
            ' rc, 4 is FehlerTxt.
            AnzGesendet = CType(results(1),System.Data.SqlTypes.SqlInt32)
            AnzGuthaben = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub SMS_VerbindungsLogAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal AnzGesendet As System.Data.SqlTypes.SqlInt32, ByVal AnzGuthaben As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString)
            Me.SMS_VerbindungsLogAsync(Username, Password, AnzGesendet, AnzGuthaben, rc, FehlerTxt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the other Async overloads. The ByRef counterparts of the
        ''' blocking method are ByVal here and are only sent.
        ''' </summary>
        Public Overloads Sub SMS_VerbindungsLogAsync(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal AnzGesendet As System.Data.SqlTypes.SqlInt32, ByVal AnzGuthaben As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal userState As Object)
            If (Me.SMS_VerbindungsLogOperationCompleted Is Nothing) Then
                Me.SMS_VerbindungsLogOperationCompleted = AddressOf Me.OnSMS_VerbindungsLogOperationCompleted
            End If
            Me.InvokeAsync("SMS_VerbindungsLog", New Object() {Username, Password, AnzGesendet, AnzGuthaben, rc, FehlerTxt}, Me.SMS_VerbindungsLogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises SMS_VerbindungsLogCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSMS_VerbindungsLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SMS_VerbindungsLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SMS_VerbindungsLogCompleted(Me, New SMS_VerbindungsLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base HttpWebClientProtocol.CancelAsync is Protected; this Public Shadows member
        ''' makes it callable from outside. The userState must be the same object passed to an Async
        ''' overload, and a cancelled call still raises its Completed event with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides the credential behaviour in the constructor and the Url setter. An address
        ''' counts as local only when its host is localhost, compared without regard to case, and
        ''' its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, counts as non-local without parsing.
            ' This covers the first assignment from the constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception surfaces from the constructor or from whichever Url assignment
            ' supplied it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
