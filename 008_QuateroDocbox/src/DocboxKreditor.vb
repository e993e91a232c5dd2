' Defines the shared base for the document-metadata classes and a supplier-side variant built on
' it. The base carries what every variant shares: two extra addresses with their keywords, an
' optional target folder path whose placeholders are filled on request, the flag and suffix
' applied around document names, and a list of free-form custom keywords. DocboxKreditor follows
' the same pattern as the customer-side class: GetDokumentName assembles a readable name from
' type, number, supplier and commission, and each Keyword_ property renders a "Label-Value" string
' that is empty when its source value is missing.
Imports Quatero.Docbox.Allgemein.StrukturBase
Imports System.IO

Imports Adr = Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

Public Class DocboxBaseTyp

  ''' <summary>
  ''' Literal tokens searched for in IndividualTargetFolderPath; the match is exact and
  ''' case-sensitive.
  ''' </summary>
  Public Const PLACEHOLDER_YEAR_REGISTER = "[ArchivJahr]"
  Public Const PLACEHOLDER_AZ_REGISTER = "[AZ-Register]"

  Public Property Adr3 As Adr.Adresse
  Public Property Adr4 As Adr.Adresse

  ''' <summary>
  ''' Must be set before GetIndividualTargetFolderPath_WithReplacedPlaceholder is called, since that
  ''' method calls Replace on it directly.
  ''' </summary>
  Public Property IndividualTargetFolderPath As String

  ''' <summary>
  ''' When True, GetDokumentName starts the name with the source file name (without extension)
  ''' followed by " - ".
  ''' </summary>
  Public Property FileNameInDocumentName As Boolean

  ''' <summary>Zusatz, der dem Namen angehangen wird
  ''' </summary>
  ''' <remarks>Kann leer bleiben</remarks>
  Public Property FileNameSupplement As String

  ''' <summary>
  ''' Stays Nothing until the first accepted AddCustomKeyword call creates it.
  ''' </summary>
  Public Property CustomKeywords As List(Of String)

  ''' <summary>
  ''' Adds "Feld-Value", e.g. "Kom" and "A1" give "Kom-A1"; calls with an empty field or value are
  ''' ignored, and repeated pairs are added again.
  ''' </summary>
  Public Sub AddCustomKeyword(ByVal Feld As String, ByVal Value As String)

    If UtilString.IsStringLeer(Feld) OrElse UtilString.IsStringLeer(Value) Then
      Exit Sub
    End If

    If Me.CustomKeywords Is Nothing Then
      Me.CustomKeywords = New List(Of String)
    End If
    Me.CustomKeywords.Add(String.Format("{0}-{1}", Feld, Value))

  End Sub

  ''' <summary>
  ''' Replaces every occurrence of both tokens, e.g. "X\[ArchivJahr]\[AZ-Register]" with "Y" and "Z"
  ''' gives "X\Y\Z"; a Nothing argument removes its token.
  ''' </summary>
  Public Function GetIndividualTargetFolderPath_WithReplacedPlaceholder(ByVal DatumRegister As String, ByVal AZ_Register As String) As String

    Dim TargetFolderPath_Neu As String = Me.IndividualTargetFolderPath
    TargetFolderPath_Neu = TargetFolderPath_Neu.Replace(DocboxBaseTyp.PLACEHOLDER_YEAR_REGISTER, DatumRegister)
    TargetFolderPath_Neu = TargetFolderPath_Neu.Replace(DocboxBaseTyp.PLACEHOLDER_AZ_REGISTER, AZ_Register)

    Return TargetFolderPath_Neu

  End Function

  Public Function GetFileNameWithoutFileExtension(ByVal FileName As String) As String

    If Basis.Datentypen.UtilString.IsStringLeer(FileName) = True Then
      Return ""
    End If

    Dim fi As New FileInfo(FileName)
    ' FileInfo.Name drops the directory, and Replace removes every occurrence of the extension
    ' text, so "bericht.pdf" gives "bericht" and "a.pdf.pdf" gives "a".
    Return fi.Name.Replace(fi.Extension, "")

  End Function

  Public ReadOnly Property Keyword_Adr3 As String
    Get
      ' Empty when the address is missing or its number is zero or below, matching the other
      ' address keywords.
      If Me.Adr3 Is Nothing = True OrElse Me.Adr3.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.Adr3.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_Adr4 As String
    Get
      If Me.Adr4 Is Nothing = True OrElse Me.Adr4.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.Adr4.Nummer)
      End If
    End Get
  End Property


End Class


