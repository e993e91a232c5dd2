' Builds on the shared project/work-order position base to add behaviour for order positions.
' PositionInArtikelstamm finds or creates an article-master row by HKZ and order number, then can
' copy the heating label, DEL notes (as raw-material rows) and file links onto it. Dateilinks, the
' CU tables and Lagerbuchungen are created on first access and then reused; the stock bookings are
' taken from the parent position collection. The stock properties read ordered and planned
' quantities from stored procedures, sum the booked outflows, and LagerbuchungMoeglich compares
' the remaining open quantity with stock. Option Compare Text makes string comparisons such as HKZ
' <> "" or NACHTRKZ <> "" case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.DataSets
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Windows
Imports Quatero.Basis.evrovanProjektauftrag

<Serializable>
Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

    Public MustOverride Function Gleich(ByVal P As clsBaseAuftragPosition) As Boolean
    Public MustOverride Function LiegtVor(ByVal P As clsBaseAuftragPosition) As Boolean

    Private Const cMinutenWahlEigen As String = "Eigen"
    Private Const cMinutenWahlFremd As String = "Fremd"
    Private Const cKennungStringDirekt As String = "KennungDirekt"

    Public MustOverride ReadOnly Property MaterialRohstoffZuschlag As Double
    Public MustOverride ReadOnly Property MaterialRohstoffBeschaffungskosten As Double

