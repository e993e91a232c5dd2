' Nested classes of Sätze read and write article data through Artikel_GlobalVar.SqlConnector.
' ArtikelUGS_Verarbeiten copies the incoming ('E') lines of a shopping cart into ArtikelUGS rows
' for the current program ID in three passes: it deletes rows for lines marked for deletion,
' creates rows for lines without a reference number, and updates rows for lines that have one.
' RohstoffeEinesArtikels, ReferenzArtikel and UnterArtikel load their related rows when
' constructed and report the result through Anzahl and Vorhanden. ReferenzArtikel and UnterArtikel
' also need a call to StartSatzSuche, which turns each row into an ArtikelSuchSatz through the
' inherited stored search. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen

Partial Public Class Sätze

#Region "Sätze zum Warenkorb "

    Partial Class ArtikelUGS_Verarbeiten
        Inherits ArtikelSuchSatz

        'Verarbeitungsklasse für Artikülberechnungsspeicherung
        Public Function UGS_MitWarenkorb_Fuellen(ByVal WarenkorbID As Long) As Boolean
            ' Any exception is shown in a message box and the method returns False. Deletes and
            ' writes already done in an earlier pass are not rolled back here.
            Try
                Dim Haendler As String
                Dim Dt As DataTable
                Dim RowWk As DataRow

                Dim MaxSortierung As Long

                ' The recipient HKZ from the cart header is used in the second pass to find the
                ' ArtikelID of each new line.
                Haendler = Artikel_GlobalVar.SqlConnector.DLookUp("EmpfängerHKZ", "Warenkorb_Kopf", "WarenkorbID=" & WarenkorbID)

                'erst alle zum Löschen markierten Positionen löschen
                Dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT PosReferenznummer From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND PosLöschen<>0")
                ' Each marked line's PosReferenznummer is the ID of its ArtikelUGS row, so that
                ' row is deleted for the current ProgID only. A null reference becomes ID=0.
                If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                    For Each RowWk In Dt.Rows
                        ' Single quotes in the ProgID are doubled so the value stays inside the
                        ' SQL string literal.
                        Artikel_GlobalVar.SqlConnector.RunSql("DELETE From ArtikelUGS WHERE ProgID='" & Replace(Artikel_GlobalVar.GetProgId, "'", "''") & "' AND ID=" & UtilInt.NZ(RowWk("PosReferenznummer"), 0))
                    Next
                End If
                Dt = Nothing

                'Größten bisher angelegten Sortierwert ermitteln
                MaxSortierung = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DMax("Sortierung", "ArtikelUGS", "ProgId='" & Replace(Artikel_GlobalVar.GetProgId, "'", "''") & "'"), 0)

                'jetzt alle Datensätze durchlaufen, die bisher noch keinen Referenzsatz haben
                Dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT * From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND isnull(PosReferenznummer,'')=''")
                ' MaxSortierung is read once before this loop and raised only for lines that are
                ' written, so new rows follow the existing maximum without gaps. Example: with a
                ' stored maximum of 7 and three new lines, one of them without BestellNummer, the
                ' two rows written get Sortierung 8 and 9.
                If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                    For Each RowWk In Dt.Rows
                        ' Lines without a BestellNummer create no row and use up no Sortierung
                        ' value.
                        If Not UtilString.IsStringLeer(RowWk("BestellNummer")) Then
                            MaxSortierung = MaxSortierung + 1

                            'Initialisieren
                            InitUgsSatz()

                            'Befüllen
                            ProgID = Artikel_GlobalVar.GetProgId
                            Haendler = UtilString.NZ(Haendler)
                            ' The article is found by the header HKZ and the line's BestellNummer.
                            ' ArtikelID falls back to 0 when no Artikel row matches.
                            ArtikelID = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(UtilString.NZ(Haendler), "'", "''") & "' AND BestellNr='" & Replace(UtilString.NZ(RowWk("BestellNummer"), ""), "'", "''") & "'"), 0)
                            BestellNr = UtilString.NZ(RowWk("BestellNummer"), "")
                            MengenEinheit = UtilString.NZ(RowWk("EINHEIT"), "")
                            ' AngebotsPreis is stored as both ListenVk and Brutto, and EK comes
                            ' from NettoPreis. Netto and Werkspreis are reset to 0.
                            ListenVk = UtilDouble.NZ(RowWk("AngebotsPreis"), 0)
                            Brutto = UtilDouble.NZ(RowWk("AngebotsPreis"), 0)
                            EK = UtilDouble.NZ(RowWk("NettoPreis"), 0)
                            Netto = 0
                            Werkspreis = 0
                            Zeile = 1
                            Menge = UtilDouble.NZ(RowWk("Menge"), 0)
                            ' The array has indices 0 to 3. MakeKurztext fills it from the
                            ' Kurztext column, and only elements 1 to 3 are used for Text1 to
                            ' Text3.
                            Dim arKommScharf(3) As String
                            SharedFunktionen.MakeKurztext(RowWk("Kurztext"), arKommScharf)
                            Text1 = UtilString.NZ(arKommScharf(1), "")
                            Text2 = UtilString.NZ(arKommScharf(2), "")
                            Text3 = UtilString.NZ(arKommScharf(3), "")
                            Langtext = UtilString.NZ(RowWk("Langtext"), "")
                            Sortierung = MaxSortierung
                            Uebernehmen = True
                            VomWarenkorb = True
                            ' Anlegen inserts a new ArtikelUGS row from the fields set on this
                            ' object since InitUgsSatz.
                            Schreiben(Schreibart.Anlegen)
                        End If
                    Next
                End If

                Dt = Nothing

                'jetzt alle Datensätze durchlaufen, die bereits angehakt sind
                Dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT * From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND ISNULL(PosReferenznummer,'')<>''")
                ' Lines deleted in the first pass still match this query, because PosLöschen is
                ' not filtered. Their rows are only updated if Lesen still finds a row for that
                ' ID.
                If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                    For Each RowWk In Dt.Rows
                        ' This repeats the SQL condition on PosReferenznummer for each row.
                        If UtilString.IsStringLeer(RowWk("PosReferenznummer")) = False Then
                            ' Lesen loads the stored ArtikelUGS row into this object, so only the
                            ' prices, Menge and VomWarenkorb are overwritten. Texts, Sortierung
                            ' and the other fields keep their stored values. A line whose row is
                            ' not found is skipped without a message.
                            If Lesen("ProgId='" & Replace(Artikel_GlobalVar.GetProgId, "'", "''") & "' AND ID=" & UtilInt.NZ(RowWk("PosReferenznummer"), 0)) = True Then
                                Haendler = UtilString.NZ(Haendler)

                                'Angebotspreis aus Warenkorb wird als Brutto und VK übernommen, weil brutto nicht gespeichert wird 
                                Brutto = UtilDouble.NZ(RowWk("AngebotsPreis"), 0)
                                ListenVk = UtilDouble.NZ(RowWk("AngebotsPreis"), 0)
                                EK = UtilDouble.NZ(RowWk("NettoPreis"), 0)

                                Menge = UtilDouble.NZ(RowWk("Menge"), 0)
                                VomWarenkorb = True
                                Schreiben(Schreibart.Update)
                            End If
                        End If
                    Next
                End If

                ' True is returned even when all three queries returned no rows.
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function


        ''' <summary>
        ''' The UGS fields are initialised once here and again before each new row in
        ''' UGS_MitWarenkorb_Fuellen.
        ''' </summary>
        Public Sub New()
            InitUgsSatz()
        End Sub
    End Class

