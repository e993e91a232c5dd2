' Extends Adresse with the flags and counts the address tree uses to decide which section nodes to
' show and which number to put beside them. Nachlesen refreshes the base data and then fetches
' eight counts in one round trip. The Get…NodeText methods turn a count into a label suffix
' through AnzahlText. Two KeyedCollections index tree addresses and plain addresses by Nummer.
Imports Quatero.Basis.Datentypen

''' <summary>
''' Address with the per-section flags and counts that the address tree shows. The search fills
''' them from the AdrSucheBaum row; Nachlesen reads them for one address.
''' </summary>
Public Class AdresseBaum
    Inherits Adresse

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe)
        MyBase.New(Nummer, Gruppe)
    End Sub

    ''' <summary>
    ''' Reads the base data, then all section counts in one query; a section is active when it has
    ''' rows. Documents and texts are always offered.
    ''' </summary>
    Public Overrides Sub Nachlesen()
        MyBase.Nachlesen()
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        ' A SELECT without FROM returns exactly one row of scalar subqueries, so every count
        ' arrives in one query. The reservation table has no group column, so @Gruppe=1 makes that
        ' count 0 for every group other than 1.
        cmd.CommandText = "SELECT " &
            "(SELECT COUNT(*) FROM Telefon t WHERE t.AdrGruppe=@Gruppe AND t.AdrNummer=@Nummer) As AnzahlKontakte, " &
            "(SELECT COUNT(*) FROM AdressenLogbuch l WHERE l.AdrGruppe=@Gruppe AND l.AdrNummer=@Nummer) As AnzahlNotizen, " &
            "(SELECT COUNT(*) FROM AdressenUserdef u WHERE u.AdrGruppe=@Gruppe AND u.AdrNummer=@Nummer) As AnzahlSelektion, " &
            "(SELECT COUNT(*) FROM [AdressenInteressen Neu] i WHERE i.AdrGruppe=@Gruppe AND i.AdrNr=@Nummer) As AnzahlInteressen, " &
            "(SELECT COUNT(*) FROM AdressenHyperlinks h WHERE h.AdrGruppe=@Gruppe AND h.AdrNummer=@Nummer) As AnzahlHyperlinks, " &
            "(SELECT COUNT(*) FROM KleinteilKopf k WHERE k.Gruppe=@Gruppe AND k.KundenNummer=@Nummer) As AnzahlRechnungen, " &
            "(SELECT COUNT(*) FROM Artikel_KundenReservierung r WHERE r.KundenNr=@Nummer AND @Gruppe=1) As AnzahlReservierungen, " &
            "(SELECT COUNT(*) FROM KassenBelege b WHERE b.AdrGruppe=@Gruppe AND b.AdrNummer=@Nummer) As AnzahlKassenBelege"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Gruppe))
        cmd.Parameters.AddWithValue("@Nummer", m_Nummer)
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)
        ' With no result, all flags and counts keep their previous values.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return
        Dim r As DataRow = dt.Rows(0)
        AnzahlKontakte = UtilInt.NZ(r("AnzahlKontakte")) : KontaktAktiv = AnzahlKontakte > 0
        AnzahlNotizen = UtilInt.NZ(r("AnzahlNotizen")) : NotizenAktiv = AnzahlNotizen > 0
        ' For selection and interests only the flag is kept; their counts are not stored.
        SelektionAktiv = UtilInt.NZ(r("AnzahlSelektion")) > 0
        InteressenAktiv = UtilInt.NZ(r("AnzahlInteressen")) > 0
        AnzahlHyperlinks = UtilInt.NZ(r("AnzahlHyperlinks")) : HyperlinksAktiv = AnzahlHyperlinks > 0
        AnzahlRechnungen = UtilInt.NZ(r("AnzahlRechnungen")) : RechnungAktiv = AnzahlRechnungen > 0
        AnzahlReservierungen = UtilInt.NZ(r("AnzahlReservierungen")) : ReservierungAktiv = AnzahlReservierungen > 0
        AnzahlKassenBelege = UtilInt.NZ(r("AnzahlKassenBelege")) : KasseAktiv = AnzahlKassenBelege > 0
        ' Documents and texts are switched on even when the document folder does not exist.
        DokumenteAktiv = True
        TexteAktiv = True
    End Sub

    ''' <summary>Suffix for a node label: 3 gives " (3)", 0 gives "".</summary>
    Private Shared Function AnzahlText(ByVal Anzahl As Integer) As String
        ' Negative numbers also give "".
        Return If(Anzahl > 0, " (" & Anzahl & ")", "")
    End Function

    Public Function GetNotizAnzahlNodeText() As String
        Return AnzahlText(AnzahlNotizen)
    End Function
    Public Function GetKontakteAnzahlNodeText() As String
        Return AnzahlText(AnzahlKontakte)
    End Function
    Public Function GetHyperlinksAnzahlNodeText() As String
        Return AnzahlText(AnzahlHyperlinks)
    End Function
    Public Function GetStatistikAnzahlNodeText() As String
        ' AnzahlStatistik, AnzahlUnteradressen, AnzahlAbos, AnzahlBestellungen and AnzahlPräfixe
        ' are not set by Nachlesen. They show what a caller assigned, otherwise 0.
        Return AnzahlText(AnzahlStatistik)
    End Function
    Public Function GetRechnungenAnzahlNodeText() As String
        Return AnzahlText(AnzahlRechnungen)
    End Function
    Public Function GetUnteradressenAnzahlNodeText() As String
        Return AnzahlText(AnzahlUnteradressen)
    End Function
    Public Function GetReservierungenAnzahlNodeText() As String
        Return AnzahlText(AnzahlReservierungen)
    End Function
    Public Function GetKasseAnzahlNodeText() As String
        Return AnzahlText(AnzahlKassenBelege)
    End Function
    Public Function GetAboAnzahlNodeText() As String
        Return AnzahlText(AnzahlAbos)
    End Function
    Public Function GetBestellungAnzahlNodeText() As String
        Return AnzahlText(AnzahlBestellungen)
    End Function
    Public Function GetPräfixeAnzahlNodeText() As String
        Return AnzahlText(AnzahlPräfixe)
    End Function

    ''' <summary>Counts every file in the address's document folder and its subfolders.</summary>
    Public Function GetDokumenteAnzahlNodeText() As String
        ' The folder tree is scanned again on every call, so a large folder makes each label slow.
        Dim Pfad As String = GetDokumentenPfad()
        If Not IO.Directory.Exists(Pfad) Then Return ""
        ' For example, two files in the folder and one in a subfolder give " (3)".
        Return AnzahlText(IO.Directory.GetFiles(Pfad, "*.*", IO.SearchOption.AllDirectories).Length)
    End Function

    ''' <summary>
    ''' Nachlesen does not set EmailAdressenAktiv, StatistikAktiv, AdressGroßeAnschriftAktiv,
    ''' AdressUnteradressenAktiv, AboAktiv or BestellungAktiv; they stay False unless a caller
    ''' assigns them.
    ''' </summary>
    Public Property KontaktAktiv As Boolean
    Public Property NotizenAktiv As Boolean
    Public Property EmailAdressenAktiv As Boolean
    Public Property SelektionAktiv As Boolean
    Public Property StatistikAktiv As Boolean
    Public Property InteressenAktiv As Boolean
    Public Property HyperlinksAktiv As Boolean
    Public Property DokumenteAktiv As Boolean
    Public Property TexteAktiv As Boolean
    Public Property AdressGroßeAnschriftAktiv As Boolean
    Public Property AdressUnteradressenAktiv As Boolean
    Public Property RechnungAktiv As Boolean
    Public Property ReservierungAktiv As Boolean
    Public Property KasseAktiv As Boolean
    Public Property AboAktiv As Boolean
    Public Property BestellungAktiv As Boolean
    ''' <summary>
    ''' These counts feed the node labels through AnzahlText, and Nachlesen fills six of them.
    ''' </summary>
    Public Property AnzahlNotizen As Integer
    Public Property AnzahlKontakte As Integer
    Public Property AnzahlHyperlinks As Integer
    Public Property AnzahlRechnungen As Integer
    Public Property AnzahlUnteradressen As Integer
    Public Property AnzahlReservierungen As Integer
    Public Property AnzahlKassenBelege As Integer
    Public Property AnzahlAbos As Integer
    Public Property AnzahlBestellungen As Integer
    Public Property AnzahlPräfixe As Integer
    Public Property AnzahlStatistik As Integer
End Class

''' <summary>Tree addresses keyed by Nummer.</summary>
Public Class AdresseBaumCollection
    Inherits ObjectModel.KeyedCollection(Of Integer, AdresseBaum)

    ''' <summary>
    ''' The key is Nummer alone, so adding two addresses with the same number from different groups
    ''' throws an ArgumentException.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As AdresseBaum) As Integer
        Return item.Nummer
    End Function
End Class

''' <summary>Addresses keyed by Nummer, as the multi-selection search hands them on.</summary>
Public Class AdresseCollection
    Inherits ObjectModel.KeyedCollection(Of Integer, Allgemein.Adresse)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' This builds a collection holding a single address.
    ''' </summary>
    Public Sub New(ByVal nAdr As Allgemein.Adresse)
        Add(nAdr)
    End Sub

    ''' <summary>
    ''' The key is Nummer alone, as in the tree collection, so equal numbers from different groups
    ''' clash here too.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As Allgemein.Adresse) As Integer
        Return item.Nummer
    End Function
End Class