#Region " Properties für Kopfpositionen "
    ''' <summary>
    ''' Typed as Object, so members such as HeizungslabelRelevant, Row and SaveToArtikel are
    ''' resolved at run time; a derived class or caller must supply an object that has them.
    ''' </summary>
    Protected objHeatinglabel As Object

    ''' <summary>
    ''' Nothing means not loaded yet; the Dateilinks getter fills it on demand through
    ''' LoadDateilinks.
    ''' </summary>
    Public objDateilinks As clsPositionDateilinksCollection
    ''' <summary>
    ''' Both CU tables start as Nothing and are created empty by their property getters on first
    ''' read.
    ''' </summary>
    Private objPosCUDataTable As tblAuftrag_Positionen_CU.Auftrag_Positionen_CUDataTable
    Private objPosUPosCUDataTable As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CUDataTable
    ''' <summary>
    ''' DELNotierungenInArtikelstamm casts this to IEnumerable and expects each element to be a
    ''' clsAuftrag_Positionen_CUEntity.
    ''' </summary>
    Public objDELNotizen As Object
    'Lagerbuchungen beziehen sich auf LfdNr, welche in SQL die Positionsnummer aus der KopfPosition ist
    Friend objLagerbuchungen As System.Collections.IList
    'hier erfolgt der Zugriff auf die Tabelle Auftrag_Positionen_Aufmaßmengen in der Fassung zum Zwecke des UpToDate-Stellens von Material von 9/2011
    Private objAufmassMengen As ICollectionView
    Private blnHeatinglabelMoeglich As Boolean
    Private objNachtragPositionenLinks As List(Of tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTRow)

    ''' <summary>
    ''' Looks up the article by HKZ and order number. When none exists, it creates one from this
    ''' position's data and saves it, plus its long text. An existing article is reused without
    ''' changing its fields. The three flags then decide what is copied onto the row. Any failure
    ''' surfaces as an exception; otherwise the result is True.
    ''' </summary>
    Public Overridable Function PositionInArtikelstamm(ByVal ZielHKZ As String, ByVal ZielBestellNummer As String, ByVal HeatinglabelDatenÜbernehmen As Boolean, ByVal DELNotizenÜbernehmen As Boolean, ByVal DateilinksÜbernehmen As Boolean) As Boolean

        Dim Artikeldt As New ProjektRegieauftrag.Basis.tblArtikelTableAdapters.ArtikelTableAdapter
        Dim Artikel As ProjektRegieauftrag.Basis.tblArtikel.ArtikelDataTable

        ' When several articles match, only the first row is used.
        Artikel = Artikeldt.GetDataByHKZ_BestellNr(ZielHKZ, ZielBestellNummer)
        Dim UrBestellNr As String = ZielBestellNummer
        Dim UrHKZ As String = ZielHKZ

        Dim ArtikelRow As ProjektRegieauftrag.Basis.tblArtikel.ArtikelRow

        If Artikel.Rows.Count = 0 Then
            ArtikelRow = Artikel.NewArtikelRow
            ArtikelRow.HKZ = ZielHKZ
            ArtikelRow.BestellNr = ZielBestellNummer
            ArtikelRow.MatchCode = Me.MATCHCODE
            ArtikelRow.ArtikelNummer = Me.ArtikelNummer
            ' The short texts are cut to their first 40 characters; for example, a 55-character
            ' Kurz1 keeps characters 1 to 40.
            ArtikelRow.Text1 = Left(Me.Kurz1, 40)
            ArtikelRow.Text2 = Left(Me.Kurz2, 40)
            ArtikelRow.Text3 = Left(Me.Kurz3, 40)

            ArtikelRow.MengenEinheit = Einheit

            ArtikelRow.LohnMinuten = Lohnminuten

            ArtikelRow.Kennung = Zeilentyp
            ArtikelRow.Brutto = Verkauf
            ' Text that is only whitespace counts as no own text, the same test used before
            ' writing the long text below.
            ArtikelRow.EigenerTextVorhanden = (Trim(Langtext) <> "")
            'Jahresrabatt wird hier nicht berücksichtigt, um die Ursprungs EK zu haben
            If Verkauf = 0 Then
                ' Guards the division: a sales price of 0 stores a multiplier of 0 instead of an
                ' infinite or undefined ratio.
                ArtikelRow.EKMulti = 0
            Else
                ' Purchase-to-sales ratio from the unreduced prices; for example, EP 45 and
                ' Verkauf 60 give 0.75.
                ArtikelRow.EKMulti = EP / Verkauf
            End If
            Artikel.AddArtikelRow(ArtikelRow)
            ' The row is saved before the long-text step, which reads ArtikelRow.Nummer as the
            ' article ident.
            Artikeldt.Update(Artikel)

            If Trim(Langtext) <> "" Then
                ' Long text goes through the article data layer, keyed by the new row's Nummer and
                ' the target order number.
                Dim neuArtikel As New Global.Quatero.Artikel.Daten.TabellenManagen
                neuArtikel.Ident = ArtikelRow.Nummer
                neuArtikel.EigenerText_Langtext = Me.Langtext
                neuArtikel.BestellNr = ZielBestellNummer
                neuArtikel.EigenenTextSchreiben()
            End If
        Else
            ' The article already exists, so its master data is left as it is; only the optional
            ' copies below touch it.
            ArtikelRow = DirectCast(Artikel.Rows(0), ProjektRegieauftrag.Basis.tblArtikel.ArtikelRow)
        End If

        ' Copied only when requested and a heating-label object exists; the call is late-bound.
        If HeatinglabelDatenÜbernehmen AndAlso Me.Heatinglabel IsNot Nothing Then
            Me.Heatinglabel.SaveToArtikel(ArtikelRow)
        End If

        If DELNotizenÜbernehmen Then

            DELNotierungenInArtikelstamm(ArtikelRow)

        End If

        ' Reading Dateilinks may trigger the lazy load. If loading fails, the property stays
        ' Nothing and this step is skipped.
        If DateilinksÜbernehmen AndAlso Me.Dateilinks IsNot Nothing Then
            Me.Dateilinks.SaveToArtikel(ArtikelRow)
        End If

        Return True

    End Function

    'bedeutet Position trägt Heatinglabeldaten
    Public Overridable ReadOnly Property InfoIsHeatinglabelRelevant() As Boolean
        Get
            'Diese Art der Prüfung ist erforderlich, um nicht die Heatinglabelinformationen für alle Positionen zu erzeugen
            If Me.Heatinglabel.HeizungslabelRelevant Then Return True

            ' Reached when the label is not relevant. The check above reads the member without a
            ' null test, so Heatinglabel must already be set.
            Return False

        End Get
    End Property
    'Hier können PositionsInfos liegen
    Public Overridable ReadOnly Property Heatinglabel() As Object
        Get
            ' The base version only returns the field; it never creates the object.
            Return objHeatinglabel
        End Get
    End Property

    ''' <summary>
    ''' Deletes the label's database row and clears the in-memory object, then notifies both
    ''' properties, because InfoIsHeatinglabelRelevant depends on Heatinglabel.
    ''' </summary>
    Public Sub RemoveHeatinglabelDaten()
        If Heatinglabel.Row IsNot Nothing Then
            Dim DT As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_HLTableAdapters.Auftrag_Positionen_HLTableAdapter
            Heatinglabel.Row.Delete()
            ' Update receives the parent collection's whole heating-label table, so any other
            ' pending changes in that shared table are written as well.
            DT.Update(ParentPositionCollection.PosHLDataTable)
        End If
        objHeatinglabel = Nothing
        PropertyChanged("Heatinglabel")
        PropertyChanged("InfoIsHeatinglabelRelevant")
    End Sub

    ''' <summary>
    ''' Hook with no base behaviour; derived positions override it to store label changes.
    ''' </summary>
    Public Overridable Sub SaveChangesHeatingLabel(Optional ByVal KeineArtikelUpdateFrage As Boolean = False)
    End Sub

    ''' <summary>
    ''' Base default reports that no article update took place.
    ''' </summary>
    Protected Overridable Function ArtikelHeatinglabelAktualisieren() As Boolean
        Return False
    End Function

    'hier kann man Dateien abspeichern
    Public Overridable Property Dateilinks() As clsPositionDateilinksCollection
        Get
            ' When the parent is not a clsPositionCollection or loading fails, Nothing is returned
            ' and the next read tries again.
            If objDateilinks Is Nothing Then LoadDateilinks()
            Return objDateilinks
        End Get
        Set(ByVal value As clsPositionDateilinksCollection)
            objDateilinks = value
            PropertyChanged("Dateilinks", False)
        End Set
    End Property

    Public Overridable Sub SaveDateilinks()
        ' Nothing is written when the links were never loaded.
        If objDateilinks IsNot Nothing Then objDateilinks.SaveDataTableToDB()

    End Sub

    ''' <summary>
    ''' Loads only through a parent clsPositionCollection; any exception is caught and ignored,
    ''' leaving objDateilinks as it was.
    ''' </summary>
    Public Sub LoadDateilinks()
        Try
            If TypeOf ParentPositionCollection Is clsPositionCollection Then
                objDateilinks = DirectCast(ParentPositionCollection, clsPositionCollection).CreateDateilinksCollection(Me)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Property PosCUDataTable() As tblAuftrag_Positionen_CU.Auftrag_Positionen_CUDataTable
        Get
            ' Setting the table to Nothing makes the next read create a fresh, empty table.
            If objPosCUDataTable Is Nothing Then objPosCUDataTable = New tblAuftrag_Positionen_CU.Auftrag_Positionen_CUDataTable
            Return objPosCUDataTable
        End Get
        Set(ByVal value As tblAuftrag_Positionen_CU.Auftrag_Positionen_CUDataTable)
            objPosCUDataTable = value
        End Set
    End Property

    Public Property PosUPosCUDataTable() As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CUDataTable
        Get
            If objPosUPosCUDataTable Is Nothing Then objPosUPosCUDataTable = New tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CUDataTable
            Return objPosUPosCUDataTable
        End Get
        Set(ByVal value As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CUDataTable)
            objPosUPosCUDataTable = value
        End Set
    End Property
