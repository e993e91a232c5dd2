' Customer addresses are read from and imported into the SQLite address database, order statistics
' are drawn from the separate order database, and customer search and lookup are gated on the
' module's licence status. clsKundenAdresse is the data object that clsKundenDB fills from one row
' of the Adressen table. clsKundenDB also answers order queries through its own clsBestellungDB
' instance. extension_Kundenverwaltung is the entry point: it builds one clsKundenDB, attaches a
' GlobaleVariablenKunden to it and loads the customer-number prefix. That prefix must be loaded
' before lookups, because lookups strip it from typed numbers and prepend it to loaded ones.
Imports LibrasFTPDLL.Enums
Imports Quatero.Basis

''' <summary>
''' Enthält eine Kundenadresse aus der Adressen-Datenbank, Tabelle Adressen
''' </summary>
<Serializable()> Public Class clsKundenAdresse : Inherits clsBaseBestellAdresse

    Private m_Kundennummer As String = ""
    Private m_KundennummerMitPräfix As String = ""
    Private m_Suchname As String = ""

    Private m_DatenVorhanden As Boolean
    Public Property Kundennummer() As String
        Get
            Return m_Kundennummer
        End Get
        Set(ByVal value As String)
            m_Kundennummer = value
        End Set
    End Property


    ''' <summary>
    ''' Rebuilt on load as the current prefix plus the database's Nummer, not copied from what the
    ''' caller typed.
    ''' </summary>
    Public Property KundennummerMitPräfix() As String
        Get
            Return m_KundennummerMitPräfix
        End Get
        Set(ByVal value As String)
            m_KundennummerMitPräfix = value
        End Set
    End Property


    Public Property Suchname() As String
        Get
            Return m_Suchname
        End Get
        Set(ByVal value As String)
            m_Suchname = value
        End Set
    End Property

    Public Property DatenVorhanden() As Boolean
        Get
            Return m_DatenVorhanden
        End Get
        Set(ByVal value As Boolean)
            m_DatenVorhanden = value
        End Set
    End Property

    Private m_Anrede As String = ""
    Public Property Anrede() As String
        Get
            Return m_Anrede
        End Get
        Set(ByVal value As String)
            m_Anrede = value
        End Set
    End Property

    Private m_Handynummer As String = ""
    Public Property Handynummer() As String
        Get
            Return m_Handynummer
        End Get
        Set(ByVal value As String)
            m_Handynummer = value
        End Set
    End Property

    Private m_Notiz As String = ""
    Public Property Notiz() As String
        Get
            Return m_Notiz
        End Get
        Set(ByVal value As String)
            m_Notiz = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the fields above, this one and the next two have no initialiser, so they stay Nothing
    ''' rather than an empty string until assigned.
    ''' </summary>
    Private m_Bonitaet As String
    Public Property Bonität() As String
        Get
            Return m_Bonitaet
        End Get
        Set(ByVal value As String)
            m_Bonitaet = value
        End Set
    End Property

    Private m_Telefon2 As String
    Public Property Telefon2() As String
        Get
            Return m_Telefon2
        End Get
        Set(ByVal value As String)
            m_Telefon2 = value
        End Set
    End Property

    Private m_Interessen As String
    Public Property Interessen() As String
        Get
            Return m_Interessen
        End Get
        Set(ByVal value As String)
            m_Interessen = value
        End Set
    End Property

End Class


''' <summary>
''' Reads customer data over the address connection. Reads order statistics over the order
''' connection owned by objOrder. Every order method first checks isBestellbuchAktiv and returns a
''' neutral value (0, "0" or an empty DataTable) when ordering is off or a query fails.
''' </summary>
Public Class clsKundenDB : Inherits clsBaseDB


    ''' <summary>
    ''' Created together with this object, so the order database is set up in the constructor even
    ''' when order features are never used.
    ''' </summary>
    Private objOrder As New clsBestellungDB
    ''' <summary>
    ''' Declared without a type, so it returns Object; code that needs a SQLiteConnection relies on
    ''' late binding or conversion.
    ''' </summary>
    Public ReadOnly Property Connection()
        Get
            Return CONNECTION_ADRESSEN
        End Get
    End Property

    ''' <summary>
    ''' Narrows the inherited GlobaleVariablen to the customer-specific type. This only works after
    ''' extension_Kundenverwaltung has assigned a GlobaleVariablenKunden instance.
    ''' </summary>
    Public ReadOnly Property GlobaleVariablenKunden() As GlobaleVariablenKunden
        Get
            Return GlobaleVariablen
        End Get
    End Property

    Public ReadOnly Property CONNECTION_ORDER() As SQLite.SQLiteConnection
        Get
            Return objOrder.Connection
        End Get
    End Property

    Public Sub New()
        objutil.checkAndCreateFolder(IO.Path.GetDirectoryName(DBPATH_ADRESSEN))
        ' The False argument is passed through to init for the order database; the address
        ' database is initialised by extension_Kundenverwaltung with True.
        objOrder.init(GALRIVIK.SQLITEDB.ORDER, False)

    End Sub

    ''' <summary>
    ''' Accepts a plain number or a number with the prefix. Returns Nothing when the input is empty,
    ''' is still non-numeric after removing the prefix, matches no row or several rows, or when
    ''' reading a column fails.
    ''' </summary>
    Public Function getKundenAdresse(ByVal Kundennummer As String) As clsKundenAdresse
        Dim objKunde As New clsKundenAdresse
        If clsBaseFunctions.nz(Kundennummer, "") = "" Then
            Return Nothing
        End If
        ' With prefix "K", the input "K00042" becomes "00042", which passes IsNumeric and is
        ' queried as Nummer = 00042. The input "KX1" becomes "X1" and returns Nothing.
        If Not IsNumeric(Kundennummer) Then
            Kundennummer = Kundennummer.Replace(GlobaleVariablenKunden.KundennummerPräfix, "")
            If Not IsNumeric(Kundennummer) Then
                Return Nothing
            End If
        End If

        ' The query runs outside the Try; if it yields Nothing, the Rows access below throws
        ' inside the Try and the method returns Nothing.
        Dim tblKunden As DataTable = executeQueryDataTable("SELECT * FROM Adressen WHERE Nummer = " + Kundennummer, Connection)
        Try
            If tblKunden.Rows.Count = 1 Then
                objKunde.Kundennummer = tblKunden.Rows(0).Item("Nummer").ToString
                objKunde.Anrede = tblKunden.Rows(0).Item("Anrede").ToString
                objKunde.KundennummerMitPräfix = GlobaleVariablenKunden.KundennummerPräfix + objKunde.Kundennummer.ToString
                objKunde.Suchname = tblKunden.Rows(0).Item("SuchName").ToString
                objKunde.Vorname = tblKunden.Rows(0).Item("Vorname").ToString
                objKunde.Nachname = tblKunden.Rows(0).Item("Nachname").ToString
                objKunde.Strasse = tblKunden.Rows(0).Item("Strasse").ToString
                objKunde.Ort = tblKunden.Rows(0).Item("Ort").ToString
                objKunde.PLZ = tblKunden.Rows(0).Item("PLZ").ToString
                objKunde.Land = tblKunden.Rows(0).Item("Land").ToString
                objKunde.Telefon = tblKunden.Rows(0).Item("Telefon").ToString
                objKunde.Telefon2 = tblKunden.Rows(0).Item("Telefon2").ToString
                objKunde.Fax = tblKunden.Rows(0).Item("Fax").ToString
                objKunde.Email = tblKunden.Rows(0).Item("Email").ToString
                objKunde.Handynummer = tblKunden.Rows(0).Item("Mobil").ToString
                objKunde.Notiz = tblKunden.Rows(0).Item("Notiz").ToString
                objKunde.Bonität = tblKunden.Rows(0).Item("Bonitaet").ToString
                ' Firmenname is filled from the same SuchName column as Suchname, so both hold
                ' identical text.
                objKunde.Firmenname = tblKunden.Rows(0).Item("SuchName").ToString
                objKunde.Interessen = tblKunden.Rows(0).Item("Interessen").ToString
                ' A null or non-boolean Geloescht value makes CBool throw, and the whole record is
                ' then discarded through the Catch.
                objKunde.WurdeGeloescht = CBool(tblKunden.Rows(0).Item("Geloescht"))
                objKunde.DatenVorhanden = True
                Return objKunde
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' The message box appears only while a debugger is attached; in normal runs the
            ' failure is silent.
            If System.Diagnostics.Debugger.IsAttached Then MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the stored "LetzterKunde" number (default 0) from the address database. Returns an
    ''' empty clsKundenAdresse when none is stored or the customer is marked deleted.
    ''' </summary>
    Public Function getLetzterKunde() As clsKundenAdresse
        Dim tmp = GlobaleVariablenKunden.GetCustomPropertyDefault("LetzterKunde", 0, Connection)
        ' CDbl lets the stored value arrive as text or number; for example "17" passes and is then
        ' looked up as customer 17.
        If CDbl(tmp) > 0 Then
            Dim Kunde = Me.getKundenAdresse(tmp)
            If Not Kunde.WurdeGeloescht Then
                Return Kunde
            End If
            Return New clsKundenAdresse
        Else
            Return New clsKundenAdresse
        End If
    End Function

    ''' <summary>
    ''' The return type is String, so every Return 0 here yields "0" through implicit conversion,
    ''' and a found total yields its Double rendered as text.
    ''' </summary>
    Public Function getBestellwert(ByVal adrNr As String) As String
        Dim Bestellwert As String
        If isBestellbuchAktiv() Then
            If adrNr <> "" Then
                Try
                    Dim tbl As DataTable = objOrder.executeQueryDataTable("SELECT SUM(MengeBestellen * Preis) as Bestellwert FROM Bestellungen_Detail WHERE KundenID = '" + Replace(adrNr, "'", "''") + "'", objOrder.CONNECTION_ORDER)
                    If Not tbl Is Nothing Then
                        ' SUM over no matching rows gives NULL; converting that DBNull to Double
                        ' throws, and the Catch turns it into "0". Two lines of 3 × 9.5 and 1 × 20
                        ' give 48.5.
                        Dim MengeAuf As Double = tbl.Rows(0).Item("Bestellwert")
                        Bestellwert = MengeAuf
                    Else
                        Return 0
                    End If
                Catch ex As Exception
                    Return 0
                End Try
            Else
                Return 0
            End If
        Else
            Return 0
        End If
        Return Bestellwert

    End Function

    Public Function getAnzahlBestellungen(ByVal adrNr As String) As Integer
        Dim anzahlBestellungen As Integer
        If isBestellbuchAktiv() Then
            If adrNr <> "" Then
                Try
                    Dim tbl As DataTable
                    Dim sql As String = ""

                    ' Grouping by VorgangNr returns one row per distinct order, so the row count
                    ' is the number of orders. Three detail lines spread over two orders yield 2.
                    sql = "SELECT Bestellungen_Kopf.VorgangNr as AnzahlBestellungen FROM Bestellungen_Kopf INNER JOIN Bestellungen_Detail ON Bestellungen_Kopf.VorgangNr = Bestellungen_Detail.VorgangNr WHERE Bestellungen_Detail.KundenID = '" + Replace(adrNr, "'", "''") + "' GROUP BY Bestellungen_Kopf.VorgangNr"
                    tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
                    If Not tbl Is Nothing Then
                        anzahlBestellungen = tbl.Rows.Count
                    Else
                        Return 0
                    End If
                Catch ex As Exception
                    Return 0
                End Try
            Else
                Return 0
            End If
        Else
            Return 0
        End If
        Return anzahlBestellungen
    End Function

    Public Function getAnzahlBestellpositionen(ByVal adrNr As String) As Integer
        Dim anzahlBestellpositionen As Integer
        If isBestellbuchAktiv() Then
            If adrNr <> "" Then
                Try
                    Dim tbl As DataTable
                    Dim sql As String = ""

                    ' Counts detail lines rather than orders; for the three-line example above
                    ' this returns 3.
                    sql = "SELECT COUNT(Bestellungen_Detail.ID) as AnzahlBestellPositionen FROM Bestellungen_Detail WHERE Bestellungen_Detail.KundenID = '" + Replace(adrNr, "'", "''") + "'"
                    tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
                    If Not tbl Is Nothing Then
                        anzahlBestellpositionen = tbl.Rows(0).Item("AnzahlBestellPositionen")
                    Else
                        Return 0
                    End If
                Catch ex As Exception
                    Return 0
                End Try
            Else
                Return 0
            End If
        Else
            Return 0
        End If
        Return anzahlBestellpositionen

    End Function

    ''' <summary>
    ''' Returns one row per order line with its order header fields joined in. An empty DataTable,
    ''' rather than Nothing, stands for "no data" so callers can bind it directly.
    ''' </summary>
    Public Function getBestelldaten(ByVal adrNr As String) As DataTable

        If isBestellbuchAktiv() Then

            If adrNr <> "" Then
                Try
                    Dim tbl As DataTable
                    Dim sql As String = ""

                    sql = "SELECT bk.VorgangNr, bk.Bestelldatum, bk.Status, bd.ISBN, bd.EAN, bd.Titel, bd.MengeBestellen as Menge FROM Bestellungen_Kopf as bk INNER JOIN Bestellungen_Detail as bd ON bk.VorgangNr = bd.VorgangNr WHERE bd.KundenID = '" + Replace(adrNr, "'", "''") + "'"
                    tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
                    If Not tbl Is Nothing Then
                        Return tbl
                    Else
                        Return New DataTable

                    End If
                Catch ex As Exception
                    Return New DataTable
                End Try
            Else
                Return New DataTable
            End If
        Else
            Return New DataTable
        End If

    End Function

    Public Function getTopKunden(ByVal limit As Integer) As DataTable
        If isBestellbuchAktiv() Then


            Try
                Dim tbl As DataTable
                Dim sql As String = ""

                ' Groups by KundenID only, so Suchname is taken from one of the rows in each group
                ' as SQLite allows for bare columns. The limit integer is appended directly after
                ' LIMIT.
                sql = "SELECT bd.KundenID, bd.Bestellkennzeichen as Suchname, SUM(bd.MengeBestellen) as Bestellmenge, ROUND(SUM(bd.MengeBestellen * bd.Preis),2) as Bestellwert FROM Bestellungen_Detail as bd WHERE bd.KundenID <> '' AND bd.KundenID IS NOT NULL GROUP BY bd.KundenID ORDER BY Bestellwert DESC Limit " & limit
                tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
                If Not tbl Is Nothing Then
                    Return tbl
                Else
                    Return New DataTable
                End If
            Catch ex As Exception
                Return New DataTable
            End Try
        Else
            Return New DataTable
        End If
    End Function

    Public Function getTopArtikel(ByVal limit As Integer) As DataTable
        If isBestellbuchAktiv() Then


            Try
                Dim tbl As DataTable
                Dim sql As String = ""

                ' Articles are grouped by the combination of title, EAN and ISBN, so the same
                ' title with differing codes counts as separate entries.
                sql = "SELECT bd.ISBN, bd.EAN, bd.Titel, SUM(bd.MengeBestellen) as Bestellmenge, ROUND(Sum(bd.MengeBestellen * bd.Preis),2) as Bestellwert FROM Bestellungen_Detail as bd GROUP BY bd.Titel, bd.EAN, bd.ISBN ORDER BY Bestellwert DESC Limit " & limit
                tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
                If Not tbl Is Nothing Then
                    Return tbl
                Else
                    Return New DataTable
                End If
            Catch ex As Exception
                Return New DataTable
            End Try
        Else
            Return New DataTable
        End If
    End Function

    ''' <summary>
    ''' Always True when ordering is off. Otherwise False, with a message showing the number of
    ''' linked order lines, whenever any detail line carries this customer ID.
    ''' </summary>
    Public Function canDelete(ByVal adrNummer As String) As Boolean
        If isBestellbuchAktiv() Then

            Dim tbl As DataTable
            Dim sql As String = ""

            sql = "SELECT KundenID FROM Bestellungen_Detail WHERE KundenID = '" + Replace(adrNummer, "'", "''") + "'"
            tbl = objOrder.executeQueryDataTable(sql, objOrder.CONNECTION_ORDER)
            ' Any exception while reading the result is swallowed, and the method then falls
            ' through to True.
            Try
                If tbl.Rows.Count > 0 Then
                    objutil.showMessageOK("Der Kunden kann nicht gelöscht werden, da er " + tbl.Rows.Count.ToString + " Bestellpositionen zugeordnet ist.", "Löschen nicht möglich")
                    Return False
                End If
            Catch ex As Exception

            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Requires both order settings to be True and the order database file to exist according to
    ''' isDBCreated. Uses And, so both settings are always evaluated.
    ''' </summary>
    Private Function isBestellbuchAktiv() As Boolean
        If ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders = True And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm = True Then
            If isDBCreated(DBPATH_ORDER) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Overrides Sub UpdateDB(ByVal CurVersion As Integer)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, lets the user pick a KUNDEN.DBF file, and reads all rows of its
    ''' Kunden table through OLE DB. It inserts each row into Adressen with parameters and finally
    ''' reports total, written and failed counts.
    ''' </summary>
    Public Sub ImportFromDBF()
        If objutil.showMessageYesNo("Soll der Adress-Import aus BiblosWin jetzt gestartet werden? Es könnten doppelte Einträge entstehen, wenn bereits Adressen vorhanden sind.", "BiblosWin Import", "BiblosWin Import starten", "Import abbrechen", MessageBoxStyle.Standard) = DialogResult.Yes Then
            ' This local variable hides the class's Connection property inside this method, which
            ' is why the SQLite insert below must use Me.Connection.
            Dim Connection As New System.Data.OleDb.OleDbConnection

            Dim objOpen As New OpenFileDialog
            If IO.Directory.Exists("C:\koenemann\biblos32\data") = True Then
                objOpen.InitialDirectory = "C:\koenemann\biblos32\data"
            End If
            ' The filter pattern matches only files named KUNDEN.DBF, not any .DBF file.
            objOpen.Filter = "DBF Dateien (*.DBF)|KUNDEN.DBF"
            Dim result As DialogResult = objOpen.ShowDialog
            If result <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Connection.ConnectionString = "Provider=vfpoledb;Data Source=" + objOpen.FileName + ";Collating Sequence=machine;"
            Try
                Connection.Open()
            Catch exOp As InvalidOperationException
                ' An InvalidOperationException from Open whose message mentions the provider is
                ' reported as missing components. Any other InvalidOperationException ends the
                ' import without a message.
                If exOp.Message.Contains("vfpoledb") Then
                    objutil.showMessageOK("Die Verbindung zur Datenbank kann nicht aufgebaut werden, da Systemkomponenten fehlen. Bitte informieren Sie DORDEREL", "Fehler beim Import")
                End If
                Exit Sub
            Catch exOthers As Exception
                objutil.showMessageOK("Es ist ein unbekannter Fehler beim Importieren Aufgetreten. Bitte informieren Sie den DORDEREL Support.", "Fehler beim Import")
                Exit Sub
            End Try

            Dim command As System.Data.OleDb.OleDbCommand = Connection.CreateCommand()
            command.CommandText = "SELECT * FROM Kunden"
            Dim tbl As New DataTable
            Try
                ' If loading fails, the table stays empty, the loop below runs zero times, and the
                ' summary reports 0 of 0 rows.
                tbl.Load(command.ExecuteReader)
            Catch

            End Try
            If tbl Is Nothing Then Exit Sub
            If tbl.Rows Is Nothing Then Exit Sub
            Dim Start As Int32 = 0
            Dim fehlerhaft As Integer
            Dim Geschrieben As Integer
            ' Each row is inserted independently; a failing row is counted and skipped without
            ' stopping the rest or undoing earlier inserts.
            For i As Integer = Start To tbl.Rows.Count - 1
                Try
                    Dim sql As String = ""
                    sql = "INSERT INTO Adressen (Suchname, Gruppe,  Vorname, Nachname, Strasse, Ort, PLZ, Land, Anrede, Telefon, Telefon2, Fax, Mobil, Email, Notiz, Bonitaet, Interessen) Values (@Suchname, @Gruppe, @Vorname, @Nachname, @Strasse, @Ort, @PLZ, @Land, @Anrede, @Telefon, @Telefon2, @Fax, @Handynummer, @Email, @Notiz, @Bonitaet, @Interessen)"
                    Dim comm As SQLite.SQLiteCommand = New SQLite.SQLiteCommand(sql, Me.Connection)
                    ' Joins VORNAME and NAME1 to NAME3 with single spaces after trimming each.
                    ' "Anna", "Muster", "" and "" give "Anna Muster  " with two trailing spaces.
                    comm.Parameters.Add("@Suchname", DbType.String).Value = Trim(tbl.Rows(i).Item("VORNAME")).ToString + " " + Trim(tbl.Rows(i).Item("NAME1")).ToString + " " + Trim(tbl.Rows(i).Item("NAME2")).ToString + " " + Trim(tbl.Rows(i).Item("NAME3")).ToString
                    ' Group, credit rating, mobile number and interests are not taken from the
                    ' source file but set to fixed values for every imported row.
                    comm.Parameters.Add("@Gruppe", DbType.Int16).Value = 1
                    comm.Parameters.Add("@Vorname", DbType.String).Value = Trim(tbl.Rows(i).Item("VORNAME").ToString)
                    comm.Parameters.Add("@Nachname", DbType.String).Value = Trim(tbl.Rows(i).Item("NAME1").ToString)
                    comm.Parameters.Add("@Strasse", DbType.String).Value = Trim(tbl.Rows(i).Item("STRASSE").ToString)
                    comm.Parameters.Add("@Ort", DbType.String).Value = Trim(tbl.Rows(i).Item("ORT").ToString)
                    comm.Parameters.Add("@PLZ", DbType.String).Value = Trim(tbl.Rows(i).Item("PLZ").ToString)
                    comm.Parameters.Add("@Land", DbType.String).Value = Trim(tbl.Rows(i).Item("LAND").ToString)
                    comm.Parameters.Add("@Anrede", DbType.String).Value = Trim(tbl.Rows(i).Item("ANREDE").ToString)
                    comm.Parameters.Add("@Telefon", DbType.String).Value = Trim(tbl.Rows(i).Item("TELEFON1").ToString)
                    comm.Parameters.Add("@Telefon2", DbType.String).Value = Trim(tbl.Rows(i).Item("TELEFON2").ToString)
                    comm.Parameters.Add("@Fax", DbType.String).Value = Trim(tbl.Rows(i).Item("TELEFAX").ToString)
                    comm.Parameters.Add("@Handynummer", DbType.String).Value = ""
                    comm.Parameters.Add("@Email", DbType.String).Value = Trim(tbl.Rows(i).Item("EMAIL").ToString)
                    comm.Parameters.Add("@Notiz", DbType.String).Value = Trim(tbl.Rows(i).Item("NOTIZ").ToString)
                    comm.Parameters.Add("@Bonitaet", DbType.String).Value = "OK"
                    comm.Parameters.Add("@Interessen", DbType.String).Value = ""
                    ' A row counts as written only when exactly one row was affected.
                    Dim erfolg As Boolean = (comm.ExecuteNonQuery() = 1)
                    If erfolg = True Then
                        Geschrieben = Geschrieben + 1
                    Else
                        fehlerhaft = fehlerhaft + 1
                    End If
                Catch ex As Exception
                    fehlerhaft = fehlerhaft + 1
                End Try
            Next
            ' Shown whenever the import loop has run, regardless of how many rows failed.
            MsgBox("Datenübernahme erfolgreich abgeschlossen. Es folgt eine Übersicht." & vbNewLine & vbNewLine & _
                   "Datensätze Gesamt:  " & tbl.Rows.Count.ToString & vbNewLine & _
                   "Datensätze übernommen:  " & Geschrieben & vbNewLine & _
                   "Datensätze Fehlerhaft:  " & fehlerhaft)
        End If
    End Sub
