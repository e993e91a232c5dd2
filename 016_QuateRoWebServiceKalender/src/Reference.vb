' SOAP client proxies for two web services on one host: KalenderApi lists and creates calendar
' entries, and MapsApi resolves addresses to coordinates. Both classes inherit
' SoapHttpClientProtocol, which serializes the arguments into a document-style SOAP request, posts
' it to Url and deserializes the reply. Each operation comes as a blocking call plus a Begin/End
' pair, and an End call must receive the IAsyncResult from its own Begin call. Every operation
' attaches the header held in the member named EvrovanHeader and returns the service's answer as
' one string.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization


'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="KalenderApiSoap", [Namespace]:="http://calendar-host.example/")>  _
Partial Public Class KalenderApi
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' The endpoint is read from application settings, so it can differ per deployment without
        ' recompiling, and callers may still overwrite Url after construction.
        Me.Url = Global.QuateRo.WebService.Kalender.My.MySettings.Default.Evrovan_Kalender_KalenderApi
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("EvrovanHeader")>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calendar-host.example/KalenderList", RequestNamespace:="http://calendar-host.example/", ResponseNamespace:="http://calendar-host.example/")>  _
    Public Function KalenderList(ByVal Evrovan_Uid As String) As String
        ' Invoke looks up this method's SOAP metadata by the name passed in, so the string must
        ' match the method name and the array must follow its parameter order; a SOAP fault from
        ' the service surfaces as a SoapException.
        Dim results() As Object = Me.Invoke("KalenderList", New Object() {Evrovan_Uid})
        ' Element 0 holds the return value; later elements would carry ByRef parameters, and this
        ' operation has none.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginKalenderList(ByVal Evrovan_Uid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once; the callback runs when the reply arrives, and asyncState comes back
        ' through the IAsyncResult.
        Return Me.BeginInvoke("KalenderList", New Object() {Evrovan_Uid}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndKalenderList(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke blocks until the call completes and rethrows any error from the request, so
        ' failures appear here rather than in Begin.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("EvrovanHeader")>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calendar-host.example/KalenderCreate", RequestNamespace:="http://calendar-host.example/", ResponseNamespace:="http://calendar-host.example/")>  _
    Public Function KalenderCreate(ByVal Evrovan_Uid As String, ByVal MasterId As Integer, ByVal Startdatum As Date, ByVal Enddatum As Date) As String
        ' MasterId and both dates go out as typed XML values; nothing here checks that Enddatum is
        ' later than Startdatum.
        Dim results() As Object = Me.Invoke("KalenderCreate", New Object() {Evrovan_Uid, MasterId, Startdatum, Enddatum})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginKalenderCreate(ByVal Evrovan_Uid As String, ByVal MasterId As Integer, ByVal Startdatum As Date, ByVal Enddatum As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Argument order must match the synchronous KalenderCreate, because both map onto the same
        ' method metadata.
        Return Me.BeginInvoke("KalenderCreate", New Object() {Evrovan_Uid, MasterId, Startdatum, Enddatum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndKalenderCreate(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same single-string result as the blocking KalenderCreate.
        Return CType(results(0),String)
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="MapsApiSoap", [Namespace]:="http://calendar-host.example/")>  _
Partial Public Class MapsApi
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' A separate setting from the one KalenderApi uses, so the two services may live at
        ' different endpoints.
        Me.Url = Global.QuateRo.WebService.Kalender.My.MySettings.Default.Evrovan_Kalender_MapsApi
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("EvrovanHeader")>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calendar-host.example/GetLatLng", RequestNamespace:="http://calendar-host.example/", ResponseNamespace:="http://calendar-host.example/")>  _
    Public Function GetLatLng(ByVal Evrovan_Uid As String, ByVal Straße As String, ByVal PLZ As String, ByVal Ort As String) As String
        ' Street, postal code and place travel as three separate strings; empty or Nothing values
        ' are passed to the service unchanged.
        Dim results() As Object = Me.Invoke("GetLatLng", New Object() {Evrovan_Uid, Straße, PLZ, Ort})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetLatLng(ByVal Evrovan_Uid As String, ByVal Straße As String, ByVal PLZ As String, ByVal Ort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLatLng", New Object() {Evrovan_Uid, Straße, PLZ, Ort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetLatLng(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("EvrovanHeader")>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calendar-host.example/GetLatLngs", RequestNamespace:="http://calendar-host.example/", ResponseNamespace:="http://calendar-host.example/")>  _
    Public Function GetLatLngs(ByVal Evrovan_Uid As String, ByVal Orte As XmlNode) As String
        ' Orte is written as literal XML inside the request body, so its element structure must
        ' match what the service expects for a batch lookup.
        Dim results() As Object = Me.Invoke("GetLatLngs", New Object() {Evrovan_Uid, Orte})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetLatLngs(ByVal Evrovan_Uid As String, ByVal Orte As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLatLngs", New Object() {Evrovan_Uid, Orte}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetLatLngs(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Like the single lookup, the batch result comes back as one string for the caller to
        ' parse.
        Return CType(results(0),String)
    End Function
End Class