#End Region

#Region "PositionAnpassung"

    ''' <summary>
    ''' Replaces the article's raw-material rows with ones built from this position's DEL notes. It
    ''' first deletes and saves all existing rows for the article's HKZ and order number. It then
    ''' adds one row per note whose material type has a default marker.
    ''' </summary>
    Private Sub DELNotierungenInArtikelstamm(ByVal Artikel As ProjektRegieauftrag.Basis.tblArtikel.ArtikelRow)
        Dim ArtikelRohstoffeDT As New tblArtikel_RohstoffeTableAdapters.Artikel_RohstoffeTableAdapter

        Dim ArtikelRohstoffeDaten As tblArtikel_Rohstoffe.Artikel_RohstoffeDataTable

        'Erst mal alle alten merker löschen
        ArtikelRohstoffeDaten = ArtikelRohstoffeDT.GetDataByHKZ_BestellNr(Artikel.HKZ, Artikel.BestellNr)
        ' When there are no old rows, the delete round-trip is skipped, but the same table is
        ' still used for the inserts.
        If ArtikelRohstoffeDaten.Rows.Count > 0 Then
            For Each Row As DataRow In ArtikelRohstoffeDaten.Rows
                Row.Delete()
            Next
            ArtikelRohstoffeDT.Update(ArtikelRohstoffeDaten)
        End If

        'Nun den Merker aus DELNMG wiederherstellen
        Dim DELNotizenCollection As New clsVorgabeDELNotierungenCollection
        Dim entMerker As String

        ' DELNotizen must be set and contain clsAuftrag_Positionen_CUEntity items; the For Each
        ' casts each element.
        For Each DelNotiz As clsAuftrag_Positionen_CUEntity In DirectCast(Me.DELNotizen, IEnumerable)
            ' Default markers are matched by material type; notes without a matching default
            ' produce no row.
            Dim merkerVorgaben = From entM In DELNotizenCollection Where entM.MaterialArt = DelNotiz.MaterialArt
            If merkerVorgaben.Count > 0 Then
                ' When several defaults share a material type, the first one supplies the marker.
                entMerker = merkerVorgaben.First.Merker
                ArtikelRohstoffeDaten.AddArtikel_RohstoffeRow(Artikel.HKZ, Artikel.BestellNr, entMerker, DelNotiz.MaterialArt, 1, DelNotiz.GewichtPro100, DelNotiz.Preisbasis)
            End If
        Next
        ' The deletes were already saved, so this Update writes only the rows added in the loop;
        ' with no additions it changes nothing.
        ArtikelRohstoffeDT.Update(ArtikelRohstoffeDaten)

    End Sub

    Public Overridable ReadOnly Property DELNotizen() As Object
        Get
            Return objDELNotizen
        End Get
    End Property


#Region "Contextmenü"

    ''' <summary>
    ''' Reading always returns Projektauftrag, while writing goes to the base, so a value just set
    ''' is not necessarily what is read back.
    ''' </summary>
    Public Overrides Property ParentVorgang As IProjektRegieVorgang
        Get
            Return Projektauftrag
        End Get
        Set(value As IProjektRegieVorgang)
            MyBase.ParentVorgang = value
        End Set
    End Property

    ''' <summary>
    ''' Subtotal rows can never be deleted. If the collection allows deletion, a confirmed order
    ''' blocks it only for positions transferred to the measurement app. Otherwise, only an offer
    ''' with a non-empty NACHTRKZ in an editable collection allows it; for example, status Angebot,
    ''' NACHTRKZ "N1" and AllowEdit True give True.
    ''' </summary>
    Public ReadOnly Property AllowPosDelete() As Boolean
        Get
            If ZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then Return False 'z.B. Summe
            If ParentPositionCollection.AllowPosDelete Then
                If AuftragStatusFürUnterpos = TypAuftragStatus.StatusAuftragBestätigung Then
                    Return (Not AnAufmassAppUebertragen) 'Bestätigter Auftrag keine App Aktivität, aber Positionen in Aufmassbücher
                Else
                    Return True
                End If
            Else
                If AuftragStatusFürUnterpos = TypAuftragStatus.StatusAngebot AndAlso NACHTRKZ <> "" AndAlso ParentPositionCollection.AllowEdit Then
                    'Besonderheit für Nachtragsaufträge, damit wieder raus kann, was man reinpackt hat
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
    End Property
#End Region

#End Region

#Region "Druck"

    ''' <summary>
    ''' Defers to the base when this position's own print bit or the order-wide long-text option is
    ''' set. Otherwise a parent position's print bit decides, and a position with no parent falls
    ''' back to the base.
    ''' </summary>
    Public Overrides ReadOnly Property LangtextWirdGedruckt As Boolean
        Get
            If IsKennungLangtextDrucken OrElse Projektauftrag.AuftragDaten.TextDruckenLang Then
                Return MyBase.LangtextWirdGedruckt
            Else

                'Besonderheit Headers auf Seiten drucken
                If ParentPos IsNot Nothing Then
                    Return ParentPos.IsKennungLangtextDrucken
                Else
                    Return MyBase.LangtextWirdGedruckt
                End If
            End If
        End Get
    End Property

    Public Function IsKennungLangtextDrucken() As Boolean

        ' Tests bit 64 of Kennung; for example, 72 (64 + 8) gives True and 8 gives False.
        Return (Me.Kennung And 64) <> 0
    End Function