#End Region

#Region "Rohstoffe eines Artikels"

    ''' <summary>
    ''' Reads the raw materials of one article through Artikel_Rohstoffe_Verarbeiten in its
    ''' constructor and keeps the result collection and its count.
    ''' </summary>
    Public Class RohstoffeEinesArtikels
        Inherits ArtikelSuchenStored

        Private m_ArtikelIdent As Integer
        Private m_Hkz As String
        Private m_BestellNr As String

        Private m_Anzahl As Integer
        Public ReadOnly Property Anzahl() As Integer
            Get
                Return m_Anzahl
            End Get
        End Property


        Public ReadOnly Property Vorhanden() As Boolean
            Get
                Return Anzahl > 0
            End Get
        End Property

        ''' <summary>
        ''' RohstoffeEinesArtikelsLesen replaces this collection.
        ''' </summary>
        Public colRohstoffeEinesArtikels As New Collection

        Private Function RohstoffeEinesArtikelsLesen() As Boolean
            Dim objArtikelRohstoffe As New Sätze.Artikel_Rohstoffe_Verarbeiten(m_Hkz, m_BestellNr)

            m_Anzahl = 0
            ' The collection is set to Nothing before reading. If Lesen fails or returns no
            ' collection, colRohstoffeEinesArtikels stays Nothing instead of empty, so callers
            ' should check Vorhanden first.
            colRohstoffeEinesArtikels = Nothing

            If objArtikelRohstoffe.Lesen = True Then
                If Not objArtikelRohstoffe.colArtikel_Rohstoffe Is Nothing Then
                    colRohstoffeEinesArtikels = objArtikelRohstoffe.colArtikel_Rohstoffe
                    ' Anzahl is the number of entries in the collection taken from the processor.
                    m_Anzahl = colRohstoffeEinesArtikels.Count
                End If
            End If


            Return m_Anzahl > 0

        End Function

        ''' <summary>
        ''' Null inputs are turned into strings with UtilString.NZ before the read, which runs at
        ''' once.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, ByVal BestellNr As String)
            m_Hkz = UtilString.NZ(HKZ)
            m_BestellNr = UtilString.NZ(BestellNr)

            RohstoffeEinesArtikelsLesen()

        End Sub
    End Class

