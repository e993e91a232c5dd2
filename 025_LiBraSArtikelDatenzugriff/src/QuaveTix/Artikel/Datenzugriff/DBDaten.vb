' Keeps in-memory typed DataTables for articles, purchase terms, supplier order processes with
' their positions, addresses and customer reservations, and reads and writes them through typed
' TableAdapters. Most loaders set ClearBeforeFill to False, so each fill adds rows to the cached
' table, and later lookups search that cache before going to the database. Changes stay in memory
' until one of the Save methods calls Update, although some methods save at once. Several methods
' go through the shared AppDaten instance instead of the current object, so callers are expected
' to use that instance. Option Compare Text makes every string comparison here, such as Status =
' "AO", ignore case.
Option Compare Text

Imports LiBraS.Artikel.Datenzugriff
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis


Namespace Global.LiBraS.Artikel.Datenzugriff
''' <summary>
''' Holds the caches as instance state, and the shared AppDaten instance is the one read by
''' FindArtikelByArtikelident and GetBestellteMenge.
''' </summary>
Public Class DBDaten
    Public Shared Property AppDaten As New DBDaten


    ''' <summary>
    ''' Artikel und Artikel_Details
    ''' </summary>
    Public Property Artikel As New tblArtikel.ArtikelDataTable

    ''' <summary>
    ''' Created on first use and kept, so the ClearBeforeFill setting persists between calls and
    ''' must be reset after each appending fill.
    ''' </summary>
    Private objDAArtikel_Einkauf As tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter
    Private objArtikel_Einkauf As tblArtikel_Einkauf.Artikel_EinkaufDataTable
    Public Property Artikel_Einkauf As tblArtikel_Einkauf.Artikel_EinkaufDataTable
        Get
            If objArtikel_Einkauf Is Nothing Then objArtikel_Einkauf = New tblArtikel_Einkauf.Artikel_EinkaufDataTable
            Return objArtikel_Einkauf
        End Get
        Set(ByVal value As tblArtikel_Einkauf.Artikel_EinkaufDataTable)
            objArtikel_Einkauf = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up or creates the purchase row for the article and supplier pair, overwrites all of
    ''' its purchase fields and saves the whole Artikel_Einkauf table at once. Any other pending
    ''' changes in that table are written along with it.
    ''' </summary>
    Public Function SetArtikelEinkaufDaten(Artikelident As Integer, LieferantNr As Integer, Optional EKNetto As Double = 0, Optional Meldenummer As String = "", Optional BestellNr As String = "", Optional EKDatum As DateTime = #1/1/1900#, Optional Skonto As Double = 0, Optional MinBestellAnzahl As Double = 0, Optional Rabatt As Double = 0) As tblArtikel_Einkauf.Artikel_EinkaufRow
        If objDAArtikel_Einkauf Is Nothing Then objDAArtikel_Einkauf = New tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter

        Dim ArtEK As tblArtikel_Einkauf.Artikel_EinkaufRow
        Dim neu As Boolean = False

        ' Appending keeps rows loaded earlier for other pairs, so the Find call below searches the
        ' full cache.
        objDAArtikel_Einkauf.ClearBeforeFill = False
        ' FillBy returns the number of rows read, so 0 means no database row exists yet and a new
        ' row is built with both key columns.
        If objDAArtikel_Einkauf.FillBy(Artikel_Einkauf, Artikelident, LieferantNr) = 0 Then
            neu = True
            ArtEK = Artikel_Einkauf.NewArtikel_EinkaufRow
            ArtEK.Artikelident = Artikelident
            ArtEK.LieferantNr = LieferantNr
        Else
            ArtEK = Artikel_Einkauf.FindByArtikelidentLieferantNr(Artikelident, LieferantNr)
        End If

        ' Group is always set to "3", EK and Letzter_EK get the same net price, and BestellNr is
        ' copied into TitelNr too.
        ArtEK.ARTGRP = "3"
        ArtEK.BestellNr = BestellNr
        ArtEK.EK = EKNetto
        ArtEK.Letzter_EK = EKNetto
        ArtEK.Skonto = Skonto
        ArtEK.TitelNr = BestellNr
        ArtEK.Meldeschlüssel = Meldenummer
        ArtEK.LetzterEintrag = Date.Now
        ArtEK.MinBestellMenge = MinBestellAnzahl
        ArtEK.Rabatt = Rabatt
        ArtEK.LetztEKDatum = EKDatum

        ' A new row is added only after its fields are filled, and existing rows are already part
        ' of the table.
        If neu Then Artikel_Einkauf.AddArtikel_EinkaufRow(ArtEK)

        ' Restores the default so that later fills through this shared adapter replace the table
        ' again.
        objDAArtikel_Einkauf.ClearBeforeFill = True
        SaveArtikelEinkauf()

        Return ArtEK
    End Function

    ''' <summary>
    ''' Update writes every added, changed or deleted row in the cached table, not only the last one
    ''' edited.
    ''' </summary>
    Public Sub SaveArtikelEinkauf()
        If objDAArtikel_Einkauf Is Nothing Then objDAArtikel_Einkauf = New tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter

        objDAArtikel_Einkauf.Update(Artikel_Einkauf)
    End Sub

    ''' <summary>
    ''' Searches the shared AppDaten.Artikel cache first and hits the database only on a miss. The
    ''' result is always a row of that shared table, or Nothing if the identifier exists nowhere.
    ''' </summary>
    Public Function FindArtikelByArtikelident(ByVal Artikelident As Integer) As tblArtikel.ArtikelRow
        Dim A As tblArtikel.ArtikelRow

        A = AppDaten.Artikel.FindByArtikelident(Artikelident)
        If Not A Is Nothing Then Return A

        Using DA As New tblArtikelTableAdapters.ArtikelTableAdapter
            ' Appending keeps the rows already cached, and the final Find picks the newly loaded
            ' row out of them.
            DA.ClearBeforeFill = False
            DA.FillByArtikelident(AppDaten.Artikel, Artikelident)
            DA.ClearBeforeFill = True
        End Using

        Return AppDaten.Artikel.FindByArtikelident(Artikelident)
    End Function

    ''' <summary>
    ''' Only the first row matching the EAN is used. It is fetched again through
    ''' FindArtikelByArtikelident so that the caller gets the row from the shared cache and not from
    ''' the temporary table. Returns Nothing when no article carries the EAN.
    ''' </summary>
    Public Function FindArtikelByEAN(ByVal EAN As String) As tblArtikel.ArtikelRow
        Dim dtArtikel As tblArtikel.ArtikelDataTable
        Using DA As New tblArtikelTableAdapters.ArtikelTableAdapter
            dtArtikel = DA.GetDataByEAN(EAN)
            For Each ARow As tblArtikel.ArtikelRow In dtArtikel
                Return FindArtikelByArtikelident(ARow.Artikelident)
            Next
        End Using
        Return Nothing
    End Function

    Private objArtikel_LieferantBestellungen As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable
    ''' <summary>
    ''' On first read, loads open order processes with argument 0, the same default that
    ''' LoadLieferantBestellungen uses. Every method that touches this property therefore starts
    ''' from that set.
    ''' </summary>
    Public Property Artikel_LieferantBestellungen As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable
        Get
            If objArtikel_LieferantBestellungen Is Nothing Then
                Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
                objArtikel_LieferantBestellungen = DA.GetDataOffeneBestVorgaenge(0)
                DA = Nothing
            End If
            Return objArtikel_LieferantBestellungen
        End Get
        Set(ByVal value As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable)
            objArtikel_LieferantBestellungen = value
        End Set
    End Property

    ''' <summary>
    ''' Adds open processes when an inquiry status is requested, and delivered processes when a
    ''' delivery status is requested, both appended to the same cached table. The returned list
    ''' holds every row now in that cache, including rows loaded earlier, and is not filtered by
    ''' MitStatus or supplier.
    ''' </summary>
    Public Function LoadLieferantBestellungen(MitStatus() As ArtikelBestellungen.TypArtikelBestellStatus, Optional FuerLieferantNr As Integer = 0) As List(Of tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
        Dim liste As New List(Of tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)

        Using DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
            If MitStatus.Contains(ArtikelBestellungen.TypArtikelBestellStatus.AnfrageBestellt) OrElse MitStatus.Contains(ArtikelBestellungen.TypArtikelBestellStatus.AnfrageOffen) Then
                ' Reads the field directly, not the property, so no default load of open processes
                ' happens here.
                If objArtikel_LieferantBestellungen Is Nothing Then
                    objArtikel_LieferantBestellungen = DA.GetDataOffeneBestVorgaenge(FuerLieferantNr)
                Else
                    DA.ClearBeforeFill = False
                    DA.FillOffeneBestVorgaenge(objArtikel_LieferantBestellungen, FuerLieferantNr)
                End If
            End If

            If MitStatus.Contains(ArtikelBestellungen.TypArtikelBestellStatus.LieferungLieferschein) OrElse MitStatus.Contains(ArtikelBestellungen.TypArtikelBestellStatus.LieferungRechnung) OrElse MitStatus.Contains(ArtikelBestellungen.TypArtikelBestellStatus.Teillieferung) Then
                If objArtikel_LieferantBestellungen Is Nothing Then
                    objArtikel_LieferantBestellungen = DA.GetDataGelieferteVorgaenge(FuerLieferantNr)
                Else
                    DA.ClearBeforeFill = False
                    DA.FillGelieferteVorgaenge(objArtikel_LieferantBestellungen, FuerLieferantNr)
                End If
            End If

            For Each ABRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow In objArtikel_LieferantBestellungen
                liste.Add(ABRow)
            Next
        End Using

        Return liste
    End Function

    ''' <summary>
    ''' Each Save function returns the Update result of its cached table, meaning the number of rows
    ''' written.
    ''' </summary>
    Public Function SaveArtikel_LieferantBestellungen()
        Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
        Return DA.Update(Artikel_LieferantBestellungen)
    End Function

    Public Function SaveArtikel_LieferantBestellungen_Details()
        Dim DA As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
        Return DA.Update(Artikel_LieferantBestellungen_Details)
    End Function

    Public Function SaveArtikel_LieferantBestellungen_Details_Bundle()
        Dim DA As New tblArtikel_LieferantBestellungen_Details_BundlesTableAdapters.Artikel_LieferantBestellungen_Details_BundlesTableAdapter
        Return DA.Update(Artikel_LieferantBestellungen_Details_Bundle)
    End Function

    ''' <summary>
    ''' With Artikelident 0, builds a new unsaved row with a fresh article number and adds it to the
    ''' cache. A row added this way reaches the database only through SaveArtikel. With a given
    ''' identifier, the row is first inserted into the database under that fixed key and then loaded
    ''' into the cache.
    ''' </summary>
    Public Function CreateArtikelRow(Optional EAN As String = "", _
                                     Optional Matchcode As String = "", _
                                     Optional Artikelident As Integer = 0) As tblArtikel.ArtikelRow
        Dim ARow As tblArtikel.ArtikelRow
        If Artikelident = 0 Then
            ARow = Artikel.NewArtikelRow
            ARow.Artikelnummer = clsArtikel.NeueArtikelnummer
        Else
            ' IDENTITY_INSERT applies only to the current session, so the ON statement, the INSERT
            ' and the OFF statement all run on the same command and connection.
            Dim oCmd As SqlCommand = SqlConnect.CreateSqlCommand
            oCmd.CommandText = "SET IDENTITY_INSERT dbo.Artikel ON;"
            oCmd.ExecuteNonQuery()

            oCmd.CommandText = "INSERT INTO dbo.Artikel(Artikelident,Artikelnummer) VALUES(@Artikelident,@Artikelnummer)"
            oCmd.Parameters.AddWithValue("@Artikelident", Artikelident)
            oCmd.Parameters.AddWithValue("@Artikelnummer", clsArtikel.NeueArtikelnummer)
            oCmd.ExecuteNonQuery()
            oCmd.Parameters.Clear()

            oCmd.CommandText = "SET IDENTITY_INSERT dbo.Artikel OFF;"
            oCmd.ExecuteNonQuery()

            ' Loads the inserted row into AppDaten.Artikel, and the changes below are then pending
            ' on that cached row.
            ARow = FindArtikelByArtikelident(Artikelident)
        End If

        ' Left cuts the EAN to 20 characters and the Matchcode to 50, so a 24-digit value keeps
        ' its first 20 characters.
        ARow.ISBN = Left(EAN, 20)
        ARow.ISBN_Text = Left(EAN, 20)
        ARow.Matchcode = Left(Matchcode, 50)
        ARow.ArtikelArt = 0
        ARow.Aktiv = True
        ARow.Bestellen = True
        ' Only the in-memory row still needs adding, because the fixed-key row is already in the
        ' table after the fill.
        If Artikelident = 0 Then Artikel.AddArtikelRow(ARow)

        Return ARow
    End Function

    Public Function GetArtikelAdapter() As tblArtikelTableAdapters.ArtikelTableAdapter
        Return New tblArtikelTableAdapters.ArtikelTableAdapter
    End Function

    Public Function SaveArtikel() As Object
        Dim DA As New tblArtikelTableAdapters.ArtikelTableAdapter
        Return DA.Update(Artikel)
    End Function

    ''' <summary>
    ''' Returns the next free positive process number, for example 121 when the largest stored
    ''' number is 120. If the query throws, numbering starts at 1.
    ''' </summary>
    Public Function GetMaxBestellVorgangNr() As Integer
        Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter

        Try
            Return DA.MaxVorgangNr + 1
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Public Function CreateBestellvorgangBei(LieferantNr As Integer, _
                                            ZielStatus As String) As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow
        ' Reading the property may first trigger the default load of open processes.
        Dim ALRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow = Artikel_LieferantBestellungen.NewArtikel_LieferantBestellungenRow
        Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
        Try
            ALRow.VorgangNr = DA.MaxVorgangNr + 1
        Catch ex As Exception
            ALRow.VorgangNr = 1
        End Try

        ALRow.AnfrageNr = ALRow.VorgangNr
        ALRow.Status = ZielStatus
        ALRow.LieferantNr = LieferantNr
        ALRow.AnlageDatum = Date.Now
        ' Every date that is not set yet gets the same fixed 1899 date value, in both process
        ' creation methods.
        ALRow.BestellDatum = #12/31/1899#
        ALRow.RechnungDatum = #12/31/1899#
        ALRow.LieferDatum = #12/31/1899#
        ALRow.ÜberweisungAm = #12/31/1899#
        ALRow.FiBuGebuchtDate = #12/31/1899#
        ALRow.AutoWareneingangAbDem = #12/31/1899#
        Artikel_LieferantBestellungen.AddArtikel_LieferantBestellungenRow(ALRow)
        ' Saving at once fixes the new process number in the database before any positions refer
        ' to it.
        DA.Update(Artikel_LieferantBestellungen)
        DA = Nothing
        Return ALRow
    End Function

    ''' <summary>
    ''' Returns an existing process only when the target status is "AO" and a process with matching
    ''' supplier, status and sign of its number is cached. Otherwise it creates, saves and returns a
    ''' new one. Batch processes carry negative numbers and normal ones positive numbers, so the two
    ''' kinds never share a process.
    ''' </summary>
    Public Function CheckBestellvorgangBei(LieferantNr As Integer, ZielStatus As String, Optional FürStapelBestellung As Boolean = False) As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow
        Dim liste As List(Of tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow) = (From vbg In Artikel_LieferantBestellungen Where vbg.LieferantNr = LieferantNr AndAlso vbg.Status = ZielStatus Select vbg).ToList
        ' Open processes for the supplier are loaded from the database only when none with the
        ' target status are cached yet.
        If liste.Count = 0 Then
            Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
            DA.ClearBeforeFill = False
            DA.FillOffeneBestVorgaenge(Artikel_LieferantBestellungen, LieferantNr)
            DA = Nothing
        End If

        'Versuche die Vorgänge dem Lieferanten nach zu finden
        If FürStapelBestellung Then
            'wenn es ein Stapelverarbeitungsvorgang ist -> VorgangNr < 0
            liste = (From vbg In Artikel_LieferantBestellungen Where vbg.VorgangNr < 0 AndAlso vbg.LieferantNr = LieferantNr AndAlso vbg.Status = ZielStatus Select vbg).ToList
        Else
            'wenn es kein Stapelverarbeitungsvorgang ist -> VorgangNr > 0
            liste = (From vbg In Artikel_LieferantBestellungen Where vbg.VorgangNr > 0 AndAlso vbg.LieferantNr = LieferantNr AndAlso vbg.Status = ZielStatus Select vbg).ToList
        End If

        'Neuanlage wenn keine Vorgänge gefunden wurden oder ZielStatus nicht AO ist
        If liste.Count = 0 Or ZielStatus <> "AO" Then
            ' For any status other than "AO" a new process is always created, even if matching
            ' ones exist.
            Dim ALRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow = Artikel_LieferantBestellungen.NewArtikel_LieferantBestellungenRow
            Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
            If FürStapelBestellung Then
                ' Batch numbers count downward, so a smallest number of -3 gives -4, while normal
                ' numbers continue at the largest number plus 1.
                ALRow.VorgangNr = DA.MinVorgangNr - 1
            Else
                ALRow.VorgangNr = DA.MaxVorgangNr + 1
            End If

            ALRow.AnfrageNr = ALRow.VorgangNr
            ALRow.Status = ZielStatus
            ALRow.LieferantNr = LieferantNr
            ALRow.AnlageDatum = Date.Now
            ALRow.BestellDatum = #12/31/1899#
            ALRow.RechnungDatum = #12/31/1899#
            ALRow.LieferDatum = #12/31/1899#
            ALRow.ÜberweisungAm = #12/31/1899#
            ALRow.FiBuGebuchtDate = #12/31/1899#
            ALRow.AutoWareneingangAbDem = #12/31/1899#
            Artikel_LieferantBestellungen.AddArtikel_LieferantBestellungenRow(ALRow)
            DA.Update(Artikel_LieferantBestellungen)
            DA = Nothing

            Dim DADetails As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
            DADetails.ClearBeforeFill = False
            ' Loads any positions already stored under the new number into the shared details
            ' cache. A freshly created number normally yields none.
            DADetails.FillByVorgangNr(Artikel_LieferantBestellungen_Details, ALRow.VorgangNr)
            DADetails = Nothing

            Return ALRow
        End If

        'Ansonsten den ersten Vorgang zurückgeben
        Return liste.First
    End Function

    ''' <summary>
    ''' Returns the highest LfdNr among cached positions of the process, or 0 when none are cached,
    ''' so the next position number is the result plus 1. Positions not yet loaded into the cache
    ''' are not counted.
    ''' </summary>
    Public Function BestellPositionenMaxLfdNummer(VorgangNr As Integer) As Short
        Dim PosNr As Short = 0
        For Each APRow As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow In Artikel_LieferantBestellungen_Details
            If APRow.VorgangNr = VorgangNr AndAlso PosNr < APRow.LfdNr Then PosNr = APRow.LfdNr
        Next

        Return PosNr
    End Function

    Private objArtikel_LieferantBestellungen_Details As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable
    ''' <summary>
    ''' Created empty on first read and filled only by the appending loaders, so it collects
    ''' positions from several processes.
    ''' </summary>
    Public ReadOnly Property Artikel_LieferantBestellungen_Details As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable
        Get
            If objArtikel_LieferantBestellungen_Details Is Nothing Then
                objArtikel_LieferantBestellungen_Details = New tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable
            End If
            Return objArtikel_LieferantBestellungen_Details
        End Get
    End Property

    Private objArtikel_LieferantBestellungen_Details_Bundle As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesDataTable
    Public ReadOnly Property Artikel_LieferantBestellungen_Details_Bundle As tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesDataTable
        Get
            If objArtikel_LieferantBestellungen_Details_Bundle Is Nothing Then
                objArtikel_LieferantBestellungen_Details_Bundle = New tblArtikel_LieferantBestellungen_Details_Bundles.Artikel_LieferantBestellungen_Details_BundlesDataTable
            End If
            Return objArtikel_LieferantBestellungen_Details_Bundle
        End Get
    End Property

    ''' <summary>
    ''' Sums directly in the database through a query, without using any cache.
    ''' </summary>
    Public Function GetReservierteMenge(Artikelident As Integer) As Double
        Dim DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
        Return DA.SumBestellt(Artikelident)
    End Function

    Public Function GetAbholfachMenge(Artikelident As Integer) As Double
        Dim DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
        Return DA.SumZugewiesen(Artikelident)
    End Function

    ''' <summary>
    ''' Sums the quantities of cached positions for the article whose process has the given status.
    ''' For example, positions of 5 under a "BE" process, 3 under an "AO" process and -2 give 5.
    ''' Only positive quantities count.
    ''' </summary>
    Public Function GetBestellteMenge(Artikelident As Integer, Optional BestellStatus As String = "BE") As Double
        Dim Menge As Double = 0

        Dim Positionen = From BestDetRow In Artikel_LieferantBestellungen_Details Where BestDetRow.Artikelident = Artikelident Select BestDetRow
        ' When no positions of the article are cached, its ordered positions are loaded from the
        ' database into the shared details table.
        If Positionen Is Nothing OrElse Positionen.Count = 0 Then
            'wenn keine Positionen vorhanden sind, bestellte Positionen des Artikels nachladen
            Dim DADetails As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
            DADetails.ClearBeforeFill = False
            DADetails.FillByBestelltArtikelident(Artikel_LieferantBestellungen_Details, Artikelident)
            DADetails = Nothing
        End If

        ' Iterates the shared AppDaten tables, so the result reflects whatever that instance has
        ' cached.
        For Each Pos As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow In AppDaten.Artikel_LieferantBestellungen_Details
            Dim ALRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow
            If Pos.Artikelident = Artikelident AndAlso Pos.Menge > 0 Then
                ALRow = AppDaten.Artikel_LieferantBestellungen.FindByVorgangNr(Pos.VorgangNr)
                If Not ALRow Is Nothing AndAlso ALRow.Status = BestellStatus Then
                    Menge += Pos.Menge
                ElseIf ALRow Is Nothing Then
                    'wenn kein Vorgang gefunden wurde, daten nachladen
                    Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
                    DA.ClearBeforeFill = False
                    ' A missing process is appended by its number into the cached field, and the
                    ' status is checked again only if the database returned it.
                    Dim Anzahl As Integer = DA.FillByVorgangNr(objArtikel_LieferantBestellungen, Pos.VorgangNr)
                    If Anzahl > 0 Then
                        'erneut versuchen den Vorgang zu laden und beim gesuchten Status die Menge hinzu zählen
                        ALRow = AppDaten.Artikel_LieferantBestellungen.FindByVorgangNr(Pos.VorgangNr)
                        If ALRow.Status = BestellStatus Then Menge += Pos.Menge
                    End If
                    DA = Nothing
                End If
            End If
        Next

        Return Menge
    End Function

    Private _Adressen As New tblAdressen.AdressenDataTable
    Public Property Adressen As tblAdressen.AdressenDataTable
        Get
            Return _Adressen
        End Get
        Set(ByVal value As tblAdressen.AdressenDataTable)
            _Adressen = value
        End Set
    End Property

    Private objDAAdressen As tblAdressenTableAdapters.AdressenTableAdapter
    ''' <summary>
    ''' Appends the address to the cached Adressen table and returns it. Returns Nothing when the
    ''' database has no row for the group and number.
    ''' </summary>
    Public Function GetAdresse(AdrGruppe As Byte, AdrNummer As Integer) As tblAdressen.AdressenRow
        Dim A As tblAdressen.AdressenRow = Nothing
        If objDAAdressen Is Nothing Then objDAAdressen = New tblAdressenTableAdapters.AdressenTableAdapter

        objDAAdressen.ClearBeforeFill = False
        If objDAAdressen.FillByGruppeNummer(Adressen, AdrGruppe, AdrNummer) > 0 Then _
            A = Adressen.FindByGruppeNummer(AdrGruppe, AdrNummer)
        objDAAdressen.ClearBeforeFill = True

        Return A
    End Function

    Private _Kundenreservierungen As New Artikel_Kundenreservierungen
    Public Property Kundenreservierungen() As Artikel_Kundenreservierungen
        Get
            Return _Kundenreservierungen
        End Get
        Set(ByVal value As Artikel_Kundenreservierungen)
            _Kundenreservierungen = value
        End Set
    End Property


    Private objDAKundenRes As Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierungTableAdapter
    Public Function GetArtikel_KundenReservierungAdapter() As Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierungTableAdapter
        ' A single adapter is created on first use and reused for all reservation reads.
        If objDAKundenRes Is Nothing Then objDAKundenRes = New Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierungTableAdapter
        Return objDAKundenRes
    End Function

    ''' <summary>
    ''' Returns the reservation row only when the fill reads exactly one row. Otherwise the result
    ''' is Nothing, even if rows were appended to the cache.
    ''' </summary>
    Public Function GetKundenreservierung(VorgangNr As String) As Artikel_Kundenreservierungen.Artikel_KundenReservierungRow
        Dim DA As Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierungTableAdapter = GetArtikel_KundenReservierungAdapter()
        Dim ABRow As Artikel_Kundenreservierungen.Artikel_KundenReservierungRow = Nothing

        DA.ClearBeforeFill = False
        If DA.FillByVorgangNr(Kundenreservierungen.Artikel_KundenReservierung, VorgangNr) = 1 Then
            ABRow = Kundenreservierungen.Artikel_KundenReservierung.FindByVorgangNr(VorgangNr)
        End If
        DA.ClearBeforeFill = True

        Return ABRow
    End Function

    ''' <summary>
    ''' Art 1 marks a remark and Art 0 a processing log entry, both stored through
    ''' AddReservierungDetailSonstDaten.
    ''' </summary>
    Public Shared Sub AddReservierungDetailBemerkung(ReservNr As String, ReservLfdNr As Integer, MAKürzel As String, Bemerkung As String)
        AddReservierungDetailSonstDaten(ReservNr, ReservLfdNr, 1, MAKürzel, Bemerkung)
    End Sub

    Public Shared Sub AddReservierungDetailVerarbeitungLog(ReservNr As String, ReservLfdNr As Integer, MAKürzel As String, InfoText As String)
        AddReservierungDetailSonstDaten(ReservNr, ReservLfdNr, 0, MAKürzel, InfoText)
    End Sub

    ''' <summary>
    ''' Appends a text entry to a reservation line and saves it at once. Empty text is ignored, and
    ''' any exception, including a failed save, is swallowed without notice.
    ''' </summary>
    Public Shared Sub AddReservierungDetailSonstDaten(ReservNr As String, ReservLfdNr As Integer, Art As Byte, MAKürzel As String, InfoText As String)
        Try
            If InfoText <> "" Then
                Using DA As New tblArtikel_KundenReservierung_Details_SonstDatenTableAdapters.Artikel_KundenReservierung_Details_SonstDatenTableAdapter
                    Dim dtBemerkung As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable
                    Dim BRow As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenRow

                    ' Numbering is kept separately for each combination of reservation, line and
                    ' Art.
                    dtBemerkung = DA.GetDataByResNr_LfdNr_Art(ReservNr, ReservLfdNr, Art)
                    Dim maxLfdNr As Integer = 0
                    For Each BRow In dtBemerkung
                        If BRow.LfdNr > maxLfdNr Then maxLfdNr = BRow.LfdNr
                    Next
                    ' The next number is the highest existing number plus 1, so existing 1, 2 and
                    ' 4 give 5, and an empty set gives 1.
                    maxLfdNr += 1

                    BRow = dtBemerkung.NewArtikel_KundenReservierung_Details_SonstDatenRow
                    BRow.ReservierungVorgangNr = ReservNr
                    BRow.ReservierungLfdNr = ReservLfdNr
                    BRow.Art = Art
                    BRow.LfdNr = maxLfdNr
                    BRow.Bemerkung = InfoText
                    BRow.Datum = Now
                    BRow.MAKuerzel = MAKürzel

                    dtBemerkung.Rows.Add(BRow)
                    DA.Update(dtBemerkung)
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks the stock bookings marked with the shop reservation remark. For each article it adds
    ''' up the reserved quantities, then posts one correcting stock booking with that total and
    ''' stamps the processed rows. Rows are grouped by consecutive runs of the same article, so the
    ''' grouping follows the order returned by the query.
    ''' </summary>
    Public Shared Sub RepariereBratavanShop_Lagerbuchungen()
        Dim LetzteArtNr As Integer = 0
        Dim LetzteMenge As Double = 0
        ' One timestamp is used for every stamped row and every correction text in this run, so
        ' the rows and the bookings carry the same text.
        Dim Zeitstempel As Date = CDate(Date.Now.ToShortDateString & " " & Date.Now.ToLongTimeString)

        Using DA As New tblArtikel_BestandBuchungenTableAdapters.Artikel_BestandBuchungenTableAdapter
            Dim LBuchDT As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable = DA.GetDataByBemerkung("WebBest;Reservierung")
            For Each LBRow As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenRow In LBuchDT.Rows
                ' Rows whose remark is not exactly this text, case aside, are skipped even if the
                ' query returned them.
                If LBRow.Bemerkung = "WebBest;Reservierung" Then
                    ' A change of article closes the previous run. That run is booked and saved
                    ' only if it had an article and a non-zero total.
                    If LetzteArtNr <> LBRow.ArtikelIdent Then
                        'vorhergehende Buchung zu Ende abarbeiten
                        If LetzteArtNr <> 0 AndAlso LetzteMenge <> 0 Then
                            BelleTra.Artikel.Allgemein.Buchung.LagerBuchen(LetzteArtNr, LetzteMenge, 0, 0, 0, "", 0, True, True, Date.MinValue, Date.MinValue, True, "WebBest;Korrekturbuchung " & Zeitstempel, 0, "")

                            ' Writes the stamped remarks of all rows handled so far, while the
                            ' current row is not yet changed.
                            DA.Update(LBuchDT)
                        End If

                        LetzteArtNr = LBRow.ArtikelIdent
                        LetzteMenge = 0
                    End If

                    ' Only negative bookings count and get stamped, so rows of -2, -1 and +1 give
                    ' a correction of 3, and the +1 row keeps its remark.
                    If LBRow.Menge < 0 Then
                        LetzteMenge += -LBRow.Menge
                        LBRow.Bemerkung &= " " & Zeitstempel
                    End If
                End If
            Next

            ' Books the last run after the loop, here without the non-zero check on the total.
            If LetzteArtNr <> 0 Then
                BelleTra.Artikel.Allgemein.Buchung.LagerBuchen(LetzteArtNr, LetzteMenge, 0, 0, 0, "", 0, True, True, Date.MinValue, Date.MinValue, True, "WebBest;Korrekturbuchung " & Zeitstempel, 0, "")
                DA.Update(LBuchDT)
            End If
        End Using
    End Sub

    Private _Artikel_ISBN_Stapel As Artikel_ISBN_Stapel
    Public Property Artikel_ISBN_Stapel As Artikel_ISBN_Stapel
        Get
            Return _Artikel_ISBN_Stapel
        End Get
        Set(ByVal value As Artikel_ISBN_Stapel)
            _Artikel_ISBN_Stapel = value
        End Set
    End Property

    ''' <summary>
    ''' The adapter is kept for reuse, and each call inserts one row straight into the database
    ''' without touching any cached table.
    ''' </summary>
    Private objDAISBNStapel As Artikel_ISBN_StapelTableAdapters.Artikel_ISBN_StapelTableAdapter
    ''' <summary>
    ''' An omitted EKDatum is passed as Date's default value, and the final column is always
    ''' inserted as False.
    ''' </summary>
    Public Sub AddToISBNStapel(EAN As String, Optional Min As Double = 0, Optional Max As Double = 0, Optional WarGr As String = "", Optional Menge As Double = 0, Optional EKDatum As Date = Nothing)
        If objDAISBNStapel Is Nothing Then objDAISBNStapel = New Artikel_ISBN_StapelTableAdapters.Artikel_ISBN_StapelTableAdapter
        objDAISBNStapel.Insert(EAN, Min, Max, WarGr, Menge, EKDatum, False)
    End Sub
End Class
End Namespace