#End Region

#Region "Sonstiges"
    Public ReadOnly Property LeerePosition() As Boolean
        Get
            Try
                ' A position counts as empty only with every field at its start value, including
                ' Menge equal to 1 (not 0) and no sub-positions.
                Return BestellNummer = "" AndAlso Kurz1 = "" AndAlso EP = 0 AndAlso Menge = 1 AndAlso Zeilentyp = 0 AndAlso Kurz2 = "" AndAlso Kurz3 = "" AndAlso Langtext = "" _
                    AndAlso Lohnminuten = 0 AndAlso (Unterpositionen Is Nothing OrElse Unterpositionen.Count = 0)
            Catch ex As Exception
                ' Any failure while reading the fields reports the position as not empty.
                Return False
            End Try
        End Get
    End Property

    Public Overrides ReadOnly Property Lagerbuchungen() As System.Collections.IList
        Get
            ' Built once from the parent collection and cached. Later changes in PosLagerbuchungen
            ' are not seen until objLagerbuchungen is set back to Nothing, which code in the same
            ' assembly can do.
            If objLagerbuchungen Is Nothing Then
                'Lagerbuchungen muss die Kopfposition tragen, da das Sql-Prozedur dies leider bisher nicht hergibt
                Dim Collection As IEnumerable(Of Object) = From entL In ParentPositionCollection.PosLagerbuchungen Where entL.LfdZaehler = LfdZaehler AndAlso entL.UPos_LfdNr = 0
                objLagerbuchungen = Collection.ToList
            End If

            Return objLagerbuchungen
        End Get
    End Property

    ''' <summary>
    ''' Ermittelt die bestellte Menge aus der Bestellverwaltung
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property BestellteMenge() As Double
        Get
            ' Without both HKZ and order number, no query runs and 0 is returned.
            If HKZ <> "" AndAlso BestellNummer <> "" Then


                Dim sqlcmd As New SqlCommand
                Dim DBAdapter As New SqlDataAdapter
                Dim Daten As New DataTable


                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.Connection = SqlConnect.GetSqlCon

                ' When the shared connection is busy, a separate connection is used so this query
                ' does not collide with it.
                If sqlcmd.Connection.State = ConnectionState.Executing Then
                    sqlcmd.Connection = SqlConnect.GetSqlConNeu
                End If

                sqlcmd.CommandText = "Bestellung_GetBestellteMengeFuerArtikel"
                sqlcmd.CommandTimeout = 600

                With sqlcmd.Parameters.Add("@In_HKZ", SqlDbType.VarChar, 4)
                    .Value = HKZ
                End With

                With sqlcmd.Parameters.Add("@In_Bestellnr", SqlDbType.VarChar, 15)
                    .Value = BestellNummer
                End With

                With sqlcmd.Parameters.Add("@In_VerplantMitRefrenzMengen", SqlDbType.Bit)
                    ' The global stock setting is passed to the procedure as a bit.
                    .Value = clsProjektauftrag.GlobaleVorgaben.Artikel_LagerEigenenHändlerBuchen
                End With

                DBAdapter.SelectCommand = sqlcmd

                DBAdapter.Fill(Daten)

                If Daten.Rows.Count > 0 Then
                    ' The first cell of the first result row is converted with UtilDouble.NZ; an
                    ' empty result falls through to 0.
                    Return UtilDouble.NZ(Daten.Rows(0).Item(0))
                End If

            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Ermittelt die verplante Menge aus der Bestellverwaltung
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property VerplanteMenge() As Double
        Get
            ' Also needs the order, because the procedure is scoped to this order's process
            ' number.
            If ProjektAuftrag IsNot Nothing AndAlso HKZ <> "" AndAlso BestellNummer <> "" Then


                Dim sqlcmd As New SqlCommand
                Dim DBAdapter As New SqlDataAdapter
                Dim Daten As New DataTable


                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.Connection = SqlConnect.GetSqlCon

                If sqlcmd.Connection.State = ConnectionState.Executing Then
                    sqlcmd.Connection = SqlConnect.GetSqlConNeu
                End If

                sqlcmd.CommandText = "Bestellung_GetVerplanteMengeFuerArtikel"
                sqlcmd.CommandTimeout = 600

                With sqlcmd.Parameters.Add("@In_HKZ", SqlDbType.VarChar, 4)
                    .Value = HKZ
                End With

                With sqlcmd.Parameters.Add("@In_Bestellnr", SqlDbType.VarChar, 15)
                    .Value = BestellNummer
                End With

                With sqlcmd.Parameters.Add("@In_VerplantMitRefrenzMengen", SqlDbType.Bit)
                    .Value = clsProjektauftrag.GlobaleVorgaben.Artikel_LagerEigenenHändlerBuchen
                End With

                With sqlcmd.Parameters.Add("@In_VorgangsNummer", SqlDbType.VarChar, 13)
                    ' Builds the process number from a fixed prefix; for example, AuftragNr 4711
                    ' becomes "AB 4711".
                    .Value = "AB " & ProjektAuftrag.AuftragNr
                End With

                DBAdapter.SelectCommand = sqlcmd

                DBAdapter.Fill(Daten)

                If Daten.Rows.Count > 0 Then
                    Return UtilDouble.NZ(Daten.Rows(0).Item(0))
                End If

            End If
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property LagerabgangGebucht() As Double
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                ' Applies the same head-position filter as Lagerbuchungen again; each match is
                ' read as a DataRow.
                Dim LagerbuchungenOhneUnterposition = From s In Lagerbuchungen Where s.LfdZaehler = LfdZaehler AndAlso s.UPos_LfdNr = 0

                Dim Summe As Double = 0
                For Each Lager As DataRow In LagerbuchungenOhneUnterposition
                    ' Adds up the Abgang values; for example, bookings of 3 and 2.5 give 5.5.
                    Summe += UtilDouble.NZ(Lager("Abgang"))
                Next
                Return Summe
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Per-store variant: it also filters by LagerNr and, unlike the overload without parameters,
    ''' does not require HKZ or order number.
    ''' </summary>
    Public Overrides ReadOnly Property LagerabgangGebucht(ByVal LagerNr As Integer) As Double
        Get
            Dim LagerbuchungenOhneUnterposition = From s In Lagerbuchungen Where s.LfdZaehler = LfdZaehler AndAlso s.UPos_LfdNr = 0 AndAlso s.LagerNr = LagerNr

            Dim Summe As Double = 0
            For Each Lager As DataRow In LagerbuchungenOhneUnterposition
                Summe += UtilDouble.NZ(Lager("Abgang"))
            Next
            Return Summe

        End Get
    End Property


    Public Overrides ReadOnly Property LagerabgangOffenZuBuchen() As Double
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                ' Open quantity is the displayed quantity minus what is already booked; for
                ' example, 10 − 4 = 6. The result goes negative when more than the quantity was
                ' booked.
                Return AktAnzeigeMenge - LagerabgangGebucht
            End If
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Im LegoBeleg werden die Mengen aufsummiert An.Auffass. Diese prüfen, ob Lagermengen verfügbar sind, entspricht der FIFO Funktion wie auch in diesem Formular
    ''' Eigene Implementation ermittelt die Menge je nach gültiger Einstellung Key "Auftrag_LagerNegativBestandErlaubt".
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LagerbuchungMoeglich() As Boolean
        Get
            ' Without a parent collection or a check store number above 0, the result is False.
            If ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.LagerNrFuerMengenpruefung > 0 Then
                Return LagerbuchungMoeglich(ParentPositionCollection.LagerNrFuerMengenpruefung)
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Steht die Faktur der Lagerbuchung im Wege und kann man nichts abbuchen?
    ''' </summary>
    ''' <param name="LagerNr">Diese Second Opinion muss zur Verfügung stehen, da die Lagerbestandsschicht nach Lager nummerweise diskriminiert</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LagerbuchungMoeglich(ByVal LagerNr As Integer) As Boolean
        Get
            ' Needs HKZ and order number. Then negative stock must be allowed globally, or the
            ' store must cover this position's open quantity plus other positions' bookings: stock
            ' 10, open 6, others 3 gives True; with others 5 it gives False.
            Return (HKZ <> "" AndAlso BestellNummer <> "") AndAlso (clsProjektauftrag.GlobaleVorgaben.Auftrag_LagerNegativBestandErlaubt OrElse Me.Lagerbestand(LagerNr) >= LagerabgangOffenZuBuchen + LagerbuchungAnderePositionen)
        End Get
    End Property

#End Region

#Region "Kalkulation"

    Dim strOZ28 As String
    Dim dblTempMenge As Double
    Dim dblEP As Double
    ''' <summary>
    ''' Public field, so it can be changed from outside without any change notification.
    ''' </summary>
    Public dblBruttoPreis As Double

    ''' <summary>
    ''' Protected so derived positions can share the calculation cache.
    ''' </summary>
    Protected objKalkDatenCache As clsPositionKalkCache


    Dim dblZu_Lohn As Double
    Dim dblZu_Fremd As Double


    Dim dblZu_Material_EK As Double
    Dim dblZu_Lohn_EK As Double
    Dim dblZu_Fremd_EK As Double


    Dim dblGaebEP As Double
    Dim dblGaebGB As Double

    Dim blnEPAUFGL As Boolean

    Dim blnMA As Boolean
    Dim blnIn_Auftrag_Positionen_gemovt As Boolean
    Dim blnKalkIstOK As Boolean


    Dim blnAusblenden As Boolean
    Dim blnChildsAusblenden As Boolean 'wird kalkulatorisch als auszublenden angesehen
    Dim blnGAEB_FrMenge As Boolean
    Dim blnKalkManuellNichtOk As Byte
    Dim strUB As String
    Dim strAUSNR As String

    Dim strZZ3 As String 'Material
    Dim strZZ4 As String 'Lohn

    Dim strVonLfdNr As String
    Dim strBisLfdNr As String

    Dim strPreisInfoArt As String

    'Neu ab 18.08.2011, bisher hatten particularily Zuschlagindividualpositionen kein Preisblatt
    Dim strKURZAN As String


    ''' <summary>
    ''' Friend so other code in this assembly can mark a surcharge-group update in progress.
    ''' </summary>
    Friend blnBeiZuschlaggruppeUpdate As Boolean

    Dim strZuschlagGruppe As String
    Dim strLieferMontierenText As String

