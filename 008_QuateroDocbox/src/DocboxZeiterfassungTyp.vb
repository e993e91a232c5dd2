' Holds the data for a time-recording document and derives its display name and search keywords.
' The name always starts with the document type, optionally preceded by the file name. The
' keywords return an empty string when their record is missing or has no positive number.
Imports Quatero.Docbox.Allgemein.CodeDesign
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein

Public Class DocboxZeiterfassungTyp
    Inherits DocboxBaseTyp
    ' Allgemein
    Public Property Personal As Adresse
    Public Property AdrKunde As Adresse
    Public Property Datum As Date
    Public Property DokumentTyp As StrukturBase.ZeiterfassungDokumentenTyp

    Public Function GetDokumentName(ByVal RegisterAblageOpt As DocboxConfig.RegisterAblage, ByVal FileName As String) As String
        Dim retval As String = ""
        If FileNameInDocumentName Then retval = GetFileNameWithoutFileExtension(FileName) & " - "
        retval &= DokumentTyp.ToString
        ' Only correction documents get a period: a Datum in month 3 of year Y appends " Y/03",
        ' with the format padding the month to two digits. A date equal to the fallback passed to
        ' NZ counts as unset and adds nothing.
        If DokumentTyp = StrukturBase.ZeiterfassungDokumentenTyp.Arbeitszeitkorrekturen Then
            Dim tmpDatum As Date = NZ(Datum, #12/31/1899#)
            If tmpDatum <> #12/31/1899# Then
                Dim tmpMonat As String = Format(tmpDatum.Month, "##00")
                retval &= String.Format(" {0}/{1}", tmpDatum.Year, tmpMonat)
            End If
        End If
        If Personal IsNot Nothing Then
            Dim PersName As String = Nothing
            Select Case RegisterAblageOpt
                Case DocboxConfig.RegisterAblage.Name1 : PersName = Personal.Name1
                Case DocboxConfig.RegisterAblage.Name2 : PersName = Personal.Name2
                Case DocboxConfig.RegisterAblage.SuchName : PersName = Personal.SuchName
            End Select
            ' Unlike the correspondence name, this result is not trimmed. The staff part is always
            ' joined with " - " because the type text always comes before it.
            retval &= " - " & Personal.Nummer
            If Not IsStringLeer(PersName) Then
                retval &= " " & PersName
            End If
        End If
        If Not IsStringLeer(FileNameSupplement) Then
            retval &= " - " & FileNameSupplement
        End If
        Return retval
    End Function

#Region "Keywords"
    Public ReadOnly Property Keyword_Personal As String
        Get
            If Personal Is Nothing OrElse Personal.Nummer <= 0 Then Return ""
            Return String.Format("PersNr-{0}", Personal.Nummer)
        End Get
    End Property
    Public ReadOnly Property Keyword_AdrKunde As String
        Get
            If AdrKunde Is Nothing OrElse AdrKunde.Nummer <= 0 Then Return ""
            Return String.Format("AdrNr-{0}", AdrKunde.Nummer)
        End Get
    End Property
#End Region
End Class
