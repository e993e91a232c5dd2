' Describes an article import profile: delimiter settings, per-field position ranges and five text
' templates for article number, matchcode, title, author and subtitle. Anlegen writes the
' profile's scalar settings as a new row in ArtikelImportProfile. PlatzhalterErsetzen fills the
' templates from one row of imported values and builds an Artikel from them. GetValueVonBisStelle
' cuts a fixed-position value out of a text line by 1-based column range.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports BelleTra.Basis.Diagnose

Public Class ArtikelProfil


#Region "Feld ArtikelProfil"

    Public Property ID As Integer
    Public Property Profilname As String
    Public Property Trennzeichen As String
    Public Property Umschlusszeichen As String
    Public Property ErsteZeileTitel As Boolean
    Public Property SpalteVonBisStelle As Boolean
    Public Property Feld_ArtikelNummerDefinition As String
    Public Property Feld_MatchcodeDefinition As String
    Public Property Feld_TitelDefinition As String
    Public Property Feld_AutorDefinition As String
    Public Property Feld_UntertitelDefinition As String
    ''' <summary>
    ''' Position ranges, each tied to a field number, for fixed-column lines; both constructors
    ''' start it empty so callers can add to it at once.
    ''' </summary>
    Public Property ArtikelImportProfilStellen As List(Of ArtikelImportProfilStelle)


#End Region

#Region "Sub new"

    Public Sub New()

        ArtikelImportProfilStellen = New List(Of ArtikelImportProfilStelle)

    End Sub

    Public Sub New(nID As Integer)

        ArtikelImportProfilStellen = New List(Of ArtikelImportProfilStelle)
        ID = nID

    End Sub

#End Region

#Region "Sub Anlegen"
    ''' <summary>
    ''' Inserts neither ID nor the entries of ArtikelImportProfilStellen, only the profile settings,
    ''' each passed through NZ first.
    ''' </summary>
    Public Sub Anlegen()

        Dim m_Insert As New Datenbank.SqlShortInsert("ArtikelImportProfile")

        m_Insert.AddFeldWithValue("Profilname", Datentypen.UtilString.NZ(Profilname))
        m_Insert.AddFeldWithValue("Trennzeichen", Datentypen.UtilString.NZ(Trennzeichen))
        m_Insert.AddFeldWithValue("Umschlusszeichen", Datentypen.UtilString.NZ(Umschlusszeichen))
        m_Insert.AddFeldWithValue("ErsteZeileTitel", Datentypen.UtilBool.NZ(ErsteZeileTitel))
        m_Insert.AddFeldWithValue("SpaltenVonBisStelle", Datentypen.UtilBool.NZ(SpalteVonBisStelle))
        m_Insert.AddFeldWithValue("Feld_ArtikelNummerDefinition", Datentypen.UtilString.NZ(Feld_ArtikelNummerDefinition))
        m_Insert.AddFeldWithValue("Feld_MatchcodeDefinition", Datentypen.UtilString.NZ(Feld_MatchcodeDefinition))
        m_Insert.AddFeldWithValue("Feld_TitelDefinition", Datentypen.UtilString.NZ(Feld_TitelDefinition))
        m_Insert.AddFeldWithValue("Feld_AutorDefinition", Datentypen.UtilString.NZ(Feld_AutorDefinition))
        m_Insert.AddFeldWithValue("Feld_UntertitelDefinition", Datentypen.UtilString.NZ(Feld_UntertitelDefinition))

        m_Insert.Execute()

    End Sub
#End Region

#Region "Class ArtikelImportProfilStelle"

    Public Class ArtikelImportProfilStelle
        Public Property ID As Integer
        Public Property ProfilID As Integer
        Public Property FeldNummer As Integer
        Public Property VonStelle As Integer
        Public Property BisStelle As Integer
        Sub New()

        End Sub

    End Class

#End Region

#Region "Function PlatzhalterErsetzen"
    ''' <summary>
    ''' Templates refer to columns as [Feld1], [Feld2] and so on, numbered from 1 in column order;
    ''' all five definitions must be set because Replace is called on each of them.
    ''' </summary>
    Public Function PlatzhalterErsetzen(nDataRowFelder As DataRow) As Artikel

        Dim m_ArtikelnummerDef As String = Feld_ArtikelNummerDefinition
        Dim m_MatchcodeDef As String = Feld_MatchcodeDefinition
        Dim m_TitelDef As String = Feld_TitelDefinition
        Dim m_AutorDef As String = Feld_AutorDefinition
        Dim m_UntertitelDef As String = Feld_UntertitelDefinition

        Dim m_AktuellerWert As String
        Dim m_Feldnummer As Integer = 1

        For m_AufzählungsIndex As Integer = 0 To nDataRowFelder.ItemArray.Length - 1

            m_AktuellerWert = UtilString.NZ(nDataRowFelder.ItemArray(m_AufzählungsIndex))
            ' The closing bracket stops "[Feld1]" from matching inside "[Feld10]". For example,
            ' with row values ("4711", "Goethe"), the template "[Feld2] - [Feld1]" becomes "Goethe
            ' - 4711".
            m_ArtikelnummerDef = m_ArtikelnummerDef.Replace("[Feld" & m_Feldnummer & "]", m_AktuellerWert)
            m_MatchcodeDef = m_MatchcodeDef.Replace("[Feld" & m_Feldnummer & "]", m_AktuellerWert)
            m_TitelDef = m_TitelDef.Replace("[Feld" & m_Feldnummer & "]", m_AktuellerWert)
            m_AutorDef = m_AutorDef.Replace("[Feld" & m_Feldnummer & "]", m_AktuellerWert)
            m_UntertitelDef = m_UntertitelDef.Replace("[Feld" & m_Feldnummer & "]", m_AktuellerWert)
            m_Feldnummer += 1

        Next m_AufzählungsIndex


        Dim m_Artikel As New Artikel

        ' The article number goes through UtilInt.NZ to an integer and is then turned back into a
        ' string.
        m_Artikel.Artikelnummer = CStr(UtilInt.NZ(m_ArtikelnummerDef))
        m_Artikel.Matchcode = UtilString.NZ(m_MatchcodeDef)
        m_Artikel.Bezeichnung = UtilString.NZ(m_TitelDef)
        m_Artikel.Autor = UtilString.NZ(m_AutorDef)
        m_Artikel.Untertitel = UtilString.NZ(m_UntertitelDef)

        Return m_Artikel

    End Function

#End Region


#Region " GetValueVonBisStelle - Prüft die im ArtikelImportProfilStelle vorhandenen Werte und gibt denn Stellenwert zurück "
    ''' <summary>
    ''' Positions are 1-based and inclusive, and the line must be at least nBisStelle characters
    ''' long or Substring throws.
    ''' </summary>
    Public Function GetValueVonBisStelle(ByVal nZeile As String, ByVal nVonStelle As Integer, ByVal nBisStelle As Integer) As String

        ' Returns an empty string if either position is 0 or the range is reversed.
        If nBisStelle >= nVonStelle AndAlso nVonStelle <> 0 And nBisStelle <> 0 Then


            ' With von 3 and bis 5, the start is 2 and the length is 3, which takes zero-based
            ' indexes 2 to 4, the third to fifth characters.
            Dim m_SubStart As Integer = nVonStelle - 1
            Dim m_SubLänge As Integer = nBisStelle - (m_SubStart)
            Return UtilString.NZ(nZeile.Substring(m_SubStart, m_SubLänge), "")
        Else
            Return ""
        End If

    End Function

#End Region

End Class