#End Region

#Region "Stundenaufmaße"
    Dim dblStundenBetrag As Double
    Dim dblStundenAnzahl As Double
    Dim dblEuroProStunde As Double
    Private objPreisProLohnminuteElement As Integer
#End Region

#Region "Minutenlohn"
    Private blnMinutenwahlUpdate As Boolean
    Private strMinutenWahl As String

    Private blnLohnMinutenUpdate As Boolean
    Private blnLohnMinutenEigenUpdate As Boolean
    Private blnLohnMinutenFremdUpdate As Boolean
#End Region

#Region "Aufmaßberechnung"
    Private dblMengeLieferschein As Double
    Private blnVonLieferschein As Boolean
    Private dblMengeAufmass As Double
    Private blnVonAufmassBlätter As Boolean
#End Region

#Region "Eigenschaften noch nicht sortiert"

    Private blnBeimSpeichern As Boolean
    Private blnBeiVerkaufUpdate As Boolean

    Private objFehler As ObservableCollection(Of clsPositionFehlerWarnung)
    Private blnIsTempPos As Boolean
    Private objTempCopy As clsBaseAuftragPosition
    Private intTmpFormatZahl As Integer
    Private blnSelected2 As Boolean

    Private objChildren As ObservableCollection(Of clsBaseAuftragPosition)

    Private blnKalkDetailsVisible As Boolean
    Private blnPara35AuswertungAussetzen As Boolean


    '21.11.2011 vormals lngFeldKennungDirekt
    Private strKennungString As String


#End Region

#Region "EP Aktualisierung"

    Private intModusMaterialEPAenderung As TypPositionMaterialEPAenderung
    ''' <summary>
    ''' Auto-implemented properties; setting them raises no change notification, unlike Dateilinks.
    ''' </summary>
    Public Property ModusFremdEPAenderung As TypPositionMaterialEPAenderung
    Public Property ModusLohnEPAenderung As TypPositionLohnEPAenderung

#End Region

#Region "Stückliste"
    Private intArtikelAuswahl As Short

#End Region

#Region "SuchDienst"

    Private objVonPositionCollection As ObservableCollection(Of clsAuftragPosition)
    Private objBisPositionCollection As ObservableCollection(Of clsAuftragPosition)
#End Region

#Region "Kap 34 35"
    Private intZuschlagAufLohnMatBeides As Short
#End Region

#Region "Zuschlagsberechnungen"
    Private intZuschlagNormAltEvtlKennung As Short
#End Region

#Region "Positionskennung"
    Private blnKennungUpdate As Boolean
    Private blnKennungStringUpdate As Boolean
#End Region

#Region "Darüber hinaus"
    Private objListeParentsToRoot As Collection(Of clsBaseAuftragPosition)

#End Region

End Class
