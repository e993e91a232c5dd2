' Builds the display name and search keywords for a correspondence document from its address or
' staff record, its reference numbers and its document type. GetDokumentName assembles the name in
' a fixed order: a file-name or type part, one reference number, the address or staff number with
' a configurable name, and then the supplement from the base type. GetNummernFeldBezeichnung
' supplies the prefix that Keyword_DokumentTypNummer puts before the type number. Each Keyword
' property returns an empty string when its source value is missing, so callers can skip it.
Imports Quatero.Docbox.Allgemein.CodeDesign
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

Public Class DocboxSchriftverkehrTyp
    Inherits DocboxBaseTyp
    ' Allgemein
    Public Property Adr As Adresse
    Public Property AdrBaustelle As Adresse
    Public Property Personal As Adresse
    Public Property ProjektNr As String
    Public Property VorgangsNr As String
    Public Property BestellNr As String
    Public Property Datum As Date
    Public Property DokumentTyp As StrukturBase.SchriftverkehrDokumentenTyp
    Public Property DokumentTypNummer As String
    Public Property CustomOptionalFileName As String

    ''' <summary>
    ''' Worked example: type Briefverkehr, FileNameInDocumentName off, DokumentTypNummer "17", Adr
    ''' with Nummer 100 and Name1 "Meier", RegisterAblageOpt Name1 and no supplement give
    ''' "Briefverkehr 17 - 100 Meier". Only the first non-empty value of DokumentTypNummer,
    ''' ProjektNr and VorgangsNr is used, and Adr wins over Personal.
    ''' </summary>
    Public Function GetDokumentName(ByVal RegisterAblageOpt As DocboxConfig.RegisterAblage, ByVal FileName As String) As String
        Dim retval As String = ""
        If DokumentTyp = StrukturBase.SchriftverkehrDokumentenTyp.SchriftverkehrAllgemein Then
            ' For general correspondence with a custom name set, this part stays empty so the
            ' custom name can take over at the end. Pieces added later then start with a space,
            ' which the final Trim removes.
            If IsStringLeer(CustomOptionalFileName) Then
                If FileNameInDocumentName Then
                    retval = GetFileNameWithoutFileExtension(FileName)
                Else
                    retval = FileName
                End If
            End If
        Else
            If FileNameInDocumentName Then retval = GetFileNameWithoutFileExtension(FileName) & " - "
            retval &= DokumentTyp.ToString
        End If

        If Not IsStringLeer(DokumentTypNummer) Then
            retval &= Space(1) & DokumentTypNummer
        ElseIf Not IsStringLeer(ProjektNr) Then
            retval &= Space(1) & ProjektNr
        ElseIf Not IsStringLeer(VorgangsNr) Then
            retval &= Space(1) & VorgangsNr
        End If

        Dim AdrName As String = Nothing
        If Adr IsNot Nothing Then
            ' Option values other than the three listed leave the name empty, so only the number
            ' is written.
            Select Case RegisterAblageOpt
                Case DocboxConfig.RegisterAblage.Name1 : AdrName = Adr.Name1
                Case DocboxConfig.RegisterAblage.Name2 : AdrName = Adr.Name2
                Case DocboxConfig.RegisterAblage.SuchName : AdrName = Adr.SuchName
            End Select
            If IsStringLeer(retval) Then
                retval = Adr.Nummer
            Else
                retval &= " - " & Adr.Nummer
            End If
            If Not IsStringLeer(AdrName) Then
                retval &= " " & AdrName
            End If
        ElseIf Personal IsNot Nothing Then
            Dim PersName As String = Nothing
            Select Case RegisterAblageOpt
                Case DocboxConfig.RegisterAblage.Name1 : PersName = Personal.Name1
                Case DocboxConfig.RegisterAblage.Name2 : PersName = Personal.Name2
                Case DocboxConfig.RegisterAblage.SuchName : PersName = Personal.SuchName
            End Select
            If IsStringLeer(retval) Then
                retval = Personal.Nummer
            Else
                retval &= " - " & Personal.Nummer
            End If
            If Not IsStringLeer(PersName) Then
                retval &= " " & PersName
            End If
        End If
        If Not IsStringLeer(FileNameSupplement) Then
            retval &= " - " & FileNameSupplement
        End If
        ' The custom name is only a fallback. It is used when every other part came out empty and
        ' is ignored otherwise.
        If (IsStringLeer(retval) AndAlso Not IsStringLeer(CustomOptionalFileName)) Then retval = CustomOptionalFileName
        Return retval.Trim()
    End Function

    Public Function GetNummernFeldBezeichnung() As String
        Dim retval As String = ""
        Select Case Me.DokumentTyp
            Case StrukturBase.SchriftverkehrDokumentenTyp.Briefverkehr : retval = "BriefID"
            Case StrukturBase.SchriftverkehrDokumentenTyp.Zertifikat : retval = "Nummer"
            Case StrukturBase.SchriftverkehrDokumentenTyp.SchriftverkehrAllgemein : retval = "Nummer"
        End Select
        Return retval
    End Function
#Region "Keywords"
    Public ReadOnly Property Keyword_Adr As String
        Get
            ' A missing record or a number of zero or below gives an empty keyword; for example,
            ' Nummer 100 yields "AdrNr-100".
            If Adr Is Nothing OrElse Adr.Nummer <= 0 Then Return ""
            Return String.Format("AdrNr-{0}", Adr.Nummer)
        End Get
    End Property
    Public ReadOnly Property Keyword_AdrBaustelle As String
        Get
            If AdrBaustelle Is Nothing OrElse AdrBaustelle.Nummer <= 0 Then Return ""
            Return String.Format("AdrNr-{0}", AdrBaustelle.Nummer)
        End Get
    End Property
    Public ReadOnly Property Keyword_Personal As String
        Get
            If Personal Is Nothing OrElse Personal.Nummer <= 0 Then Return ""
            Return String.Format("PersNr-{0}", Personal.Nummer)
        End Get
    End Property
    Public ReadOnly Property Keyword_ProjektNr As String
        Get
            If IsStringLeer(ProjektNr) Then Return ""
            Return String.Format("PNr-{0}", ProjektNr)
        End Get
    End Property
    Public ReadOnly Property Keyword_VorgangsNr As String
        Get
            If IsStringLeer(VorgangsNr) Then Return ""
            Return String.Format("VorgNr-{0}", VorgangsNr)
        End Get
    End Property
    Public ReadOnly Property Keyword_BestellNr As String
        Get
            If IsStringLeer(BestellNr) Then Return ""
            Return String.Format("BestNr-{0}", BestellNr)
        End Get
    End Property
    Public ReadOnly Property Keyword_DokumentTypNummer As String
        Get
            If IsStringLeer(DokumentTypNummer) Then Return ""
            ' The prefix comes from GetNummernFeldBezeichnung. For example, a Zertifikat with
            ' number "5" gives "Nummer-5", and a type that method does not list gives "-5".
            Return String.Format(String.Format("{0}-{1}", GetNummernFeldBezeichnung(), DokumentTypNummer))
        End Get
    End Property
#End Region
End Class
