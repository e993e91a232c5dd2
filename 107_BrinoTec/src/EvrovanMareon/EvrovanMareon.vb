' Turns a set of remote SOAP operations into ordinary method calls, built on
' SoapHttpClientProtocol. Each public operation packs its arguments into an Object array in
' parameter order and passes it to Invoke or BeginInvoke together with the operation's name
' string. It then unpacks the returned Object array by position into the return value and the
' ByRef arguments. The base class uses the name string to find the SoapDocumentMethod mapping, so
' the Begin variants reuse the attribute on the blocking method of the same name. The only shared
' state is the endpoint address and a flag that decides whether a change of address may switch
' default credentials off.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EvrovanMareon
    
    ''' <summary>
    ''' Client proxy for the EvrovanMareon SOAP binding. Every operation exists three times: a
    ''' blocking call, a Begin call and an End call. All three must agree on operation name,
    ''' argument order and result positions. Each call sends Zertifikat, MDEVersion, Evrovan_KdNr
    ''' and the three mareon_ values in the body, so no separate login step exists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EvrovanMareonSoap", [Namespace]:="http://tempuri1.org/")>  _
    Public Class EvrovanMareon
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by a caller. While it is False,
        ''' moving Url from a local address to a non-local one switches default credentials off.
        ''' Once it is True, changes to Url leave credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at a built-in endpoint and sets the credential flag from that address.
        ''' Any later assignment to Url goes through the shadowing setter below.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs the shadowing Url setter, not the base property directly.
            Me.Url = "http://localhost:8080/SHKConnect/EvrovanMareon.asmx"
            ' Example: the built-in address uses port 8080, which is at least 1024, and its host
            ' is localhost, so this branch is taken and default credentials are turned on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, whose setter sets the flag to True as
                ' a side effect.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address counts as an explicit choice, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This property uses Shadows, not Overrides, so these rules apply only when the proxy is
        ''' used through a variable typed as EvrovanMareon. Through a base-class reference, the base
        ''' property runs and the flag is neither read nor updated.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, the credentials
                ' were set automatically, and the new address is not local. Example: moving from
                ' localhost:8080 to a remote host with the flag False switches credentials off,
                ' while moving from localhost:8080 to localhost:9090 keeps them on. AndAlso stops
                ' early, so the new value is only parsed when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes through MyBase so the flag stays False. Assigning through
                    ' Me.UseDefaultCredentials would set the flag to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this line, so it compares the old
                ' address with the new one. If this assignment came first, the check would compare
                ' the new address with itself and could never fire.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment made through this property marks the choice as explicit, including the
        ''' one in the constructor, which resets the flag immediately afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, Url changes no longer alter credentials, whichever value was
                ' assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The action and namespaces in this attribute must match the server's binding. Literal
        ''' with Wrapped means the arguments travel as child elements of one element named after the
        ''' operation, in parameter order. The Begin and End methods carry no attribute of their
        ''' own.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetUnternehmensListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnternehmensListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String) As UnternehmensListeStruct
            ' Invoke looks this method up by the string "GetUnternehmensListe", so renaming the
            ' method without changing the string breaks the call. The serializer pairs array
            ' elements with parameters by position. Invoke throws SoapException when the server
            ' answers with a SOAP fault, and WebException on transport errors.
            Dim results() As Object = Me.Invoke("GetUnternehmensListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert})
            ' results(0) holds the return element. Under Option Strict Off, CType converts the
            ' Object at run time.
            Return CType(results(0),UnternehmensListeStruct)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the response arrives,
        ''' and asyncState is handed back through the IAsyncResult, which must later go to
        ''' EndGetUnternehmensListe.
        ''' </summary>
        Public Function BeginGetUnternehmensListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUnternehmensListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request started by BeginGetUnternehmensListe finishes, then reads
        ''' position 0 like the blocking call. Faults and transport errors surface here, not in the
        ''' Begin call.
        ''' </summary>
        Public Function EndGetUnternehmensListe(ByVal asyncResult As System.IAsyncResult) As UnternehmensListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UnternehmensListeStruct)
        End Function
        
        ''' <summary>
        ''' Same six arguments and the same unpacking as GetUnternehmensListe. Only the operation
        ''' name and the result type differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetAuftragsListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuftragsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String) As AuftragsListeStruct
            ' The array order must match the parameter list here and in BeginGetAuftragsListe,
            ' since each position maps to one element name.
            Dim results() As Object = Me.Invoke("GetAuftragsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert})
            Return CType(results(0),AuftragsListeStruct)
        End Function
        
        Public Function BeginGetAuftragsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same array as the blocking call, so the two can never send different requests.
            Return Me.BeginInvoke("GetAuftragsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert}, callback, asyncState)
        End Function
        
        Public Function EndGetAuftragsListe(ByVal asyncResult As System.IAsyncResult) As AuftragsListeStruct
            ' EndInvoke needs the IAsyncResult returned by BeginGetAuftragsListe.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuftragsListeStruct)
        End Function
        
        ''' <summary>
        ''' Third list operation with the shared six-argument request. Its result arrives at index
        ''' 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetRechnungsListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRechnungsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String) As RechnungsListeStruct
            Dim results() As Object = Me.Invoke("GetRechnungsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert})
            Return CType(results(0),RechnungsListeStruct)
        End Function
        
        Public Function BeginGetRechnungsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Like the other Begin methods, this one reuses the mapping of GetRechnungsListe
            ' through the name string.
            Return Me.BeginInvoke("GetRechnungsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert}, callback, asyncState)
        End Function
        
        Public Function EndGetRechnungsListe(ByVal asyncResult As System.IAsyncResult) As RechnungsListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is cast to RechnungsListeStruct exactly as in the blocking call.
            Return CType(results(0),RechnungsListeStruct)
        End Function
        
        ''' <summary>
        ''' First operation with arguments beyond the common six. HauptUnternehmensNr, PersonenNr
        ''' and SubUnternehmensNr follow them in this order here and in every later operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetAuftrag", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuftrag(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String) As AuftragsStruct
            ' AuftragsNr is the tenth element. A new parameter must be inserted at the matching
            ' position here, in BeginGetAuftrag's array and in the parameter list, or the values
            ' are sent under the wrong element names.
            Dim results() As Object = Me.Invoke("GetAuftrag", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr})
            Return CType(results(0),AuftragsStruct)
        End Function
        
        Public Function BeginGetAuftrag(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array mirrors GetAuftrag element by element. callback and asyncState are not
            ' part of the request.
            Return Me.BeginInvoke("GetAuftrag", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr}, callback, asyncState)
        End Function
        
        Public Function EndGetAuftrag(ByVal asyncResult As System.IAsyncResult) As AuftragsStruct
            ' Position 0 holds the AuftragsStruct, as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuftragsStruct)
        End Function
        
        ''' <summary>
        ''' Returns the same result type as GetAuftrag. The only change in the request is the tenth
        ''' argument, which is invoiceMareonId instead of AuftragsNr.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetRechnung", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String) As AuftragsStruct
            ' The name string "GetRechnung" selects this method's own attribute, so the request
            ' goes to a different operation even though the result type matches GetAuftrag.
            Dim results() As Object = Me.Invoke("GetRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId})
            Return CType(results(0),AuftragsStruct)
        End Function
        
        Public Function BeginGetRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors GetRechnung's array, with invoiceMareonId tenth.
            Return Me.BeginInvoke("GetRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId}, callback, asyncState)
        End Function
        
        Public Function EndGetRechnung(ByVal asyncResult As System.IAsyncResult) As AuftragsStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is read as AuftragsStruct, the same cast as in EndGetAuftrag.
            Return CType(results(0),AuftragsStruct)
        End Function
        
        ''' <summary>
        ''' First operation with ByRef arguments. Bruttobetrag, invoiceMareonId, rc and FehlerTxt
        ''' are sent with the caller's current values and then overwritten from the response. The
        ''' method never inspects rc, so the caller must check rc and FehlerTxt to learn the
        ''' outcome.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/SendeRechnung", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendeRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Warenkorb As System.Xml.XmlNode, ByRef Bruttobetrag As Double, ByRef invoiceMareonId As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' Warenkorb is an XmlNode, so its XML goes into the request as it stands rather than
            ' being mapped from a class.
            Dim results() As Object = Me.Invoke("SendeRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Warenkorb, Bruttobetrag, invoiceMareonId, rc, FehlerTxt})
            ' With no return value, the results array holds only the out values from index 0, in
            ' ByRef parameter order: 0 is Bruttobetrag, 1 is invoiceMareonId, 2 is rc, 3 is
            ' FehlerTxt. Reordering these ByRef parameters would shift every index.
            Bruttobetrag = CType(results(0),Double)
            ' The invoiceMareonId received here has the name and type of the String that
            ' GetRechnung, RechnungWeiterleiten, LoescheRechnung and GetAttachmentListe take, and
            ' that SendeAttachment takes as invoiceMareonID.
            invoiceMareonId = CType(results(1),String)
            ' If the response carries no value, CType(Nothing, Integer) gives 0, so a 0 alone does
            ' not show that rc was sent.
            rc = CType(results(2),Integer)
            FehlerTxt = CType(results(3),String)
        End Sub
        
        ''' <summary>
        ''' The Begin variant takes the ByRef values ByVal, since nothing can be written back before
        ''' the response exists. Their current values are still sent.
        ''' </summary>
        Public Function BeginSendeRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Warenkorb As System.Xml.XmlNode, ByVal Bruttobetrag As Double, ByVal invoiceMareonId As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendeRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Warenkorb, Bruttobetrag, invoiceMareonId, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes the four out values back through ByRef, using the same index mapping as
        ''' SendeRechnung.
        ''' </summary>
        Public Sub EndSendeRechnung(ByVal asyncResult As System.IAsyncResult, ByRef Bruttobetrag As Double, ByRef invoiceMareonId As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Bruttobetrag = CType(results(0),Double)
            invoiceMareonId = CType(results(1),String)
            rc = CType(results(2),Integer)
            FehlerTxt = CType(results(3),String)
        End Sub
        
        ''' <summary>
        ''' Follows the SendeRechnung pattern, but only rc and FehlerTxt come back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/RechnungWeiterleiten", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RechnungWeiterleiten(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' invoiceMareonId is passed ByVal here, so only rc and FehlerTxt travel both ways.
            Dim results() As Object = Me.Invoke("RechnungWeiterleiten", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt})
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' rc and FehlerTxt are ByVal inputs here. Their results only arrive through
        ''' EndRechnungWeiterleiten.
        ''' </summary>
        Public Function BeginRechnungWeiterleiten(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RechnungWeiterleiten", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' With no return value and two ByRef parameters, results has two elements, so results(0)
        ''' is rc and results(1) is FehlerTxt.
        ''' </summary>
        Public Sub EndRechnungWeiterleiten(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' Same shape and index mapping as RechnungWeiterleiten. The name string and the attribute
        ''' are what tell the two operations apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/LoescheRechnung", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LoescheRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' Index 0 is rc and index 1 is FehlerTxt, as in the other two-output operations.
            Dim results() As Object = Me.Invoke("LoescheRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt})
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        Public Function BeginLoescheRechnung(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same twelve values as the blocking call, in the same order.
            Return Me.BeginInvoke("LoescheRechnung", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The caller receives rc and FehlerTxt only here, after the asynchronous call completes.
        ''' </summary>
        Public Sub EndLoescheRechnung(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' Two extra strings, NeuerAuftragsStatus and StornierungsGrund, sit between AuftragsNr and
        ''' the ByRef pair. The proxy sends them as given, without checking them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/SetAuftragStatus", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetAuftragStatus(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String, ByVal NeuerAuftragsStatus As String, ByVal StornierungsGrund As String, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' Fourteen elements, the last two being the in/out pair whose returned values land at
            ' indices 0 and 1.
            Dim results() As Object = Me.Invoke("SetAuftragStatus", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr, NeuerAuftragsStatus, StornierungsGrund, rc, FehlerTxt})
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' rc and FehlerTxt are ByVal inputs here, matching the request of the blocking call.
        ''' </summary>
        Public Function BeginSetAuftragStatus(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String, ByVal NeuerAuftragsStatus As String, ByVal StornierungsGrund As String, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAuftragStatus", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr, NeuerAuftragsStatus, StornierungsGrund, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns rc and FehlerTxt from indices 0 and 1, as the blocking call does.
        ''' </summary>
        Public Sub EndSetAuftragStatus(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' Takes nothing beyond the nine shared arguments. The result is at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetFestpreisNamensListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFestpreisNamensListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String) As FestpreisNamenListeStruct
            Dim results() As Object = Me.Invoke("GetFestpreisNamensListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr})
            Return CType(results(0),FestpreisNamenListeStruct)
        End Function
        
        Public Function BeginGetFestpreisNamensListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same nine elements as the blocking call.
            Return Me.BeginInvoke("GetFestpreisNamensListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr}, callback, asyncState)
        End Function
        
        Public Function EndGetFestpreisNamensListe(ByVal asyncResult As System.IAsyncResult) As FestpreisNamenListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FestpreisNamenListeStruct)
        End Function
        
        ''' <summary>
        ''' Same request shape as GetFestpreisNamensListe, with a different operation name and
        ''' result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetFestpreisAbschlagsListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFestpreisAbschlagsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String) As FestpreisAbschlagsListeStruct
            Dim results() As Object = Me.Invoke("GetFestpreisAbschlagsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr})
            Return CType(results(0),FestpreisAbschlagsListeStruct)
        End Function
        
        Public Function BeginGetFestpreisAbschlagsListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same nine elements, in the same order.
            Return Me.BeginInvoke("GetFestpreisAbschlagsListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr}, callback, asyncState)
        End Function
        
        Public Function EndGetFestpreisAbschlagsListe(ByVal asyncResult As System.IAsyncResult) As FestpreisAbschlagsListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FestpreisAbschlagsListeStruct)
        End Function
        
        ''' <summary>
        ''' Festpreisabkommen is the one extra string. GetFestpreisListeAenderungsDatum takes the
        ''' same ten inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetFestpreisListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFestpreisListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Festpreisabkommen As String) As FestpreisListeStruct
            Dim results() As Object = Me.Invoke("GetFestpreisListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Festpreisabkommen})
            Return CType(results(0),FestpreisListeStruct)
        End Function
        
        Public Function BeginGetFestpreisListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Festpreisabkommen As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must match GetFestpreisListe, Festpreisabkommen included.
            Return Me.BeginInvoke("GetFestpreisListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Festpreisabkommen}, callback, asyncState)
        End Function
        
        Public Function EndGetFestpreisListe(ByVal asyncResult As System.IAsyncResult) As FestpreisListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),FestpreisListeStruct)
        End Function
        
        ''' <summary>
        ''' The only operation here with both a return value and ByRef arguments, which shifts the
        ''' out values one position along.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetFestpreisListeAenderungsDatum", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFestpreisListeAenderungsDatum(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Festpreisabkommen As String, ByRef Datum As Date, ByRef FehlerMeldung As String) As Integer
            ' Datum is a Date, a value type, so a value is always serialized into the request: the
            ' caller's current one, or the type's default if none was set.
            Dim results() As Object = Me.Invoke("GetFestpreisListeAenderungsDatum", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Festpreisabkommen, Datum, FehlerMeldung})
            ' results holds the returned Integer, then Datum, then FehlerMeldung, so Datum reads
            ' index 1 and FehlerMeldung index 2.
            Datum = CType(results(1),Date)
            FehlerMeldung = CType(results(2),String)
            ' The Integer is read last only because Return ends the function. Its position in
            ' results is still 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Datum and FehlerMeldung are taken ByVal here and sent as part of the request.
        ''' </summary>
        Public Function BeginGetFestpreisListeAenderungsDatum(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal Festpreisabkommen As String, ByVal Datum As Date, ByVal FehlerMeldung As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFestpreisListeAenderungsDatum", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, Festpreisabkommen, Datum, FehlerMeldung}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same index mapping as the blocking call: 0 is the returned Integer, 1 is Datum, 2 is
        ''' FehlerMeldung.
        ''' </summary>
        Public Function EndGetFestpreisListeAenderungsDatum(ByVal asyncResult As System.IAsyncResult, ByRef Datum As Date, ByRef FehlerMeldung As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Datum = CType(results(1),Date)
            FehlerMeldung = CType(results(2),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends both invoiceMareonId and AuftragsNr. The proxy passes whatever values the caller
        ''' supplies without choosing between them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetAttachmentListe", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttachmentListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByVal AuftragsNr As String) As AttachmentListeStruct
            Dim results() As Object = Me.Invoke("GetAttachmentListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, AuftragsNr})
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        Public Function BeginGetAttachmentListe(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, ByVal AuftragsNr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Eleven elements, with invoiceMareonId before AuftragsNr, the same order as the
            ' blocking call.
            Return Me.BeginInvoke("GetAttachmentListe", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, AuftragsNr}, callback, asyncState)
        End Function
        
        Public Function EndGetAttachmentListe(ByVal asyncResult As System.IAsyncResult) As AttachmentListeStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AttachmentListeStruct)
        End Function
        
        ''' <summary>
        ''' AttachmentId is an Integer here, unlike the String identifiers elsewhere.
        ''' SendeAttachment returns an Integer of the same name, and LoescheAttachment takes one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/GetAttachment", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AttachmentId As Integer) As DateiStruct
            Dim results() As Object = Me.Invoke("GetAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AttachmentId})
            Return CType(results(0),DateiStruct)
        End Function
        
        Public Function BeginGetAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AttachmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer AttachmentId sits tenth, as in the blocking call.
            Return Me.BeginInvoke("GetAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AttachmentId}, callback, asyncState)
        End Function
        
        Public Function EndGetAttachment(ByVal asyncResult As System.IAsyncResult) As DateiStruct
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DateiStruct)
        End Function
        
        ''' <summary>
        ''' The base64Binary data type makes the serializer encode buf as base64 text inside one
        ''' element, so every 3 bytes become 4 characters. For example, 3,000 bytes are sent as
        ''' 4,000 characters, all within one request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/SendeAttachment", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendeAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonID As String, ByVal Name As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buf() As Byte, ByRef AttachmentId As Integer, ByRef rc As Integer, ByRef FehlerTxt As String)
            ' results holds AttachmentId, rc and FehlerTxt at indices 0, 1 and 2.
            Dim results() As Object = Me.Invoke("SendeAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonID, Name, buf, AttachmentId, rc, FehlerTxt})
            AttachmentId = CType(results(0),Integer)
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
        End Sub
        
        ''' <summary>
        ''' buf carries no base64Binary attribute here. The encoding comes from the blocking
        ''' SendeAttachment, which the base class finds through the name string.
        ''' </summary>
        Public Function BeginSendeAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal invoiceMareonID As String, ByVal Name As String, ByVal buf() As Byte, ByVal AttachmentId As Integer, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendeAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonID, Name, buf, AttachmentId, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same mapping as SendeAttachment: 0 is AttachmentId, 1 is rc, 2 is FehlerTxt.
        ''' </summary>
        Public Sub EndSendeAttachment(ByVal asyncResult As System.IAsyncResult, ByRef AttachmentId As Integer, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            AttachmentId = CType(results(0),Integer)
            rc = CType(results(1),Integer)
            FehlerTxt = CType(results(2),String)
        End Sub
        
        ''' <summary>
        ''' Takes the Integer AttachmentID. rc and FehlerTxt come back at indices 0 and 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri1.org/LoescheAttachment", RequestNamespace:="http://tempuri1.org/", ResponseNamespace:="http://tempuri1.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LoescheAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AttachmentID As Integer, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.Invoke("LoescheAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AttachmentID, rc, FehlerTxt})
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        Public Function BeginLoescheAttachment(ByVal Zertifikat As String, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal mareon_name As String, ByVal mareon_pass As String, ByVal mareon_cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, ByVal SubUnternehmensNr As String, ByVal AttachmentID As Integer, ByVal rc As Integer, ByVal FehlerTxt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Twelve elements, matching LoescheAttachment.
            Return Me.BeginInvoke("LoescheAttachment", New Object() {Zertifikat, MDEVersion, Evrovan_KdNr, mareon_name, mareon_pass, mareon_cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AttachmentID, rc, FehlerTxt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes rc and FehlerTxt back from indices 0 and 1.
        ''' </summary>
        Public Sub EndLoescheAttachment(ByVal asyncResult As System.IAsyncResult, ByRef rc As Integer, ByRef FehlerTxt As String)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            rc = CType(results(0),Integer)
            FehlerTxt = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rule. It returns True only
        ''' when the host is localhost, compared without regard to case, and the port is 1024 or
        ''' above. Examples: localhost:8080 gives True, localhost without a port gives False, and
        ''' another host on 8080 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a string that is not an absolute
            ' URI. In the Url setter, that exception escapes before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A Uri with no explicit port reports the scheme's default, 80 for http and 443 for
            ' https, so both fail the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, counts as not local.
            Return false
        End Function
    End Class
    
End Namespace