End Class

''' <summary>
''' Entry point for the customer module. It owns a single clsKundenDB, and every public call checks
''' isKundenVerwaltungAktiv, except the external-connection branch of KundeSuchen.
''' </summary>
Public Class extension_Kundenverwaltung : Inherits extensionBase
    Private objDB As New clsKundenDB

    ''' <summary>
    ''' Order matters: the database is initialised first, then GlobaleVariablenKunden is built from
    ''' it and reads its Connection, and only then does init load the prefix, which getKundenAdresse
    ''' and checkIsKundennummer depend on.
    ''' </summary>
    Public Sub New()
        objDB.init(SQLITEDB.ADRESSEN, True)
        objDB.GlobaleVariablen = New GlobaleVariablenKunden(objDB)

        objDB.GlobaleVariablenKunden.init()
    End Sub

    Public ReadOnly Property DB() As clsKundenDB
        Get
            Return objDB
        End Get
    End Property

    ''' <summary>
    ''' Shows a modal search dialog and returns the address chosen in it.
    ''' </summary>
    Public Function KundeSuchen(ByVal Suchname As String, ByVal nurSuche As Boolean) As clsKundenAdresse
        ' When an external connection string is configured and connected, this branch is taken
        ' first and does not check the module status; nurSuche is not passed on here.
        If Not ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString = "" AndAlso ObjectHandler.LiBraSSQL.ConnectOK = True Then
            Dim fSuch As New KundeSuchen(ObjectHandler.LiBraSSQL.getConnection, Suchname)
            fSuch.ShowDialog()
            Dim objKunde As clsKundenAdresse = fSuch.getKundenadresse
            Return objKunde
        ElseIf isKundenVerwaltungAktiv() Then
            Dim fSuch As New KundeSuchen(objDB, Suchname, nurSuche)
            fSuch.ShowDialog()
            Dim objKunde As clsKundenAdresse = fSuch.getKundenadresse
            Return objKunde
        Else
            objUtil.showPushInfo("Sie haben das Kundenmodul nicht erworben. Aktion wird abgebrochen", 10)
            Return New clsKundenAdresse
        End If

    End Function

    ''' <summary>
    ''' The status is checked here as well, but the overload it calls can still take the
    ''' external-connection branch.
    ''' </summary>
    Public Function KundeSuchen(ByVal nurSuche As Boolean) As clsKundenAdresse
        If isKundenVerwaltungAktiv() Then
            Return Me.KundeSuchen("", nurSuche)
        Else
            objUtil.showPushInfo("Sie haben das Kundenmodul nicht erworben. Aktion wird abgebrochen", 10)
            Return New clsKundenAdresse
        End If

    End Function

    Public Function getLetzterKunde() As clsKundenAdresse
        If isKundenVerwaltungAktiv() Then
            Return objDB.getLetzterKunde()
        Else
            objUtil.showPushInfo("Sie haben das Kundenmodul nicht erworben. Aktion wird abgebrochen", 10)
            Return New clsKundenAdresse
        End If
    End Function
    ''' <summary>
    ''' returnNothingIfNotExist only affects the inactive-module case; when active, the database
    ''' result is returned as is, which may be Nothing for unknown numbers.
    ''' </summary>
    Public Function getKundenAdresse(ByVal Kundennummer As String, Optional ByVal returnNothingIfNotExist As Boolean = False) As clsKundenAdresse
        If isKundenVerwaltungAktiv() Then
            Return objDB.getKundenAdresse(Kundennummer)
        Else
            objUtil.showPushInfo("Sie haben das Kundenmodul nicht erworben. Aktion wird abgebrochen", 10)
            If returnNothingIfNotExist = True Then
                Return Nothing
            Else
                Return New clsKundenAdresse
            End If

        End If
    End Function

    ''' <summary>
    ''' Opens the search dialog non-modally with an empty search term. Without the module, the
    ''' application portal is opened instead.
    ''' </summary>
    Public Sub OpenKundenVerwaltung()
        If isKundenVerwaltungAktiv() Then
            Dim fSuch As New KundeSuchen(objDB, "", True)
            fSuch.Show()
        Else
            objUtil.showPushInfo("Sie haben dieses Modul nicht erworben. Das GALRIVIK Applikations-Portal wird geöffnet", 10)
            OpenAppStore()
        End If
    End Sub

    Public ReadOnly Property GlobaleVariablen() As GlobaleVariablenKunden
        Get
            Return objDB.GlobaleVariablenKunden
        End Get
    End Property

    ''' <summary>
    ''' Any status other than AppStatus.Inaktiv counts as active.
    ''' </summary>
    Public Function isKundenVerwaltungAktiv() As Boolean
        Return Not (ObjectHandler.GlobaleVariablen.Extensions.Kundenverwaltung_Status = AppStatus.Inaktiv)
    End Function

    ''' <summary>
    ''' Accepts a five-digit number, either bare or behind the prefix. With prefix "K", "K12345" and
    ''' "12345" are True, while "K123" and "1234" are False.
    ''' </summary>
    Public Function checkIsKundennummer(ByVal Value As String) As Boolean
        If isKundenVerwaltungAktiv() Then
            Try
                ' A Value shorter than the prefix makes Substring throw; the Catch skips to the
                ' bare-number test below.
                If Value.Substring(0, Len(GlobaleVariablen.KundennummerPräfix)) = GlobaleVariablen.KundennummerPräfix Then
                    Dim tmpStr As String = Replace(Value, GlobaleVariablen.KundennummerPräfix, "")
                    If IsNumeric(tmpStr) And Len(tmpStr) = 5 Then
                        Return True
                    End If
                End If
            Catch ex As Exception

            End Try

            ' Also catches prefixed input whose prefix test failed, since a prefixed string such
            ' as "K12345" is not numeric and fails here.
            If IsNumeric(Value) And Len(Value) = 5 Then Return True

        End If
        Return False
    End Function
End Class

''' <summary>
''' Enthält globale Variablen (z. B. KundennummerPräfix) im Zusammenhang mit Adressen.
''' </summary>
Public Class GlobaleVariablenKunden : Inherits GALRIVIK.GlobaleVariablenSQL

    ''' <summary>
    ''' Filled only by init, so it keeps its initial value until init has been called.
    ''' </summary>
    Private m_KundennummerPräfix As String = ""
    Private m_Connection As SQLite.SQLiteConnection

    Public ReadOnly Property KundennummerPräfix() As String
        Get
            Return m_KundennummerPräfix
        End Get
    End Property
    ''' <summary>
    ''' The argument must be a clsKundenDB; CType throws an InvalidCastException for any other type.
    ''' </summary>
    Public Sub New(ByRef objDB As Object)
        MyBase.New(objDB)
        m_Connection = CType(objDB, clsKundenDB).Connection
    End Sub

    ''' <summary>
    ''' Reads the "KundennummerPräfix" property over the address connection, passing "K" as the
    ''' default.
    ''' </summary>
    Public Sub init()
        m_KundennummerPräfix = Me.GetCustomPropertyDefault("KundennummerPräfix", "K", m_Connection)
    End Sub

End Class
