' Holds the metadata of a document tied to a customer address (AdrKunde) and an optional site
' address, and turns it into two outputs: a readable document name built by GetDokumentName and
' "Label-Value" keyword strings exposed by the Keyword_ properties. Both outputs read the same
' properties, so callers set the addresses, the number fields, DokumentTyp and Datum before asking
' for either. The inherited base supplies the optional file-name prefix, the trailing supplement
' and the extension stripping used in the name.
Imports Quatero.Docbox.Allgemein.StrukturBase

Imports Adr = Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

Public Class DocboxDebitor
  Inherits DocboxBaseTyp

  Public Sub New()
    ' Defaults to preferring DokumentTypNummer in the name; set it to False to make
    ' GetDokumentName use ProjektNr or VorgangsNr even when a type number exists.
    Me.DokumentNameÜberTypNummer = True
  End Sub

  Public Property AdrKunde As Adr.Adresse

  Public Property AdrBaustelle As Adr.Adresse

  Public Property ProjektNr As String

  Public Property ProjektNummern As List(Of String)

  Public Property VorgangsNr As String

  Public Property VorgangsNummern As List(Of String)

  Public Property Datum As DateTime

  Public Property DokumentTyp As DebitorDokumentenTyp

  Public Property DokumentTypNummer As String

  Public Property DokumentTypNummern As List(Of String)

  Public Property DokumentNameÜberTypNummer As Boolean

  ''' <summary>
  ''' Builds "[file -] Typ Nummer - KdNr SuchName [- Zusatz]". Example: Angebot, DokumentTypNummer
  ''' "123", customer number 42 with Name1 "Meier", option Name1, no supplement, no file prefix
  ''' gives "Angebot 123 - 42 Meier".
  ''' </summary>
  Public Function GetDokumentName(ByVal RegisterAblageOpt As DocboxConfig.RegisterAblage, ByVal FileName As String) As String

    Dim DokumentName = ""

    If Me.FileNameInDocumentName = True Then
      DokumentName = Me.GetFileNameWithoutFileExtension(FileName) & " - "
    End If

    DokumentName &= Me.DokumentTyp.ToString

    ' At most one number is appended, tried in the order type number (only while the flag is set),
    ' project number, then process number.
    If UtilString.IsStringLeer(Me.DokumentTypNummer) = False AndAlso Me.DokumentNameÜberTypNummer = True Then
      DokumentName &= " " & Me.DokumentTypNummer
    ElseIf UtilString.IsStringLeer(Me.ProjektNr) = False Then
      DokumentName &= " " & Me.ProjektNr
    ElseIf UtilString.IsStringLeer(Me.VorgangsNr) = False Then
      DokumentName &= " " & Me.VorgangsNr
    End If

    If Not Me.AdrKunde Is Nothing Then
      Dim SuchName As String = Nothing
      ' Any other RegisterAblage value leaves SuchName as Nothing, so only the address number is
      ' appended.
      Select Case RegisterAblageOpt
        Case DocboxConfig.RegisterAblage.Name1
          SuchName = Me.AdrKunde.Name1
        Case DocboxConfig.RegisterAblage.Name2
          SuchName = Me.AdrKunde.Name2
        Case DocboxConfig.RegisterAblage.SuchName
          SuchName = Me.AdrKunde.SuchName
      End Select
      ' The address number is appended whatever its value, unlike Keyword_KdNr, which drops
      ' numbers of zero or below.
      DokumentName &= " - " & Me.AdrKunde.Nummer
      If UtilString.IsStringLeer(SuchName) = False Then
        DokumentName &= " " & SuchName
      End If
    End If

    If UtilString.IsStringLeer(Me.FileNameSupplement) = False Then
      DokumentName = DokumentName & " - " & Me.FileNameSupplement
    End If


    Return DokumentName

  End Function


  ''' <summary>
  ''' Bezeichnung des Nummernfeldes: AnNr, ABNr, AuNr, GsNr, LfNr, RechNr
  ''' </summary>
  Public Function GetNummernFeldBezeichnung() As String

    Dim NummerFeld = ""

    ' Type values not named here leave the label empty, so the type-number keyword then starts
    ' with "-".
    Select Case DokumentTyp
      Case DebitorDokumentenTyp.Ausgangsrechnung, DebitorDokumentenTyp.unbekannt
        NummerFeld = "AnNr"
      Case DebitorDokumentenTyp.Baustellenauftrag
        NummerFeld = "ABNr"
      Case DebitorDokumentenTyp.Angebot, DebitorDokumentenTyp.Serviceauftrag
        NummerFeld = "AuNr"
      Case DebitorDokumentenTyp.Gutschrift
        NummerFeld = "GsNr"
      Case DebitorDokumentenTyp.Lieferschein
        NummerFeld = "LfNr"
      Case DebitorDokumentenTyp.Mahnung, DebitorDokumentenTyp.Zahlungsbeleg
        NummerFeld = "RechNr"
    End Select

    Return NummerFeld

  End Function

  Public Function GetKeyword_ProjektNr(ByVal ProjektNr As String) As String
    Return String.Format("PNr-{0}", ProjektNr)
  End Function

  Public Function GetKeyword_VorgangsNr(ByVal VorgangsNr As String) As String
    Return String.Format("VorgNr-{0}", VorgangsNr)
  End Function

  Public Function GetKeyword_DokumentTypNummer(ByVal DokumentTypNummer As String) As String
    ' The label depends on the current DokumentTyp, e.g. Gutschrift with "77" gives "GsNr-77".
    Return String.Format(String.Format("{0}-{1}", Me.GetNummernFeldBezeichnung, DokumentTypNummer))
  End Function


  Public ReadOnly Property Keyword_KdNr As String
    Get
      ' Returns an empty string when there is no customer or its number is zero or below; the site
      ' address keyword uses the same "AdrNr-" prefix.
      If Me.AdrKunde Is Nothing = True OrElse Me.AdrKunde.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.AdrKunde.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_KdNrBau As String
    Get
      If Me.AdrBaustelle Is Nothing = True OrElse Me.AdrBaustelle.Nummer <= 0 Then
        Return ""
      Else
        Return String.Format("AdrNr-{0}", Me.AdrBaustelle.Nummer)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_ProjektNr As String
    Get
      If UtilString.IsStringLeer(Me.ProjektNr) = True Then
        Return ""
      Else
        Return Me.GetKeyword_ProjektNr(Me.ProjektNr)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_VorgangsNr As String
    Get
      If UtilString.IsStringLeer(Me.VorgangsNr) = True Then
        Return ""
      Else
        Return Me.GetKeyword_VorgangsNr(Me.VorgangsNr)
      End If
    End Get
  End Property

  Public ReadOnly Property Keyword_DokumentTypNummer As String
    Get
      If UtilString.IsStringLeer(Me.DokumentTypNummer) = True Then
        Return ""
      Else
        Return Me.GetKeyword_DokumentTypNummer(Me.DokumentTypNummer)
      End If
    End Get
  End Property

  ''' <summary>
  ''' Always returns a value; an unset Datum is DateTime's default and gives "RechDatum-0001-01-01".
  ''' </summary>
  Public ReadOnly Property Keyword_RechDatum As String
    Get
      Return String.Format("RechDatum-{0}", Me.Datum.ToString("yyyy-MM-dd"))
    End Get
  End Property

End Class