#End Region
#Region "Referenzartikel zu einem Artikel" ' liefert aber alle Referenzartikel die dem gleichen Merkmal zugeordnet sind
    'Klasse zur Ermittlung und Verwaltung der Referenzartikel
    'zu einem Artikel
    Public Class ReferenzArtikel
        Inherits ArtikelSuchenStored
        ''' <summary>
        ''' Each reference query is limited to this many rows with SELECT TOP.
        ''' </summary>
        Private Const MaxAnzahlArtikel As Integer = 20


        Private m_ArtikelIdent As Integer

        Public Property HauptHkz As String
        Public Property HauptBestellNr As String

        Private m_ReferenzNummer As String
        ''' <summary>
        ''' The value is declared as Object, and with Option Strict Off the comparison with True
        ''' below is resolved at run time.
        ''' </summary>
        Public Property AktuellenArtikelNichtEinlesen As Object = True

        Private m_Anzahl As Integer
        Private dtReferenzArtikel As DataTable

        Public ReadOnly Property Anzahl() As Integer
            Get
                Return m_Anzahl
            End Get
        End Property

        Public ReadOnly Property Vorhanden() As Boolean
            Get
                Return Anzahl > 0
            End Get
        End Property

        ''' <summary>
        ''' Uses the reference number from the constructor, or looks it up from the main article
        ''' when it is empty. It then loads all articles with the same RevNummer into
        ''' dtReferenzArtikel. It returns False, with Anzahl 0, when there is no reference number or
        ''' no row.
        ''' </summary>
        Public Function ReferenzArtikelInDatatableEinlesen() As Boolean

            If UtilString.IsStringLeer(m_ReferenzNummer) Then
                If Not ReferenzNummerErmitteln() Then
                    m_Anzahl = 0
                    Return False
                End If
            End If

            dtReferenzArtikel = Nothing
            If AktuellenArtikelNichtEinlesen = True Then
                ' With the flag set, rows are returned only if both their HKZ and their BestellNr
                ' differ from the main article's.
                dtReferenzArtikel = Artikel_GlobalVar.SqlConnector.GetData("SELECT TOP " & MaxAnzahlArtikel.ToString & " * FROM Artikel WHERE RevNummer='" & Replace(m_ReferenzNummer, "'", "''") & "' AND HKZ<>'" & Replace(HauptHkz, "'", "''") & "' AND BestellNr<>'" & Replace(HauptBestellNr, "'", "''") & "'")
            Else
                dtReferenzArtikel = Artikel_GlobalVar.SqlConnector.GetData("SELECT TOP " & MaxAnzahlArtikel.ToString & " * FROM Artikel WHERE RevNummer='" & Replace(m_ReferenzNummer, "'", "''") & "'")
            End If

            ' Anzahl is the row count, at most MaxAnzahlArtikel.
            If dtReferenzArtikel IsNot Nothing AndAlso dtReferenzArtikel.Rows.Count > 0 Then
                m_Anzahl = dtReferenzArtikel.Rows.Count
            Else
                m_Anzahl = 0
            End If
            Return m_Anzahl > 0
        End Function

        'Index der Referenzartikelsätze,
        ' - um die Artikelsätze aufzufüllen, 
        ' - nach Fertigstellung zur Verwendung als Index
        Public colReferenzArtikel As New Collection

        ''' <summary>
        ''' For each loaded row, the inherited stored procedure runs an exact search by HKZ and
        ''' BestellNr. The first result becomes an ArtikelSuchSatz stored under key Index. Index
        ''' only advances on a hit, so the keys run 1, 2, 3 without gaps. The collection is not
        ''' cleared here, and a second call would add duplicate keys, which Collection.Add rejects.
        ''' Call Init first.
        ''' </summary>
        Public Sub StartSatzSuche()
            Dim Index As Integer
            If Not dtReferenzArtikel Is Nothing AndAlso dtReferenzArtikel.Rows.Count > 0 Then
                Index = 1
                For Each RowRef As DataRow In dtReferenzArtikel.Rows
                    Dim Command As New SqlClient.SqlCommand
                    ' These inherited search fields are turned into command parameters by
                    ' SuchenStoredParameterBesetzen.
                    SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
                    HKZ = UtilString.NZ(RowRef("HKZ"))
                    Suchbegriff = UtilString.NZ(RowRef("Bestellnr"))
                    Suchart = enumSuchRichtung.Exakt
                    SuchenStoredParameterBesetzen(Command)
                    Dim dataRdr As SqlClient.SqlDataReader = Command.ExecuteReader
                    Dim Daten As New DataTable
                    If Not dataRdr Is Nothing Then
                        Daten.Load(dataRdr)
                        If Not Daten Is Nothing AndAlso Daten.Rows.Count > 0 Then
                            Dim CheckReferenz As New ArtikelSuchSatz
                            ' Only the first row of the search result is used. LangTextLesen is
                            ' passed on from the inherited search settings.
                            CheckReferenz.SuchSatzFüllen(Daten.Rows(0), "Nummer", DatenSourceBeimLesen.Artikel_SuchenStored, LangTextLesen)
                            colReferenzArtikel.Add(CheckReferenz, Index)
                            Index = Index + 1
                        End If
                    End If
                Next
            End If
        End Sub

        Public Sub Init()
            colReferenzArtikel.Clear()
        End Sub

        Public Sub New()
            Init()
        End Sub

        ''' <summary>
        ''' Looks up the RevNummer of the main article by HKZ and BestellNr and clears the
        ''' collection. It returns False when the article has no reference number.
        ''' </summary>
        Private Function ReferenzNummerErmitteln() As Boolean

            'Erst die Referenznummer bereitstellen
            m_ReferenzNummer = UtilString.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Revnummer", "Artikel", "HKZ='" & Replace(HauptHkz, "'", "''") & "' AND BestellNr='" & Replace(HauptBestellNr, "'", "''") & "'"))
            Init()
            Return Not UtilString.IsStringLeer(m_ReferenzNummer)
        End Function


        ''' <summary>
        ''' A non-empty ReferenzNummer skips the lookup. An empty one makes
        ''' ReferenzArtikelInDatatableEinlesen look it up.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, ByVal BestellNr As String, ByVal ReferenzNummer As String, ByVal AktuellenArtikelNichtEinlesen As Boolean)
            Init()

            HauptHkz = UtilString.NZ(HKZ)
            HauptBestellNr = UtilString.NZ(BestellNr)
            'vorhandene Referenznummer wird verwendet
            m_ReferenzNummer = ReferenzNummer
            Me.AktuellenArtikelNichtEinlesen = AktuellenArtikelNichtEinlesen
            ReferenzArtikelInDatatableEinlesen()

        End Sub

        ''' <summary>
        ''' Same as above, but AktuellenArtikelNichtEinlesen keeps its default True, so the main
        ''' article is left out.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, ByVal BestellNr As String, ByVal ReferenzNummer As String)
            Init()

            HauptHkz = UtilString.NZ(HKZ)
            HauptBestellNr = UtilString.NZ(BestellNr)
            'vorhandene Referenznummer wird verwendet
            m_ReferenzNummer = ReferenzNummer
            ReferenzArtikelInDatatableEinlesen()

        End Sub

        ''' <summary>
        ''' The reference number is always looked up here. Without one the constructor stops with
        ''' Anzahl 0 and no table loaded. Init is not called directly because
        ''' ReferenzNummerErmitteln calls it.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, ByVal BestellNr As String)

            HauptHkz = UtilString.NZ(HKZ)
            HauptBestellNr = UtilString.NZ(BestellNr)

            If Not ReferenzNummerErmitteln() Then
                Exit Sub
            End If

            ReferenzArtikelInDatatableEinlesen()

        End Sub
    End Class
