Imports System.Data.SqlClient
''' <summary>
''' Grundbaustein eines jeden Artikel Imports
''' </summary>
''' <remarks></remarks>
Public MustInherit Class clsBaseLiBraSArtikelImport
    ''' <summary>
    ''' Collects every article that AddNewArtikel adds through this import object. The shown code
    ''' only ever adds to it.
    ''' </summary>
    Private objSearchResults As New clsArtikelImportResultCollection
    ''' <summary>
    ''' Aktueller Artikel eines Imports
    ''' </summary>
    ''' <remarks></remarks>
    Friend objCurArtikel As clsBaseLiBraSArtikel

    Private intRec As Integer, lngArtikelident As Integer
    Private lngLieferantNr As Integer
    Private strProgID As String
    Private dblVKAufschlag As Double = 0
    Private strWebLogin As String = ""
    Private strWebPwd As String = ""
    Private strWebDB As String = ""
    Private strCDLogin As String = ""
    Private strCDPfad As String = ""
    Private strCDPwd As String = ""
    Private strCDDB As String = ""


    ''' <summary>
    ''' Only derived supplier imports can be created.
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' Allgemeiner Name der die DB Verbindung des Librassystems identifiziert!!!
    ''' </summary>
    ''' <remarks>Hier steht nicht do.. und nicht mehr Aacess... (this generic property identifies the DB Connection of Librassystem)</remarks>
    Public Property WebLogin() As String
        Get
            Return strWebLogin
        End Get
        Set(ByVal value As String)
            strWebLogin = value
        End Set
    End Property
    Public Property WebPwd() As String
        Get
            Return strWebPwd
        End Get
        Set(ByVal value As String)
            strWebPwd = value
        End Set
    End Property
    ''' <summary>
    ''' Allgemeiner Name der die Datenbank definiert
    ''' </summary>
    ''' <remarks>Hier steht nicht do.. und nicht mehr Aacess... (this generic property identifies the DB Connection of Librassystem)</remarks>
    Public Property WebDB() As String
        Get
            Return strWebDB
        End Get
        Set(ByVal value As String)
            strWebDB = value
        End Set
    End Property
    Public Property CDLogin() As String
        Get
            Return strCDLogin
        End Get
        Set(ByVal value As String)
            strCDLogin = value
        End Set
    End Property
    Public Property CDPwd() As String
        Get
            Return strCDPwd
        End Get
        Set(ByVal value As String)
            strCDPwd = value
        End Set
    End Property
    Public Property CDPfad() As String
        Get
            Return strCDPfad
        End Get
        Set(ByVal value As String)
            ' Ensures a trailing backslash for file paths, so "C:\Daten" becomes "C:\Daten\". The
            ' value "online" is kept as it is, and an empty string becomes "\".
            If Right(value, 1) <> "\" And value <> "online" Then
                strCDPfad = value & "\"
            Else
                strCDPfad = value
            End If
        End Set
    End Property
    Public Property CDDB() As String
        Get
            Return strCDDB
        End Get
        Set(ByVal value As String)
            strCDDB = value
        End Set
    End Property
    ''' <summary>
    ''' Prozentsatz an Artikelpreis Aufschlag, der auf VK drauf geschlagen wird.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 24.01.2006 Einbauen, dass der aufschlag berücksichtigt wird.
    ''' </history>
    Public Property VKAufschlag() As Double
        Get
            Return dblVKAufschlag
        End Get
        Set(ByVal value As Double)
            dblVKAufschlag = value
        End Set
    End Property
    ''' <summary>
    ''' Voll is 1 and Halb is 2, so the numeric values carry the meaning, not the order of
    ''' declaration.
    ''' </summary>
    Public Enum TypMWSTArt
        NichtDefiniert = 0
        Halb = 2
        Voll = 1
        Ohne = 3
    End Enum
    ''' <summary>
    ''' ProgID des Versenders.
    ''' </summary>
    ''' <value></value>
    ''' <returns>ProgID des Versenders.</returns>
    ''' <remarks></remarks>
    ''' <history>16.02.2005</history>
    Public Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(ByVal Value As String)
            strProgID = Value
        End Set
    End Property
    ''' <summary>
    ''' Lieferantennummer, welche hineingenommen wird.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Integerwert; LieferantenNummer</returns>
    ''' <remarks>Diese nummer wird für das Versenden verwendet.</remarks>
    ''' <history>
    ''' 10.07.2005 Aktualisiert
    ''' </history>
    Public Property LieferantNr() As Integer
        Get
            Return lngLieferantNr
        End Get
        Set(ByVal Value As Integer)
            lngLieferantNr = Value
        End Set
    End Property
    ''' <summary>
    ''' Sucht nach einer ISBN, wird auch als workaround für den SVZ losgelassen!
    ''' !!!! Wichtig, es muss immer noch vorher ein Artikel datensatz erstellt werden (objCurArtikel), wird als 
    '''      Initialisierung benötigt.
    ''' </summary>
    ''' <param name="ISBN">ISBNummer, nach welcher gesucht werden soll.</param>
    ''' <param name="LetztImportierteEIntragen">Bool, ob standartmässig die letzte Artikelnummer als Importierter Schlüssel eingetragen wird ODER angehangen wird. 
    ''' die letzte, in diesem Artikelimportobjekt gefundene, Artikelnummer eingetragen werden, sodass zum Abschluss in korrekter reihenfolge, die importierten Artikelnummern
    ''' sich in der importierten Artikelnummer befinden.
    ''' </param>
    ''' <param name="MitBild">Boolean, ob mit bilddaten auch anzufügen sind oder nicht.</param>
    ''' <param name="CloseConnection">Boolean, welcher die connection nach beendigung des Imports schliessen soll oder halboffen behalten werden soll</param>
    ''' <remarks>
    ''' Um dem Workaroundproblem entgegenzusteuern, da das Erstellen des Importes kurz vor Erscheinen des BLFs erstellt werden muss, wird
    ''' im Artikelimport als workaround (nicht schön) weiteres Eigenschaften abgefragt werden.
    ''' </remarks>
    ''' <history>16.02.2005</history>
    Public Function SearchISBN(ByVal ISBN As String, Optional ByVal LetztImportierteEIntragen As Boolean = True, Optional ByVal MitBild As Boolean = False, Optional ByVal CloseConnection As Boolean = True) As Boolean
        Dim strSQL As New System.Text.StringBuilder
        Dim objEAN As New clsEAN
        ' Input that passes neither the EAN nor the ISBN check returns False without touching the
        ' supplier database.
        If objEAN.EAN_Ok(ISBN, "") Or objEAN.ISBN_Ok(ISBN, "") Then
            If OpenDatabase() Then
                Dim blnFound As Boolean = False
                ' After StartISBNSearch returns True, the loop reads at least one hit.
                ' EndISBNSearch is called after each hit and ends the loop by returning True, so
                ' an override that never returns True loops forever.
                If StartISBNSearch(ISBN) Then
                    blnFound = True
                    Do
                        ' Each hit gets a fresh article object, so data of one hit cannot carry
                        ' over into the next.
                        objCurArtikel = New clsBaseLiBraSArtikel
                        ' The supplier number is set before the data takeover, so overriding code
                        ' can already read it.
                        objCurArtikel.LibrasLieferantNr = LieferantNr
                        GefundeneDatenÜbernehmen(MitBild)
                        AddNewArtikel(objCurArtikel, LetztImportierteEIntragen)
                    Loop Until EndISBNSearch(ISBN)
                End If
                ' Passing CloseConnection as False keeps the supplier database open for further
                ' searches.
                If CloseConnection = True Then
                    CloseDatabase()
                End If
                Return blnFound
            Else
                ' The message box blocks until it is dismissed.
                MsgBox("Datenbank konnte nicht geöffnet werden! Bitte überprüfen Sie ihre Login Daten!")
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Überprüft, den Preis eines gegebenen Artikels bei einem bestimmten Lieferanten
    ''' </summary>
    ''' <param name="Artikelident">Artikelident, welcher überprüft werden soll auf Preis.</param>
    ''' <param name="ISBN">ISBN, welche bei Lieferant gesucht werden soll.</param>
    ''' <remarks>VK wird in der Artikeltabelle verglichen. Bei änderung wird diese automatisch angepasst.</remarks>
    ''' <history>
    ''' 08.02.2006 Überprüfung
    ''' </history>
    Public Overridable Function CheckArtikelVK_ISBN(ByVal Artikelident As Integer, ByVal ISBN As String) As Boolean
        ' The function has no Return, so callers always get False, whether or not a price was
        ' changed.
        Dim objDS As DataSet, objDR As DataRow
        Dim objCMD As New SqlClient.SqlCommand

        If OpenDatabase() Then
            If StartISBNSearch(ISBN) Then
                Do
                    objCurArtikel = New clsBaseLiBraSArtikel
                    GefundeneDatenÜbernehmen(False)

                    'Hier jetzt nur vergleichen
                    objDS = modArtikel.OpenRecordset("SELECT VK FROM Artikel WHERE Artikelident=" & Artikelident)
                    If objDS.Tables(0).Rows.Count > 0 Then
                        objDR = objDS.Tables(0).Rows(0)
                        ' Compares the supplier VK as taken over, without VKAufschlag or currency
                        ' conversion, to Artikel.VK. With several hits, each differing hit writes
                        ' its own VK.
                        If objCurArtikel.VK <> objDR("VK") Then
                            'Update
                            objDR = Nothing : objDS = Nothing
                            With objCMD
                                ' Updates go through a separate connection from GetSqlCon, not
                                ' through the supplier database.
                                .Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
                                .CommandType = CommandType.Text
                                ' The decimal comma of a German number format is turned into a
                                ' point for SQL, so 12,5 becomes 12.5.
                                .CommandText = "UPDATE Artikel SET VK=" & Replace(objCurArtikel.VK.ToString, ",", ".") & " WHERE Artikelident=" & Artikelident
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                Loop Until EndISBNSearch(ISBN)
            Else
                'Na dann nicht (nicht vorhanden!! )
            End If
            ' The supplier database is left open, because CloseDatabase is not called in this
            ' function.
            objDR = Nothing
            objDS = Nothing
        End If

        objCMD = Nothing

    End Function

    ''' <summary>
    ''' Fügt einen neuen Artikel zu dieser Collection hinzu. Es kann danach die Collection so oft wie gewünscht durchlaufen werden.
    ''' </summary>
    ''' <param name="Artikel">Neue Artikel Klasse, welche komplett eingerichtet wurde.</param>
    ''' <param name="letztImportierteEintragen">Bool, ob letzter Datensatz als Kontaktname mit importiert werden soll oder nicht. Ist Standartmässig auf True gesetzt!</param>
    ''' <remarks>
    ''' </remarks>
    ''' <history>16.02.2005</history>
    Public Sub AddNewArtikel(ByVal Artikel As clsBaseLiBraSArtikel, Optional ByVal letztImportierteEintragen As Boolean = True)
        ' The guard tests objCurArtikel, not Artikel. While objCurArtikel is Nothing, nothing is
        ' added or saved.
        If Not objCurArtikel Is Nothing Then
            'Preis erhöhung.
            Artikel.VK = Artikel.VK * (1 + VKAufschlag)
            objSearchResults.Add(Artikel)
            ' Saved at once through ArtikelEintragen as each hit arrives, with this import's
            ' ProgID and supplier number.
            ArtikelEintragen(strProgID, True, LieferantNr, Artikel, 0, letztImportierteEintragen)
        End If
    End Sub
    ''' <summary>
    ''' Initialisiert die Verbindung zum Datenbanksystem eines Lieferanten
    ''' </summary>
    ''' <remarks>Wird durch Überschreiben eindeutig für jeden Lieferanten
    ''' und jede Verbindungsart behandelt.</remarks>
    Public MustOverride Function StartISBNSearch(ByVal ISBN As String) As Boolean
    ''' <summary>
    ''' Rücksetzen der Schnittstelle zum aussteigen
    ''' </summary>
    ''' <remarks></remarks>
    Public MustOverride Function EndISBNSearch(ByVal ISBN As String) As Boolean
    Public MustOverride Function getVerlagsname(ByVal ISBN As String, ByRef Verlagsname As String) As String
    Friend MustOverride Sub GetVerlagsdaten(ByVal objAdr As clsBaseLiBraSAdresse)
    ''' <summary>
    ''' Öffnet eine Verbindung zur Datenbank
    ''' </summary>
    ''' <remarks>Wird pro Lieferanten definiert und eindeutig gehandhabt
    ''' und sieht daher anders aus.
    ''' </remarks>
    Public MustOverride Function OpenDatabase() As Boolean
    Public MustOverride Sub CloseDatabase()
    ''' <summary>
    ''' The base version does nothing, so an import that does not override it adds articles that
    ''' carry only the supplier number.
    ''' </summary>
    Friend Overridable Sub GefundeneDatenÜbernehmen(Optional ByVal mitBild As Boolean = False)
    End Sub
    ''' <summary>True when the source is set up and its connection opened (set by clsCDBib when it hands the source out).</summary>
    Public Property DBAktiv As Boolean

End Class
