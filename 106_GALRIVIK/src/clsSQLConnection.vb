' Opens one SqlConnection to a LiBraS SQL Server database and runs read-only queries against it
' for stock, order and reservation figures, branch stock, till and invoice sales, supplier order
' lines, suppliers and addresses. initConnection must run first: it builds and opens the
' connection, sets ConnectOK and loads the default supplier. Most query methods return a fallback
' ("-/-/-", an empty collection or table, 0 or an unfilled object) while ConnectOK is False. Each
' query creates a command on the shared connection and reads the result; on an exception it closes
' the reader and returns the fallback instead of throwing. getLagerDaten builds a slash-separated
' string that getLagerMenge and getBestellMenge split.
Imports System.Data.SqlClient

Public Class clsSQLConnection
    ''' <summary>
    ''' Single connection used by every query here; it is Nothing until initConnection runs, and
    ''' each initConnection call replaces it with a new instance.
    ''' </summary>
    Private SQLConnection As SqlConnection
    ''' <summary>
    ''' Set True only after a successful open in initConnection and set False when opening throws;
    ''' query methods test it through ConnectOK before touching SQLConnection.
    ''' </summary>
    Private _ConnectOK As Boolean = False
    ''' <summary>
    ''' Filled by initConnection from the Vorgaben table; it stays "" before that, or when no
    ''' DefaultLieferant value can be read.
    ''' </summary>
    Private strStandardLieferant As String = ""
    Private blninUse As Boolean = False
    Private blnShowInitFailMessage As Boolean = True
    ''' <summary>
    ''' Taken by getLagerDaten so that its three queries on the shared connection run as one block
    ''' per call.
    ''' </summary>
    Private objLock As Object = New Object
    Private objutil As New clsUtils


    ''' <summary>
    ''' The public setter changes only the flag and does not open or close the connection.
    ''' </summary>
    Public Property ConnectOK() As Boolean
        Get
            Return _ConnectOK
        End Get
        Set(ByVal value As Boolean)
            _ConnectOK = value
        End Set
    End Property

    Public Property StandardLieferantNummer As String
        Get
            Return strStandardLieferant
        End Get
        Set(value As String)
            strStandardLieferant = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the first slash-separated field of a getLagerDaten result, the stock on hand:
    ''' "7/3/1/0" gives "7", and the failure value "-/-/-" gives "-". An empty input returns ""
    ''' without splitting.
    ''' </summary>
    Public Function getLagerMenge(ByVal strLagerDaten As String) As String
        If strLagerDaten <> "" Then
            Dim objArray() As String = Split(strLagerDaten, "/")
            Return objArray(0)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the second field, the quantity on supplier order: "7/3/1/0" gives "3".
    ''' </summary>
    Public Function getBestellMenge(ByVal strLagerDaten As String) As String
        If strLagerDaten <> "" Then
            Dim objArray() As String = Split(strLagerDaten, "/")
            Return objArray(1)
        End If
        Return ""
    End Function
    'über die Artikelmenge wird der Bestand und der Bestellte Bestand zurückgeliefert
    'Name/Bestand/Bestellt/Reserviert
    Public Function getLagerDaten(ByVal strISBN As String, ByRef artikel As clsBaseArtikel, Optional isLibrasArtikelNr As Boolean = False) As String
        Dim myReader As SqlClient.SqlDataReader
        Dim myCommand As SqlClient.SqlCommand
        Dim strSQL As String
        Dim intMenge As Integer
        Dim strReturn As String = ""
        Dim strArtikelIdent As String = ""
        Dim strBestand As String = ""
        Dim strBestellt As String = ""
        Dim strReserviert As String = ""

        myReader = Nothing
        ' With no connection or an empty key, the same "-/-/-" value is returned as for an unknown
        ' article.
        If Me.ConnectOK = False Then
            Return "-/-/-"
        End If
        If strISBN = "" Then
            Return "-/-/-"
        End If
        SyncLock objLock
            Try
                myCommand = SQLConnection.CreateCommand
                myCommand.CommandType = CommandType.Text
                ' A LiBraS article number is matched directly in Artikel. Otherwise the key is
                ' stripped of dashes and matched through Artikel_EAN, so "12-34" is searched as
                ' "1234". Both EAN parameters carry that same value.
                If isLibrasArtikelNr Then
                    myCommand.CommandText = "SELECT Bestand, Artikelident, ArtikelNummer, VK, EK FROM Artikel WHERE Artikelnummer=@Artikelnummer"
                    myCommand.Parameters.AddWithValue("@Artikelnummer", strISBN)
                Else
                    myCommand.CommandText = "SELECT Artikel.Bestand, Artikel.Artikelident, Artikel.ArtikelNummer, Artikel.VK, Artikel.EK FROM Artikel INNER JOIN Artikel_EAN ON Artikel.Artikelident = Artikel_EAN.Artikelident WHERE Artikel_EAN.EAN=@EAN1 OR Artikel_EAN.EAN=@EAN2"
                    myCommand.Parameters.AddWithValue("@EAN1", Replace(strISBN, "-", ""))
                    myCommand.Parameters.AddWithValue("@EAN2", Replace(strISBN, "-", ""))
                End If

                myReader = myCommand.ExecuteReader
                ' Only the first matching row is used, and HasRows decides whether the key was
                ' found. Bestand is read as a Double, and ToString follows the current culture, so
                ' fractional stock shows that culture's decimal separator.
                myReader.Read()
                If myReader.HasRows Then
                    strBestand = myReader.GetDouble(0).ToString
                    strArtikelIdent = myReader.GetInt32(1).ToString
                    ' Writes the LiBraS article number back into the caller's artikel. A Nothing
                    ' artikel throws here, and the Catch then returns "-/-/-".
                    artikel.LibrasArtikelnr = myReader.GetString(2)
                Else
                    Return "-/-/-"
                End If
                myReader.Close()
            Catch ex As Exception
                If Not myReader Is Nothing Then
                    myReader.Close()
                End If
                Return "-/-/-"
            End Try
            'Die Nächste Abfrage überprüft ob eine Bestellung durchgeführt wurde ..
            'Hier wird die Filiale (warengruppe) vor dem "/" zurückgegeben wenn es keine oder keine Filiale gibt -/
            If strArtikelIdent <> "" Then
                strSQL = "SELECT Artikel_LieferantBestellungen.Status, Sum(Artikel_LieferantBestellungen_Details.Menge) AS BestMenge " & _
                         "FROM Artikel_LieferantBestellungen INNER JOIN Artikel_LieferantBestellungen_Details ON Artikel_LieferantBestellungen.VorgangNr = Artikel_LieferantBestellungen_Details.VorgangNr " & _
                         "WHERE Artikel_LieferantBestellungen_Details.Artikelident=" & strArtikelIdent & " AND (Artikel_LieferantBestellungen.Status='BE' OR Artikel_LieferantBestellungen.Status='AO') " & _
                         "GROUP BY Artikel_LieferantBestellungen.Status"

                Try
                    myCommand = SQLConnection.CreateCommand
                    myCommand.CommandText = strSQL
                    myReader = myCommand.ExecuteReader
                    intMenge = 0
                    While (myReader.Read) = True
                        intMenge = intMenge + CInt(myReader.GetDouble(1))
                    End While
                    strBestellt = intMenge.ToString
                    myReader.Close()
                Catch ex As Exception
                    If Not myReader Is Nothing Then
                        myReader.Close()
                    End If
                    ' A failed order query counts as zero ordered, so stock and reservations are
                    ' still returned.
                    strBestellt = "0"
                End Try
                'reserviert und zugewiesen
                strSQL = "SELECT SUM(MengeZugewiesen),Sum(MengeBestellt) FROM Artikel_KundenReservierung_Details WHERE Artikelident=" & strArtikelIdent & " AND (MengeZugewiesen>0 OR MengeBestellt>0)"
                ' Returns the summed assigned and ordered reservation quantities as
                ' "zugewiesen/bestellt". With no matching rows, both SUMs are NULL, GetDouble
                ' throws, and the Catch sets "0/0".
                Try
                    myCommand = SQLConnection.CreateCommand
                    myCommand.CommandText = strSQL
                    myReader = myCommand.ExecuteReader
                    myReader.Read()
                    strReserviert = myReader.GetDouble(0).ToString & "/" & myReader.GetDouble(1).ToString
                    myReader.Close()
                Catch ex As Exception
                    If Not myReader Is Nothing Then
                        myReader.Close()
                    End If
                    strReserviert = "0/0"
                End Try
            Else
                ' Without an article ident the follow-up queries are skipped; the zero defaults
                ' keep the four-field shape.
                strBestellt = "0"
                strReserviert = "0/0"
            End If
            ' The result has the shape Bestand/Bestellt/Zugewiesen/ReserviertBestellt, for example
            ' "7/3/1/0". getLagerMenge and getBestellMenge read positions one and two.
            strReturn = strBestand & "/" & strBestellt & "/" & strReserviert
        End SyncLock
       
        Return strReturn
    End Function

    ''' <summary>
    ''' Gibt die Filialbestände als Liste an Strings zurück
    ''' </summary>
    ''' <param name="strISBN">Die ISBN oder EAN für den Suchstring</param>
    ''' <returns>Collection von Strings</returns>
    ''' <remarks></remarks>
    Public Function getFilialbestand(ByVal strISBN As String) As clsBaseCollection
        Dim myCommand As SqlClient.SqlCommand
        Dim strSQL As String
        Dim myCollection As New clsBaseCollection
        Dim objLock As Object = New Object
        Dim myBestellt As String = ""
        Dim myReserviert As String = ""
        Dim myBestand As String = ""
        Dim myFilialNummer As String = ""
        Dim RückgabeReader As SqlDataReader = Nothing

        'Wenn keine Verbindung zu LiBras besteht wird eine leere Collection zurückgegeben
        If Me.ConnectOK = False Then
            Return myCollection
        End If
        If strISBN = "" Then
            Return myCollection
        End If
        SyncLock objLock
            ' Matches the ISBN both as given and without dashes, so stored values in either form
            ' are found.
            strSQL = "SELECT Artikel_FilialBestände.Reserviert, Artikel_FilialBestände.Bestellt, Artikel_FilialBestände.Bestand, Artikel_Filialen.Bezeichnung " & _
                      "FROM Artikel_FilialBestände INNER JOIN Artikel_Filialen ON Artikel_FilialBestände.FilialNr = Artikel_Filialen.FilialNr " & _
                      "WHERE Artikel_Filialbestände.ISBN=@ISBN OR Artikel_Filialbestände.ISBN=@ISBNOhneStriche"
            Try
                myCommand = SQLConnection.CreateCommand
                ' Timeout of one second. A timeout or a read error jumps to the Catch, and the
                ' returned collection keeps only the entries added before it.
                myCommand.CommandTimeout = 1
                myCommand.CommandText = strSQL
                myCommand.Parameters.AddWithValue("@ISBN", strISBN)
                myCommand.Parameters.AddWithValue("@ISBNOhneStriche", Replace(strISBN, "-", ""))
                RückgabeReader = myCommand.ExecuteReader
                While RückgabeReader.Read
                    ' Line breaks are removed from each value because a line break separates the
                    ' branch name from the figures. An entry looks like branch name, line break,
                    ' "Bestand: 2 - Bestellt:1 - Reserviert: 0". Note the column order: Reserviert
                    ' is 0, Bestellt 1, Bestand 2.
                    myBestellt = Replace(RückgabeReader.GetDouble(1).ToString, vbCrLf, "")
                    myReserviert = Replace(RückgabeReader.GetDouble(0).ToString, vbCrLf, "")
                    myBestand = Replace(RückgabeReader.GetDouble(2).ToString, vbCrLf, "")
                    myFilialNummer = Replace(RückgabeReader.GetString(3), vbCrLf, "")
                    myCollection.Add(myFilialNummer & vbCrLf & "Bestand: " & myBestand & " - Bestellt:" & myBestellt & " - Reserviert: " & myReserviert)
                End While
                RückgabeReader.Close()
            Catch ex As Exception
                If Not RückgabeReader Is Nothing Then
                    RückgabeReader.Close()
                End If
                myBestellt = "0"
            End Try
        End SyncLock

        Return myCollection
    End Function

    Public Function getKassenumsätze(ByVal Artikelident As Long) As DataTable
        Dim myReader As SqlClient.SqlDataReader
        Dim myCommand As SqlClient.SqlCommand
        Dim strSQL As String
        Dim Rückgabe As New DataTable

        ' When disconnected or when the ident is not positive, a DataTable without columns is
        ' returned; callers see zero rows.
        If Me.ConnectOK = False Then
            Return Rückgabe
        End If

        If Artikelident <= 0 Then
            Return Rückgabe
        End If

        myCommand = SQLConnection.CreateCommand
        myReader = Nothing

        Try
            ' Lists every till transaction of the article, with VK renamed to Preis. The Long
            ' ident is concatenated as digits.
            strSQL = "SELECT Kassenvorgänge.KassenNr, Kassenvorgänge.BelegNr, Kassenvorgänge.Datum, Kassenvorgänge.Matchcode, Kassenvorgänge.Menge, Kassenvorgänge.VK as Preis, Kassenvorgänge.Gesamt FROM Kassenvorgänge WHERE Artikelident = " & Artikelident
            myCommand.CommandText = strSQL
            myReader = myCommand.ExecuteReader
            ' Load reads the whole reader and takes its columns from the result set.
            Rückgabe.Load(myReader)
            myReader.Close()
        Catch ex As Exception
            If myReader IsNot Nothing Then
                myReader.Close()
            End If
            Artikelident = 0
        End Try

        Return Rückgabe
    End Function

    Public Function getArtikelident(ByVal ISBN As String) As Long
        Dim myReader As SqlClient.SqlDataReader
        Dim myCommand As SqlClient.SqlCommand
        Dim Rückgabe As Long = 0

        If Me.ConnectOK = False Then
            Return Rückgabe
        End If

        If ISBN = "" Then Return Rückgabe
        myCommand = SQLConnection.CreateCommand
        myReader = Nothing

        Try
            ' Looks up by the ISBN column with dashes removed and reads only the first row. With
            ' no match, Read returns False, GetInt32 throws, and the Catch yields 0, the same
            ' value as for no connection or an empty ISBN.
            myCommand.CommandText = "SELECT Artikelident FROM Artikel WHERE ISBN = @ISBN"
            myCommand.Parameters.AddWithValue("@ISBN", ISBN.Replace("-", ""))
            myReader = myCommand.ExecuteReader
            myReader.Read()
            ' The Int32 is converted to text and back to Long by implicit conversion.
            Rückgabe = myReader.GetInt32(0).ToString
            myReader.Close()
        Catch ex As Exception
            If myReader IsNot Nothing Then myReader.Close()
            Rückgabe = 0
        End Try

        Return Rückgabe
    End Function

    Public Function getRechnungsumsätze(ByVal Artikelident As Long) As DataTable
        Dim myReader As SqlClient.SqlDataReader
        Dim myCommand As SqlClient.SqlCommand
        Dim strSQL As String
        Dim Rückgabe As New DataTable

        If Me.ConnectOK = False Then
            Return Rückgabe
        End If

        If Artikelident <= 0 Then
            Return Rückgabe
        End If

        myCommand = SQLConnection.CreateCommand
        myReader = Nothing

        Try
            ' Joins invoice lines to their header to get the entry date, filtering
            ' KleinteilElemente.Artikelnummer by the ident. Gesamt is computed per row as VK1 ×
            ' Stueck, for example 2.5 × 4 = 10.
            strSQL = "SELECT KleinteilElemente.KopfNummer as VorgangNr, KleinteilKopf.Erfassungsdatum, KleinteilElemente.Matchcode, KleinteilElemente.VK1 as Preis, KleinteilElemente.Stueck as Menge,(KleinteilElemente.VK1*KleinteilElemente.Stueck) as Gesamt FROM KleinteilElemente INNER JOIN KleinteilKopf ON KleinteilElemente.KopfNummer = KleinteilKopf.Nummer WHERE Artikelnummer = " & Artikelident
            myCommand.CommandText = strSQL
            myReader = myCommand.ExecuteReader
            Rückgabe.Load(myReader)
            myReader.Close()
        Catch ex As Exception
            If myReader IsNot Nothing Then
                myReader.Close()
            End If
            Artikelident = 0
        End Try

        Return Rückgabe
    End Function

    Public Function getBestellungen(ByVal ArtikelIdent As Long) As DataTable
        Dim myReader As SqlClient.SqlDataReader
        Dim _Command As SqlClient.SqlCommand
        Dim Rückgabe As New DataTable

        If Me.ConnectOK = False Then
            Return Rückgabe
        End If

        If ArtikelIdent <= 0 Then Return Rückgabe
        _Command = SQLConnection.CreateCommand
        myReader = Nothing

        Try
            ' Lists each supplier order line of the article with its order status and leaves out
            ' orders with status LÖ. Gesamt is Einzelpreis × Menge, with Rabatt returned
            ' separately and not applied.
            _Command.CommandText = "SELECT ald.VorgangNr, alb.Status, ald.Menge as MengeBestellt, ald.MengeZugewiesen, ald.Einzelpreis, (ald.Einzelpreis*ald.Menge) as Gesamt, ald.Rabatt, ald.Vormerken, ald.Abholername " & _
                                    "FROM Artikel as a INNER JOIN (Artikel_LieferantBestellungen as ALB INNER JOIN Artikel_LieferantBestellungen_Details as ALD ON ALB.VorgangNr = ALD.VorgangNr) ON a.Artikelident = ald.Artikelident " & _
                                    "WHERE a.Artikelident = " & ArtikelIdent & " AND " _
                                    & "ALB.Status <> 'LÖ'"

            myReader = _Command.ExecuteReader
            Rückgabe.Load(myReader)
            myReader.Close()
        Catch ex As Exception
            If myReader IsNot Nothing Then
                myReader.Close()
            End If
            ArtikelIdent = 0
        End Try

        Return Rückgabe
    End Function

    Public Function initConnection(Optional ConnectionString As String = "", Optional mitMeldung As Boolean = True) As Boolean
        Dim myString As String = ConnectionString

        ' Connects only if Grunddaten enables the LiBraS stock server or has complete, active
        ' LiBraS access data. Otherwise it returns False and leaves ConnectOK and SQLConnection
        ' untouched.
        If Not (Grunddaten.Allgemein.propUseLibrasLagerserver = True _
            Or Grunddaten.LibrasZugang.AlleDatenVerorgtUndAktiv = True) Then
            Return False
        End If

        ' An empty argument falls back to the configured LiBraS connection string.
        If myString = "" Then
            myString = Grunddaten.LibrasZugang.LiBrasConnectionString
        End If

        'Fügt den Parameter hinzu Multiple Active Results Sets
        'Das ist für ListLabelswichtig, wenn System.Data.SqlClient library verwendet wird

        If myString.Contains("MultipleActiveResultsets=True;") = False Then
            ' The key is appended as is, so the base string has to end in ";" for the addition to
            ' parse. The check is a literal, case-sensitive substring match.
            myString = myString & "MultipleActiveResultsets=True;"
        End If

        Try
            ' Builds a new SqlConnection and stores it in the field that every query method uses.
            SQLConnection = New SqlClient.SqlConnection(myString)
            SQLConnection.Open()
            If SQLConnection.State = ConnectionState.Open Then
                ConnectOK = True
                ' Loads the default supplier right after opening, on the same connection.
                Me.strStandardLieferant = getStandardLieferant()
                Return True
            Else
                ' Reached when Open returned without an exception but the connection is not open.
                ' The case is logged and False is returned, while ConnectOK keeps its previous
                ' value.
                LogDB.LogEintrag(LOGMODUL.SQL, "Die Verbindung zum LiBraS SQL Server konnte nicht hergstellt werden. Es ist kein Fehler aufgetreten aber die Verbindung ist nicht geöffnet.")
                Return False
            End If
        Catch ex As Exception
            ConnectOK = False
            ' blnShowInitFailMessage gates both the log entry and the message box; mitMeldung
            ' gates only the box.
            If blnShowInitFailMessage Then
                LogDB.LogEintrag(LOGMODUL.SQL, "Die Verbindung zum LiBraS SQL Server konnte nicht hergstellt werden. Fehler: " & ex.Message)
                If mitMeldung Then
                    objutil.showMessageOK("Die Verbindung zum LiBraS SQL Server konnte nicht hergstellt werden. Bitte überprüfen Sie die Einstellungen.", "Verbindungsfehler")
                End If
            End If
            Return False
        End Try
    End Function

    Public Function getStandardLieferant() As String
        Dim myReader As SqlClient.SqlDataReader = Nothing
        Dim myCommand As SqlClient.SqlCommand
        Dim listLieferanten As New List(Of String)
        Dim Rückgabe As String
        Rückgabe = ""
        Try
            ' There is no ConnectOK check here; a Nothing SQLConnection throws into the outer
            ' Catch, and "" is returned.
            myCommand = SQLConnection.CreateCommand
            myCommand.CommandType = CommandType.Text
            ' TOP 1 gives at most one row. A NULL or non-string Wert is swallowed by the inner
            ' Catch, leaving "".
            myCommand.CommandText = "SELECT TOP 1 Wert FROM Vorgaben WHERE Feldname = 'DefaultLieferant'"
            myReader = myCommand.ExecuteReader
            Try
                While (myReader.Read)
                    Try
                        Rückgabe = myReader.GetString(0).ToString
                    Catch ex As Exception
                    End Try

                End While
            Catch ex As Exception

            End Try

            myReader.Close()
        Catch ex As Exception
            If Not myReader Is Nothing Then
                myReader.Close()
            End If
        End Try
        Return Rückgabe
    End Function
    Public Sub closeConnection()
        ' Errors while closing are ignored, and ConnectOK is left as it is.
        Try
            If SQLConnection IsNot Nothing Then
                SQLConnection.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Function getLieferanten(Optional Name As String = "*") As List(Of String)
        Dim myReader As SqlClient.SqlDataReader = Nothing
        Dim myCommand As SqlClient.SqlCommand
        Dim listLieferanten As New List(Of String)

        Try
            ' Reopens from the configured string before each listing, with the message box enabled
            ' by default. If initConnection refuses, the existing field is used; a Nothing field
            ' throws into the Catch, giving an empty list.
            Me.initConnection(Grunddaten.LibrasZugang.LiBrasConnectionString)
            myCommand = SQLConnection.CreateCommand
            myCommand.CommandType = CommandType.Text
            ' A Name of "*" lists every Gruppe 3 address. Any other value filters Suchname as a
            ' substring, ordered by Suchname.
            If Name = "*" Then
                myCommand.CommandText = "SELECT Nummer, Suchname FROM Adressen WHERE Gruppe = 3 Order By Suchname"
            Else
                myCommand.CommandText = "SELECT Nummer, Suchname FROM Adressen WHERE Gruppe = 3 AND Suchname LIKE '%' + @Name + '%' Order By Suchname"
                myCommand.Parameters.AddWithValue("@Name", Name)

            End If

            myReader = myCommand.ExecuteReader
            Try
                While (myReader.Read)
                    Try
                        ' Each entry has the form "Nummer;Suchname", for example "17;Name". A row
                        ' with a NULL Suchname or a non-Int32 Nummer is skipped by the inner
                        ' Catch.
                        listLieferanten.Add(myReader.GetInt32(0).ToString & ";" & myReader.GetString(1).ToString)

                    Catch ex As Exception

                    End Try

                End While
            Catch ex As Exception

            End Try

            myReader.Close()
        Catch ex As Exception
            If Not myReader Is Nothing Then
                myReader.Close()
            End If
        End Try
       
        Return listLieferanten
    End Function

    Public Function getConnection() As SqlConnection
        ' Returns the shared instance itself, or Nothing before the first initConnection. Closing
        ' it through this reference affects every method here.
        Return Me.SQLConnection
    End Function

    ''' <summary>
    ''' With no declared return type the result is an Object, which is a DataTable on every path
    ''' here.
    ''' </summary>
    Public Function AdresseSuchen(ByVal Allgemein As String, Optional ByVal Gruppe As Integer = 1)
        Dim myRückgabeTable As New DataTable
        Dim _reader As SqlClient.SqlDataReader
        Dim _Command As SqlClient.SqlCommand

        If ConnectOK = False Then
            Return myRückgabeTable
        End If

        _Command = SQLConnection.CreateCommand
        _reader = Nothing

        Try
            If Allgemein <> "" Then
                ' One parameter feeds all seven LIKE tests: PLZ must start with the text, while
                ' the other columns may contain it anywhere. Gruppe is an Integer concatenated as
                ' digits. Results are sorted by Suchname descending.
                _Command.CommandText = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Gruppe = " & Gruppe & " AND (Suchname LIKE '%' + @Allgemein + '%' OR Name1 LIKE '%' + @Allgemein + '%' OR Name2 LIKE '%' + @Allgemein + '%' OR PLZ LIKE @Allgemein + '%' OR Ort LIKE '%' + @Allgemein + '%' OR Telefon LIKE '%' + @Allgemein + '%' OR Strasse LIKE '%' + @Allgemein + '%') ORDER BY Suchname DESC"
                _Command.Parameters.AddWithValue("@Allgemein", Allgemein)
            Else
                ' Empty search text lists every address of the group.
                _Command.CommandText = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Gruppe = " & Gruppe & " ORDER BY SuchName DESC"
            End If
            _reader = _Command.ExecuteReader
            myRückgabeTable.Load(_reader)
            _reader.Close()
        Catch ex As Exception
            If _reader IsNot Nothing Then
                _reader.Close()
            End If
        End Try

        Return myRückgabeTable
      

    End Function

    Public Function AdresseSuchen(ByVal Suchname As String, ByVal Vorname As String, ByVal Nachname As String, ByVal Ort As String, ByVal PLZ As String, ByVal Telefon As String, Optional ByVal Gruppe As Integer = 1)
        Dim myRückgabeTable As New DataTable
        Dim _reader As SqlClient.SqlDataReader
        Dim _Command As SqlClient.SqlCommand
        Dim strSQL As String
        Dim SearchPerformed As Boolean

        If ConnectOK = False Then
            Return myRückgabeTable
        End If

        _Command = SQLConnection.CreateCommand
        _reader = Nothing

        Try
            ' The WHERE clause starts as "Gruppe = n AND", gets one "... AND" per non-empty
            ' criterion, and the trailing AND is cut. Example: Suchname "ab" and PLZ "12" give
            ' "...Gruppe = 1 AND Suchname LIKE '%' + @Suchname + '%' AND PLZ LIKE '%' + @PLZ +
            ' '%'".
            strSQL = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Gruppe = " & Gruppe & " AND"
            If Not Suchname = "" Then
                strSQL += " Suchname LIKE '%' + @Suchname + '%' AND"
                ' Suchname, Vorname, Nachname and Ort are uppercased before binding; PLZ and
                ' Telefon are bound unchanged.
                _Command.Parameters.AddWithValue("@Suchname", UCase(Suchname))
                SearchPerformed = True
            End If
            If Not Vorname = "" Then
                strSQL += " Vorname LIKE '%' + @Vorname + '%' AND"
                _Command.Parameters.AddWithValue("@Vorname", UCase(Vorname))
                SearchPerformed = True
            End If
            If Not Nachname = "" Then
                strSQL += " Nachname LIKE '%' + @Nachname + '%' AND"
                _Command.Parameters.AddWithValue("@Nachname", UCase(Nachname))
                SearchPerformed = True
            End If
            If Not Ort = "" Then
                strSQL += " Ort LIKE '%' + @Ort + '%' AND"
                _Command.Parameters.AddWithValue("@Ort", UCase(Ort))
                SearchPerformed = True
            End If
            If Not PLZ = "" Then
                strSQL += " PLZ LIKE '%' + @PLZ + '%' AND"
                _Command.Parameters.AddWithValue("@PLZ", PLZ)
                SearchPerformed = True
            End If
            If Not Telefon = "" Then
                ' One phone value is searched in the Telefon, Fax and Mobil columns.
                strSQL += " (Telefon LIKE '%' + @Telefon + '%' OR Fax LIKE '%' + @Telefon + '%' OR Mobil LIKE '%' + @Telefon + '%') AND"
                _Command.Parameters.AddWithValue("@Telefon", Telefon)
                SearchPerformed = True
            End If

            ' With no criterion the text keeps its trailing AND, ExecuteReader throws, and an
            ' empty table is returned.
            If SearchPerformed = True Then
                If strSQL.Substring(strSQL.Length - 3, 3) = "AND" Then
                    strSQL = Trim(strSQL.Substring(0, strSQL.Length - 3))
                End If
            End If
            _Command.CommandText = strSQL
            _reader = _Command.ExecuteReader
            myRückgabeTable.Load(_reader)
            _reader.Close()
        Catch ex As Exception
            If _reader IsNot Nothing Then
                _reader.Close()
            End If
        End Try

        Return myRückgabeTable


    End Function

    Public Function getKundenAdresse(ByVal Nummer As Long, ByVal Gruppe As Integer) As clsKundenAdresse
        Dim _reader As SqlClient.SqlDataReader
        Dim _Command As SqlClient.SqlCommand
        Dim KundenAdresse As New clsKundenAdresse

        If ConnectOK = False Then
            Return KundenAdresse
        End If

        ' A non-positive number returns the new, unfilled object.
        If Nummer <= 0 Then Return KundenAdresse
        _Command = SQLConnection.CreateCommand
        _reader = Nothing

        Try
            _Command.CommandText = "SELECT SuchName, Name1 as Vorname, Name2 as Nachname, Anrede, Email, Fax, Handy, PLZ, Ort, Strasse, Telefon  FROM Adressen WHERE Nummer=" & Nummer & " AND Gruppe=" & Gruppe

            _reader = _Command.ExecuteReader
            ' The result of Read is not checked. With no row, or a NULL in any column, the first
            ' failing GetString throws; by then Kundennummer is already set but DatenVorhanden is
            ' not, so callers test DatenVorhanden.
            _reader.Read()

            KundenAdresse.Kundennummer = Nummer
            KundenAdresse.Suchname = _reader.GetString(0).ToString
            KundenAdresse.Vorname = _reader.GetString(1).ToString
            KundenAdresse.Nachname = _reader.GetString(2).ToString
            KundenAdresse.Anrede = _reader.GetString(3).ToString
            KundenAdresse.Email = _reader.GetString(4).ToString
            KundenAdresse.Fax = _reader.GetString(5).ToString
            KundenAdresse.Handynummer = _reader.GetString(6).ToString
            KundenAdresse.PLZ = _reader.GetString(7).ToString
            KundenAdresse.Ort = _reader.GetString(8).ToString
            KundenAdresse.Strasse = _reader.GetString(9).ToString
            KundenAdresse.Telefon = _reader.GetString(10).ToString
            KundenAdresse.DatenVorhanden = True
            _reader.Close()
        Catch ex As Exception
            If _reader IsNot Nothing Then
                _reader.Close()
            End If
            Return KundenAdresse
        End Try

        Return KundenAdresse

    End Function
    Public Function AdressSucheÖffnen() As clsKundenAdresse
        Return Nothing
    End Function
End Class