#End Region
#Region "Unterartikel zu einem Artikel"

    'Klasse zur Verwaltung und Verarbeitung von UnterArtikeln
    Public Class UnterArtikel
        Inherits ArtikelSuchenStored

        'Index der Unterartikelsätze, um die unterartikel aufzufüllen
        Public Property HauptHKZ As String = ""
        Public Property HauptBestellNr As String = ""
        Private m_Anzahl As Integer

        ''' <summary>
        ''' When True, StartSatzSuche also loads the raw materials of each sub-article into
        ''' colRohstoffe.
        ''' </summary>
        Public Property RohstoffeLesen As Boolean = True
        ''' <summary>
        ''' Holds the processor created for the last sub-article handled in StartSatzSuche.
        ''' </summary>
        Public Property Rohstoffe As Sätze.Artikel_Rohstoffe_Verarbeiten

        '2012/01/18 - Haltekennzeichen im Quelltext für Rohstoffartikel
        Public Property RohstoffeVorhanden As Boolean

        Public ReadOnly Property Anzahl() As Integer
            Get
                Return m_Anzahl
            End Get
        End Property

        Public ReadOnly Property Vorhanden() As Boolean
            Get
                Return Anzahl > 0
            End Get
        End Property


        ''' <summary>
        ''' Both parts of the main article key must be non-empty before the link table is read.
        ''' </summary>
        Private Function SchlüsselBesetzt() As Boolean
            Return Not UtilString.IsStringLeer(HauptHKZ) AndAlso Not UtilString.IsStringLeer(HauptBestellNr)
        End Function

        Private dtUnterArtikel As DataTable

        Public colUnterArtikel As New Collection
        Public colRohstoffe As New Collection

        ''' <summary>
        ''' Clears both collections, then loads the rows of Artikel_UnterArtikel for the main
        ''' article. It returns False without querying when the key is incomplete.
        ''' </summary>
        Public Function UnterArtikelInDatatableEinlesen() As Boolean
            Init()

            If Not SchlüsselBesetzt() Then Return False

            Call SharedFunktionen.UnterArtikelCheck(HauptHKZ, HauptBestellNr, True)

            dtUnterArtikel = Nothing
            dtUnterArtikel = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM Artikel_UnterArtikel WHERE HauptHKZ='" & Replace(HauptHKZ, "'", "''") & "' AND HauptBestellnr='" & Replace(HauptBestellNr, "'", "''") & "'")

            If dtUnterArtikel IsNot Nothing AndAlso dtUnterArtikel.Rows.Count > 0 Then
                m_Anzahl = dtUnterArtikel.Rows.Count
            Else
                m_Anzahl = 0
            End If

            Return m_Anzahl > 0
        End Function

        ''' <summary>
        ''' Both collections are cleared first, so repeated calls rebuild them instead of adding
        ''' duplicate keys.
        ''' </summary>
        Public Sub StartSatzSuche()

            Dim Index As Integer
            Dim UnterSatz As Sätze.ArtikelSuchSatz

            Init()

            If Not dtUnterArtikel Is Nothing AndAlso dtUnterArtikel.Rows.Count > 0 Then

                Index = 1

                'Bedingte Übergabewerte für Unterartikel setzen
                ' - Menge des Unterartikels
                For Each RowUnterArtikel As DataRow In dtUnterArtikel.Rows
                    ' A link whose sub-article is the main article itself is reported and skipped.
                    ' Because of Option Compare Text, HKZ and BestellNr are compared
                    ' case-insensitively.
                    If RowUnterArtikel("UnterHKZ") = RowUnterArtikel("HauptHKZ") AndAlso RowUnterArtikel("UnterBestellNr") = RowUnterArtikel("HauptBestellNr") Then
                        MsgBox("Achtung - Der Unterartikel HKZ:" & RowUnterArtikel("UnterHKZ") & ", BestellNr:" & RowUnterArtikel("UnterBestellNr") & " ist auch gleichzeitig der Hauptartikel - Verarbeitung nicht möglich")
                    Else
                        Dim Command As New SqlClient.SqlCommand
                        SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
                        HKZ = RowUnterArtikel("UnterHKZ")
                        Suchbegriff = RowUnterArtikel("UnterBestellNr")
                        Suchart = enumSuchRichtung.Exakt
                        ' MitKupfer and PreisPerBeruecksichtigen must be set before
                        ' SuchenStoredParameterBesetzen so that they reach the command. MitKupfer
                        ' is copied to the sub-record below.
                        MitKupfer = True

                        'Preis bestimmen
                        PreisPerBeruecksichtigen = True
                        SuchenStoredParameterBesetzen(Command)
                        Dim dataRdr As SqlClient.SqlDataReader = Command.ExecuteReader

                        Dim Daten As New DataTable
                        If Not dataRdr Is Nothing Then
                            Daten.Load(dataRdr)
                            If Not Daten Is Nothing AndAlso Daten.Rows.Count > 0 Then
                                UnterSatz = New ArtikelSuchSatz
                                UnterSatz.AufrufVonModul = AufrufVonModul
                                UnterSatz.MitKupfer = MitKupfer
                                UnterSatz.SuchSatzFüllen(Daten.Rows(0), "Nummer", DatenSourceBeimLesen.Artikel_SuchenStored, LangTextLesen)
                                ' Menge and Vkz come from the link row, not from the article
                                ' search, so each record carries its quantity and Steuerung within
                                ' this main article.
                                UnterSatz.Menge = UtilDouble.NZ(RowUnterArtikel("Menge"))
                                UnterSatz.Vkz = UtilInt.NZ(RowUnterArtikel("Steuerung"))


                                If RohstoffeLesen Then
                                    Rohstoffe = New Sätze.Artikel_Rohstoffe_Verarbeiten(UnterSatz.HKZ, UnterSatz.BestellNr)
                                    Rohstoffe.Lesen()
                                    ' The raw-material collection is stored under the same LfdNr
                                    ' key as the sub-article, so both can be found with one key.
                                    ' It is added even if it is Nothing, and a repeated LfdNr
                                    ' makes Add throw.
                                    colRohstoffe.Add(Rohstoffe.colArtikel_Rohstoffe, UtilInt.NZ(RowUnterArtikel("LfdNr")))
                                End If

                                ' colUnterArtikel is keyed by the link row's LfdNr.
                                colUnterArtikel.Add(UnterSatz, UtilInt.NZ(RowUnterArtikel("LfdNr")))

                                Index = Index + 1
                            End If
                        End If
                    End If
                Next
            End If
        End Sub


        Public Sub Init()
            colUnterArtikel.Clear()
            colRohstoffe.Clear()
        End Sub

        ''' <summary>
        ''' Takes the key from the main article and reads the link rows at once. StartSatzSuche is
        ''' still needed to build the records.
        ''' </summary>
        Public Sub New(ByVal HauptArtikel As Sätze.ArtikelSuchSatz)

            Init()

            HauptHKZ = HauptArtikel.HKZ
            HauptBestellNr = HauptArtikel.BestellNr
            UnterArtikelInDatatableEinlesen()

        End Sub

        ''' <summary>
        ''' With no key, HauptHKZ and HauptBestellNr must be set before
        ''' UnterArtikelInDatatableEinlesen returns rows.
        ''' </summary>
        Public Sub New()
            Init()
        End Sub
    End Class
#End Region
#Region "Artikel_Makro_Zuordnung_Verarbeiten"

    'Klasse zur Verwaltung eines Makro-Bild Einzelartikels
    Partial Public Class Artikel_Makro_Definition

        ''' <summary>
        ''' Holds only an HKZ and a MakroNummer. Its parameterless constructor does no work.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Property HKZ As String
        Public Property MakroNummer As String

    End Class
#End Region
End Class
