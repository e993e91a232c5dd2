' A SOAP client over HTTP that calls five operations of a remote web service and maps each XML
' reply onto the plain data classes that follow it. The class Stundenbericht inherits
' SoapHttpClientProtocol. Each operation has a blocking method that passes its name and an
' argument array to Invoke, plus a Begin/End pair that does the same through BeginInvoke and
' EndInvoke. The constructor and the shadowed Url and UseDefaultCredentials properties share one
' flag. That flag records whether the credential setting came from the caller or was set
' automatically for a local-host endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Stundenbericht
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StundenberichtSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Stundenbericht
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This is true once a caller assigns UseDefaultCredentials, or when the constructor's URL
        ''' is not local. It is false only while the credential setting still comes from the
        ''' constructor's local-host rule, which is the one case where the Url setter may turn
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than setting the base
            ' property directly.
            Me.Url = "http://localhost:8080/SHKConnect/Stundenbericht.asmx"
            ' The default endpoint's host is the local host on a port of 1024 or above, so
            ' IsLocalFileSystemWebService returns true and this branch is taken.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets the flag to true, so the next line must
                ' come after it to mark the value as automatic rather than chosen by the caller.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote default URL the flag starts as true, so later Url changes never
                ' alter the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base member only when the object is reached through this type. Code
        ''' holding a SoapHttpClientProtocol reference sets the base Url directly and skips this
        ''' credential logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Here is an example. The current URL is local, the credentials were set
                ' automatically, and the new URL names another host, so default credentials are
                ' switched off before the switch. If the new URL is also local, they stay on. A
                ' malformed new value makes the Uri constructor throw before MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly so that the flag stays false and does
                    ' not count as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the setting as explicit, even one that repeats the current
                ' value, and from then on the Url setter leaves credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped document-literal style sends the parameters as child elements of one request
        ''' element named after the operation, under the given SOAP action and namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStundenberichtsListe_Test", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStundenberichtsListe_Test() As StundenberichtListeStruct
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name. New Object(-1) {} is an empty array, so no parameters are
            ' sent. The return value arrives as element 0.
            Dim results() As Object = Me.Invoke("GetStundenberichtsListe_Test", New Object(-1) {})
            Return CType(results(0),StundenberichtListeStruct)
        End Function
        
        ''' <summary>
        ''' Callers pass the returned IAsyncResult to EndGetStundenberichtsListe_Test. The
        ''' asyncState value comes back through its AsyncState property.
        ''' </summary>
        Public Function BeginGetStundenberichtsListe_Test(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStundenberichtsListe_Test", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the call started by the matching Begin method has finished, then
        ''' yields the same result array as Invoke.
        ''' </summary>
        Public Function EndGetStundenberichtsListe_Test(ByVal asyncResult As System.IAsyncResult) As StundenberichtListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StundenberichtListeStruct)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStundenberichtsListe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStundenberichtsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal Status As Integer) As StundenberichtListeStruct
            ' The array order must match the parameter order of this method, because Invoke maps
            ' the values to the declared parameters by position.
            Dim results() As Object = Me.Invoke("GetStundenberichtsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, Status})
            Return CType(results(0),StundenberichtListeStruct)
        End Function
        
        Public Function BeginGetStundenberichtsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal Status As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The arguments are packed in the same order as in GetStundenberichtsListe, so the
            ' Begin and blocking forms send identical requests.
            Return Me.BeginInvoke("GetStundenberichtsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, Status}, callback, asyncState)
        End Function
        
        Public Function EndGetStundenberichtsListe(ByVal asyncResult As System.IAsyncResult) As StundenberichtListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StundenberichtListeStruct)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPDFFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPDFFile(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String) As DateiStruct
            ' The reply is a DateiStruct whose bytes arrive base64-encoded and are decoded into
            ' buf.
            Dim results() As Object = Me.Invoke("GetPDFFile", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID})
            Return CType(results(0),DateiStruct)
        End Function
        
        Public Function BeginGetPDFFile(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPDFFile", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID}, callback, asyncState)
        End Function
        
        Public Function EndGetPDFFile(ByVal asyncResult As System.IAsyncResult) As DateiStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DateiStruct)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXML(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String) As StundenberichtStruct
            ' The reply is a StundenberichtStruct, which carries an XML node rather than a file's
            ' bytes.
            Dim results() As Object = Me.Invoke("GetXML", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID})
            Return CType(results(0),StundenberichtStruct)
        End Function
        
        Public Function BeginGetXML(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetXML", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID}, callback, asyncState)
        End Function
        
        Public Function EndGetXML(ByVal asyncResult As System.IAsyncResult) As StundenberichtStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StundenberichtStruct)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Set_eMailStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Set_eMailStatus(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal NeuerStatus As Integer, ByRef FehlerMeldung As String) As Integer
            ' FehlerMeldung is ByRef, so it is sent in the request and the service's value comes
            ' back as results(1). That value overwrites the caller's variable, while results(0) is
            ' the integer return value.
            Dim results() As Object = Me.Invoke("Set_eMailStatus", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID, NeuerStatus, FehlerMeldung})
            FehlerMeldung = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginSet_eMailStatus(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal NeuerStatus As Integer, ByVal FehlerMeldung As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Here FehlerMeldung is ByVal. The value the service sends back can only be read
            ' through the ByRef parameter of EndSet_eMailStatus.
            Return Me.BeginInvoke("Set_eMailStatus", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, eMailID, NeuerStatus, FehlerMeldung}, callback, asyncState)
        End Function
        
        Public Function EndSet_eMailStatus(ByVal asyncResult As System.IAsyncResult, ByRef FehlerMeldung As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Result element 1 mirrors the blocking method, so both forms fill FehlerMeldung the
            ' same way.
            FehlerMeldung = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' This returns true only for a host named localhost, compared without regard to case, on a
        ''' port of 1024 or above. For example, localhost on port 8080 gives true. An http URL
        ''' without a port uses 80 and gives false, and any other host name gives false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing URL is treated as not local instead of reaching the Uri constructor.
                Return false
            End If
            ' The Uri constructor throws on relative or malformed strings, and nothing here
            ' catches that.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225")>  _
    Partial Public Class StundenberichtListeStruct
        
        ''' <summary>
        ''' This is the result of a list query: a status block and the array of entries.
        ''' </summary>
        Private responseField As ResponseStruct
        
        Private itemField() As StundenberichtItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item is written as one wrapper element with a child per entry. Setting IsNullable to
        ''' false means no nil marker is written for entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As StundenberichtItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225")>  _
    Partial Public Class ResponseStruct
        
        ''' <summary>
        ''' This pair of code and message is embedded in every reply class below as its Response
        ''' property.
        ''' </summary>
        Private codeField As Integer
        
        Private meldungField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225")>  _
    Partial Public Class StundenberichtStruct
        
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' An XmlNode keeps the returned fragment as raw XML, which callers must walk themselves
        ''' because no typed mapping is applied.
        ''' </summary>
        Private xmlField As System.Xml.XmlNode
        
        Private dateinameField As String
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        Public Property xml() As System.Xml.XmlNode
            Get
                Return Me.xmlField
            End Get
            Set
                Me.xmlField = value
            End Set
        End Property
        
        Public Property Dateiname() As String
            Get
                Return Me.dateinameField
            End Get
            Set
                Me.dateinameField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225")>  _
    Partial Public Class DateiStruct
        
        Private responseField As ResponseStruct
        
        Private dateinameField As String
        
        ''' <summary>
        ''' Nothing here ties Groesse to the length of buf. The two are filled independently from
        ''' the reply.
        ''' </summary>
        Private groesseField As Integer
        
        Private bufField() As Byte
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        Public Property Dateiname() As String
            Get
                Return Me.dateinameField
            End Get
            Set
                Me.dateinameField = value
            End Set
        End Property
        
        Public Property Groesse() As Integer
            Get
                Return Me.groesseField
            End Get
            Set
                Me.groesseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The base64Binary data type makes the serializer encode the bytes as base64 text in the
        ''' XML and decode them back into this array.
        ''' </summary>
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
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225")>  _
    Partial Public Class StundenberichtItemStruct
        
        ''' <summary>
        ''' This has the same name and type as the eMailID parameter taken by GetPDFFile, GetXML and
        ''' Set_eMailStatus.
        ''' </summary>
        Private eMailIDField As String
        
        ''' <summary>
        ''' Date is a value type, so unlike the string fields of this class it can never be Nothing.
        ''' </summary>
        Private datumField As Date
        
        Private vonField As String
        
        ''' <summary>
        ''' This is an Integer, as are the Status filter of GetStundenberichtsListe and the
        ''' NeuerStatus argument of Set_eMailStatus.
        ''' </summary>
        Private statusField As Integer
        
        Private xML_DateinameField As String
        
        Private pDF_DateinameField As String
        
        ''' <summary>
        ''' Like Groesse in DateiStruct, this is a separate integer that nothing in this class
        ''' checks against any actual file.
        ''' </summary>
        Private pDF_GroesseField As Integer
        
        Public Property eMailID() As String
            Get
                Return Me.eMailIDField
            End Get
            Set
                Me.eMailIDField = value
            End Set
        End Property
        
        Public Property Datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
            End Set
        End Property
        
        Public Property Von() As String
            Get
                Return Me.vonField
            End Get
            Set
                Me.vonField = value
            End Set
        End Property
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property XML_Dateiname() As String
            Get
                Return Me.xML_DateinameField
            End Get
            Set
                Me.xML_DateinameField = value
            End Set
        End Property
        
        Public Property PDF_Dateiname() As String
            Get
                Return Me.pDF_DateinameField
            End Get
            Set
                Me.pDF_DateinameField = value
            End Set
        End Property
        
        Public Property PDF_Groesse() As Integer
            Get
                Return Me.pDF_GroesseField
            End Get
            Set
                Me.pDF_GroesseField = value
            End Set
        End Property
    End Class
    
End Namespace
