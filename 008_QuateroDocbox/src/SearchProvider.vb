' Opens searches of the docbox portal by building a query URL and passing it to Process.Start,
' which hands it to the system's default handler for URLs. The constructor copies the portal URL,
' archive folder ID and version from DocboxConfig, and every later call uses these copies. Each
' public Suche_ method turns its option into a query field. Suche_Wörter uses a free-text field;
' the others use the kw field with a keyword read from the passed document object. Each then
' appends an optional date range and passes the query to SearchByUrl, which puts GetBaseUrl in
' front. The shared Get...Optionen functions build ID/text lists for choosing these options.
Imports System.ComponentModel
Imports System.Web
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.Allgemein

''' <summary>
''' Search interface for Docbox Portal
''' </summary>
''' <remarks></remarks>
Public Class SearchProvider
    ''' <summary>
    ''' Path relative to the portal URL; the trailing ? lets GetBaseUrl append query fields
    ''' directly.
    ''' </summary>
    Private Const SEARCH_URL As String = "docbox/search/search.xhtml?"
    ''' <summary>
    ''' Query field names end in = so that the value can be appended straight after them.
    ''' </summary>
    Private Const SEARCH_FELD_FOLDERID As String = "sf="
    Private Const SEARCH_FELD_KW As String = "kw="
    Private Const SEARCH_FELD_ALLWORDS As String = "fta="
    Private Const SEARCH_FELD_ONEOFWORDS As String = "fto="
    Private Const SEARCH_FELD_NOTWORDS As String = "ftn="
    Private Const SEARCH_FELD_DATEPERIOD_CUSTOM As String = "drty=custom"
    Private Const SEARCH_FELD_DATEPERIOD_FROM As String = "drfr="
    Private Const SEARCH_FELD_DATEPERIOD_TO As String = "drto="

    ''' <summary>
    ''' Snapshot taken at construction; later changes to DocboxConfig do not reach an existing
    ''' instance.
    ''' </summary>
    Private _PortalUrl As String
    Private _ArchivOrdnerID As Integer
    Private _DocboxVersion As DocboxConfig.DocboxVersion

    Public Sub New()
        _PortalUrl = DocboxConfig.PortalUrl
        _ArchivOrdnerID = DocboxConfig.ArchivOrdnerID
        _DocboxVersion = DocboxConfig.Version
    End Sub

    ''' <summary>
    ''' Validates the portal URL copied in the constructor, not the current DocboxConfig value, and
    ''' returns what CheckPortalUrl answers.
    ''' </summary>
    Public Function CheckConfig() As Boolean
        If DocboxConfig.CheckPortalUrl(_PortalUrl) = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The values double as IDs in GetDokumentSuchwortOptionen, so an ID chosen from that list can
    ''' be cast back to this enum for Suche_Wörter.
    ''' </summary>
    Public Enum DokumentSuchwortOptionsTyp
        <Description("alle diese Wörter")> AlleDieseWörter
        <Description("eines dieser Wörter")> EinesDieserWörter
        <Description("keines dieser Wörter")> KeinesDieserWörter
    End Enum

    ''' <summary>
    ''' Each value selects which Keyword_ property of the document object becomes the kw search
    ''' term; the Suche_ methods map them one to one.
    ''' </summary>
    Public Enum DebitorSearchOption
        ProjektNr
        VorgangsNr
        KdNr
        KdNrBau
        DokumentTypNummer
    End Enum

    Public Enum KreditorSearchOption
        ProjektNr
        VorgangsNr
        BelegNr
        LiefNr
        RefKdNr
        RefKdNrBaustelle
        DokumentTypNummer
    End Enum

    Public Enum SchriftverkehrSearchOption
        ProjektNr
        VorgangsNr
        AdrNr
        DokumentTypNummer
        PersonalNr
    End Enum

    Public Enum ZeiterfassungSearchOption
        PersonalNr
    End Enum

#Region " Suche_Wörter "
    Public Function Suche_Wörter(ByVal SuchwortOption As DokumentSuchwortOptionsTyp, ByVal Suchwörter As String, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim Extension As String
        ' Case Else catches integers cast to the enum that match no member; without it, Extension
        ' would stay unassigned.
        Select Case SuchwortOption
            Case DokumentSuchwortOptionsTyp.AlleDieseWörter
                Extension = SEARCH_FELD_ALLWORDS
            Case DokumentSuchwortOptionsTyp.EinesDieserWörter
                Extension = SEARCH_FELD_ONEOFWORDS
            Case DokumentSuchwortOptionsTyp.KeinesDieserWörter
                Extension = SEARCH_FELD_NOTWORDS
            Case Else
                MsgBox("Ungültige Suchwortoption!", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung - Hinweis")
                Return False
        End Select

        ' The whole phrase is encoded as one value, e.g. "Rechnung Mai" gives fta=Rechnung+Mai.
        Extension &= HttpUtility.UrlEncode(Suchwörter)
        Extension &= GetArchivierungsDatumExtension(ArchivierungsDatum)

        Return SearchByUrl(Extension)
    End Function
#End Region

#Region " Suche_Debitor "
    ''' <summary>
    ''' The term is read from the Debitor property for the chosen option, so the caller must have
    ''' filled that object; no emptiness check happens before the search opens.
    ''' </summary>
    Public Function Suche_Debitor(ByVal Debitor As DocboxDebitor, ByVal SearchOption As DebitorSearchOption, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim KeyWord As String
        Select Case SearchOption
            Case DebitorSearchOption.ProjektNr
                KeyWord = Debitor.Keyword_ProjektNr
            Case DebitorSearchOption.VorgangsNr
                KeyWord = Debitor.Keyword_VorgangsNr
            Case DebitorSearchOption.KdNr
                KeyWord = Debitor.Keyword_KdNr
            Case DebitorSearchOption.KdNrBau
                KeyWord = Debitor.Keyword_KdNrBau
            Case DebitorSearchOption.DokumentTypNummer
                KeyWord = Debitor.Keyword_DokumentTypNummer
            Case Else
                MsgBox("Ungültige Suchoption!", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung - Hinweis")
                Return False
        End Select

        Return SearchKeyWord(KeyWord, ArchivierungsDatum)
    End Function
#End Region

#Region " Suche_Kreditor "
    ''' <summary>
    ''' Same pattern as Suche_Debitor, using the Kreditor keyword properties; an unknown option
    ''' shows a message and returns False without opening anything.
    ''' </summary>
    Public Function Suche_Kreditor(ByVal Kreditor As DocboxKreditor, ByVal SearchOption As KreditorSearchOption, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim KeyWord As String
        Select Case SearchOption
            Case KreditorSearchOption.ProjektNr
                KeyWord = Kreditor.Keyword_ProjektNr
            Case KreditorSearchOption.VorgangsNr
                KeyWord = Kreditor.Keyword_VorgangsNr
            Case KreditorSearchOption.BelegNr
                KeyWord = Kreditor.Keyword_BelegNr
            Case KreditorSearchOption.LiefNr
                KeyWord = Kreditor.Keyword_LiefNr
            Case KreditorSearchOption.RefKdNr
                KeyWord = Kreditor.Keyword_RefKdNr
            Case KreditorSearchOption.RefKdNrBaustelle
                KeyWord = Kreditor.Keyword_RefKdNrBaustelle
            Case KreditorSearchOption.DokumentTypNummer
                KeyWord = Kreditor.Keyword_DokumentTypNummer
            Case Else
                MsgBox("Ungültige Suchoption!", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung - Hinweis")
                Return False
        End Select

        Return SearchKeyWord(KeyWord, ArchivierungsDatum)
    End Function
#End Region

#Region " Suche_Schriftverkehr "
    ''' <summary>
    ''' AdrNr maps to Keyword_Adr and PersonalNr maps to Keyword_Personal; the other options match
    ''' properties of the same name.
    ''' </summary>
    Public Function Suche_Schriftverkehr(ByVal SchriftTyp As DocboxSchriftverkehrTyp, ByVal SearchOption As SchriftverkehrSearchOption, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim KeyWord As String
        Select Case SearchOption
            Case SchriftverkehrSearchOption.ProjektNr
                KeyWord = SchriftTyp.Keyword_ProjektNr
            Case SchriftverkehrSearchOption.VorgangsNr
                KeyWord = SchriftTyp.Keyword_VorgangsNr
            Case SchriftverkehrSearchOption.AdrNr
                KeyWord = SchriftTyp.Keyword_Adr
            Case SchriftverkehrSearchOption.DokumentTypNummer
                KeyWord = SchriftTyp.Keyword_DokumentTypNummer
            Case SchriftverkehrSearchOption.PersonalNr
                KeyWord = SchriftTyp.Keyword_Personal
            Case Else
                MsgBox("Ungültige Suchoption!", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung - Hinweis")
                Return False
        End Select

        Return SearchKeyWord(KeyWord, ArchivierungsDatum)
    End Function
#End Region

#Region " Suche_Zeiterfassung "
    ''' <summary>
    ''' PersonalNr is the only member, so any other cast value reaches Case Else.
    ''' </summary>
    Public Function Suche_Zeiterfassung(ByVal ZeiterfTyp As DocboxZeiterfassungTyp, ByVal SearchOption As ZeiterfassungSearchOption, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim KeyWord As String
        Select Case SearchOption
            Case ZeiterfassungSearchOption.PersonalNr
                KeyWord = ZeiterfTyp.Keyword_Personal
            Case Else
                MsgBox("Ungültige Suchoption!", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung - Hinweis")
                Return False
        End Select

        Return SearchKeyWord(KeyWord, ArchivierungsDatum)
    End Function
#End Region

#Region " Private Functions "
    ''' <summary>
    ''' Builds the date filter suffix. It starts with &amp; because it is always appended after a
    ''' field value, and both dates use the pattern yyyy-MM-dd. Nothing yields an empty suffix, so
    ''' no date filter is sent.
    ''' </summary>
    Private Function GetArchivierungsDatumExtension(ByVal ArchivierungsDatum As DateRange) As String
        Dim URLExtension As String = ""
        If ArchivierungsDatum IsNot Nothing Then
            URLExtension = "&drty=custom"
            URLExtension &= "&drfr=" & ArchivierungsDatum.Von.ToString("yyyy-MM-dd")
            URLExtension &= "&drto=" & ArchivierungsDatum.Bis.ToString("yyyy-MM-dd")
        End If
        Return URLExtension
    End Function
    ''' <summary>
    ''' From Version640OderNeuer on, the keyword is sent as a one-element bracketed list: %5B%22 and
    ''' %22%5D are the URL-encoded [" and "]. E.g. "P 100" gives kw=%5B%22P+100%22%5D; older
    ''' versions get kw=P+100.
    ''' </summary>
    Private Function SearchKeyWord(ByVal KeyWord As String, ByVal ArchivierungsDatum As DateRange) As Boolean
        Dim Extension As String = SEARCH_FELD_KW
        If _DocboxVersion >= DocboxConfig.DocboxVersion.Version640OderNeuer Then
            Extension = Extension & String.Format("%5B%22{0}%22%5D", HttpUtility.UrlEncode(KeyWord))
        Else
            Extension &= HttpUtility.UrlEncode(KeyWord)
        End If
        Extension &= GetArchivierungsDatumExtension(ArchivierungsDatum)
        Return SearchByUrl(Extension)
    End Function
    ''' <summary>
    ''' Returns True once Process.Start accepted the URL, not when the portal found anything; any
    ''' exception becomes a message box and False.
    ''' </summary>
    Private Function SearchByUrl(ByVal UrlExtension As String) As Boolean
        Try
            Dim Url As String = GetBaseUrl()
            Url &= UrlExtension
            ' start the search in the docbox portal
            System.Diagnostics.Process.Start(Url)

        Catch ex As Exception
            MsgBox("Ungültige URL" & vbCrLf & "Details: " & ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End Try
        Return True
    End Function

    Private Function GetBaseUrl() As String
        ' A folder ID above zero adds sf=<id>& right after the ?, e.g. ID 12 gives
        ' search.xhtml?sf=12&kw=...; zero or a negative ID leaves the query starting with the
        ' search field.
        Dim Url As String = UtilString.SlashAnhängen(_PortalUrl) & SEARCH_URL

        ' SaveAs FÖlder ID
        If Not (_ArchivOrdnerID <= 0) Then Url &= SEARCH_FELD_FOLDERID & CType(_ArchivOrdnerID, String) & "&"

        Return Url
    End Function

#End Region

    ''' <summary>
    ''' ID/text pair for the word options; ID holds the integer value of DokumentSuchwortOptionsTyp.
    ''' </summary>
    Public Class DocumentSuchwortOption
        Public Property ID As Integer
        Public Property Beschreibung As String

        Public Sub New(ByVal ID As Integer, ByVal Beschreibung As String)
            Me.ID = ID
            Me.Beschreibung = Beschreibung
        End Sub
    End Class

    ''' <summary>
    ''' Lists the three word options in enum order, each with its integer value and the text
    ''' UtilEnum.GetEnumDescription returns for it.
    ''' </summary>
    Public Shared Function GetDokumentSuchwortOptionen() As List(Of DocumentSuchwortOption)
        Dim Options As New List(Of DocumentSuchwortOption)
        Options.Add(New DocumentSuchwortOption(DokumentSuchwortOptionsTyp.AlleDieseWörter, UtilEnum.GetEnumDescription(DokumentSuchwortOptionsTyp.AlleDieseWörter)))
        Options.Add(New DocumentSuchwortOption(DokumentSuchwortOptionsTyp.EinesDieserWörter, UtilEnum.GetEnumDescription(DokumentSuchwortOptionsTyp.EinesDieserWörter)))
        Options.Add(New DocumentSuchwortOption(DokumentSuchwortOptionsTyp.KeinesDieserWörter, UtilEnum.GetEnumDescription(DokumentSuchwortOptionsTyp.KeinesDieserWörter)))
        Return Options
    End Function

    Public Shared Function GetBereichSuchOptionen() As List(Of Struktur.Bereich)
        ' The entry -1 "Alle" is placed first; every BereicheRegister value follows, with its
        ' member name as the text.
        Dim Option1 As New Struktur.Bereich(-1, "Alle")
        Dim Options As New List(Of Struktur.Bereich)
        Options.Add(Option1)

        For Each BereichItem As StrukturBase.BereicheRegister In [Enum].GetValues(GetType(StrukturBase.BereicheRegister))
            Options.Add(New Struktur.Bereich(BereichItem, BereichItem.ToString))
        Next
        Return Options
    End Function

    ''' <summary>
    ''' An area outside the four cases matches none of them and returns an empty list, without the
    ''' "Alle" entry.
    ''' </summary>
    Public Shared Function GetDokumentTypOptionen(ByVal Bereich As StrukturBase.BereicheRegister) As List(Of Struktur.DokumentTyp)
        Dim Options As New List(Of Struktur.DokumentTyp)
        Dim DocTyps As Array
        Dim FeldBezeichnung As String
        Select Case Bereich
            Case StrukturBase.BereicheRegister.Debitoren
                ' Each area list starts with an "Alle" entry whose ID and area are -1 and whose
                ' field label is empty.
                Dim Option1 As New Struktur.DokumentTyp(-1, "Alle", -1, "")
                Options.Add(Option1)
                Dim Debitor As New DocboxDebitor
                DocTyps = [Enum].GetValues(GetType(StrukturBase.DebitorDokumentenTyp))
                For Each DokTyp As StrukturBase.DebitorDokumentenTyp In DocTyps
                    ' One Debitor instance is reused, and setting DokumentTyp before
                    ' GetNummernFeldBezeichnung makes the label belong to the current type.
                    Debitor.DokumentTyp = DokTyp
                    FeldBezeichnung = Debitor.GetNummernFeldBezeichnung
                    Options.Add(New Struktur.DokumentTyp(DokTyp, DokTyp.ToString, StrukturBase.BereicheRegister.Debitoren, FeldBezeichnung))
                Next
            Case StrukturBase.BereicheRegister.Kreditoren
                Dim Option1 As New Struktur.DokumentTyp(-1, "Alle", -1, "")
                Options.Add(Option1)
                Dim Kreditor As New DocboxKreditor
                DocTyps = [Enum].GetValues(GetType(StrukturBase.KreditorDokumentenTyp))
                For Each DokTyp As StrukturBase.KreditorDokumentenTyp In DocTyps
                    Kreditor.DokumentTyp = DokTyp
                    FeldBezeichnung = Kreditor.GetNummernFeldBezeichnung
                    Options.Add(New Struktur.DokumentTyp(DokTyp, DokTyp.ToString, StrukturBase.BereicheRegister.Kreditoren, FeldBezeichnung))
                Next
            Case StrukturBase.BereicheRegister.Schriftverkehr
                Dim Option1 As New Struktur.DokumentTyp(-1, "Alle", -1, "")
                Options.Add(Option1)
                Dim Schriftverkehr As New DocboxSchriftverkehrTyp
                DocTyps = [Enum].GetValues(GetType(StrukturBase.SchriftverkehrDokumentenTyp))
                For Each DokTyp As StrukturBase.SchriftverkehrDokumentenTyp In DocTyps
                    Schriftverkehr.DokumentTyp = DokTyp
                    FeldBezeichnung = Schriftverkehr.GetNummernFeldBezeichnung
                    Options.Add(New Struktur.DokumentTyp(DokTyp, DokTyp.ToString, StrukturBase.BereicheRegister.Schriftverkehr, FeldBezeichnung))
                Next
            Case StrukturBase.BereicheRegister.Zeiterfassung
                Dim Option1 As New Struktur.DokumentTyp(-1, "Alle", -1, "")
                Options.Add(Option1)
                Dim Zeiterf As New DocboxZeiterfassungTyp
                DocTyps = [Enum].GetValues(GetType(StrukturBase.ZeiterfassungDokumentenTyp))
                For Each DokTyp As StrukturBase.ZeiterfassungDokumentenTyp In DocTyps
                    Zeiterf.DokumentTyp = DokTyp
                    ' Time recording types get an empty field label; DokumentTyp is set on
                    ' Zeiterf, but no label is read from it.
                    Options.Add(New Struktur.DokumentTyp(DokTyp, DokTyp.ToString, StrukturBase.BereicheRegister.Zeiterfassung, ""))
                Next
        End Select
        Return Options
    End Function

End Class
