' Wraps a SOAP web service for client code. The Service class turns each remote operation into a
' synchronous method plus a Begin/End pair, and the other classes are the XML-serializable shapes
' of what those operations return. Every call goes through the inherited Invoke or
' BeginInvoke/EndInvoke, which send the arguments in declaration order and return an object array.
' Slot 0 of that array holds the return value, if there is one, and the ByRef outputs follow in
' order. Service adds one flag so that Url and UseDefaultCredentials work together: default
' process credentials are switched on for a localhost endpoint and dropped when the endpoint moves
' elsewhere, unless the caller chose them. Status comes back through ByRef rc and message strings,
' or, for EvrovanService_Download and EvrovanService_Upload, inside a ResponseStruct.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EvrovanConnect
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through this class's property. The
        ''' Url setter reads it to decide whether it may turn default credentials off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assigns through the shadowed Url property. Before this line the base URL still
            ' holds its default rather than a localhost address, so the check in the setter fails
            ' at its first test and the value is simply stored.
            Me.Url = "http://localhost:8080/SHKConnect/EvrovanConnect.asmx"
            ' The fixed endpoint names localhost on port 8080, which passes both tests in
            ' IsLocalFileSystemWebService, so a new instance starts with default credentials
            ' switched on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the previous line, because the shadowed
                ' UseDefaultCredentials setter sets the flag to True. Resetting it here marks the
                ' choice as automatic, which leaves the Url setter free to undo it later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local endpoint the flag starts True, so the Url setter never changes
                ' the credentials setting on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it, so the credential adjustment
        ''' runs only when the instance is used through a Service-typed reference. Code that holds
        ''' it as SoapHttpClientProtocol sets the base Url directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when moving from a localhost endpoint to a
                ' non-local one while the flag is still False. Example: a fresh instance (local,
                ' flag False) given a remote host URL ends with UseDefaultCredentials False; had
                ' the caller set UseDefaultCredentials to True earlier, it would stay True. When
                ' the first two tests pass, the new value is parsed as well, so text that is not
                ' an absolute URI throws UriFormatException and nothing is assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the flag stays False and a later
                    ' move back to localhost does not count as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes last, so the test above compares the old base URL with the
                ' new value.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even False, counts as the caller's decision and stops the Url
                ' setter from changing the setting afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_FirmenListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EvrovanService_FirmenListe(ByVal Zertifikat As String, ByVal Evrovan_KdNr As Integer, ByRef rc As Integer, ByRef FehlerTxt As String) As AllgemeineAuskunftStruct
            ' Invoke finds the SOAP action and namespaces from the attribute on the method named
            ' by the string. It serializes the array in this method's parameter order, so the
            ' current rc and FehlerTxt values are sent too. A SOAP fault or transport failure
            ' throws here, and rc and FehlerTxt keep the caller's values.
            Dim results() As Object = Me.Invoke("EvrovanService_FirmenListe", New Object() {Zertifikat, Evrovan_KdNr, rc, FehlerTxt})
            ' results(0) holds the return value, so the outputs start at index 1. CType of Nothing
            ' to Integer yields 0.
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
            ' If the reply carries no result element, this returns Nothing rather than an empty
            ' structure.
            Return CType(results(0),AllgemeineAuskunftStruct)
        End Function
        
        '''<remarks/>
        Public Function BeginEvrovanService_FirmenListe(ByVal Zertifikat As String, ByVal Evrovan_KdNr As Integer, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin takes rc and FehlerTxt by value: they only fill the request. The service's
            ' values come back through EndEvrovanService_FirmenListe.
            Return Me.BeginInvoke("EvrovanService_FirmenListe", New Object() {Zertifikat, Evrovan_KdNr, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEvrovanService_FirmenListe(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String) As AllgemeineAuskunftStruct
            ' EndInvoke needs the IAsyncResult returned by the matching Begin call; it waits for
            ' the reply and rethrows any failure of the call. The result layout is the same as in
            ' the synchronous method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
            Return CType(results(0),AllgemeineAuskunftStruct)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_PasswordTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EvrovanService_PasswordTest(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal Typ As Integer, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' As a Sub this has no return slot, so the outputs sit at results(0) and results(1),
            ' unlike the functions, where they start at index 1.
            Dim results() As Object = Me.Invoke("EvrovanService_PasswordTest", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, Typ, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, rc, FehlerTxt})
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        '''<remarks/>
        Public Function BeginEvrovanService_PasswordTest(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal Typ As Integer, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the synchronous method's parameter list, because the
            ' operation's description, looked up by this name, drives the serialization.
            Return Me.BeginInvoke("EvrovanService_PasswordTest", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, Typ, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEvrovanService_PasswordTest(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' Same layout as the synchronous call: no return slot, so the outputs start at index
            ' 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_DateiListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EvrovanService_DateiListe(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal DateiTyp As DateiTyp, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByRef rc As Integer, ByRef FehlerTxt As String) As IndividuelleAuskunftStruct
            ' The returned structure is in slot 0, followed by rc and FehlerTxt at 1 and 2.
            ' Warenkorb-free calls like this one carry all their inputs as simple values plus the
            ' DateiTyp enumeration.
            Dim results() As Object = Me.Invoke("EvrovanService_DateiListe", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, DateiTyp, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, rc, FehlerTxt})
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
            Return CType(results(0),IndividuelleAuskunftStruct)
        End Function
        
        '''<remarks/>
        Public Function BeginEvrovanService_DateiListe(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal DateiTyp As DateiTyp, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EvrovanService_DateiListe", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, DateiTyp, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEvrovanService_DateiListe(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String) As IndividuelleAuskunftStruct
            ' The indices match the synchronous call: structure at 0, rc at 1, FehlerTxt at 2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
            Return CType(results(0),IndividuelleAuskunftStruct)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Warenkorb_MakeSession", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Warenkorb_MakeSession(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal Warenkorb As System.Xml.XmlNode, ByRef URL As String, ByRef rc As Integer, ByRef FehlerTxt As String) As String
            ' With three ByRef outputs the array has four slots: 0 is the returned string, 1 is
            ' URL, 2 is rc and 3 is FehlerTxt. The Warenkorb node is placed into the request body
            ' as XML.
            Dim results() As Object = Me.Invoke("Warenkorb_MakeSession", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, FirmenNr, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, Warenkorb, URL, rc, FehlerTxt})
            URL = CType(results(1),String)
            rc = CType(results(2),Integer)
            FehlerTxt = CType(results(3),String)
            ' The string comes back as the function result, while URL arrives through the ByRef
            ' parameter, so callers need both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWarenkorb_MakeSession(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal Warenkorb As System.Xml.XmlNode, ByVal URL As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Warenkorb_MakeSession", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, FirmenNr, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, Warenkorb, URL, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWarenkorb_MakeSession(ByVal asyncResult As System.IAsyncResult, ByRef URL As String, ByRef rc As Integer, ByRef FehlerTxt As String) As String
            ' Same four-slot layout as Warenkorb_MakeSession: the return string at 0, then URL, rc
            ' and FehlerTxt.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            URL = CType(results(1),String)
            rc = CType(results(2),Integer)
            FehlerTxt = CType(results(3),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WarenKorb_Wait", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WarenKorb_Wait(ByVal Zertifikat As String, ByVal SessionID As String, ByRef rc As Integer, ByRef FehlerAnzahl As Integer, ByRef FehlerMeldung As String, ByRef Warenkorb As System.Xml.XmlNode)
            ' A Sub with four outputs, so results(0) to results(3) map to rc, FehlerAnzahl,
            ' FehlerMeldung and Warenkorb. The Warenkorb node passed in is sent with the request,
            ' and the variable is then replaced by the node from the reply, so the caller's
            ' reference changes after the call.
            Dim results() As Object = Me.Invoke("WarenKorb_Wait", New Object() {Zertifikat, SessionID, rc, FehlerAnzahl, FehlerMeldung, Warenkorb})
            rc = CType(results(0),Integer)
            FehlerAnzahl = CType(results(1),Integer)
            FehlerMeldung = CType(results(2),String)
            Warenkorb = CType(results(3),System.Xml.XmlNode)
        End Sub
        
        '''<remarks/>
        Public Function BeginWarenKorb_Wait(ByVal Zertifikat As String, ByVal SessionID As String, ByVal rc As Integer, ByVal FehlerAnzahl As Integer, ByVal FehlerMeldung As String, ByVal Warenkorb As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WarenKorb_Wait", New Object() {Zertifikat, SessionID, rc, FehlerAnzahl, FehlerMeldung, Warenkorb}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndWarenKorb_Wait(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerAnzahl As Integer, ByRef FehlerMeldung As String, ByRef Warenkorb As System.Xml.XmlNode)
            ' Same mapping as WarenKorb_Wait, with all four outputs starting at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerAnzahl = CType(results(1),Integer)
            FehlerMeldung = CType(results(2),String)
            Warenkorb = CType(results(3),System.Xml.XmlNode)
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_Download", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EvrovanService_Download(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal Dateiname As String, ByVal URL As String, ByVal Authentifizierung As Integer, ByVal Username As String, ByVal Password As String, ByVal Cookie As String) As DateiStruct
            ' No ByRef parameters, so the reply holds only the DateiStruct in slot 0. The
            ' service's status travels in its Response member instead of an rc output.
            Dim results() As Object = Me.Invoke("EvrovanService_Download", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, Dateiname, URL, Authentifizierung, Username, Password, Cookie})
            Return CType(results(0),DateiStruct)
        End Function
        
        '''<remarks/>
        Public Function BeginEvrovanService_Download(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal Dateiname As String, ByVal URL As String, ByVal Authentifizierung As Integer, ByVal Username As String, ByVal Password As String, ByVal Cookie As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EvrovanService_Download", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, Dateiname, URL, Authentifizierung, Username, Password, Cookie}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEvrovanService_Download(ByVal asyncResult As System.IAsyncResult) As DateiStruct
            ' A single-slot result, as in the synchronous call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DateiStruct)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_UGL_Download", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EvrovanService_UGL_Download(ByVal Zertifikat As String, ByVal Evrovan_KdNr As Integer, ByVal Size As Integer, ByVal FirmenNr As Integer, ByVal Version As Double, ByVal URL As String, ByVal Dateiname As String, ByVal Username As String, ByVal Password As String, ByVal SHKConnect_KdNr As String, ByRef rc As Integer, ByRef FehlerMeldung As String, ByRef Warenkorb As System.Xml.XmlNode)
            ' There is no return value, so the outputs start at index 0: rc, FehlerMeldung, then
            ' the Warenkorb node from the reply, which replaces the one passed in.
            Dim results() As Object = Me.Invoke("EvrovanService_UGL_Download", New Object() {Zertifikat, Evrovan_KdNr, Size, FirmenNr, Version, URL, Dateiname, Username, Password, SHKConnect_KdNr, rc, FehlerMeldung, Warenkorb})
            rc = CType(results(0),Integer)
            FehlerMeldung = CType(results(1),String)
            Warenkorb = CType(results(2),System.Xml.XmlNode)
        End Sub
        
        '''<remarks/>
        Public Function BeginEvrovanService_UGL_Download(ByVal Zertifikat As String, ByVal Evrovan_KdNr As Integer, ByVal Size As Integer, ByVal FirmenNr As Integer, ByVal Version As Double, ByVal URL As String, ByVal Dateiname As String, ByVal Username As String, ByVal Password As String, ByVal SHKConnect_KdNr As String, ByVal rc As Integer, ByVal FehlerMeldung As String, ByVal Warenkorb As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EvrovanService_UGL_Download", New Object() {Zertifikat, Evrovan_KdNr, Size, FirmenNr, Version, URL, Dateiname, Username, Password, SHKConnect_KdNr, rc, FehlerMeldung, Warenkorb}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEvrovanService_UGL_Download(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerMeldung As String, ByRef Warenkorb As System.Xml.XmlNode)
            ' Same order as the synchronous call: rc, FehlerMeldung, Warenkorb.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerMeldung = CType(results(1),String)
            Warenkorb = CType(results(2),System.Xml.XmlNode)
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EvrovanService_Upload", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EvrovanService_Upload(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal DateiTyp As DateiTyp, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal Dateiname As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buf() As Byte) As ResponseStruct
            ' The XmlElement attribute on buf sends the bytes as base64 text inside the request.
            ' Status returns in the ResponseStruct; there are no ByRef outputs.
            Dim results() As Object = Me.Invoke("EvrovanService_Upload", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, DateiTyp, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, Dateiname, buf})
            Return CType(results(0),ResponseStruct)
        End Function
        
        '''<remarks/>
        Public Function BeginEvrovanService_Upload(ByVal Zertifikat As String, ByVal Version As Double, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal DateiTyp As DateiTyp, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzer As String, ByVal SHKConnect_Passwort As String, ByVal Dateiname As String, ByVal buf() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' buf has no attribute here. The encoding comes from the synchronous method's
            ' metadata, which BeginInvoke finds through the operation name, so buf still goes out
            ' as base64.
            Return Me.BeginInvoke("EvrovanService_Upload", New Object() {Zertifikat, Version, Evrovan_KdNr, FirmenNr, DateiTyp, SHKConnect_KdNr, SHKConnect_Benutzer, SHKConnect_Passwort, Dateiname, buf}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEvrovanService_Upload(ByVal asyncResult As System.IAsyncResult) As ResponseStruct
            ' Single-slot result, as in EvrovanService_Upload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResponseStruct)
        End Function
        
        ''' <summary>
        ''' Returns True only when the host is the name localhost, compared without regard to case,
        ''' and the port is 1024 or higher. Nothing returns False at once. Other strings are parsed
        ''' with System.Uri, which throws UriFormatException for text that is not an absolute URI.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL with no explicit port gets the scheme's default port, 80 for http, so
            ' localhost on the default port returns False, while localhost on port 8080 returns
            ' True. Only the literal host name matches; a loopback IP address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AllgemeineAuskunftStruct
        
        ''' <summary>
        ''' Status of the call, filled by XmlSerializer from the Response element of the reply.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' One entry per item element in the reply; see the Item property for how the array is
        ''' written.
        ''' </summary>
        Private itemField() As AllgemeineAuskunftItemStruct
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As AllgemeineAuskunftItemStruct()
            Get
                ' IsNullable False on the item attribute means Nothing entries in the array are
                ' skipped when it is serialized, rather than written as nil elements.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ResponseStruct
        
        ''' <summary>
        ''' An Integer, so if the reply has no SessionID element, this stays 0.
        ''' </summary>
        Private sessionIDField As Integer
        
        ''' <summary>
        ''' Code and Meldung are strings and stay Nothing when their elements are absent.
        ''' </summary>
        Private codeField As String
        
        Private meldungField As String
        
        '''<remarks/>
        Public Property SessionID() As Integer
            Get
                Return Me.sessionIDField
            End Get
            Set
                Me.sessionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DateiStruct
        
        ''' <summary>
        ''' For EvrovanService_Download this member is the only place success or failure is
        ''' reported, since that call returns no rc.
        ''' </summary>
        Private responseField As ResponseStruct
        
        Private dateinameField As String
        
        ''' <summary>
        ''' An Integer, so it can hold at most 2,147,483,647, while IndividuelleAuskunftItemStruct
        ''' uses Long for its own Groesse.
        ''' </summary>
        Private groesseField As Integer
        
        ''' <summary>
        ''' The base64Binary attribute on the buf property makes XmlSerializer decode the element's
        ''' base64 text into these bytes, and encode them the same way on output.
        ''' </summary>
        Private bufField() As Byte
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Dateiname() As String
            Get
                Return Me.dateinameField
            End Get
            Set
                Me.dateinameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Groesse() As Integer
            Get
                Return Me.groesseField
            End Get
            Set
                Me.groesseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property buf() As Byte()
            Get
                Return Me.bufField
            End Get
            Set
                Me.bufField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class IndividuelleAuskunftItemStruct
        
        Private dateinameField As String
        
        Private beschreibungField As String
        
        ''' <summary>
        ''' Date is a value type, so an entry without a Datum element keeps the default Date value,
        ''' Date.MinValue.
        ''' </summary>
        Private datumField As Date
        
        ''' <summary>
        ''' A Long, unlike the Integer Groesse in DateiStruct.
        ''' </summary>
        Private groesseField As Long
        
        ''' <summary>
        ''' URL, together with Authentifizierung, Benutzer, Passwort and Cookie, has the same types
        ''' as the matching parameters of EvrovanService_Download, so an entry's values can be
        ''' passed to that call directly.
        ''' </summary>
        Private uRLField As String
        
        ''' <summary>
        ''' An Integer, the same type as the Authentifizierung parameter of EvrovanService_Download.
        ''' </summary>
        Private authentifizierungField As Integer
        
        Private benutzerField As String
        
        Private passwortField As String
        
        Private aenderungsInfoField As String
        
        Private cookieField As String
        
        Private kundennummerField As String
        
        Private lieferantennummerField As String
        
        Private anfrageartField As String
        
        Private anfrageNrField As String
        
        Private kundenauftragstextField As String
        
        Private vorgangsnummerField As String
        
        ''' <summary>
        ''' Lieferdatum and Vorgangsdatum are strings, not Date, so they are kept exactly as the
        ''' reply's text with no date parsing.
        ''' </summary>
        Private lieferdatumField As String
        
        Private waehrungskennzeichenField As String
        
        Private sachbearbeiterField As String
        
        Private vorgangsdatumField As String
        
        '''<remarks/>
        Public Property Dateiname() As String
            Get
                Return Me.dateinameField
            End Get
            Set
                Me.dateinameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Groesse() As Long
            Get
                Return Me.groesseField
            End Get
            Set
                Me.groesseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Authentifizierung() As Integer
            Get
                Return Me.authentifizierungField
            End Get
            Set
                Me.authentifizierungField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Benutzer() As String
            Get
                Return Me.benutzerField
            End Get
            Set
                Me.benutzerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passwort() As String
            Get
                Return Me.passwortField
            End Get
            Set
                Me.passwortField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AenderungsInfo() As String
            Get
                Return Me.aenderungsInfoField
            End Get
            Set
                Me.aenderungsInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cookie() As String
            Get
                Return Me.cookieField
            End Get
            Set
                Me.cookieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Kundennummer() As String
            Get
                Return Me.kundennummerField
            End Get
            Set
                Me.kundennummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Lieferantennummer() As String
            Get
                Return Me.lieferantennummerField
            End Get
            Set
                Me.lieferantennummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Anfrageart() As String
            Get
                Return Me.anfrageartField
            End Get
            Set
                Me.anfrageartField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnfrageNr() As String
            Get
                Return Me.anfrageNrField
            End Get
            Set
                Me.anfrageNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Kundenauftragstext() As String
            Get
                Return Me.kundenauftragstextField
            End Get
            Set
                Me.kundenauftragstextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Vorgangsnummer() As String
            Get
                Return Me.vorgangsnummerField
            End Get
            Set
                Me.vorgangsnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Lieferdatum() As String
            Get
                Return Me.lieferdatumField
            End Get
            Set
                Me.lieferdatumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Waehrungskennzeichen() As String
            Get
                Return Me.waehrungskennzeichenField
            End Get
            Set
                Me.waehrungskennzeichenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sachbearbeiter() As String
            Get
                Return Me.sachbearbeiterField
            End Get
            Set
                Me.sachbearbeiterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Vorgangsdatum() As String
            Get
                Return Me.vorgangsdatumField
            End Get
            Set
                Me.vorgangsdatumField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class IndividuelleAuskunftStruct
        
        ''' <summary>
        ''' Listing result for EvrovanService_DateiListe, with a status in Response.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' Entries of the reply. As in AllgemeineAuskunftStruct, Nothing entries are skipped when
        ''' the array is serialized.
        ''' </summary>
        Private itemField() As IndividuelleAuskunftItemStruct
        
        '''<remarks/>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As IndividuelleAuskunftItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AllgemeineAuskunftItemStruct
        
        ''' <summary>
        ''' UnternehmensID is an Integer and Warenkorb below is a Boolean, so when their elements
        ''' are missing from the reply they default to 0 and False.
        ''' </summary>
        Private unternehmensIDField As Integer
        
        Private nameField As String
        
        Private strasseField As String
        
        Private pLZField As String
        
        Private ortField As String
        
        Private landField As String
        
        ''' <summary>
        ''' A Boolean read from the reply's Warenkorb element; it is unrelated to the XmlNode
        ''' Warenkorb parameters of the Service methods, which carry XML content.
        ''' </summary>
        Private warenkorbField As Boolean
        
        '''<remarks/>
        Public Property UnternehmensID() As Integer
            Get
                Return Me.unternehmensIDField
            End Get
            Set
                Me.unternehmensIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Strasse() As String
            Get
                Return Me.strasseField
            End Get
            Set
                Me.strasseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PLZ() As String
            Get
                Return Me.pLZField
            End Get
            Set
                Me.pLZField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Ort() As String
            Get
                Return Me.ortField
            End Get
            Set
                Me.ortField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Land() As String
            Get
                Return Me.landField
            End Get
            Set
                Me.landField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Warenkorb() As Boolean
            Get
                Return Me.warenkorbField
            End Get
            Set
                Me.warenkorbField = value
            End Set
        End Property
    End Class
End Namespace
