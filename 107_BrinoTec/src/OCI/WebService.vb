' Generated SOAP client for the OCI web service, sending document/literal wrapped calls to a fixed
' HTTP address on port 8080. Each operation has a blocking method built on Invoke and a Begin/End
' pair built on BeginInvoke and EndInvoke, and all of them take the first result as the return
' value. The shadowing Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag. Default Windows credentials switched on automatically
' for a localhost service are switched off again when the URL moves elsewhere, unless a caller set
' them explicitly.
Option Strict Off
Option Explicit On

Imports BrinoTec
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.OCI

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4016"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' False only while default credentials were turned on by the constructor's localhost rule
        ''' and not by a caller; the Url setter reads it to decide whether it may undo that choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            MyBase.New()
            ' Goes through the shadowing setter; the fixed address does not name localhost, so the
            ' check below takes the Else path and records the credential choice as explicit.
            Me.Url = "http://service.example:8080/OCI/WebService.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowing setter marks the flag True, so the next line must come after it to
                ' record that this choice was automatic.
                Me.UseDefaultCredentials = true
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
                ' Example: moving from a localhost URL on port 8080 to a non-localhost URL while
                ' the flag is False clears default credentials. It goes through MyBase so the flag
                ' stays False. If a caller had set UseDefaultCredentials, the flag is True and the
                ' setting is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                ' Any caller assignment, even False, marks the choice as explicit, so later Url
                ' changes leave it alone.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function HelloWorld() As String
            ' An empty argument array matches the parameterless operation; Invoke returns the
            ' response parts with the return value at index 0.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginHelloWorld(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HelloWorld", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndHelloWorld(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginHelloWorld on this proxy; EndInvoke blocks until
            ' that response arrives and unpacks it the same way Invoke does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetGCSessionSt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetGCSessionSt(ByVal SessionID As Integer) As String
            Dim results() As Object = Me.Invoke("GetGCSessionSt", New Object() {SessionID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetGCSessionSt(ByVal SessionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetGCSessionSt", New Object() {SessionID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetGCSessionSt(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetWarenkorb", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWarenkorb(ByVal SessionID As Integer) As System.Data.DataSet
            ' The response is deserialized into a DataSet, which OCI_GetWarenKorb reads and
            ' streams back to SQL Server.
            Dim results() As Object = Me.Invoke("GetWarenkorb", New Object() {SessionID})
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Function BeginGetWarenkorb(ByVal SessionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWarenkorb", New Object() {SessionID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetWarenkorb(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Counts a URL as local only when its host is localhost in any letter case and its port is
        ''' 1024 or higher. For example, host LOCALHOST on port 8080 is local, but localhost on the
        ''' default HTTP port 80 is not. Nothing or the String.Empty reference returns False before
        ''' any Uri is built.
        ''' </summary>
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
End Namespace
