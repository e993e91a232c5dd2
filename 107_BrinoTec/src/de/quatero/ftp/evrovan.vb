' Exposes a set of remote SOAP operations as ordinary methods by extending the framework's SOAP
' HTTP client, which does the serialization and transport. Each operation comes in three forms: a
' blocking call built on Invoke, and a Begin/End pair built on BeginInvoke/EndInvoke, where End
' must receive the IAsyncResult that its Begin returned. All three forms read the same positional
' reply array. Its first slot holds the result stream and its later slots hold the ByRef
' parameters in declaration order. A private flag links the Url and UseDefaultCredentials
' properties: credentials switched on automatically for a local endpoint are switched off again
' when the address moves elsewhere, unless a caller set them deliberately.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace de.quatero.ftp
    
    ''' <summary>
    ''' The binding name ties the SoapDocumentMethod attributes below to one SOAP binding.
    ''' DebuggerStepThrough makes the debugger step over these members, and the designer category
    ''' keeps the class in code view rather than in a component designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="evrovanSoap", [Namespace]:="http://ftp.quatero.de/sql")>  _
    Public Class evrovan
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' True once the credential choice must no longer be changed automatically. The public
        ''' UseDefaultCredentials setter sets it, and so does the constructor whenever the starting
        ''' endpoint is not local. It is false only while default credentials are on because the
        ''' constructor found a local endpoint and nobody has set them since.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and then decides whether default credentials were enabled
        ''' automatically or the choice counts as explicit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not the base property
            ' directly. That setter only touches credentials when the current base address is
            ' local, so a base address that is unset or not local is simply replaced here.
            Me.Url = "https://ftp.quatero.de/sql"
            ' The fixed address names no port, so the HTTPS default of 443 is used. Because 443 is
            ' below 1024, the local check returns false and the Else branch marks the choice as
            ' explicit. An address on localhost with port 8080 would take the first branch
            ' instead.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the assignment above, because the shadowed
                ' UseDefaultCredentials setter has just set the flag to true. Resetting it records
                ' that default credentials were enabled automatically, so the Url setter may undo
                ' them later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that address changes made through this class can revise the
        ''' automatic credential choice. Code that holds the object through a reference of the base
        ''' SoapHttpClientProtocol type reaches the base property and bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions are needed: the current address is local, credentials were
                ' not chosen explicitly, and the new address is not local. For example, moving
                ' from localhost on port 8080 to an address on the default HTTPS port, with no
                ' earlier explicit choice, turns default credentials off. Moving between two local
                ' addresses leaves them on. The old address is tested before it is replaced below,
                ' so this check must stay ahead of the assignment.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property rather than Me.UseDefaultCredentials so
                    ' that the flag stays false. Going through the shadowed setter would mark this
                    ' automatic change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso short-circuits, so the new value is parsed as a Uri only when the first
                ' two conditions hold. Otherwise it is stored without that parse.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this class records an
        ''' explicit choice, whether the value set is true or false. After that, the Url setter
        ''' never overrides it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after the base assignment, so the flag reflects a value that has actually
                ' been applied.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request is one element named after the
        ''' operation, holding each argument as a child, and the reply wraps the result array plus
        ''' each ByRef parameter. The SOAPAction and namespaces must match what the server expects.
        ''' The XmlArrayItem list on the return type tells the serializer which element name maps to
        ''' which .NET type inside the result array. Entries can therefore be DataSet, XmlNode,
        ''' Integer, or the SqlMessage, SqlRowCount and SqlTransaction types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlBugZilla_GetPos", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_GetPos(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' The ByRef parameters are sent too, carrying whatever values the caller passes in, so
            ' they act as in/out values. IsNullable lets a Null SqlTypes value go out as a nil
            ' element. The array must list the arguments in this method's parameter order, because
            ' Invoke matches them positionally against the signature of the method named by the
            ' first argument.
            Dim results() As Object = Me.Invoke("BugZilla_GetPos", New Object() {Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt})
            ' Slot 0 is the return value and slots 1 onward are the ByRef parameters in
            ' declaration order: here slot 1 is AnzVorher, slot 2 is rc and slot 3 is FehlerTxt.
            ' If the reply carries another type in a slot, CType throws InvalidCastException.
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            ' The outer result is cast to an object array whose elements take the types listed in
            ' the XmlArrayItem attributes, so callers must test each element's type before using
            ' it.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking. AnzVorher, rc and FehlerTxt are ByVal here, so
        ''' their values only go into the request, and the replies come back through
        ''' EndBugZilla_GetPos. The callback, if one is given, runs when the reply arrives, and
        ''' asyncState is handed back unchanged on the IAsyncResult.
        ''' </summary>
        Public Function BeginBugZilla_GetPos(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BugZilla_GetPos", New Object() {Firma, UserID, bug_id, AnzVorher, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginBugZilla_GetPos.
        ''' </summary>
        Public Function EndBugZilla_GetPos(ByVal asyncResult As System.IAsyncResult, ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, ByRef rc As System.Data.SqlTypes.SqlInt32, ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As Object()
            ' EndInvoke waits for the reply if it has not arrived yet and rethrows any failure
            ' from the call. The reply is then unpacked with the same slot layout as the blocking
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Same pattern with four inputs and four ByRef values. Here bug_id is ByRef, unlike in
        ''' BugZilla_GetPos and BugZilla_SetStatus, so the reply carries a bug_id back to the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlBugZilla_Send", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_Send(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal component_id As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal cf_info As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' The eight arguments follow the signature order, with cf_info directly before bug_id.
            Dim results() As Object = Me.Invoke("BugZilla_Send", New Object() {Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt})
            ' Because bug_id comes before AnzVorher in the signature, every later slot shifts by
            ' one compared with BugZilla_GetPos: rc is slot 3 and FehlerTxt is slot 4. Reordering
            ' the ByRef parameters means updating these indices both here and in EndBugZilla_Send.
            bug_id = CType(results(1),System.Data.SqlTypes.SqlInt64)
            AnzVorher = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' bug_id is passed by value only as its starting request value. The returned bug_id is
        ''' read in EndBugZilla_Send.
        ''' </summary>
        Public Function BeginBugZilla_Send(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal component_id As System.Data.SqlTypes.SqlInt32, ByVal cf_info As System.Data.SqlTypes.SqlString, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BugZilla_Send", New Object() {Firma, UserID, component_id, cf_info, bug_id, AnzVorher, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same slots 1 to 4 as the blocking BugZilla_Send, so the two must be kept in
        ''' step.
        ''' </summary>
        Public Function EndBugZilla_Send(ByVal asyncResult As System.IAsyncResult, ByRef bug_id As System.Data.SqlTypes.SqlInt64, ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, ByRef rc As System.Data.SqlTypes.SqlInt32, ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            bug_id = CType(results(1),System.Data.SqlTypes.SqlInt64)
            AnzVorher = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' bug_status and thetext are inputs only. The reply returns AnzVorher, rc and FehlerTxt,
        ''' as in BugZilla_GetPos.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlBugZilla_SetStatus", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BugZilla_SetStatus(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Firma As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal UserID As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_id As System.Data.SqlTypes.SqlInt64, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal bug_status As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal thetext As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' The two strings sit between bug_id and the ByRef values, so the reply slots still
            ' start with AnzVorher at 1 and end with FehlerTxt at 3.
            Dim results() As Object = Me.Invoke("BugZilla_SetStatus", New Object() {Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt})
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' All eight values go into the request by value. Read AnzVorher, rc and FehlerTxt from
        ''' EndBugZilla_SetStatus.
        ''' </summary>
        Public Function BeginBugZilla_SetStatus(ByVal Firma As System.Data.SqlTypes.SqlInt32, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal bug_id As System.Data.SqlTypes.SqlInt64, ByVal bug_status As System.Data.SqlTypes.SqlString, ByVal thetext As System.Data.SqlTypes.SqlString, ByVal AnzVorher As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BugZilla_SetStatus", New Object() {Firma, UserID, bug_id, bug_status, thetext, AnzVorher, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same slots 1 to 3 as the blocking BugZilla_SetStatus.
        ''' </summary>
        Public Function EndBugZilla_SetStatus(ByVal asyncResult As System.IAsyncResult, ByRef AnzVorher As System.Data.SqlTypes.SqlInt32, ByRef rc As System.Data.SqlTypes.SqlInt32, ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            AnzVorher = CType(results(1),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(2),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(3),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Username and Password are pure inputs. UserID is the only ByRef value, so it goes out
        ''' with its current value, possibly Null as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlSMS_Login", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Login(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef UserID As System.Data.SqlTypes.SqlInt32) As <System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            Dim results() As Object = Me.Invoke("SMS_Login", New Object() {Username, Password, UserID})
            ' With a single ByRef value, the reply has just two slots: slot 0 is the result array
            ' and slot 1 is UserID.
            UserID = CType(results(1),System.Data.SqlTypes.SqlInt32)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' UserID is sent by value. The returned UserID comes from EndSMS_Login.
        ''' </summary>
        Public Function BeginSMS_Login(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal UserID As System.Data.SqlTypes.SqlInt32, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_Login", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads UserID from slot 1, matching the blocking SMS_Login.
        ''' </summary>
        Public Function EndSMS_Login(ByVal asyncResult As System.IAsyncResult, ByRef UserID As System.Data.SqlTypes.SqlInt32) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserID = CType(results(1),System.Data.SqlTypes.SqlInt32)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Five string inputs plus rc and FehlerTxt as ByRef values. Unlike the BugZilla
        ''' operations, it takes no AnzVorher.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlSMS_Send", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Send(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal TelefonNr As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal SenderNr As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Nachricht As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            Dim results() As Object = Me.Invoke("SMS_Send", New Object() {Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt})
            ' With only rc and FehlerTxt as ByRef values, they occupy slots 1 and 2, not the later
            ' slots they take in the BugZilla operations.
            rc = CType(results(1),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(2),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' rc and FehlerTxt are sent by value and read back through EndSMS_Send.
        ''' </summary>
        Public Function BeginSMS_Send(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal TelefonNr As System.Data.SqlTypes.SqlString, ByVal SenderNr As System.Data.SqlTypes.SqlString, ByVal Nachricht As System.Data.SqlTypes.SqlString, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_Send", New Object() {Username, Password, TelefonNr, SenderNr, Nachricht, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads rc and FehlerTxt from slots 1 and 2, matching the blocking SMS_Send.
        ''' </summary>
        Public Function EndSMS_Send(ByVal asyncResult As System.IAsyncResult, ByRef rc As System.Data.SqlTypes.SqlInt32, ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(1),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(2),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Takes two string inputs and returns four ByRef values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ftp.quatero.de/sqlSMS_VerbindungsLog", RequestNamespace:="http://ftp.quatero.de/sql", ResponseNamespace:="http://ftp.quatero.de/sql", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_VerbindungsLog(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Username As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As System.Data.SqlTypes.SqlString, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzGesendet As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef AnzGuthaben As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef rc As System.Data.SqlTypes.SqlInt32, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As <System.Xml.Serialization.XmlArrayItemAttribute("SqlXml", GetType(System.Xml.XmlNode), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlRowSet", GetType(System.Data.DataSet), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlMessage), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute("SqlResultCode", GetType(Integer), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlTransaction), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayItemAttribute(GetType(SqlRowCount), [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlResultStream", IsNullable:=false)> Object()
            ' The incoming values of AnzGesendet, AnzGuthaben, rc and FehlerTxt are still sent,
            ' and then they are replaced from the reply.
            Dim results() As Object = Me.Invoke("SMS_VerbindungsLog", New Object() {Username, Password, AnzGesendet, AnzGuthaben, rc, FehlerTxt})
            ' AnzGesendet and AnzGuthaben take slots 1 and 2, followed by rc at 3 and FehlerTxt at
            ' 4.
            AnzGesendet = CType(results(1),System.Data.SqlTypes.SqlInt32)
            AnzGuthaben = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' All four ByRef values of the blocking form are ByVal here and only seed the request.
        ''' </summary>
        Public Function BeginSMS_VerbindungsLog(ByVal Username As System.Data.SqlTypes.SqlString, ByVal Password As System.Data.SqlTypes.SqlString, ByVal AnzGesendet As System.Data.SqlTypes.SqlInt32, ByVal AnzGuthaben As System.Data.SqlTypes.SqlInt32, ByVal rc As System.Data.SqlTypes.SqlInt32, ByVal FehlerTxt As System.Data.SqlTypes.SqlString, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_VerbindungsLog", New Object() {Username, Password, AnzGesendet, AnzGuthaben, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same slots 1 to 4 as the blocking SMS_VerbindungsLog.
        ''' </summary>
        Public Function EndSMS_VerbindungsLog(ByVal asyncResult As System.IAsyncResult, ByRef AnzGesendet As System.Data.SqlTypes.SqlInt32, ByRef AnzGuthaben As System.Data.SqlTypes.SqlInt32, ByRef rc As System.Data.SqlTypes.SqlInt32, ByRef FehlerTxt As System.Data.SqlTypes.SqlString) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            AnzGesendet = CType(results(1),System.Data.SqlTypes.SqlInt32)
            AnzGuthaben = CType(results(2),System.Data.SqlTypes.SqlInt32)
            rc = CType(results(3),System.Data.SqlTypes.SqlInt32)
            FehlerTxt = CType(results(4),System.Data.SqlTypes.SqlString)
            Return CType(results(0),Object())
        End Function
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns false for Nothing or the String.Empty reference without parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. That exception
            ' reaches callers of the Url setter when this check is evaluated on such a value.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or, when none is given, the scheme's default. On http,
            ' localhost alone gives 80 and fails the test, while localhost:8080 gives 8080 and
            ' passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
