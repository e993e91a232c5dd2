' Holds one catalogue article with its bibliographic data, prices and identifiers, and writes
' parts of it to the SQL database. The main price lives in a clsPreisInfo object that the WKZ, VK,
' EKNetto, Rabatt and MWST properties read and write. Further currency prices and further ISBNs
' are kept in 1-based VB Collections, filled through AddPreis and AddEAN. The constructor calls
' Init, which creates those collections. SonstPreisSpeichern and WeitereISBNSpeichern then walk
' the collections and insert or update rows keyed by Artikelident, so that key must be set before
' saving. VKBerechnen converts the main price to euros through a rate table, and the SonstPreis_
' methods form a cursor over the further prices.
Imports System.Data.SqlClient
''' <summary>
''' Enthält alle Eigenschaften eines LibraSartikels
''' </summary>
''' <remarks>Änderungen in dieser Klasse müssen auch in clsLibraSArtikel nachgeführt werden!</remarks>
Public Class clsBaseLiBraSArtikel
    ''' <summary>
    ''' Main price of the article. It starts with zero amounts and an empty currency, which AddPreis
    ''' reads as "no main price yet". Init replaces it with a fresh instance of the same kind.
    ''' </summary>
    Private objPreis As New clsPreisInfo(0, 0, 0, 0, "")
    Private intArtikelident As Integer
    Private strTitel As String
    Private strUntertitel As String
    Private strMatchcode As String
    Private strAutor As String
    Private strEinband As String
    Private strWarGrIndex, strWarengruppe As String
    Private strTitelNr, strErscheinung As String
    Private blnPreisbindung As Boolean
    Private dblPreis As Double
    Private strPreisInfo As String
    Private strBarsortiment As String
    Private strISBN As New clsEAN("")
    Private strBestellNr As String
    Private strReihe As String
    Private strBandNr As String
    Private strVerlag As String
    Private strMeldeschlüssel As String
    Private strAuflage As String
    Private dblGewicht As Double
    Private strDokumentNr, strDokumentNr_Kopf As String
    Private strUmbreitNr As String
    Private strBratavanNr As String
    Private strKNONr As String
    Private strKOENr As String
    Private strZusatztext As String
    Private dblMinBestand, dblMaxBestand As Double
    Private blnSkontoFähig As Boolean
    Private strVerpackEinh As String
    Private dblVerpackMenge As Double
    Private strVerlagsVKN As String
    Private strVerlagStrasse, strVerlagPLZ, strVerlagOrt, strVerlagTelefon As String
    Private strVerlagFax, strVerlagEmail As String
    Private strVerlagStammNr As String
    Private bytAnzahlWeitereISBN As Byte
    Private lngLibrasLieferantNr As String
    Private strVLBID As String
    Private strVLBVerlagID As String
    Private blnIsBundleArtikel As Boolean = False
    Private blnIsEbook As Boolean = False
    Private strEbookFormat As String


    ''' <summary>
    ''' Cursor position for the SonstPreis_ methods. It is 1-based like the Collection it indexes,
    ''' and it stays 0 until SonstPreis_MoveFirst is called.
    ''' </summary>
    Private intAktSonstPreis As Int16
    ''' <summary>
    ''' Liste der Preise in anderen Währungen
    ''' </summary>
    ''' <remarks></remarks>
    Private objSonstPreise As Collection
    ''' <summary>
    ''' Liste der weiteren ISBN
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>06.02.2006</history>
    Private objWeitereISBN As Collection
    ''' <summary>
    ''' Liste von Verlagsdaten
    ''' </summary>
    ''' <remarks></remarks>
    Private objVerlagdaten As clsBaseLiBraSAdresse
    Private objVerlagInfo As Collection
    ''' <summary>
    ''' Collection mit Schlagworten
    ''' </summary>
    ''' <remarks></remarks>
    Private objSchlagworte As clsBaseCollection

    ''' <summary>
    ''' Collection enthält alle Bundle Artikel
    ''' </summary>
    ''' <remarks>Das ist der Inhalt dieser Collection: All bundel child articels, isBundleArtikel = False, contains always the property BundleArtikelIdent which has the articel ident of the bundle artikel (only master articel is calling this colleciton)</remarks>
    Private objBundleArtikel As clsBundleCollection

    ''' <summary>
    ''' Resets the article to empty values and creates new, empty collections for further prices,
    ''' further ISBNs and publisher info. Preisbindung starts as True. Artikelident,
    ''' isBundleArtikel, Schlagworte, ContainedBundleArtikel and VerlagAdresse are not touched, so
    ''' on a new object they keep their defaults of 0, False or Nothing.
    ''' </summary>
    Public Sub Init()
        objPreis = New clsPreisInfo(0, 0, 0, 0, "")
        strTitel = ""
        strUntertitel = ""
        strMatchcode = ""
        strAutor = ""
        strEinband = ""
        strWarGrIndex = ""
        strWarengruppe = ""
        strTitelNr = ""
        strErscheinung = ""
        blnPreisbindung = True
        dblPreis = 0.0
        strPreisInfo = ""
        strBarsortiment = ""
        ' Clears the existing clsEAN object in place instead of replacing it, so a reference
        ' obtained earlier through EAN sees the empty value too.
        strISBN.Value = ""
        strBestellNr = ""
        strReihe = ""
        strBandNr = ""
        strVerlag = ""
        strMeldeschlüssel = ""
        strAuflage = ""
        dblGewicht = 0.0
        strDokumentNr = ""
        strDokumentNr_Kopf = ""
        strUmbreitNr = ""
        strBratavanNr = ""
        strKNONr = ""
        strKOENr = ""
        strZusatztext = ""
        dblMinBestand = 0.0
        dblMaxBestand = 0.0
        blnSkontoFähig = False
        strVerpackEinh = ""
        dblVerpackMenge = 0.0
        ' These collections must exist before AddPreis, AddEAN, AnzahlWeitereISBN, the SonstPreis_
        ' cursor or the save methods are used. The constructor guarantees this by calling Init.
        objSonstPreise = New Collection
        objWeitereISBN = New Collection
        objVerlagInfo = New Collection
        strVerlagsVKN = ""
        strVerlagEmail = ""
        strVerlagFax = ""
        strVerlagOrt = ""
        strVerlagPLZ = ""
        strVerlagStrasse = ""
        strVerlagTelefon = ""
        strVerlagStammNr = ""
        lngLibrasLieferantNr = 0
        strVLBID = ""
        strVLBVerlagID = ""
        strEbookFormat = ""
        blnIsEbook = False
    End Sub
    ''' <summary>
    ''' Liefert die Weitere Nr x der ISBN
    ''' </summary>
    ''' <param name="Nr">Nummer der ISBN, beginnend mit 1</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>18.01.2006</history>
    Public Function WeitereISBN(ByVal Nr As Integer) As String
        ' Nr is 1-based because objWeitereISBN is a VB Collection. An index of 0 or above the
        ' count throws inside the Try and yields an empty string instead. Example: after two
        ' AddEAN calls, Nr 1 and 2 return them and Nr 3 returns "".
        Try
            Return objWeitereISBN(Nr)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Trägt die weiteren ISBN des Artikels in die Datenbank ein
    ''' </summary>
    ''' <param name="objCon">Datenbankverbindungsobjekt</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 24.01.2006 Sollte induziert werden, falls import auch ISBN übernimmt
    ''' 14.02.2006 Auflagen dürfen keine ISBN enthalten, deshalb wird - entfernt
    ''' </history>
    Public Sub WeitereISBNSpeichern(ByVal objCon As SqlConnection)
        ' Writes nothing unless get_AuflagenEintragen returns True.
        If Not get_AuflagenEintragen() Then Exit Sub
        Dim objAuftrag As New SqlCommand
        With objAuftrag
            .Connection = objCon
            .CommandType = CommandType.Text
        End With
        'Tabelle neu einsortieren, und weitere ISBN eintragen
        Try
            Dim intAuflage As Integer
            ' Inserts one row per further ISBN, in the order they were added through AddEAN. The
            ' same command object is reused for every insert, so its parameters are cleared before
            ' each one.
            For intAuflage = 1 To objWeitereISBN.Count
                'Eintragen, ohne Bindestrich
                objAuftrag.CommandText = "INSERT Artikel_EAN(Artikelident,EAN) VALUES(@Artikelident,@EAN)"
                objAuftrag.Parameters.Clear()
                objAuftrag.Parameters.AddWithValue("@Artikelident", Artikelident)
                ' Hyphens are removed before storing, so "12-34-5" is written as "12345".
                objAuftrag.Parameters.AddWithValue("@EAN", Replace(objWeitereISBN(intAuflage), "-", ""))
                ' An exception from any insert leaves the loop through the empty Catch. The
                ' remaining ISBNs are then not written, and the caller is not told.
                objAuftrag.ExecuteNonQuery()
            Next
        Catch ex As Exception
            'ok, keine Fehlermeldung
        End Try
    End Sub

    ''' <summary>
    ''' Returns the main selling price in euros. The currency code is normalised and its
    ''' FaktorNachEuro is read from Umrechnungskurse_SQL. For a factor other than 1, the price is
    ''' multiplied by that factor and by the VAT factor for MWST, then rounded to two decimals.
    ''' </summary>
    Public Function VKBerechnen(ByVal objCon As SqlConnection) As Double
        Dim objDS As DataSet
        Dim objDR As DataRow
        Dim strWKZ As String = ""
        Dim strWKZImport As String
        With Me
            'WKZ immer als großbuchstabe verwenden.
            strWKZImport = UCase(Trim(.WKZ))
            ' An empty code and the euro spellings "EUR", "€" and "EURO" all become "EUR". Any
            ' other code is used uppercased, as stored in WKZ.
            If strWKZImport = vbNullString OrElse strWKZImport = "" Then strWKZ = "EUR" _
            Else If (strWKZImport = "EUR" OrElse strWKZImport = "€") OrElse strWKZImport = "EURO" Then strWKZ = "EUR" _
            Else strWKZ = UCase(.WKZ)
            Try
                'Umrechnen auf Euro
                'UmrechnungsFaktor holen
                objDS = OpenRecordset("SELECT FaktorNachEuro FROM Umrechnungskurse_SQL WHERE WKZ = '" & Replace(strWKZ, "'", "''") & "'")
                If objDS.Tables(0).Rows.Count > 0 Then
                    objDR = objDS.Tables(0).Rows(0)
                    ' A factor of exactly 1 means the price is already in euros. VK then comes
                    ' back as it is, with no VAT added and no rounding.
                    If objDR("FaktorNachEuro") = 1 Then Return .VK
                    Dim dblValue As Double = 0
                    ' Example: VK 10 with factor 0.9 gives 9. If GetMWSTFaktor returns 1.07 for
                    ' the article's MWST, the result is 9.63 after rounding. Rounding happens only
                    ' on this converted path.
                    dblValue = .VK * objDR("FaktorNachEuro")
                    'Mehrwertsteuer addieren.
                    dblValue = dblValue * Variables.GlobalVar.GetMWSTFaktor(.MWST, True)
                    objDR = Nothing
                    objDS = Nothing
                    Return Math.Round(dblValue, 2)
                End If
            Catch ex As Exception
            End Try
            ' Reached when the currency has no rate row or the lookup threw.
            Return .VK
        End With
    End Function
    ''' <summary>
    ''' Saves every further currency price with VK above 0 to Artikel_PreiseFremdWährung. It inserts
    ''' a row when none exists yet for this article and currency. Otherwise it updates the stored
    ''' price, but only if the price differs and the row's NichtÜberschreiben flag is not set.
    ''' Currency codes longer than three characters are skipped in both cases.
    ''' </summary>
    Public Sub SonstPreisSpeichern(ByVal objCon As SqlConnection)
        'Weitere Preise speichern
        Dim intPreis As Integer
        Dim objSonstPreis As clsPreisInfo
        Dim objAuftrag As New SqlCommand
        Dim objDR As DataRow
        Dim objDS As DataSet
        Dim oJaoAdapter As New SqlDataAdapter

        ' Rows are keyed by Artikelident, so nothing is saved while the article has no ident yet.
        If intArtikelident = 0 Then Exit Sub

        With objAuftrag
            .Connection = objCon
            .CommandType = CommandType.Text
        End With

        For intPreis = 1 To objSonstPreise.Count
            objSonstPreis = objSonstPreise(intPreis)
            With objSonstPreis
                If .VK > 0 Then
                    ' Looks for an existing row for this article and currency to decide between
                    ' insert and update.
                    objDS = OpenRecordset("SELECT * FROM Artikel_PreiseFremdWährung " & _
                      "WHERE Artikelident=" & intArtikelident & " AND WKZ='" & Replace(.WKZ, "'", "''") & "'")
                    ' No row yet, so a new one is inserted, but only for codes of at most three
                    ' characters. Longer codes are dropped without a message.
                    If objDS.Tables(0).Rows.Count = 0 Then
                        If Len(.WKZ) <= 3 Then
                            objAuftrag.CommandText = "INSERT INTO Artikel_PreiseFremdWährung(Artikelident,WKZ," & _
                                "Preis) VALUES(" & intArtikelident & ",@WKZ,'" & .VKFürSQLString & "')"
                            objAuftrag.Parameters.Clear()
                            objAuftrag.Parameters.AddWithValue("@WKZ", .WKZ)
                            objAuftrag.ExecuteNonQuery()
                        Else
                            'WKZ nicht gültig
                        End If
                    Else
                        'Preis updaten, wenn nicht verändern gesetzt ist 
                        'und noch nicht vorhanden
                        objDR = objDS.Tables(0).Rows(0)
                        ' Example: stored price 12.50, new VK 13.00, NichtÜberschreiben False and
                        ' WKZ "CHF" lead to an update. With NichtÜberschreiben True, the stored
                        ' price stays.
                        If objDR("Preis") <> .VK _
                          And Not objDR("NichtÜberschreiben") _
                          And Len(.WKZ) <= 3 Then
                            objAuftrag.CommandText = "UPDATE Artikel_PreiseFremdWährung SET Preis='" & .VKFürSQLString & _
                              "' WHERE Artikelident=" & intArtikelident & " AND " & _
                              "WKZ=@WKZ"
                            objAuftrag.Parameters.Clear()
                            objAuftrag.Parameters.AddWithValue("@WKZ", .WKZ)
                            objAuftrag.ExecuteNonQuery()
                        End If
                    End If
                End If
            End With
        Next
        ' Closes the connection the caller passed in, so the caller must reopen it before using it
        ' again.
        objAuftrag.Connection.Close()
    End Sub
    ''' <summary>
    ''' Hilfsfunktionen für Zusatzpreise
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SonstPreis_MoveFirst()
        ' Starts at 1 because the Collection is 1-based. Call this before SonstPreis: at the
        ' initial position 0, EOF is False and the Collection lookup throws.
        intAktSonstPreis = 1
    End Sub
    Public Sub SonstPreis_MoveNext()
        intAktSonstPreis += 1
    End Sub
    Public Function SonstPreis_EOF() As Boolean
        ' True once the cursor is past the last price. With no further prices, it is True right
        ' after MoveFirst.
        Return intAktSonstPreis > objSonstPreise.Count
    End Function
    ''' <summary>
    ''' Returns the price at the cursor, or Nothing at the end. A full pass is MoveFirst, then,
    ''' while not EOF, read SonstPreis and call MoveNext.
    ''' </summary>
    Public Function SonstPreis() As clsPreisInfo
        If Not SonstPreis_EOF() Then
            Return objSonstPreise(intAktSonstPreis)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Primary Key eines Artikels
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Artikelident() As Integer
        Get
            Return intArtikelident
        End Get
        Set(ByVal Value As Integer)
            intArtikelident = Value
        End Set
    End Property
    ''' <summary>
    ''' WKZ, VK, EKNetto, Rabatt and MWST all read and write the main price object, so AddPreis and
    ''' Init change what they return.
    ''' </summary>
    Public Property WKZ() As String
        Get
            Return objPreis.WKZ
        End Get
        Set(ByVal Value As String)
            objPreis.WKZ = Value
        End Set
    End Property
    Public Property VK() As Double
        Get
            Return objPreis.VK
        End Get
        Set(ByVal Value As Double)
            objPreis.VK = Value
        End Set
    End Property
    Public Property EKNetto() As Double
        Get
            Return objPreis.EKNetto
        End Get
        Set(ByVal Value As Double)
            objPreis.EKNetto = Value
        End Set
    End Property
    Public Property Rabatt() As Double
        Get
            Return objPreis.Rabatt
        End Get
        Set(ByVal Value As Double)
            objPreis.Rabatt = Value
        End Set
    End Property
    Public Property MWST() As Byte
        Get
            Return objPreis.MWST
        End Get
        Set(ByVal Value As Byte)
            objPreis.MWST = Value
        End Set
    End Property
    Public Property Titel() As String
        Get
            Return strTitel
        End Get
        Set(ByVal Value As String)
            strTitel = Value
        End Set
    End Property
    Public Property Untertitel() As String
        Get
            Return strUntertitel
        End Get
        Set(ByVal Value As String)
            strUntertitel = Value
        End Set
    End Property
    Public Property VerlagsVKN() As String
        Get
            Return strVerlagsVKN
        End Get
        Set(ByVal Value As String)
            strVerlagsVKN = Value
        End Set
    End Property
    Public Property VLBID() As String
        Get
            Return strVLBID
        End Get
        Set(ByVal Value As String)
            strVLBID = Value
        End Set
    End Property
    Public Property VLB_VerlagID() As String
        Get
            Return strVLBVerlagID
        End Get
        Set(ByVal Value As String)
            strVLBVerlagID = Value
        End Set
    End Property

    ''' <summary>
    ''' Muss gesetzt werden, dafür wird der Titel gemacht!
    ''' </summary>
    ''' <value>Einen Matchcode auf Buchtitel und Autor</value>
    ''' <returns>Buchtitel, Bandnummer und Autor, wenn kein Matchcode vorhanden</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 21.05.2010 Angepasst für LiBraS
    ''' </history>
    Public Property Matchcode() As String
        Get
            ' A stored matchcode is returned as set. Only when it is empty is one built, on every
            ' read, and it is not stored. The built value is the GetNextWord result of the
            ' umlaut-replaced Autor, then the matchcode separator and a space, then Titel (or
            ' Untertitel if Titel is empty), cut to 50 characters. Assigning an empty string
            ' switches back to the built value.
            If strMatchcode = "" Then
                'Autor eintragen, wenn größer als 0.
                Dim strAutor As String
                ' Without an author, the matchcode begins directly with the title.
                If Len(Autor) = 0 Then
                    strAutor = ""
                Else
                    strAutor = UtilStrings.GetNextWord(modString.UmlauteErsetzenAutor(Autor)) & modProgGlobals.GlobalVar.Artikel_TrennzeichenMatchcode() & " "
                End If
                Dim strTitel As String
                If Not UtilStrings.StringLeer(Me.Titel) Then
                    ' Example: an author part of 10 characters (word, separator and space) plus a
                    ' 45-character title gives 55 characters, of which the first 50 are kept.
                    strTitel = Mid(strAutor & Me.Titel, 1, 50)
                Else
                    strTitel = Mid(strAutor & Me.Untertitel, 1, 50)
                End If
                If strTitel = "" Then
                    Return Mid(Me.Autor & modProgGlobals.GlobalVar.Artikel_TrennzeichenMatchcode() & Me.Titel, 50)
                Else
                    Return strTitel
                End If
            Else
                Return strMatchcode
            End If
        End Get
        Set(ByVal Value As String)
            strMatchcode = Value
        End Set
    End Property
    Public Property Autor() As String
        Get
            Return strAutor
        End Get
        Set(ByVal Value As String)
            strAutor = Value
        End Set
    End Property
    Public Property Einband() As String
        Get
            Return strEinband
        End Get
        Set(ByVal Value As String)
            strEinband = Value
        End Set
    End Property
    Public Property Auflage() As String
        Get
            Return strAuflage
        End Get
        Set(ByVal Value As String)
            strAuflage = Value
        End Set
    End Property
    Public Property Meldeschlüssel() As String
        Get
            Return strMeldeschlüssel
        End Get
        Set(ByVal Value As String)
            strMeldeschlüssel = Value
        End Set
    End Property
    Public Property Verlag() As String
        Get
            Return strVerlag
        End Get
        Set(ByVal Value As String)
            strVerlag = Value
        End Set
    End Property

    Public Property BandNr() As String
        Get
            Return strBandNr
        End Get
        Set(ByVal Value As String)
            strBandNr = Value
        End Set
    End Property
    Public Property Reihe() As String
        Get
            Return strReihe
        End Get
        Set(ByVal Value As String)
            strReihe = Value
        End Set
    End Property
    Public Property BestellNr() As String
        Get
            Return strBestellNr
        End Get
        Set(ByVal Value As String)
            strBestellNr = Value
        End Set
    End Property
    ''' <summary>
    ''' Primäre EANr des Artikels (im Librassystem Pflicht)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EAN() As clsEAN
        Get
            ' Returns the clsEAN object itself, so changing its Value changes this article's EAN
            ' without using the setter.
            Return strISBN
        End Get
        Set(ByVal Value As clsEAN)
            strISBN = Value
        End Set
    End Property
    Public Property Barsortiment() As String
        Get
            Return strBarsortiment
        End Get
        Set(ByVal Value As String)
            strBarsortiment = Value
        End Set
    End Property
    Public Property PreisInfo() As String
        Get
            Return strPreisInfo
        End Get
        Set(ByVal Value As String)
            strPreisInfo = Value
        End Set
    End Property
    Public Property Erscheinung() As String
        Get
            Return strErscheinung
        End Get
        Set(ByVal Value As String)
            strErscheinung = Value
        End Set
    End Property
    Public Property TitelNr() As String
        Get
            Return strTitelNr
        End Get
        Set(ByVal Value As String)
            strTitelNr = Value
        End Set
    End Property
    Public Property Warengruppe() As String
        Get
            Return strWarengruppe
        End Get
        Set(ByVal Value As String)
            strWarengruppe = Value
        End Set
    End Property
    Public Property WarGrIndex() As String
        Get
            Return strWarGrIndex
        End Get
        Set(ByVal Value As String)
            strWarGrIndex = Value
        End Set
    End Property
    Public Property DokumentNr() As String
        Get
            Return strDokumentNr
        End Get
        Set(ByVal Value As String)
            strDokumentNr = Value
        End Set
    End Property
    Public Property DokumentNr_Kopf() As String
        Get
            Return strDokumentNr_Kopf
        End Get
        Set(ByVal Value As String)
            strDokumentNr_Kopf = Value
        End Set
    End Property
    Public Property UmbreitNr() As String
        Get
            Return strUmbreitNr
        End Get
        Set(ByVal Value As String)
            strUmbreitNr = Value
        End Set
    End Property
    Public Property BratavanNr() As String
        Get
            Return strBratavanNr
        End Get
        Set(ByVal Value As String)
            strBratavanNr = Value
        End Set
    End Property
    Public Property KNONr() As String
        Get
            Return strKNONr
        End Get
        Set(ByVal Value As String)
            strKNONr = Value
        End Set
    End Property
    Public Property KOENr() As String
        Get
            Return strKOENr
        End Get
        Set(ByVal Value As String)
            strKOENr = Value
        End Set
    End Property
    Public Property Zusatztext() As String
        Get
            Return strZusatztext
        End Get
        Set(ByVal Value As String)
            strZusatztext = Value
        End Set
    End Property
    Public Property Gewicht() As Double
        Get
            Return dblGewicht
        End Get
        Set(ByVal Value As Double)
            dblGewicht = Value
        End Set
    End Property
    Public Property MaxBestand() As Double
        Get
            Return dblMaxBestand
        End Get
        Set(ByVal Value As Double)
            dblMaxBestand = Value
        End Set
    End Property
    Public Property MinBestand() As Double
        Get
            Return dblMinBestand
        End Get
        Set(ByVal Value As Double)
            dblMinBestand = Value
        End Set
    End Property
    Public Property VerpackMenge() As Double
        Get
            Return dblVerpackMenge
        End Get
        Set(ByVal Value As Double)
            dblVerpackMenge = Value
        End Set
    End Property
    Public Property VerpackEinheit() As String
        Get
            Return strVerpackEinh
        End Get
        Set(ByVal Value As String)
            strVerpackEinh = Value
        End Set
    End Property
    Public Property Preisbindung() As Boolean
        Get
            Return blnPreisbindung
        End Get
        Set(ByVal Value As Boolean)
            blnPreisbindung = Value
        End Set
    End Property
    Public Property SkontoFähig() As Boolean
        Get
            Return blnSkontoFähig
        End Get
        Set(ByVal Value As Boolean)
            blnSkontoFähig = Value
        End Set
    End Property
    ''' <summary>
    ''' Collection mit Schlagworten
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Schlagworte() As clsBaseCollection
        Get
            ' Not created by Init, so it is Nothing until a collection is assigned.
            Return objSchlagworte
        End Get
        Set(ByVal Value As clsBaseCollection)
            objSchlagworte = Value
        End Set
    End Property
    ''' <summary>
    ''' Gibt die Anzahl der weiteren ISBN zurück
    ''' </summary>
    Public ReadOnly Property AnzahlWeitereISBN() As Integer
        Get
            ' Counts the entries added through AddEAN since the last Init.
            Return objWeitereISBN.Count
        End Get
    End Property
    Public Property LibrasLieferantNr() As Long
        Get
            Return lngLibrasLieferantNr
        End Get
        Set(ByVal Value As Long)
            lngLibrasLieferantNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob es sich um Bundle Artikel handelt (Master Artikel)
    ''' </summary>
    Public Property isBundleArtikel() As Boolean
        Get
            Return blnIsBundleArtikel
        End Get
        Set(ByVal value As Boolean)
            blnIsBundleArtikel = value
        End Set
    End Property
    Public Property isEbook() As Boolean
        Get
            Return blnIsEbook
        End Get
        Set(ByVal value As Boolean)
            blnIsEbook = value
        End Set
    End Property
    Public Property EbookFormat() As String
        Get
            Return strEbookFormat
        End Get
        Set(ByVal value As String)
            strEbookFormat = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt die inliegenden Bundle Artikel dieses Artikels zurück
    ''' </summary>
    Public Property ContainedBundleArtikel() As clsBundleCollection
        Get
            ' Not created by Init, so it is Nothing until a collection is assigned.
            Return objBundleArtikel
        End Get
        Set(ByVal value As clsBundleCollection)
            objBundleArtikel = value
        End Set
    End Property
    ''' <summary>
    ''' Fügt eine weitere ISBN dieses Ausgabennetzwerkes hinzu
    ''' </summary>
    ''' <param name="EAN">Eweitere EAN des Ausgabennetzwerkes</param>
    ''' <remarks></remarks>
    Public Sub AddEAN(ByVal EAN As String)
        ' Entries are stored exactly as given, duplicates included. WeitereISBNSpeichern strips
        ' hyphens only when writing.
        objWeitereISBN.Add(EAN)
    End Sub
    ''' <summary>
    ''' Fügt einen Preis zu einer Fremdwährung hinzu
    ''' </summary>
    ''' <param name="EKNetto"></param>
    ''' <param name="Rabatt"></param>
    ''' <param name="VK"></param>
    ''' <param name="MWSTArt"></param>
    ''' <param name="WKZ"></param>
    ''' <remarks></remarks>
    Public Sub AddPreis(ByVal EKNetto As Double, _
                        ByVal Rabatt As Double, _
                        ByVal VK As Double, _
                        ByVal MWSTArt As Byte, _
                        ByVal WKZ As String)
        Dim objSonstPreis As New clsPreisInfo(EKNetto, Rabatt, VK, MWSTArt, WKZ)
        objSonstPreise.Add(objSonstPreis)
        ' Every price is kept in the further-price list. It also becomes the main price when no
        ' main currency is set yet, or when it is in EUR and the main one is not. Example: adding
        ' USD, then EUR, then CHF leaves EUR as the main price, while all three stay in the list.
        If Me.WKZ = "" Or (Me.WKZ <> "EUR" And objSonstPreis.WKZ = "EUR") Then
            'Wenn bereits ein preis vorhanden ist, erstmal durch einen anderen überschreiben
            Me.WKZ = objSonstPreis.WKZ
            ' Only currency, VK, Rabatt and EKNetto are copied, so the main MWST keeps its earlier
            ' value.
            Me.VK = objSonstPreis.VK
            Me.Rabatt = objSonstPreis.Rabatt
            Me.EKNetto = objSonstPreis.EKNetto
        End If
    End Sub
    ''' <summary>
    ''' Has the same effect as setting VerlagAdresse.
    ''' </summary>
    Public Sub AddVerlagDaten(ByVal value As clsBaseLiBraSAdresse)
        VerlagAdresse = value
    End Sub
    Public Property VerlagAdresse() As clsBaseLiBraSAdresse
        Get
            Return objVerlagdaten
        End Get
        Set(ByVal Value As clsBaseLiBraSAdresse)
            objVerlagdaten = Value
        End Set
    End Property
    ''' <summary>
    ''' Saves the publisher address through Verlag_SaveToDatabase and returns its
    ''' LiBraSKundenNummer. Without an address, nothing is saved and 0 is returned.
    ''' </summary>
    Public Function VerlagsdatenAnlegen() As Integer
        If Not IsNothing(objVerlagdaten) Then
            objVerlagdaten.Verlag_SaveToDatabase()
            Return objVerlagdaten.LiBraSKundenNummer
        Else
            Return 0
        End If
    End Function
    Sub New()
        ' Init must run here because the price and ISBN collections are created only there, and
        ' most members use them.
        Init()
    End Sub
    ''' <summary>Where the data were read: the own article data (_LiBra) or a wholesaler's catalogue.</summary>
    Public Enum eAbgerufenVonType
        _Unbekannt = 0
        _LiBra
        _Umbreit
    End Enum
    ''' <summary>
    ''' Not set by Init, so it starts as _Unbekannt (0) until the code that fills the article
    ''' assigns it.
    ''' </summary>
    Public Property AbgerufenVon As eAbgerufenVonType

    ''' <summary>A wholesaler's availability answer (OLA): quantity deliverable, message number and text.</summary>
    Public Property MengeLieferbar As Double
    ''' <summary>
    ''' Message number and text default to empty strings rather than Nothing.
    ''' </summary>
    Public Property Meldenummer As String = ""
    Public Property Meldetext As String = ""
    Public Property UmbreitZentrallagerRabatt As Double
    Public Property isUmbreitZentrallagerArtikel As Boolean
    Public Property HauptLesemotivCode As String = ""
    Public Property NebenlesemotivCode As String = ""

End Class
