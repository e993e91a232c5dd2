' Provides a SOAP client proxy for an SMS web service, together with the XML-serializable result
' types its calls return. Each remote operation is offered as a blocking method, which calls
' Invoke and casts the first returned element, and as a Begin/End pair, which starts the call with
' BeginInvoke and later collects and casts the same result through EndInvoke. Each operation sends
' Cert, Username and Password as its first three arguments. The client records whether
' UseDefaultCredentials was chosen by the caller, so that moving Url away from a localhost
' endpoint clears only default credentials the constructor turned on itself. All result types
' share ReturnCode and ReturnMessage through BaseResult.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace de.quatero.smsdienst
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMS_ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class SMS_Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' False only when the constructor enabled default credentials for a local URL. The
        ''' UseDefaultCredentials setter, or the constructor for a non-local URL, sets it to True.
        ''' The Url setter reads it to decide whether it may clear those credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment runs through the shadowing Url setter below. The default endpoint
            ' has no explicit port, so it gets the scheme default of 443; that is below 1024, so
            ' the local check is false and the Else branch runs.
            Me.Url = "https://sms-service.example/SMS_Service.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The assignment just above went through the shadowing UseDefaultCredentials
                ' setter, which set the flag to True. Resetting it here records that the
                ' constructor made this choice, not the caller; without this line the Url setter
                ' would never clear it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the constructor (not
                ' the caller) enabled default credentials, and the new URL is not local. For
                ' example, moving from a localhost URL on port 8080 to a remote URL on port 443
                ' clears them. Writing through MyBase leaves the flag False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' This must come after the check, because the check reads the old URL from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even one that keeps the current value, marks the setting as the
                ' caller's choice, so the Url setter will no longer change it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SMS_Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Login(ByVal Cert As String, ByVal Username As String, ByVal Password As String) As LoginResult
            ' Invoke finds the SOAP metadata for the method with this name, so the string must
            ' match the method name. It sends the array as the wrapped request elements in this
            ' order and returns the response's return value as results(0).
            Dim results() As Object = Me.Invoke("SMS_Login", New Object() {Cert, Username, Password})
            Return CType(results(0),LoginResult)
        End Function
        
        '''<remarks/>
        Public Function BeginSMS_Login(ByVal Cert As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The callback runs when the call completes, and EndSMS_Login must
            ' then be called with the returned IAsyncResult to obtain the result.
            Return Me.BeginInvoke("SMS_Login", New Object() {Cert, Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMS_Login(ByVal asyncResult As System.IAsyncResult) As LoginResult
            ' EndInvoke waits if the call has not finished yet. It rethrows any SOAP fault or
            ' transport error raised by the call, so errors surface here rather than in
            ' BeginSMS_Login.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LoginResult)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SMS_Send", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_Send(ByVal Cert As String, ByVal Username As String, ByVal Password As String, ByVal TelefonNr As String, ByVal SenderNr As String, ByVal Nachricht As String) As SendResult
            ' The six values must stay in the order of the parameter list, because that order
            ' determines the request elements the server receives.
            Dim results() As Object = Me.Invoke("SMS_Send", New Object() {Cert, Username, Password, TelefonNr, SenderNr, Nachricht})
            Return CType(results(0),SendResult)
        End Function
        
        '''<remarks/>
        Public Function BeginSMS_Send(ByVal Cert As String, ByVal Username As String, ByVal Password As String, ByVal TelefonNr As String, ByVal SenderNr As String, ByVal Nachricht As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_Send", New Object() {Cert, Username, Password, TelefonNr, SenderNr, Nachricht}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMS_Send(ByVal asyncResult As System.IAsyncResult) As SendResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SendResult)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SMS_VerbindungsLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_VerbindungsLog(ByVal Cert As String, ByVal Username As String, ByVal Password As String) As VerbindungsLogResult
            ' The server's reply is cast to VerbindungsLogResult, whose array of entries may be
            ' Nothing.
            Dim results() As Object = Me.Invoke("SMS_VerbindungsLog", New Object() {Cert, Username, Password})
            Return CType(results(0),VerbindungsLogResult)
        End Function
        
        '''<remarks/>
        Public Function BeginSMS_VerbindungsLog(ByVal Cert As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_VerbindungsLog", New Object() {Cert, Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMS_VerbindungsLog(ByVal asyncResult As System.IAsyncResult) As VerbindungsLogResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VerbindungsLogResult)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SMS_SendUmstellungsAntrag", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMS_SendUmstellungsAntrag(ByVal Cert As String, ByVal Username As String, ByVal Password As String) As BaseResult
            ' This call returns only the shared BaseResult fields, with no operation-specific
            ' data.
            Dim results() As Object = Me.Invoke("SMS_SendUmstellungsAntrag", New Object() {Cert, Username, Password})
            Return CType(results(0),BaseResult)
        End Function
        
        '''<remarks/>
        Public Function BeginSMS_SendUmstellungsAntrag(ByVal Cert As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMS_SendUmstellungsAntrag", New Object() {Cert, Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMS_SendUmstellungsAntrag(ByVal asyncResult As System.IAsyncResult) As BaseResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),BaseResult)
        End Function
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class LoginResult
        Inherits BaseResult
        
        ''' <summary>
        ''' UserID is filled from the login response and is 0 when the element is absent.
        ''' </summary>
        Private userIDField As Integer
        
        '''<remarks/>
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LoginResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SendResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VerbindungsLogResult))>  _
    Public Class BaseResult
        
        ''' <summary>
        ''' The three result types below inherit these two fields. The XmlInclude attributes on the
        ''' class let the serializer accept an xsi:type naming any of those three where a BaseResult
        ''' is expected.
        ''' </summary>
        Private returnCodeField As Integer
        
        Private returnMessageField As String
        
        '''<remarks/>
        Public Property ReturnCode() As Integer
            Get
                Return Me.returnCodeField
            End Get
            Set
                Me.returnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReturnMessage() As String
            Get
                Return Me.returnMessageField
            End Get
            Set
                Me.returnMessageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class VerbindungsLogEintrag
        
        ''' <summary>
        ''' Datum is mapped to XML dateTime and keeps Date's default value when the element is
        ''' missing.
        ''' </summary>
        Private datumField As Date
        
        Private telefonNrField As String
        
        Private nachrichtField As String
        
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
        Public Property TelefonNr() As String
            Get
                Return Me.telefonNrField
            End Get
            Set
                Me.telefonNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Nachricht() As String
            Get
                Return Me.nachrichtField
            End Get
            Set
                Me.nachrichtField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class VerbindungsLogResult
        Inherits BaseResult
        
        Private anzGesendetField As Integer
        
        Private anzGuthabenField As Integer
        
        ''' <summary>
        ''' This array stays Nothing unless the response contains the element, so check it before
        ''' iterating. The getter returns the same array object, not a copy.
        ''' </summary>
        Private verbindungsLogsField() As VerbindungsLogEintrag
        
        '''<remarks/>
        Public Property AnzGesendet() As Integer
            Get
                Return Me.anzGesendetField
            End Get
            Set
                Me.anzGesendetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnzGuthaben() As Integer
            Get
                Return Me.anzGuthabenField
            End Get
            Set
                Me.anzGuthabenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VerbindungsLogs() As VerbindungsLogEintrag()
            Get
                Return Me.verbindungsLogsField
            End Get
            Set
                Me.verbindungsLogsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class SendResult
        Inherits BaseResult
    End Class
End Namespace
