' Calls a SOAP web service through a client class whose methods each send one named operation,
' plus a small class that carries the login data most of those operations take as their first
' argument. Each operation comes in three forms: a blocking method that calls Invoke, and a
' Begin/End pair that calls BeginInvoke and EndInvoke, where End must receive the IAsyncResult
' returned by the matching Begin. All three hand the operation name and an ordered object array to
' the base class, which builds a document/literal, wrapped SOAP message and returns the reply
' values, of which the first is cast to the response type. The client also tracks whether the
' caller chose UseDefaultCredentials, so that moving from a local endpoint to a remote one clears
' default credentials unless they were set on purpose.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NotebookAbgleich
    
    ''' <summary>
    ''' SoapHttpClientProtocol does the HTTP transport, XML serialization and fault handling; this
    ''' class only supplies operation names, argument arrays and result casts, plus the credential
    ''' bookkeeping in the constructor, Url and UseDefaultCredentials. The binding attribute ties
    ''' every SOAP method below to one binding, so an operation added here needs the same attribute
    ''' pattern to be sent correctly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NotebookAbgleichSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class NotebookAbgleich
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor finds a non-local URL; false only after the constructor itself turned
        ''' default credentials on for a local URL. The Url setter reads it to decide whether it may
        ''' clear the credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Trace for the built-in endpoint: the Url setter runs while MyBase.Url is still Nothing,
        ''' so its check is false and nothing changes; the endpoint names localhost on a port of at
        ''' least 1024, so IsLocalFileSystemWebService returns true and default credentials are
        ''' switched on.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost:8080/SHKConnect/NotebookAbgleich.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter, which marks the flag true;
                ' the next line must come after it to reset the flag, otherwise the Url setter
                ' would treat the constructor's choice as the caller's and never clear it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is set so the Url setter never touches
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Because this property shadows rather than overrides, the credential check runs only when
        ''' Url is set through a NotebookAbgleich reference; setting it through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference goes straight to the base and
        ''' skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three hold: the current URL is local,
                ' the caller never set UseDefaultCredentials, and the new URL is not local.
                ' Example: after construction (local, flag false) assigning a URL on another host
                ' turns credentials off; if the caller had first set UseDefaultCredentials = True,
                ' the flag is true and the credentials stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check has to read the
                ' old value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so every assignment made through this class is recorded in
        ''' useDefaultCredentialsSetExplicitly; assignments made through a base-type reference are
        ''' not recorded.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the value already in place, counts as explicit and
                ' disables the automatic clearing in the Url setter for the life of the object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header, the namespaces of the request and response
        ''' elements and the wrapped literal style; Invoke locates this attribute by the name
        ''' string, so "Wait" must stay equal to the method name and the array must list arguments
        ''' in parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wait", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Wait(ByVal Login As LoginStruct, ByVal Typ As Integer) As WaitResponseStruct
            ' results(0) holds the deserialized return value; a SOAP fault from the server
            ' surfaces as a SoapException thrown by Invoke, so the cast is reached only on a
            ' normal reply.
            Dim results() As Object = Me.Invoke("Wait", New Object() {Login, Typ})
            Return CType(results(0),WaitResponseStruct)
        End Function
        
        ''' <summary>
        ''' BeginInvoke returns at once and calls callback when the reply arrives; asyncState is
        ''' handed back through IAsyncResult.AsyncState. This method carries no attribute because
        ''' the message format is taken from the synchronous method named in the string.
        ''' </summary>
        Public Function BeginWait(ByVal Login As LoginStruct, ByVal Typ As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Wait", New Object() {Login, Typ}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the call is complete and rethrows any error raised while it ran,
        ''' so exceptions from an asynchronous call appear here rather than in BeginWait.
        ''' </summary>
        Public Function EndWait(ByVal asyncResult As System.IAsyncResult) As WaitResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WaitResponseStruct)
        End Function
        
        ''' <summary>
        ''' Sends four arguments in this exact order; FuerMitarbeiterNr travels as a separate value
        ''' next to the LoginStruct, which has its own MitarbeiterNr, and nothing on the client side
        ''' compares the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AuftragsListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuftragsListe(ByVal Login As LoginStruct, ByVal FuerMitarbeiterNr As Integer, ByVal Status As StatusTyp, ByVal Typ As AuftragsTyp) As AuftragsListeStruct
            Dim results() As Object = Me.Invoke("AuftragsListe", New Object() {Login, FuerMitarbeiterNr, Status, Typ})
            Return CType(results(0),AuftragsListeStruct)
        End Function
        
        ''' <summary>
        ''' Must pass the same four arguments in the same order as AuftragsListe, because the
        ''' request layout is read from that method.
        ''' </summary>
        Public Function BeginAuftragsListe(ByVal Login As LoginStruct, ByVal FuerMitarbeiterNr As Integer, ByVal Status As StatusTyp, ByVal Typ As AuftragsTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuftragsListe", New Object() {Login, FuerMitarbeiterNr, Status, Typ}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same type as the synchronous AuftragsListe, so both call styles can feed the
        ''' same handling code.
        ''' </summary>
        Public Function EndAuftragsListe(ByVal asyncResult As System.IAsyncResult) As AuftragsListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuftragsListeStruct)
        End Function
        
        ''' <summary>
        ''' xmlGUID is passed through without any check here; an empty or malformed identifier
        ''' reaches the server as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAuftrag", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuftrag(ByVal Login As LoginStruct, ByVal xmlGUID As String) As AuftragsStruct
            Dim results() As Object = Me.Invoke("GetAuftrag", New Object() {Login, xmlGUID})
            Return CType(results(0),AuftragsStruct)
        End Function
        
        Public Function BeginGetAuftrag(ByVal Login As LoginStruct, ByVal xmlGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAuftrag", New Object() {Login, xmlGUID}, callback, asyncState)
        End Function
        
        Public Function EndGetAuftrag(ByVal asyncResult As System.IAsyncResult) As AuftragsStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuftragsStruct)
        End Function
        
        ''' <summary>
        ''' XML is typed as XmlNode, so the node is embedded as XML content of its request element
        ''' rather than as an escaped string. Seven arguments are sent, and the array order below
        ''' must match the parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendeAuftrag", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendeAuftrag(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal FuerMitarbeiterNr As Integer, ByVal Status As StatusTyp, ByVal Typ As AuftragsTyp, ByVal XML As System.Xml.XmlNode, ByVal Modus As SendeModus) As SendeAuftragResponseStruct
            Dim results() As Object = Me.Invoke("SendeAuftrag", New Object() {Login, AuftragsGUID, FuerMitarbeiterNr, Status, Typ, XML, Modus})
            Return CType(results(0),SendeAuftragResponseStruct)
        End Function
        
        ''' <summary>
        ''' Same seven arguments as SendeAuftrag, followed by the callback and state; the XmlNode is
        ''' read when the request is serialized, so changing it right after this call returns is not
        ''' guaranteed to be safe.
        ''' </summary>
        Public Function BeginSendeAuftrag(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal FuerMitarbeiterNr As Integer, ByVal Status As StatusTyp, ByVal Typ As AuftragsTyp, ByVal XML As System.Xml.XmlNode, ByVal Modus As SendeModus, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendeAuftrag", New Object() {Login, AuftragsGUID, FuerMitarbeiterNr, Status, Typ, XML, Modus}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginSendeAuftrag; passing an IAsyncResult from another Begin method
        ''' does not yield a SendeAuftragResponseStruct.
        ''' </summary>
        Public Function EndSendeAuftrag(ByVal asyncResult As System.IAsyncResult) As SendeAuftragResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SendeAuftragResponseStruct)
        End Function
        
        ''' <summary>
        ''' Takes the same AuftragsGUID string used by SendeAuftrag, so an identifier from one
        ''' operation can be passed to the other unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HistoryListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HistoryListe(ByVal Login As LoginStruct, ByVal AuftragsGUID As String) As AuftragsHistoryStruct
            Dim results() As Object = Me.Invoke("HistoryListe", New Object() {Login, AuftragsGUID})
            Return CType(results(0),AuftragsHistoryStruct)
        End Function
        
        Public Function BeginHistoryListe(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HistoryListe", New Object() {Login, AuftragsGUID}, callback, asyncState)
        End Function
        
        Public Function EndHistoryListe(ByVal asyncResult As System.IAsyncResult) As AuftragsHistoryStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuftragsHistoryStruct)
        End Function
        
        ''' <summary>
        ''' The base64Binary data type makes buf travel as base64 text, which grows the payload by a
        ''' third: 3 bytes become 4 characters, so a 3 MB file sends about 4 MB. The whole array is
        ''' held in memory and sent in one request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendeStammdaten", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendeStammdaten(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp, ByVal PackTyp As PackTyp, ByVal Bezeichnung As String, ByVal Dateiname As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buf() As Byte) As ResponseStruct
            Dim results() As Object = Me.Invoke("SendeStammdaten", New Object() {Login, StammdatenTyp, PackTyp, Bezeichnung, Dateiname, buf})
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' buf has no attribute here; its base64 encoding comes from the synchronous
        ''' SendeStammdaten that BeginInvoke looks up by name.
        ''' </summary>
        Public Function BeginSendeStammdaten(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp, ByVal PackTyp As PackTyp, ByVal Bezeichnung As String, ByVal Dateiname As String, ByVal buf() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendeStammdaten", New Object() {Login, StammdatenTyp, PackTyp, Bezeichnung, Dateiname, buf}, callback, asyncState)
        End Function
        
        Public Function EndSendeStammdaten(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Takes only the login and StammdatenTyp, so the server decides which file of that kind is
        ''' returned in the DateiStruct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStammdaten", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStammdaten(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp) As DateiStruct
            Dim results() As Object = Me.Invoke("GetStammdaten", New Object() {Login, StammdatenTyp})
            Return CType(results(0),DateiStruct)
        End Function
        
        Public Function BeginGetStammdaten(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStammdaten", New Object() {Login, StammdatenTyp}, callback, asyncState)
        End Function
        
        Public Function EndGetStammdaten(ByVal asyncResult As System.IAsyncResult) As DateiStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DateiStruct)
        End Function
        
        ''' <summary>
        ''' Same arguments as GetStammdaten but a different response type, so the two cannot be
        ''' swapped without changing the caller's result handling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/StammdatenListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StammdatenListe(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp) As StammdatenListeStruct
            Dim results() As Object = Me.Invoke("StammdatenListe", New Object() {Login, StammdatenTyp})
            Return CType(results(0),StammdatenListeStruct)
        End Function
        
        Public Function BeginStammdatenListe(ByVal Login As LoginStruct, ByVal StammdatenTyp As StammdatenTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StammdatenListe", New Object() {Login, StammdatenTyp}, callback, asyncState)
        End Function
        
        Public Function EndStammdatenListe(ByVal asyncResult As System.IAsyncResult) As StammdatenListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StammdatenListeStruct)
        End Function
        
        ''' <summary>
        ''' buf is base64 encoded like in SendeStammdaten; eMail is a Boolean and is written as the
        ''' XML values true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendeAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendeAttachment(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal AttachmentTyp As AttachmentTyp, ByVal eMail As Boolean, ByVal Bezeichnung As String, ByVal Dateiname As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buf() As Byte) As SendeAttachmentResponseStruct
            Dim results() As Object = Me.Invoke("SendeAttachment", New Object() {Login, AuftragsGUID, AttachmentTyp, eMail, Bezeichnung, Dateiname, buf})
            Return CType(results(0),SendeAttachmentResponseStruct)
        End Function
        
        ''' <summary>
        ''' Seven arguments in the same order as SendeAttachment; Bezeichnung and Dateiname are both
        ''' strings, so swapping them still compiles and is only noticed by the server.
        ''' </summary>
        Public Function BeginSendeAttachment(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal AttachmentTyp As AttachmentTyp, ByVal eMail As Boolean, ByVal Bezeichnung As String, ByVal Dateiname As String, ByVal buf() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendeAttachment", New Object() {Login, AuftragsGUID, AttachmentTyp, eMail, Bezeichnung, Dateiname, buf}, callback, asyncState)
        End Function
        
        Public Function EndSendeAttachment(ByVal asyncResult As System.IAsyncResult) As SendeAttachmentResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SendeAttachmentResponseStruct)
        End Function
        
        ''' <summary>
        ''' Returns AttachmentListeStruct, the same type as GetAttachmentsByStatus, so code that
        ''' reads attachment lists can serve both operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AttachmentListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachmentListe(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal AttachmentTyp As AttachmentTyp) As AttachmentListeStruct
            Dim results() As Object = Me.Invoke("AttachmentListe", New Object() {Login, AuftragsGUID, AttachmentTyp})
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        Public Function BeginAttachmentListe(ByVal Login As LoginStruct, ByVal AuftragsGUID As String, ByVal AttachmentTyp As AttachmentTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AttachmentListe", New Object() {Login, AuftragsGUID, AttachmentTyp}, callback, asyncState)
        End Function
        
        Public Function EndAttachmentListe(ByVal asyncResult As System.IAsyncResult) As AttachmentListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        ''' <summary>
        ''' Selects attachments by status only, without an AuftragsGUID, unlike AttachmentListe.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAttachmentsByStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttachmentsByStatus(ByVal Login As LoginStruct, ByVal AttachmentStatus As AttachmentStatusTyp) As AttachmentListeStruct
            Dim results() As Object = Me.Invoke("GetAttachmentsByStatus", New Object() {Login, AttachmentStatus})
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        Public Function BeginGetAttachmentsByStatus(ByVal Login As LoginStruct, ByVal AttachmentStatus As AttachmentStatusTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAttachmentsByStatus", New Object() {Login, AttachmentStatus}, callback, asyncState)
        End Function
        
        Public Function EndGetAttachmentsByStatus(ByVal asyncResult As System.IAsyncResult) As AttachmentListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        ''' <summary>
        ''' Takes an AttachmentGUID, not an AuftragsGUID; both are plain strings, so passing the
        ''' wrong identifier compiles and fails only on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttachment(ByVal Login As LoginStruct, ByVal AttachmentGUID As String) As AttachmentStruct
            Dim results() As Object = Me.Invoke("GetAttachment", New Object() {Login, AttachmentGUID})
            Return CType(results(0),AttachmentStruct)
        End Function
        
        Public Function BeginGetAttachment(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAttachment", New Object() {Login, AttachmentGUID}, callback, asyncState)
        End Function
        
        Public Function EndGetAttachment(ByVal asyncResult As System.IAsyncResult) As AttachmentStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AttachmentStruct)
        End Function
        
        ''' <summary>
        ''' Returns the general ResponseStruct rather than an attachment type, so the caller learns
        ''' the outcome only from that response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoescheAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoescheAttachment(ByVal Login As LoginStruct, ByVal AttachmentGUID As String) As ResponseStruct
            Dim results() As Object = Me.Invoke("LoescheAttachment", New Object() {Login, AttachmentGUID})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Function BeginLoescheAttachment(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoescheAttachment", New Object() {Login, AttachmentGUID}, callback, asyncState)
        End Function
        
        Public Function EndLoescheAttachment(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Sends three arguments: login, attachment identifier, then the new status, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetAttachmentStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAttachmentStatus(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal AttachmentStatus As AttachmentStatusTyp) As ResponseStruct
            Dim results() As Object = Me.Invoke("SetAttachmentStatus", New Object() {Login, AttachmentGUID, AttachmentStatus})
            Return CType(results(0),ResponseStruct)
        End Function
        
        Public Function BeginSetAttachmentStatus(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal AttachmentStatus As AttachmentStatusTyp, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAttachmentStatus", New Object() {Login, AttachmentGUID, AttachmentStatus}, callback, asyncState)
        End Function
        
        Public Function EndSetAttachmentStatus(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Takes two string identifiers with AttachmentGUID first and AuftragsGUID second; since
        ''' both are strings, swapping them compiles silently and sends the values to the wrong
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUGLWarenkorb", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUGLWarenkorb(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal AuftragsGUID As String) As PositionenStruct
            Dim results() As Object = Me.Invoke("GetUGLWarenkorb", New Object() {Login, AttachmentGUID, AuftragsGUID})
            Return CType(results(0),PositionenStruct)
        End Function
        
        Public Function BeginGetUGLWarenkorb(ByVal Login As LoginStruct, ByVal AttachmentGUID As String, ByVal AuftragsGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUGLWarenkorb", New Object() {Login, AttachmentGUID, AuftragsGUID}, callback, asyncState)
        End Function
        
        Public Function EndGetUGLWarenkorb(ByVal asyncResult As System.IAsyncResult) As PositionenStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PositionenStruct)
        End Function
        
        ''' <summary>
        ''' Sends the caller's LoginStruct together with the MitarbeiterNr and Benutzer values for
        ''' the login being created.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginAnlegen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginAnlegen(ByVal Login As LoginStruct, ByVal MitarbeiterNr As Integer, ByVal Benutzer As Integer) As ResponseStruct
            ' Benutzer here is an Integer, unlike the String Benutzer in LoginStruct and in
            ' Evrovan_LoginVerwaltung_Anlegen.
            Dim results() As Object = Me.Invoke("LoginAnlegen", New Object() {Login, MitarbeiterNr, Benutzer})
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Argument order and types match LoginAnlegen exactly, including the Integer Benutzer.
        ''' </summary>
        Public Function BeginLoginAnlegen(ByVal Login As LoginStruct, ByVal MitarbeiterNr As Integer, ByVal Benutzer As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginAnlegen", New Object() {Login, MitarbeiterNr, Benutzer}, callback, asyncState)
        End Function
        
        Public Function EndLoginAnlegen(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' The only operation here without a LoginStruct; user name and password travel as plain
        ''' parameters in the message body. AblaufDatum is a String, so its date format is not
        ''' checked on the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Evrovan_LoginVerwaltung_Anlegen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Evrovan_LoginVerwaltung_Anlegen(ByVal Benutzer As String, ByVal Passwort As String, ByVal Evrovan_KdNr As Integer, ByVal Anz_Tablets As Integer, ByVal BenutzerName As String, ByVal AblaufDatum As String, ByVal Kommentar As String) As ResponseStruct
            Dim results() As Object = Me.Invoke("Evrovan_LoginVerwaltung_Anlegen", New Object() {Benutzer, Passwort, Evrovan_KdNr, Anz_Tablets, BenutzerName, AblaufDatum, Kommentar})
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Seven values in the same order as the synchronous method, then callback and state;
        ''' Passwort and Benutzer are adjacent strings and swap silently.
        ''' </summary>
        Public Function BeginEvrovan_LoginVerwaltung_Anlegen(ByVal Benutzer As String, ByVal Passwort As String, ByVal Evrovan_KdNr As Integer, ByVal Anz_Tablets As Integer, ByVal BenutzerName As String, ByVal AblaufDatum As String, ByVal Kommentar As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Evrovan_LoginVerwaltung_Anlegen", New Object() {Benutzer, Passwort, Evrovan_KdNr, Anz_Tablets, BenutzerName, AblaufDatum, Kommentar}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows through EndInvoke any fault raised by the asynchronous request.
        ''' </summary>
        Public Function EndEvrovan_LoginVerwaltung_Anlegen(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Missing URLs count as non-local and return before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException;
            ' in the Url setter the new value is checked only when the first two conditions hold,
            ' so a bad value throws there only in that state, before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Plain property bag that XmlSerializer writes as the Login element of every request except
    ''' Evrovan_LoginVerwaltung_Anlegen. The serializer relies on the implicit parameterless
    ''' constructor and the public read/write properties, so removing a setter or adding a
    ''' constructor with parameters would break serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LoginStruct
        
        ''' <summary>
        ''' Numeric members default to 0 and string members to Nothing when never set, and are sent
        ''' that way.
        ''' </summary>
        Private versionField As Double
        
        Private zertifikatField As String
        
        Private evrovan_KdNrField As Integer
        
        Private mitarbeiterNrField As Integer
        
        Private benutzerField As String
        
        ''' <summary>
        ''' Held as a plain string and written as element text in each request that carries this
        ''' structure.
        ''' </summary>
        Private passwortField As String
        
        ''' <summary>
        ''' Each public property is written as an element with the property's name, so renaming a
        ''' property changes the message the server receives.
        ''' </summary>
        Public Property Version() As Double
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        Public Property Zertifikat() As String
            Get
                Return Me.zertifikatField
            End Get
            Set
                Me.zertifikatField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Evrovan_KdNr also appears as a separate Integer parameter of
        ''' Evrovan_LoginVerwaltung_Anlegen, which does not use this class.
        ''' </summary>
        Public Property Evrovan_KdNr() As Integer
            Get
                Return Me.evrovan_KdNrField
            End Get
            Set
                Me.evrovan_KdNrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The server also receives a separate FuerMitarbeiterNr or MitarbeiterNr in several
        ''' operations; nothing here ties the two values together.
        ''' </summary>
        Public Property MitarbeiterNr() As Integer
            Get
                Return Me.mitarbeiterNrField
            End Get
            Set
                Me.mitarbeiterNrField = value
            End Set
        End Property
        
        Public Property Benutzer() As String
            Get
                Return Me.benutzerField
            End Get
            Set
                Me.benutzerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter and setter store and return the value unchanged; no hashing or masking happens in
        ''' this class.
        ''' </summary>
        Public Property Passwort() As String
            Get
                Return Me.passwortField
            End Get
            Set
                Me.passwortField = value
            End Set
        End Property
    End Class
    
End Namespace