''' <summary>
''' Metadata for a document tied to a supplier address, with optional reference customer and
''' reference site addresses.
''' </summary>
Public Class DocboxKreditor
  Inherits DocboxBaseTyp

  Public Property AdrLieferant As Adr.Adresse

  Public Property AdrRefKunde As Adr.Adresse

  Public Property AdrRefKundeBaustelle As Adr.Adresse

  Public Property ProjektNr As String

  Public Property VorgangsNr As String

  Public Property BelegNr As String

  ''' <summary>
  ''' Alias for ValutaDatum: setting Datum changes ValutaDatum and Keyword_ValutaDatum, never
  ''' RechDatum.
  ''' </summary>
  Public Property Datum As DateTime
    Get
      Return Me.ValutaDatum
    End Get
    Set(value As DateTime)
      Me.ValutaDatum = value
    End Set
  End Property

  Public Property RechDatum As DateTime

  Public Property ValutaDatum As DateTime

  Public Property DokumentTyp As KreditorDokumentenTyp

  Public Property DokumentTypNummer As String

  Public Property Kommission As String

  ''' <summary>
  ''' Differs from the customer-side version: there is no flag for preferring the type number,
  ''' VorgangsNr is never used, and a commission part is inserted before the supplement. Example:
  ''' Eingangsrechnung, empty type number, ProjektNr "P7", supplier 15 with SuchName "Holz", option
  ''' SuchName, Kommission "K1" gives "Eingangsrechnung P7 - 15 Holz - K1".
  ''' </summary>
  Public Function GetDokumentName(ByVal RegisterAblageOpt As DocboxConfig.RegisterAblage, ByVal FileName As String) As String

    Dim DokumentName = ""

    If Me.FileNameInDocumentName = True Then
      DokumentName = Me.GetFileNameWithoutFileExtension(FileName) & " - "
    End If
    DokumentName &= Me.DokumentTyp.ToString

    ' The type number wins over the project number, and only one of them is appended.
    If Me.DokumentTypNummer Is Nothing = False AndAlso Me.DokumentTypNummer <> "" Then
      DokumentName &= " " & Me.DokumentTypNummer
    ElseIf Me.ProjektNr Is Nothing = False AndAlso Me.ProjektNr <> "" Then
      DokumentName &= " " & Me.ProjektNr
    End If

    If Not Me.AdrLieferant Is Nothing Then
      Dim SuchName As String = Nothing
      Select Case RegisterAblageOpt
        Case DocboxConfig.RegisterAblage.Name1
          SuchName = Me.AdrLieferant.Name1
        Case DocboxConfig.RegisterAblage.Name2
          SuchName = Me.AdrLieferant.Name2
        Case DocboxConfig.RegisterAblage.SuchName
          SuchName = Me.AdrLieferant.SuchName
      End Select
      ' The supplier number is appended whatever its value, while Keyword_LiefNr drops numbers of
      ' zero or below.
      DokumentName &= " - " & Me.AdrLieferant.Nummer
      If UtilString.IsStringLeer(SuchName) = False Then
        DokumentName &= " " & SuchName
      End If
    End If

    If Me.Kommission Is Nothing = False AndAlso Me.Kommission <> "" Then
      DokumentName = DokumentName & " - " & Me.Kommission
    End If

    If Basis.Datentypen.UtilString.IsStringLeer(Me.FileNameSupplement) = False Then
      DokumentName = DokumentName & " - " & Me.FileNameSupplement
    End If

    Return DokumentName

  End Function

  ''' <summary>Bezeichnung des Nummernfeldes: BestNr, GsNr, LfNr, RechNr
  ''' </summary>
  Public Function GetNummernFeldBezeichnung() As String

    Dim NummerFeld = ""

    ' Eingangsrechnung and weitere_Bestellformulare share "RechNr"; any type value not named here
    ' yields an empty label.
    Select Case Me.DokumentTyp
      Case KreditorDokumentenTyp.Bestellung
        NummerFeld = "BestNr"
      Case KreditorDokumentenTyp.Gutschrift
        NummerFeld = "GsNr"
      Case KreditorDokumentenTyp.Lieferschein
        NummerFeld = "LfNr"
      Case KreditorDokumentenTyp.Eingangsrechnung
        NummerFeld = "RechNr"
      Case KreditorDokumentenTyp.weitere_Bestellformulare
        NummerFeld = "RechNr"
    End Select

    Return NummerFeld

  End Function


#Region " Keywords "


  Public ReadOnly Property Keyword_LiefNr As String
    Get
      If Me.AdrLieferant Is Nothing = True OrElse Me.AdrLieferant.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.AdrLieferant.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_RefKdNr As String
    Get
      If Me.AdrRefKunde Is Nothing = True OrElse Me.AdrRefKunde.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.AdrRefKunde.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_RefKdNrBaustelle As String
    Get
      If Me.AdrRefKundeBaustelle Is Nothing = True OrElse Me.AdrRefKundeBaustelle.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.AdrRefKundeBaustelle.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_ProjektNr As String
    Get
      If Basis.Datentypen.UtilString.IsStringLeer(Me.ProjektNr) = True Then
        Return ""
      Else
        Return String.Format("PNr-{0}", Me.ProjektNr)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_VorgangsNr As String
    Get
      If Basis.Datentypen.UtilString.IsStringLeer(Me.VorgangsNr) = True Then
        Return ""
      Else
        Return String.Format("VorgNr-{0}", Me.VorgangsNr)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_BelegNr As String
    Get
      If Basis.Datentypen.UtilString.IsStringLeer(Me.BelegNr) = True Then
        Return ""
      Else
        Return String.Format("BelNr-{0}", Me.BelegNr)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_DokumentTypNummer As String
    Get
      If Basis.Datentypen.UtilString.IsStringLeer(Me.DokumentTypNummer) = True Then
        Return ""
      Else
        ' Example: Bestellung with type number "55" gives "BestNr-55".
        Return String.Format(Me.GetNummernFeldBezeichnung & "-" & Me.DokumentTypNummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_RechDatum As String
    Get
      ' Reads RechDatum, which Datum does not touch; left unset, it gives "RechDatum-0001-01-01".
      Return String.Format("RechDatum-{0}", Me.RechDatum.ToString("yyyy-MM-dd"))
    End Get
  End Property

  Public ReadOnly Property Keyword_ValutaDatum As String
    Get
      ' Also reflects any value assigned through Datum.
      Return String.Format("ValutaDatum-{0}", Me.ValutaDatum.ToString("yyyy-MM-dd"))
    End Get
  End Property

#End Region

End Class
