' Wraps the SOAP proxy in a client that logs in as one customer and turns list-based calls into
' the array-based service operations. The constructor fills a single login record with version,
' certificate, customer group and number, builds the proxy for the chosen server and installs the
' certificate check, and every later call sends that same login. The Add methods copy a list into
' an array, call the service and write the identifiers it returns back into the caller's entries
' by position. Search, delete, buy and sell calls pass their input through and return the server's
' response, or a local success response when there is nothing to send.
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports BelleTra.WebService.SOAP

Public Class WebService
  Private Const Version As Double = 1.0
  Private Const Zertifikat_dorderel As String = "YOUR_SERVICE_CERTIFICATE"
  Enum ServerNrEnum
    EntwicklungBrösel = 1
    BetaLinux = 3
    ProduktivLinux = 5
    ProduktivLinuxSecure = 6
  End Enum
  Public Enum KundenGruppe
    LiBraS = 1
    Galrivik = 2
    Test = 999
  End Enum
  ''' <summary>
  ''' Selects the endpoint through Service_MakeSoapUrl; it must be set before GetSOAPClient runs, as
  ''' the constructor does.
  ''' </summary>
  Private Property m_ServerNr As ServerNrEnum
  Private m_soap As Item4bitWebservice
  ''' <summary>
  ''' One login record shared by every call of this instance; AddAngebot and AddGesuch also copy its
  ''' KdGruppe and KdNr into the returned entries.
  ''' </summary>
  Private m_Login As New LoginStruct()
  Public Sub New(ServerNr As ServerNrEnum, KdGruppe As KundenGruppe, KdNr As Integer)
    m_ServerNr = ServerNr
    m_Login.Version = Version
    m_Login.Zertifikat = Zertifikat_dorderel
    m_Login.KdGruppe = KdGruppe
    m_Login.KdNr = KdNr
    ' Must come after m_ServerNr is assigned, because GetSOAPClient reads it to build the URL.
    m_soap = GetSOAPClient()
    Dim ValidateServerCertificate = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
    ' ServicePointManager is process-wide, so this replaces the server certificate check for all
    ' HTTPS connections in the application, and the most recently constructed instance determines
    ' it.
    ServicePointManager.ServerCertificateValidationCallback = ValidateServerCertificate
  End Sub
  Private Function GetSOAPClient() As Item4bitWebservice
    Dim Client As New Item4bitWebservice()
    Dim Url As String = Service_MakeSoapUrl(m_ServerNr, UrlTyp.SOAP)
    ' A non-empty URL overrides the address the proxy was built with; otherwise the proxy keeps
    ' its own.
    If Url <> "" Then Client.Url = Url
    ' 30 × 60 × 1000 = 1,800,000, because the proxy's Timeout is given in milliseconds.
    Client.Timeout = 30 * 60 * 1000 ' 30 Minuten
    Return Client
  End Function
  Public Function AddArtikel(ByRef ArtikelListe As List(Of ArtikelStruct)) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    ' An empty list returns the local success response without contacting the server.
    If ArtikelListe.Count = 0 Then Return Response
    Dim al As Integer = ArtikelListe.Count - 1
    ' VB array bounds are upper indices, so a list of 3 gives al = 2 and an array of 3 elements,
    ' indices 0 to 2.
    Dim a As ArtikelStruct() = New ArtikelStruct(al) {}
    For i As Integer = 0 To al
      a(i) = ArtikelListe(i)
    Next
    Dim r As AddArtikelResponseStruct = m_soap.AddArtikel(m_Login, a)
    ' Relies on the response holding one item per submitted article in the same order; item i's
    ' GUID is written back to list entry i, which is how the caller learns the new identifiers.
    For i As Integer = 0 To al
      ArtikelListe(i).ArtikelGUID = r.item(i).ArtikelGUID
    Next
    Return Response
  End Function
  Public Function AddAngebot(ByRef AngebotsListe As List(Of AddAngebotsStruct)) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    If AngebotsListe.Count = 0 Then Return Response
    Dim al As Integer = AngebotsListe.Count - 1
    Dim a As AddAngebotsStruct() = New AddAngebotsStruct(al) {}
    For i As Integer = 0 To al
      a(i) = AngebotsListe(i)
    Next
    Dim r As AddAngebotResponseStruct = m_soap.AddAngebot(m_Login, a)
    For i As Integer = 0 To al
      AngebotsListe(i).Angebot.AngebotsGUID = r.item(i).AngebotsGUID
      ' Stamps each offer with this instance's customer group and number so the caller's entries
      ' match the login they were submitted under.
      AngebotsListe(i).Angebot.KdGruppe = m_Login.KdGruppe
      AngebotsListe(i).Angebot.KdNummer = m_Login.KdNr
    Next
    Return Response
  End Function
  Public Function AddGesuch(ByRef GesuchsListe As List(Of GesuchsStruct)) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    If GesuchsListe.Count = 0 Then Return Response
    Dim al As Integer = GesuchsListe.Count - 1
    Dim a As GesuchsStruct() = New GesuchsStruct(al) {}
    For i As Integer = 0 To al
      a(i) = GesuchsListe(i)
    Next
    Dim r As AddGesucheResponseStruct = m_soap.AddGesuch(m_Login, a)
    For i As Integer = 0 To al
      GesuchsListe(i).GesuchssGUID = r.item(i).GesuchssGUID
      GesuchsListe(i).KdGruppe = m_Login.KdGruppe
      GesuchsListe(i).KdNummer = m_Login.KdNr
    Next
    Return Response
  End Function
  Public Function AddAnbieter(Anbieter As AnbieterStruct) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    ' The locally built success response is replaced by the server's, so its Code and Meldung are
    ' what the caller sees.
    Response = m_soap.AddAnbieter(m_Login, Anbieter)
    Return Response
  End Function
  Public Function AngebotsSuche(SuchListe As List(Of AngebotsSuchItemStruct), Optional EigenListe As Boolean = False) As AngebotsSuchResponseStruct
    Dim Response As New AngebotsSuchResponseStruct()
    Response.Response = New ResponseStruct()
    Response.Response.Code = 0
    Response.Response.Meldung = "Alles OK"
    ' An empty list reaches the server only when EigenListe is true; then aul is -1 and New
    ' AngebotsSuchItemStruct(-1) {} yields a zero-length array, so the service still receives an
    ' array.
    If (EigenListe = False) AndAlso (SuchListe.Count = 0) Then Return Response
    Dim aul As Integer = SuchListe.Count - 1
    Dim sa As AngebotsSuchItemStruct() = New AngebotsSuchItemStruct(aul) {}
    For i As Integer = 0 To aul
      sa(i) = SuchListe(i)
    Next
    Response = m_soap.AngebotsSuche(m_Login, EigenListe, sa)
    Return Response
  End Function
  Public Function GesuchsSuche(SuchListe As List(Of GesuchsSuchItemStruct), Optional EigenListe As Boolean = False) As GesuchsSuchResponseStruct
    Dim Response As New GesuchsSuchResponseStruct()
    Response.Response = New ResponseStruct()
    Response.Response.Code = 0
    Response.Response.Meldung = "Alles OK"
    ' Same rule as AngebotsSuche: with EigenListe false an empty list returns the local success
    ' response.
    If (EigenListe = False) AndAlso (SuchListe.Count = 0) Then Return Response
    Dim aul As Integer = SuchListe.Count - 1
    Dim sa As GesuchsSuchItemStruct() = New GesuchsSuchItemStruct(aul) {}
    For i As Integer = 0 To aul
      sa(i) = SuchListe(i)
    Next
    Response = m_soap.GesuchsSuche(m_Login, EigenListe, sa)
    Return Response
  End Function

  Public Function EigeneAngebote() As AngebotsSuchResponseStruct
    Dim l As New List(Of AngebotsSuchItemStruct)
    ' An empty list with EigenListe true is the one combination that reaches the server with no
    ' search items.
    Return AngebotsSuche(l, True)
  End Function
  Public Function EigeneGesuche() As GesuchsSuchResponseStruct
    Dim l As New List(Of GesuchsSuchItemStruct)
    Return GesuchsSuche(l, True)
  End Function

  Public Function LoescheAngebot(LoeschListe As List(Of String)) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    ' The strings are passed unchanged; an empty list skips the server call.
    If LoeschListe.Count = 0 Then Return Response
    Dim al As Integer = LoeschListe.Count - 1
    Dim a As String() = New String(al) {}
    For i As Integer = 0 To al
      a(i) = LoeschListe(i)
    Next
    Response = m_soap.LoescheAngebot(m_Login, a)
    Return Response
  End Function
  Public Function LoescheGesuch(LoeschListe As List(Of String)) As ResponseStruct
    Dim Response As New ResponseStruct()
    Response.Code = 0
    Response.Meldung = "Alles OK"
    If LoeschListe.Count = 0 Then Return Response
    Dim al As Integer = LoeschListe.Count - 1
    Dim a As String() = New String(al) {}
    For i As Integer = 0 To al
      a(i) = LoeschListe(i)
    Next
    Response = m_soap.LoescheGesuch(m_Login, a)
    Return Response
  End Function
  Public Function Kaufe(AngebotsGUID As String, Menge As Double) As ResponseStruct
    ' CDec converts the Double amount to the Decimal the proxy takes, e.g. 2.5 becomes 2.5D; NaN
    ' or a value outside the Decimal range makes CDec throw OverflowException before any request
    ' is sent.
    Dim Response As ResponseStruct = m_soap.Kaufe(m_Login, AngebotsGUID, CDec(Menge))
    Return Response
  End Function
  Public Function Verkaufe(GesuchsGUID As String, Menge As Double) As ResponseStruct
    Dim Response As ResponseStruct = m_soap.Verkaufe(m_Login, GesuchsGUID, CDec(Menge))
    Return Response
  End Function
  Public Shared Function LoadFile(Dateiname As String) As Byte()
    Dim myData As System.IO.FileStream
    myData = New System.IO.FileStream(Dateiname, IO.FileMode.Open, IO.FileAccess.Read)
    ' CInt throws OverflowException for a file longer than Int32.MaxValue bytes.
    Dim Length As Int32 = CInt(myData.Length)
    ' Length - 1 is the upper bound, so a 1,024-byte file gets indices 0 to 1023 and an empty file
    ' a zero-length array.
    Dim buffer As Byte() = New Byte(Length - 1) {}
    Dim retval As Integer = myData.Read(buffer, 0, Length)
    Return buffer
  End Function
End Class
