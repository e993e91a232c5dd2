' Stand-in for the maker's web-service client library (stubs/QuateroWebserviceClient): the OAuftrag
' REST client with the calls 076_QuateroService makes. It sends JSON to the service whose address
' the local setting OAuftrag_Url (registry section Lokal) holds, with the login of Login as basic
' authentication on every later call.
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization.Json
Imports Quatero.Basis.Registry
Imports Quatero.WebserviceClient.OAuftrag.Models

Namespace OAuftrag

    Public Class OAuftragClient

        Private ReadOnly BaseUrl As String
        Private Auth As String

        Public Sub New()
            BaseUrl = RegistryStr.GetSetting(RegistrySection.Lokal, "OAuftrag_Url", "")
            If Not BaseUrl.EndsWith("/") Then BaseUrl &= "/"
        End Sub

        ''' <summary>The server number picks one of the maker's servers; here the setting stands for it.</summary>
        Public Sub New(ServerNr As Integer)
            Me.New()
        End Sub

        Public Function Login(User As AuthUser) As BaseResult
            Auth = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(User.UserName & ":" & User.Password))
            Return Senden(Of AuthUser, BaseResult)("POST", "login", User)
        End Function

        Public Function PostStammdaten(Element As StammElement, UploadComplete As Boolean) As BaseResult
            Return Senden(Of StammElement, BaseResult)("POST", "stammdaten?complete=" & UploadComplete.ToString.ToLower, Element)
        End Function

        Public Function GetDevices() As ArrayResult(Of Device)
            Return Senden(Of Device, ArrayResult(Of Device))("GET", "devices", Nothing)
        End Function

        Public Function PutDevicesReset(Device As Device) As BaseResult
            Return Senden(Of Device, BaseResult)("PUT", "devices/reset", Device)
        End Function

        Private Function Senden(Of TIn, TOut)(Methode As String, Pfad As String, Daten As TIn) As TOut
            Dim req = CType(WebRequest.Create(BaseUrl & Pfad), HttpWebRequest)
            req.Method = Methode
            req.ContentType = "application/json"
            If Auth IsNot Nothing Then req.Headers("Authorization") = Auth
            If Daten IsNot Nothing Then
                Using s = req.GetRequestStream()
                    Call New DataContractJsonSerializer(GetType(TIn)).WriteObject(s, Daten)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = CType(req.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                resp = CType(ex.Response, HttpWebResponse)
            End Try
            Using s = resp.GetResponseStream()
                Return CType(New DataContractJsonSerializer(GetType(TOut)).ReadObject(s), TOut)
            End Using
        End Function

    End Class

End Namespace
