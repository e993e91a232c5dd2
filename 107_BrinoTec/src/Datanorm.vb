' Reads a Datanorm file line by line into SQL Server tables and logs every step to
' Datanorm_Fehler. Einlesen opens the log and one handler per target table. Each handler loads its
' field layout from Datanorm_Struktur by SatzID and prepares one parameterized INSERT on the
' shared connection m_conn. The file is then read as code page 1252 and remapped by DosToWin, and
' Insert routes each line by its record letter to a handler. The first line only fixes the format
' version: version 3 lines are cut to fixed widths by the handler's layout, while version 4 lines
' are split at semicolons beforehand. Handlers validate, write unless CheckOnly is set, and count,
' and Close logs one summary row.
#Const CreateADONET = False

''' <summary>
''' Holds the state of one import: the connection, options, current line, version and counters, plus
''' one handler instance per record kind; the nested classes reach these private fields through
''' their DN or m_Datanorm reference.
''' </summary>
Friend Class Datanorm
    ''' <summary>
    ''' Takes the connection string from the builder and delegates to the private constructor.
    ''' </summary>
    Public Sub New(ByVal myConnSt As SqlClient.SqlConnectionStringBuilder)
        Me.New(myConnSt.ConnectionString)
    End Sub
    ''' <summary>
    ''' Uses the in-process context connection string that SQL Server CLR code gets when it runs
    ''' inside the server.
    ''' </summary>
    Public Sub New()
        Me.New("context connection=true")
    End Sub
    ''' <summary>
    ''' Resets options and counters and opens the connection, so constructing an instance already
    ''' needs a reachable server.
    ''' </summary>
    Private Sub New(ByVal myConnSt As String)
        System.Diagnostics.Debug.WriteLine("New")
        CheckOnly = False
        Truncate = False
        m_AnzFehler = 0
        m_AnzZeilen = 0
#If Not CreateADONET Then
        ' With CreateADONET False this block is compiled, so each instance opens its own
        ' connection here, which all handlers and the log reuse.
        Dim conn As New SqlClient.SqlConnection()
        conn.ConnectionString = myConnSt
        conn.Open()
        m_conn = conn
#End If
        ' Taken at construction, so the time reported by Close also covers handler setup and
        ' layout loading, not only the reading loop.
        m_StartZeit = DateTime.Now
    End Sub

    ''' <summary>
    ''' Builds the run summary: one sentence with line count and elapsed time, then one line per
    ''' handler appended through the ByRef Msg of AnzahlMsg, all logged as a single row with
    ''' ZeilenNr 0.
    ''' </summary>
    Private Sub Close()
        Dim TimeDiff As TimeSpan = DateTime.Now - m_StartZeit
        ' TimeSpan.Minutes and Seconds are components, not totals, so a run of 1 h 2 min 3 s is
        ' shown as "2 Minuten und 3 Sekunden".
        Dim sBenötigteZeit As String = TimeDiff.Minutes & " Minuten und " & TimeDiff.Seconds & " Sekunden"
        ' m_AnzZeilen counts the header and every dispatched line, including ignored and rejected
        ' ones, but not the end-of-file character line.
        Dim sMsg As String = CStr(m_AnzZeilen) & " Zeilen in " & sBenötigteZeit & " eingelesen. "
        m_HauptSatz1.AnzahlMsg(sMsg)
        m_HauptSatz2.AnzahlMsg(sMsg)
        m_Texte.AnzahlMsg(sMsg)
        m_Dimension.AnzahlMsg(sMsg)
        m_Leistung.AnzahlMsg(sMsg)
        m_Preis.AnzahlMsg(sMsg)
        m_Rabatt.AnzahlMsg(sMsg)
        m_DataHauptWarenGruppe.AnzahlMsg(sMsg)
        m_DataWarenGruppe.AnzahlMsg(sMsg)
        m_DataStaffelRohZuAbschlag_2.AnzahlMsg(sMsg)
        m_DataSet.AnzahlMsg(sMsg)
        m_DataSet_Cydelio.AnzahlMsg(sMsg)
        ' ZeilenNr 0, SatzArt " " and FehlerNr 0 mark informational rows, the same way the start
        ' messages in Einlesen are written.
        m_Datanorm_Log.Insert(0, " ", 0, sMsg, "")
    End Sub
    ''' <summary>
    ''' When True, handlers still split, validate, count and log every record, but skip the database
    ''' insert.
    ''' </summary>
    Public Property CheckOnly() As Boolean
        Get
            Return m_CheckOnly
        End Get
        Set(ByVal Value As Boolean)
            m_CheckOnly = Value
        End Set
    End Property
    ''' <summary>
    ''' Read by every Open, so it must be set before Einlesen; when True the log table and each
    ''' handler's table are emptied before the file is read.
    ''' </summary>
    Public Property Truncate() As Boolean
        Get
            Return m_Truncate
        End Get
        Set(ByVal Value As Boolean)
            m_Truncate = Value
        End Set
    End Property
    Private Sub Insert(ByVal SatzNr As Integer)
        ' A line made of the single character 26 marks end of file and is neither counted nor
        ' logged.
        If m_Zeile = Chr(26) Then 'EOF Char
            Exit Sub
        End If
        If SatzNr = 1 Then 'First line must be "A10"
            m_DatanormVersion = 3
            Dim sSatzIdent_105 As String = Mid(m_Zeile, 124, 2)
            Dim sSatzArt_010 As String = Mid(m_Zeile, 3, 3)
            If sSatzIdent_105 = "04" Then
                m_DatanormVersion = 4
            ElseIf sSatzArt_010 = "050" Then
                m_DatanormVersion = 5
                ' For version 5 no branch below fills Felder, so Felder(1) stays Nothing, which VB
                ' compares as an empty string; every later line then falls to Case Else and is
                ' logged as an unknown record.
                m_Datanorm_Log.Insert(SatzNr, "V", 0, "Datanorm 5 ist noch nicht implementiert.", m_Zeile)
            End If
            m_AnzZeilen += 1
            Exit Sub
        End If

        Dim AnzFelder As Integer
        ' Indices 0 to 50; index 0 stays unused because fields are numbered from 1, so a version 4
        ' line with more than 49 semicolons would write past Felder(50) and throw out of Einlesen.
        Dim Felder(50) As String
        If m_DatanormVersion = 4 Then
            Dim iFelder As Integer = 1
            Dim iNext As Integer
            Dim iStart As Integer = 1
            Do
                ' Splits at each semicolon; example "A;N;4711": Felder(1) = "A", Felder(2) = "N",
                ' then no semicolon is left, so Felder(3) = "4711" and the loop ends with iFelder
                ' 3.
                iNext = InStr(iStart, m_Zeile, ";")
                If iNext = 0 Then
                    Felder(iFelder) = Mid(m_Zeile, iStart)
                    Exit Do
                End If
                Felder(iFelder) = Mid(m_Zeile, iStart, iNext - iStart)
                iFelder = iFelder + 1
                iStart = iNext + 1
            Loop
            ' AnzFelder is the number of semicolons, one less than the number of pieces;
            ' CheckFelder accepts the line only when it equals the handler's m_Satz.Length.
            AnzFelder = iFelder - 1
            If iFelder = 0 Then Exit Sub
        End If
        If m_DatanormVersion = 3 Then
            ' Only the letter is needed for routing; the handler's EinlesenFelderV30 then
            ' overwrites AnzFelder and Felder through ByRef with the fixed-width fields.
            AnzFelder = 1
            Felder(1) = Left(m_Zeile, 1)
        End If

        ' Counted before routing, so unknown, ignored and later rejected lines all add to the
        ' summary count.
        m_AnzZeilen += 1
        Select Case Felder(1)
            Case "A" 'Hauptsatz Satzart 1 
                ' Every A line is cut with m_HauptSatz1's layout (SatzID 2), also when it is then
                ' passed to the X or L handler with its own layout.
                m_HauptSatz1.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                ' Felder(2) is the processing flag that chooses among insert, number change and
                ' deletion handlers; any other flag is only logged.
                Select Case Felder(2)
                    Case "N", "A" '"N" and "A" and "W" for new item. But "A" was reported, too.
                        m_HauptSatz1.Insert(SatzNr, AnzFelder, Felder)
                    Case "X" 'X for change the item number
                        m_HauptSatz1NummernÄnderung.Insert(SatzNr, AnzFelder, Felder)
                    Case "L" 'L for delete the item
                        m_HauptSatz1Löschung.Insert(SatzNr, AnzFelder, Felder)
                    Case Else
                        m_Datanorm_Log.Insert(SatzNr, Felder(1), 0, "Nicht unterstütztes Verarbeitungskennzeichen '" & Felder(2) & "' im Hauptsatz. Satz wird ignoriert.", m_Zeile)
                End Select
            Case "B" 'Hauptsatz Satzart 2
                m_HauptSatz2.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                m_HauptSatz2.Insert(SatzNr, AnzFelder, Felder)

            Case "T", "E" 'T Text 1, E: Text 2
                ' T and E lines share one handler and table.
                m_Texte.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                m_Texte.Insert(SatzNr, AnzFelder, Felder)

            Case "D" 'Dimension
                m_Dimension.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                m_Dimension.Insert(SatzNr, AnzFelder, Felder)

            Case "K" 'Kalkulationsdaten
                    'Not Implemented

            Case "C" 'Leistungshinweise
                ' In version 3 Felder(3) is the second layout field after RTrim; only the value
                ' "ARBEIT-1" is stored.
                m_Leistung.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                Select Case Felder(3)
                    Case "ARBEIT-1"
                        m_Leistung.Insert(SatzNr, AnzFelder, Felder)
                    Case Else
                        m_Datanorm_Log.Insert(SatzNr, Felder(1), 0, "Nicht unterstüzter Leistungssatz C '" & Felder(3) & "' wird ignoriert", m_Zeile)
                End Select

            Case "P" 'Preisänderungen
                m_Preis.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                m_Preis.Insert(SatzNr, AnzFelder, Felder)

            Case "R" 'Rabatte
                m_Rabatt.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                m_Rabatt.Insert(SatzNr, AnzFelder, Felder)

            Case "S" 'Warengruppen Vorspann
                ' Both S targets receive fields cut with the SatzID 10 layout; an empty fifth
                ' field selects the main-group table, any content the group table, which binds the
                ' fields by its own layout length.
                m_DataHauptWarenGruppe.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                If Felder(5) = "" Then 'Bezeichnung
                    m_DataHauptWarenGruppe.Insert(SatzNr, AnzFelder, Felder)
                Else
                    m_DataWarenGruppe.Insert(SatzNr, AnzFelder, Felder)
                End If

            Case "Z" 'Staffelpreis, Rohstoff-Zu/Abschlag
                m_DataStaffelRohZuAbschlag_2.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                ' Felder(5) is the fifth field, bound to @BearbeitungsMerker; only value "4" is
                ' stored.
                Select Case Felder(5)
                    Case "4" 'Rohstoffzu- und/oder Abschläge
                        m_DataStaffelRohZuAbschlag_2.Insert(SatzNr, AnzFelder, Felder)
                    Case Else
                        m_Datanorm_Log.Insert(SatzNr, Felder(1), 0, "Nicht unterstützter Bearbeitungsmerker '" & Felder(5) & "' im Staffelpreissatz. Satz wird ignoriert.", m_Zeile)
                End Select

            Case "J" 'Set-Geschichten
                m_DataSet.EinlesenFelderV30(SatzNr, AnzFelder, Felder)
                ' In version 3, AnzFelder is the length of m_DataSet's layout (SatzID 13) and does
                ' not depend on the line, so all J lines of a file take the same branch. In
                ' version 4 it is the semicolon count of the line. DataSet_Cydelio has 11
                ' parameters, DataSet has 10.
                If AnzFelder = 11 Then
                    m_DataSet_Cydelio.Insert(SatzNr, AnzFelder, Felder)
                Else
                    m_DataSet.Insert(SatzNr, AnzFelder, Felder)
                End If

            Case Else 'Unbekannter Satz
                ' SatzArt "?" marks lines whose first field matches no record letter.
                m_Datanorm_Log.Insert(SatzNr, "?", 0, "Unbekannte Satzart wird ignoriert.", m_Zeile)

        End Select
    End Sub
    ''' <summary>
    ''' Runs one import in a fixed order: the log opens first so a Truncate empties Datanorm_Fehler
    ''' before the start message is written, then every handler loads its layout and may truncate
    ''' its table, and only then is the file opened.
    ''' </summary>
    Public Sub Einlesen(ByVal DateiName As String)
        Dim iSatzNr As Integer
        ' Progress goes to the debug output every 1000 lines.
        Const iStepMsg As Integer = 1000

        m_Datanorm_Log.Open(Me)

        Dim sMsg As String
        sMsg = "Starte einlesen von '" & DateiName & "'."
        m_Datanorm_Log.Insert(0, " ", 0, sMsg, "")

        ' Each Open reads its layout from the database and, with Truncate set, empties its table,
        ' so these run even when the file later cannot be opened.
        m_HauptSatz1.Open(Me)
        m_HauptSatz1NummernÄnderung.Open(Me)
        m_HauptSatz1Löschung.Open(Me)
        m_HauptSatz2.Open(Me)
        m_Texte.Open(Me)
        m_Dimension.Open(Me)
        m_Leistung.Open(Me)
        m_Preis.Open(Me)
        m_Rabatt.Open(Me)
        m_DataHauptWarenGruppe.Open(Me)
        m_DataWarenGruppe.Open(Me)
        m_DataStaffelRohZuAbschlag_2.Open(Me)
        m_DataSet.Open(Me)
        m_DataSet_Cydelio.Open(Me)

        Dim dtStart As DateTime = DateTime.Now
        Dim Datei As System.IO.StreamReader = Nothing
        Try
            ' Code page 1252 decodes each byte to one character, so the fixed column positions of
            ' version 3 stay valid after decoding.
            Datei = New System.IO.StreamReader(DateiName, System.Text.Encoding.GetEncoding(1252))
        Catch FileNotFoundExcep As System.IO.FileNotFoundException
            sMsg = FileNotFoundExcep.Message
            m_Datanorm_Log.Insert(0, " ", 11, sMsg, "")
            Exit Sub
        Catch UnauthorizedAccessException As UnauthorizedAccessException
            sMsg = UnauthorizedAccessException.Message
            m_Datanorm_Log.Insert(0, " ", 12, sMsg, "")
            Exit Sub
        Catch expGenerel As Exception
            sMsg = expGenerel.Message
            m_Datanorm_Log.Insert(0, " ", 10, sMsg, "")
            Exit Sub
        End Try
        sMsg = "Öffnen von '" & DateiName & "' erfolgreich."
        m_Datanorm_Log.Insert(0, " ", 0, sMsg, "")

        ' SatzNr is the 1-based physical line number stored in every log row; the header line is
        ' 1.
        iSatzNr = 1
        Do While Not Datei.EndOfStream
            ' ReadLine drops the line terminator; m_Zeile is shared state read by Insert, the
            ' handlers and every log call.
            m_Zeile = Datei.ReadLine
            ' Converted in place before dispatch, so stored fields and logged line text both carry
            ' the replaced characters.
            DosToWin(m_Zeile)
            Insert(iSatzNr)
            iSatzNr += 1
            ' Tested after the increment, so the first message reads 1000 once 999 lines are done.
            If iSatzNr Mod iStepMsg = 0 Then
                System.Diagnostics.Debug.WriteLine("Satz: " & iSatzNr)
            End If
        Loop
        Datei.Close()
        Dim dtEnde As DateTime = DateTime.Now
        Dim tsEinlesenZeit As TimeSpan = dtEnde - dtStart
        ' Called only on the path where the file was opened and read to its end.
        Close()
        Dim tsGesamtZeit As TimeSpan = DateTime.Now - dtStart
        Dim tsAufräumZeit As TimeSpan = DateTime.Now - dtEnde
    End Sub

    ''' <summary>
    ''' Replaces listed character codes in place through ByRef; each replacement swaps one character
    ''' for one, so iLen and index i stay valid while the line is rebuilt.
    ''' </summary>
    Private Sub DosToWin(ByRef Zeile As String)
        Dim i, iLen, Zeich As Integer
        iLen = Len(Zeile)
        For i = 1 To iLen
            ' Asc gives the character's code in the current culture's ANSI code page, so these
            ' comparisons depend on that code page.
            Zeich = Asc(Mid(Zeile, i, 1))
            ' Example: a character with code 154 at position 5 becomes "Ü", with positions 1-4 and
            ' 6 onward kept unchanged.
            If Zeich = 154 Then
                Zeile = Left(Zeile, i - 1) & "Ü" & Mid(Zeile, i + 1)
            ElseIf Zeich = 153 Then
                Zeile = Left(Zeile, i - 1) & "Ö" & Mid(Zeile, i + 1)
            ElseIf Zeich = 142 Then
                Zeile = Left(Zeile, i - 1) & "Ä" & Mid(Zeile, i + 1)
            ElseIf Zeich = 129 Then
                Zeile = Left(Zeile, i - 1) & "ü" & Mid(Zeile, i + 1)
            ElseIf Zeich = 148 Then
                Zeile = Left(Zeile, i - 1) & "ö" & Mid(Zeile, i + 1)
            ElseIf Zeich = 132 Then
                Zeile = Left(Zeile, i - 1) & "ä" & Mid(Zeile, i + 1)
            ElseIf Zeich = 225 Then
                Zeile = Left(Zeile, i - 1) & "ß" & Mid(Zeile, i + 1)
            ElseIf Zeich = 248 Then
                Zeile = Left(Zeile, i - 1) & "°" & Mid(Zeile, i + 1)
            ElseIf Zeich = 253 Then
                Zeile = Left(Zeile, i - 1) & "²" & Mid(Zeile, i + 1)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes rows to Datanorm_Fehler through one prepared command on the import connection;
    ''' errors, warnings, start and summary messages all use it.
    ''' </summary>
    Private Class Datanorm_Log
        ''' <summary>
        ''' One command for the whole run; each Insert only overwrites the parameter values.
        ''' </summary>
        Private m_cmd As New SqlClient.SqlCommand
        Public Sub Open(ByVal DN As Datanorm)
            Dim sSql As String
            m_cmd.Connection = DN.m_conn
            ' Runs before the INSERT text is set, since both use the same command object.
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE Datanorm_Fehler"
                m_cmd.ExecuteNonQuery()
            End If
            sSql = "INSERT INTO Datanorm_Fehler (ZeilenNr, SatzArt, FehlerNr, Beschreibung, Zeile)" & _
                "VALUES (@ZeilenNr, @SatzArt, @FehlerNr, @Beschreibung, @Zeile)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@ZeilenNr", SqlDbType.Int)
            m_cmd.Parameters.Add("@SatzArt", SqlDbType.NChar, 1)
            m_cmd.Parameters.Add("@FehlerNr", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@Beschreibung", SqlDbType.NVarChar, 4000)
            m_cmd.Parameters.Add("@Zeile", SqlDbType.NVarChar, 4000)
        End Sub
        ''' <summary>
        ''' FehlerNr values used in this class: 0 information, 1 field count, length or mandatory
        ''' field, 2 non-numeric field, 3 insert or discount failure, 10 to 12 file or command
        ''' errors; unlike record inserts, a failure here is not caught and propagates.
        ''' </summary>
        Public Sub Insert(ByVal ZeilenNr As Integer, ByVal SatzArt As String, ByVal FehlerNr As Integer, ByVal Beschreibung As String, ByVal Zeile As String)
            Dim Parms As SqlClient.SqlParameterCollection = m_cmd.Parameters
            Parms.Item("@ZeilenNr").Value = ZeilenNr
            Parms.Item("@SatzArt").Value = SatzArt
            Parms.Item("@FehlerNr").Value = FehlerNr
            Parms.Item("@Beschreibung").Value = Beschreibung
            Parms.Item("@Zeile").Value = Zeile

            m_cmd.ExecuteNonQuery()
        End Sub
    End Class
    ''' <summary>
    ''' One row of Datanorm_Struktur describing a single field of a record layout.
    ''' </summary>
    Public Structure Feld
        Dim FeldNr As String    'Spaltenname, oder Eigent. Nummerierung. 
        ''' <summary>
        ''' Codes 1 to 5 are handled in CheckFelder: text, numeric, amount with 2 decimals, quantity
        ''' with 3 decimals, mandatory.
        ''' </summary>
        Dim DatenTyp As Integer
        ''' <summary>
        ''' Fixed width in version 3 lines and maximum length in version 4; a width of 0 makes
        ''' CheckFelder clear the field.
        ''' </summary>
        Dim Länge As Integer
        Dim Bezeichnung As String
    End Structure
    ''' <summary>
    ''' Base of every record handler: Open loads the layout for one SatzID into m_Satz,
    ''' EinlesenFelderV30 cuts fixed-width lines by it, CheckFelder validates and rescales Felder,
    ''' and Insert binds Felder(1..Length) by position to the parameters the subclass added in its
    ''' Open.
    ''' </summary>
    Protected Friend Class DataNormBasis
        ''' <summary>
        ''' Owner back-reference giving access to the connection, options, current line, log and
        ''' global counters.
        ''' </summary>
        Public m_Datanorm As Datanorm
        ''' <summary>
        ''' Subclasses set its connection, CommandText and parameters; parameter order must match
        ''' the Felder positions because Insert binds by index.
        ''' </summary>
        Public m_cmd As New SqlClient.SqlCommand
        ''' <summary>
        ''' Layout entries in FeldNr order; entry k describes Felder(k + 2) because Felder(1) is the
        ''' record letter.
        ''' </summary>
        Public m_Satz() As Feld
        ''' <summary>
        ''' Per-handler counters, reset in Open and always raised together with the owner's
        ''' counters; AnzahlMsg reports them.
        ''' </summary>
        Public m_AnzFehler, m_AnzZeilen As Integer
        ''' <summary>
        ''' Label printed in front of this handler's summary line.
        ''' </summary>
        Private m_SatzName As String
        ''' <summary>
        ''' Loads the layout for SatzID and resets counters; it must run before any other member,
        ''' since all of them read m_Satz and m_Datanorm.
        ''' </summary>
        Public Sub Open(ByVal DN As Datanorm, ByVal SatzID As Integer, ByVal SatzName As String)
            Dim sSql As String = ""

            m_AnzFehler = 0
            m_AnzZeilen = 0
            m_Datanorm = DN
            m_SatzName = SatzName

            ' FeldNr is read as a string, so ORDER BY sorts it as text and the field order follows
            ' that text order.
            sSql = "SELECT FeldNr, DatenTyp, Länge, Bezeichnung " & _
                " FROM Datanorm_Struktur" & _
                " WHERE SatzID=" & SatzID & _
                " ORDER BY FeldNr"

            Dim iFeld As Integer
            Dim sqlComm As New SqlClient.SqlCommand
            sqlComm.Connection = DN.m_conn
            sqlComm.CommandText = sSql
            Dim sqlDR As SqlClient.SqlDataReader
            sqlDR = sqlComm.ExecuteReader

            iFeld = 0
            ' Room for 51 layout rows.
            Dim Felder(50) As Feld
            Dim lokFeld As Feld

            Do While sqlDR.Read
                lokFeld.FeldNr = sqlDR.GetString(0)
                lokFeld.DatenTyp = sqlDR.GetInt32(1)
                lokFeld.Länge = sqlDR.GetInt32(2)
                If sqlDR.IsDBNull(3) Then
                    lokFeld.Bezeichnung = ""
                Else
                    lokFeld.Bezeichnung = sqlDR.GetString(3)
                End If
                Felder(iFeld) = lokFeld
                iFeld = iFeld + 1
            Loop
            ' ReDim Preserve Felder(iFeld) keeps iFeld + 1 slots, so the last one is an empty Feld
            ' with Länge 0; 12 rows give Length 13, which matches Felder(1..13) including the
            ' record letter.
            ReDim Preserve Felder(iFeld)
            m_Satz = Felder
            ' Closed before any other command or reader uses the shared connection, since without
            ' MARS a connection allows only one open reader.
            sqlDR.Close()
        End Sub
        ''' <summary>
        ''' Returns False to stop the insert; besides checking, it rewrites Felder in place
        ''' (blanking and rescaling), and since arrays are references the caller's Felder sees these
        ''' changes.
        ''' </summary>
        Public Function CheckFelder(ByVal SatzNr As Integer, ByVal AnzFelder As Integer, ByVal Felder() As String) As Boolean
            Dim Msg As String
            Dim iFeld As Integer
            Dim locFeld As Feld
            Dim iLen As Integer

            ' In version 3 this always passes because EinlesenFelderV30 set AnzFelder to
            ' m_Satz.Length; in version 4 it compares the semicolon count.
            If AnzFelder <> m_Satz.Length Then
                m_Datanorm.m_AnzFehler += 1
                m_AnzFehler += 1
                Msg = m_Satz.Length & " Felder erwartet, aber " & AnzFelder & " eingelesen."
                m_Datanorm.m_Datanorm_Log.Insert(SatzNr, Felder(1), 1, Msg, m_Datanorm.m_Zeile)
                CheckFelder = False
                Exit Function
            End If

            ' Starts at 2 because m_Satz(0) describes Felder(2).
            iFeld = 2
            For Each locFeld In m_Satz
                ' Zero-width fields are always cleared and so stored as NULL; this also covers the
                ' trailing empty layout slot.
                If locFeld.Länge = 0 Then
                    Felder(iFeld) = ""
                    GoTo nextFeld
                End If
                iLen = Felder(iFeld).Length
                If iLen > 0 Then
                    ' Only version 4 fields can exceed the width, since version 3 fields are cut
                    ' to exactly Länge characters.
                    If iLen > locFeld.Länge Then
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        Msg = "FeldNr. " & iFeld & ": Maximal erlaubte Feldlänge: " & _
                            locFeld.Länge & ", aber " & iLen & " Zeichen eingelesen."
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, Felder(1), 1, Msg, m_Datanorm.m_Zeile)
                        CheckFelder = False
                        Exit Function
                    End If
                    Select Case locFeld.DatenTyp
                        Case 1 ''Alphanumerisch
                        Case 2 ''Numerisch, Text unzulässig
                            ' On failure CheckNumerisch clears the field and logs, but the record
                            ' is still stored, with NULL in that column.
                            CheckNumerisch(Felder(iFeld), locFeld.Bezeichnung, SatzNr, iFeld, Felder(1))

                        Case 3 ''Numerisch, Betrag, 2 Nachkommastellen
                            If CheckNumerisch(Felder(iFeld), locFeld.Bezeichnung, SatzNr, iFeld, Felder(1)) Then
                                ' Example: "12345" becomes 123.45; the result stays a string for
                                ' the later parameter binding.
                                Felder(iFeld) = Convert.ToString(Convert.ToDouble(Felder(iFeld)) / 100)
                            End If
                        Case 4 ''Numerisch, Menge, 3 Nachkommastellen
                            If CheckNumerisch(Felder(iFeld), locFeld.Bezeichnung, SatzNr, iFeld, Felder(1)) Then
                                ' Example: "2500" becomes 2.5.
                                Felder(iFeld) = Convert.ToString(Convert.ToDouble(Felder(iFeld)) / 1000)
                            End If
                        Case 5 ''Pflichtfelder, Pflichtinhalt
                        Case Else
                            ' An unknown type code stops in the debugger.
                            System.Diagnostics.Debugger.Break()
                    End Select
                ElseIf locFeld.DatenTyp = 5 Then 'Pflichtfelder dürfen nicht leer sein
                    m_Datanorm.m_AnzFehler += 1
                    m_AnzFehler += 1
                    Msg = "FeldNr. " & iFeld & ": Pflichtfeld '" & locFeld.Bezeichnung & "'ist leer. Ignoriere Zeile."
                    m_Datanorm.m_Datanorm_Log.Insert(SatzNr, Felder(1), 1, Msg, m_Datanorm.m_Zeile)
                    CheckFelder = False
                    Exit Function
                End If
nextFeld:
                iFeld = iFeld + 1
            Next locFeld
            CheckFelder = True
        End Function
        ''' <summary>
        ''' Uses VB IsNumeric; on failure logs FehlerNr 2, clears the caller's field through ByRef
        ''' and returns False so scaling is skipped.
        ''' </summary>
        Private Function CheckNumerisch(ByRef Feld As String, ByVal FeldBezeichnung As String, ByVal SatzNr As Integer, ByVal FeldNr As Integer, ByVal SatzArt As String) As Boolean
            If IsNumeric(Feld) Then
                Return True
            Else
                Dim Msg As String
                m_Datanorm.m_AnzFehler += 1
                m_AnzFehler += 1
                Msg = "Feld " & FeldNr & " (" & FeldBezeichnung & ") ist nicht numerisch: '" & Feld & "'"
                m_Datanorm.m_Datanorm_Log.Insert(SatzNr, SatzArt, 2, Msg, m_Datanorm.m_Zeile)
                Feld = ""
                Return False
            End If
        End Function
        ''' <summary>
        ''' Does nothing and returns False unless the version is 3; otherwise it fills Felder(1)
        ''' with the letter and Felder(2..Length+1) by the layout widths.
        ''' </summary>
        Public Function EinlesenFelderV30(ByVal SatzNr As Integer, ByRef AnzFelder As Integer, ByRef Felder() As String) As Boolean
            Dim iFeldL As Integer ' Feldlänge
            Dim iFeld As Integer  ' Feldnummer (1-basiert)
            Dim iStart As Integer ' Beginn Feld in Zeile (1-basiert)
            '0-Bytes in der Zeile durch Spaces ersetzen
            Dim Zeile As String = Replace(m_Datanorm.m_Zeile, Chr(0), " ")
            If m_Datanorm.m_DatanormVersion <> 3 Then
                EinlesenFelderV30 = False
            Else
                ' Sets the count that CheckFelder compares, so the count check passes for version
                ' 3 lines.
                AnzFelder = m_Satz.Length
                Felder(1) = Left(Zeile, 1)
                iStart = 2
                For iFeld = 1 To AnzFelder
                    iFeldL = m_Satz(iFeld - 1).Länge
                    ' Example: widths 1 then 15 give Felder(2) = column 2 and Felder(3) = columns
                    ' 3-17; past the end of a short line Mid returns "", so those fields come out
                    ' empty.
                    Felder(iFeld + 1) = RTrim(Mid(Zeile, iStart, iFeldL))
                    iStart = iStart + iFeldL
                Next
                ' True only for a line of exactly 128 characters.
                If Len(m_Datanorm.m_Zeile) <> 128 Then
                    EinlesenFelderV30 = False
                Else
                    EinlesenFelderV30 = True
                End If
            End If
        End Function
        Public Sub Insert(ByVal SatzNr As Integer, ByVal AnzFelder As Integer, ByVal Felder() As String)
            Dim iFeld As Integer
            Dim Parms As SqlClient.SqlParameterCollection

            ' Counted before validation, so rejected records also appear in the summary count.
            m_AnzZeilen += 1
            If Not CheckFelder(SatzNr, AnzFelder, Felder) Then Exit Sub
            ' Leaves only after validation, so CheckOnly still logs every field problem.
            If m_Datanorm.CheckOnly Then Exit Sub

            Parms = m_cmd.Parameters
            ' Felder(i) goes to parameter i - 1; empty strings become DBNull, including fields
            ' blanked by CheckFelder.
            For iFeld = 1 To m_Satz.Length
                If Felder(iFeld) = "" Then
                    Parms.Item(iFeld - 1).Value = DBNull.Value
                Else
                    Parms.Item(iFeld - 1).Value = Felder(iFeld)
                End If
            Next
            ' A failing insert is logged with FehlerNr 3 and the import continues with the next
            ' line.
            Try
                m_cmd.ExecuteNonQuery()
            Catch expSQL As Exception
                m_Datanorm.m_AnzFehler += 1
                m_AnzFehler += 1
                Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL.Message
                m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
            End Try
        End Sub
        ''' <summary>
        ''' Appends one line to Msg through ByRef, e.g. "A-Sätze: 120 Zeilen eingelesen. 3 Fehler.";
        ''' the error part appears only when errors occurred.
        ''' </summary>
        Public Sub AnzahlMsg(ByRef Msg As String)
            Dim locMsg As String

            If m_AnzZeilen = 0 And m_AnzFehler = 0 Then
                '''ignore
            Else
                locMsg = m_SatzName & "-Sätze: " & m_AnzZeilen & " Zeilen eingelesen."
                If m_AnzFehler > 0 Then locMsg = locMsg & " " & m_AnzFehler & " Fehler."
                Msg = Msg & vbCrLf & locMsg
            End If
        End Sub
        ''' <summary>
        ''' Used for the TRUNCATE statements in the subclasses; SQL errors are logged with FehlerNr
        ''' 11 and the command text, other errors with 10, and the import goes on.
        ''' </summary>
        Public Sub ExecNonQuery()
            Dim Beschreibung As String = ""
            Try
                m_cmd.ExecuteNonQuery()
            Catch expSQL As SqlClient.SqlException
                Beschreibung = "SQL Fehler bei '" & m_cmd.CommandText & "'. " & _
                    expSQL.Message
                m_Datanorm.m_Datanorm_Log.Insert(0, " ", 11, Beschreibung, "")
            Catch expG As Exception
                Beschreibung = expG.Message
                m_Datanorm.m_Datanorm_Log.Insert(0, " ", 10, Beschreibung, "")
            End Try
        End Sub
    End Class
    Public Class DataHauptSatz1
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 2 layout, label "A"; the connection is set afterwards because the base Open
            ' only uses it for its own reader.
            MyBase.Open(DN, 2, "A")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                ' Truncates first, then the INSERT text replaces this CommandText on the same
                ' command.
                m_cmd.CommandText = "TRUNCATE TABLE DataHauptSatz_1"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataHauptSatz_1 " & _
                "(SatzKennZeichen, VerarbeitungsKz, Artikelnummer, TextKz, KurzText1, KurzText2, " & _
                "PreisKz, PreisEinheit, MengenEinheit, Preis, RabattGruppe, WarenHauptGruppe, LangtextSchlüssel)" & _
                "VALUES (@SatzKennZeichen, @VerarbeitungsKz, @Artikelnummer, @TextKz, @KurzText1, @KurzText2, " & _
                "@PreisKz, @PreisEinheit, @MengenEinheit, @Preis, @RabattGruppe, @WarenHauptGruppe, @LangtextSchlüssel)"
            m_cmd.CommandText = sSql
            ' Thirteen parameters in Felder order: parameter k receives Felder(k + 1).
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Artikelnummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@TextKz", SqlDbType.VarChar, 50)
            m_cmd.Parameters.Add("@KurzText1", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@KurzText2", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@PreisKz", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@PreisEinheit", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@MengenEinheit", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@Preis", SqlDbType.Float)
            m_cmd.Parameters.Add("@RabattGruppe", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@WarenHauptGruppe", SqlDbType.VarChar, 3)
            m_cmd.Parameters.Add("@LangtextSchlüssel", SqlDbType.VarChar, 8)
        End Sub
    End Class
    Public Class DataHauptSatz1NummernÄnderung
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' Verwendet die gleiche Tabelle DataHauptSatz_1 wie Datahauptsatz1
            MyBase.Open(DN, 14, "A")
            ' No truncation here: m_HauptSatz1 opens earlier and already empties the shared table.
            m_cmd.Connection = DN.m_conn
            Dim sSql As String = "INSERT INTO DataHauptSatz_1 " & _
                "(SatzKennZeichen, VerarbeitungsKz, Artikelnummer, TextKz, KurzText1, KurzText2, " & _
                "PreisKz, PreisEinheit, MengenEinheit, Preis, RabattGruppe, WarenHauptGruppe, LangtextSchlüssel)" & _
                "VALUES (@SatzKennZeichen, @VerarbeitungsKz, @Artikelnummer, @TextKz, @KurzText1, @KurzText2, " & _
                "@PreisKz, @PreisEinheit, @MengenEinheit, @Preis, @RabattGruppe, @WarenHauptGruppe, @LangtextSchlüssel)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Artikelnummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@TextKz", SqlDbType.VarChar, 50)
            m_cmd.Parameters.Add("@KurzText1", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@KurzText2", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@PreisKz", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@PreisEinheit", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@MengenEinheit", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@Preis", SqlDbType.Float)
            m_cmd.Parameters.Add("@RabattGruppe", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@WarenHauptGruppe", SqlDbType.VarChar, 3)
            m_cmd.Parameters.Add("@LangtextSchlüssel", SqlDbType.VarChar, 8)
        End Sub
    End Class
    Public Class DataHauptSatz1Löschung
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' Verwendet die gleiche Tabelle DataHauptSatz_1 wie Datahauptsatz1
            MyBase.Open(DN, 15, "A")
            m_cmd.Connection = DN.m_conn
            Dim sSql As String = "INSERT INTO DataHauptSatz_1 " & _
                "(SatzKennZeichen, VerarbeitungsKz, Artikelnummer, TextKz, KurzText1, KurzText2, " & _
                "PreisKz, PreisEinheit, MengenEinheit, Preis, RabattGruppe, WarenHauptGruppe, LangtextSchlüssel)" & _
                "VALUES (@SatzKennZeichen, @VerarbeitungsKz, @Artikelnummer, @TextKz, @KurzText1, @KurzText2, " & _
                "@PreisKz, @PreisEinheit, @MengenEinheit, @Preis, @RabattGruppe, @WarenHauptGruppe, @LangtextSchlüssel)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Artikelnummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@TextKz", SqlDbType.VarChar, 50)
            m_cmd.Parameters.Add("@KurzText1", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@KurzText2", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@PreisKz", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@PreisEinheit", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@MengenEinheit", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@Preis", SqlDbType.Float)
            m_cmd.Parameters.Add("@RabattGruppe", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@WarenHauptGruppe", SqlDbType.VarChar, 3)
            m_cmd.Parameters.Add("@LangtextSchlüssel", SqlDbType.VarChar, 8)
        End Sub
    End Class
    Public Class DataHauptSatz2
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 3 layout for B lines; sixteen parameters bound by position.
            MyBase.Open(DN, 3, "B")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataHauptSatz_2"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataHauptSatz_2 " & _
                "(SatzKennZeichen, VerarbeitungsKz, Artikelnummer, MatchCode, AlternativeArtikelNr, " & _
                "KatalogSeite, CU, CU_Kz, Cu_Gewicht, EuroArtikelNr, AnbindungsNr, WarenGruppe, " & _
                "KostenArt, VerpackungsMenge, RevKürzel, RevNummer)" & _
                "VALUES (@SatzKennZeichen, @VerarbeitungsKz, @Artikelnummer, @MatchCode, @AlternativeArtikelNr, " & _
                "@KatalogSeite, @CU, @CU_Kz, @Cu_Gewicht, @EuroArtikelNr, @AnbindungsNr, @WarenGruppe, " & _
                "@KostenArt, @VerpackungsMenge, @RevKürzel, @RevNummer)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Artikelnummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@MatchCode", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@AlternativeArtikelNr", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@KatalogSeite", SqlDbType.VarChar, 6)
            m_cmd.Parameters.Add("@CU", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@CU_Kz", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@CU_Gewicht", SqlDbType.Float)
            m_cmd.Parameters.Add("@EuroArtikelNr", SqlDbType.VarChar, 13)
            m_cmd.Parameters.Add("@AnbindungsNr", SqlDbType.VarChar, 12)
            m_cmd.Parameters.Add("@WarenGruppe", SqlDbType.VarChar, 10)
            m_cmd.Parameters.Add("@KostenArt", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@VerpackungsMenge", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@RevKürzel", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@RevNummer", SqlDbType.VarChar, 17)
        End Sub
    End Class
    Public Class DataTexte
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 4 layout; the label "T/E" covers both text record letters routed here.
            MyBase.Open(DN, 4, "T/E")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataTexte"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataTexte (SatzKennZeichen, VerarbeitungsKz, " & _
            "TextNummer, Filler_1, ZeilenNummer_1, Filler_2, Text_1, ZeilenNummer_2, " & _
            "Filler_3, Text_2) VALUES " & _
            "(@SatzKennZeichen, @VerarbeitungsKz, " & _
            "@TextNummer, @Filler_1, @ZeilenNummer_1, @Filler_2, @Text_1, @ZeilenNummer_2, " & _
            "@Filler_3, @Text_2)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Textnummer", SqlDbType.VarChar, 8)
            m_cmd.Parameters.Add("@Filler_1", SqlDbType.VarChar, 7)
            m_cmd.Parameters.Add("@ZeilenNummer_1", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@Filler_2", SqlDbType.VarChar, 9)
            m_cmd.Parameters.Add("@Text_1", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@ZeilenNummer_2", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@Filler_3", SqlDbType.VarChar, 9)
            m_cmd.Parameters.Add("@Text_2", SqlDbType.VarChar, 40)
        End Sub
    End Class
    Public Class DataDimension
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 5 layout for D lines; eleven parameters bound by position.
            MyBase.Open(DN, 5, "D")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataDimension"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO Datadimension (SatzKennZeichen, VerarbeitungsKz, " & _
            "Artikelnummer, ZeilenNummer_1, UnterKenn, LangTextNummer_1, DimensionsText_1, " & _
            "ZeilenNummer_2, KennZeichen, LangTextNummer_2, DimensionsText_2) " & _
            "VALUES (@SatzKennZeichen, @VerarbeitungsKz, " & _
            "@Artikelnummer, @ZeilenNummer_1, @UnterKenn, @LangTextNummer_1, @DimensionsText_1, " & _
            "@ZeilenNummer_2, @KennZeichen, @LangTextNummer_2, @DimensionsText_2)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@ArtikelNummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@ZeilenNummer_1", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@UnterKenn", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@LangTextNummer_1", SqlDbType.VarChar, 8)
            m_cmd.Parameters.Add("@DimensionsText_1", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@ZeilenNummer_2", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@KennZeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@LangTextNummer_2", SqlDbType.VarChar, 8)
            m_cmd.Parameters.Add("@DimensionsText_2", SqlDbType.VarChar, 40)
        End Sub
    End Class
    Public Class DataLeistung
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 7 layout, used only for C lines whose third field is "ARBEIT-1".
            MyBase.Open(DN, 7, "C;ARBEIT-1")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataLeistungArbeit"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataLeistungArbeit (SatzKennZeichen, VerarbeitungsKz, " & _
            "KennZeichen, ArtikelNummer, Merker2, Merker3, Zeit) " & _
            "VALUES (@SatzKennZeichen, @VerarbeitungsKz, " & _
            "@KennZeichen, @ArtikelNummer, @Merker2, @Merker3, @Zeit)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Kennzeichen", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@ArtikelNummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@Merker2", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@Merker3", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@Zeit", SqlDbType.Float)
        End Sub
        ''' <summary>
        ''' Hides the base Insert by signature; calls go through the DataLeistung-typed field, so
        ''' this version runs and converts the time field before binding.
        ''' </summary>
        Public Overloads Sub Insert(ByVal SatzNr As Integer, ByVal AnzFelder As Integer, ByVal Felder() As String)
            Dim iFeld As Integer
            Dim Parms As SqlClient.SqlParameterCollection

            m_AnzZeilen += 1
            If Not CheckFelder(SatzNr, AnzFelder, Felder) Then Exit Sub
            If m_Datanorm.CheckOnly Then Exit Sub

            Parms = m_cmd.Parameters
            For iFeld = 1 To m_Satz.Length
                If Felder(iFeld) = "" Then
                    Parms.Item(iFeld - 1).Value = DBNull.Value
                Else
                    ' Felder(7) holds the time and Felder(6) its unit flag; the conversion runs
                    ' before the Try, so only failures of ExecuteNonQuery are logged per record.
                    If iFeld = 7 Then
                        If Felder(6) = "1" Then 'AFO-Zeit in Mannminuten
                            ' Example: "25" with flag "1" becomes 15; with any other flag it
                            ' becomes 2.5.
                            Parms.Item(iFeld - 1).Value = Convert.ToString(Convert.ToDouble(Felder(iFeld)) * 0.6)
                        Else 'AFO-Zeit in Zehntelstunden 
                            Parms.Item(iFeld - 1).Value = Convert.ToString(Convert.ToDouble(Felder(iFeld)) / 10)
                        End If
                    Else
                        Parms.Item(iFeld - 1).Value = Felder(iFeld)
                    End If
                End If
            Next
            Try
                m_cmd.ExecuteNonQuery()
            Catch expSQL As Exception
                m_Datanorm.m_AnzFehler += 1
                m_AnzFehler += 1
                Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL.Message
                m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
            End Try

        End Sub
    End Class
    Public Class DataPreis
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 8 layout for P lines; one line may carry up to three price blocks, each
            ' written as its own row.
            MyBase.Open(DN, 8, "P")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataPreisAenderung"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataPreisAenderung (SatzKennZeichen, VerarbeitungsKz, " & _
            "ArtikelNummer, PreisKz_1, Preis_1, RabattKz_1, Rabatt_1, RabattKz_2, Rabatt_2, " & _
            "RabattKz_3, Rabatt_3) VALUES " & _
            "(@SatzKennZeichen, @VerarbeitungsKz, @ArtikelNummer, @PreisKz_1, @Preis_1, " & _
            "@RabattKz_1, @Rabatt_1, @RabattKz_2, @Rabatt_2, @RabattKz_3, @Rabatt_3)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@ArtikelNummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@PreisKz_1", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@Preis_1", SqlDbType.Float)
            m_cmd.Parameters.Add("@RabattKz_1", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@Rabatt_1", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@RabattKz_2", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@Rabatt_2", SqlDbType.Float)
            m_cmd.Parameters.Add("@RabattKz_3", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@Rabatt_3", SqlDbType.Float)
        End Sub
        ''' <summary>
        ''' Each block of nine fields (Felder 3-11, 12-20, 21-29) is written only when its price
        ''' field (Felder 5, 14 or 23) is set.
        ''' </summary>
        Public Overloads Sub Insert(ByVal SatzNr As Integer, ByVal AnzFelder As Integer, ByVal Felder() As String)
            ' Problem: This datastructure may have a variant length according to the amount of price conditions.
            Dim iFeld As Integer
            Dim Parms As SqlClient.SqlParameterCollection

            m_AnzZeilen += 1
            ' Unlike the base Insert there is no early exit for CheckOnly; each block checks it
            ' before writing, so discount checks still run.
            If Not CheckFelder(SatzNr, AnzFelder, Felder) Then Exit Sub

            Parms = m_cmd.Parameters
            If Felder(5) <> "" Then 'Staffelpreis 1
                ' A discount value is checked only when its flag is neither "0" nor empty; a
                ' non-numeric value logs FehlerNr 3 and leaves the whole line, so later blocks are
                ' skipped while earlier rows stay written.
                If Not (Felder(6) = "0" Or Felder(6) = "") Then
                    If Not IsNumeric(Felder(7)) Then
                        Dim Msg As String = "Rabatt ist nicht numerisch: '" & Felder(7) & "'"
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                        Exit Sub
                    End If
                End If
                If Not m_Datanorm.CheckOnly Then
                    ' Block 1 maps Felder(1..11) to all eleven parameters.
                    For iFeld = 0 To 10
                        If Felder(iFeld + 1) = "" Then
                            Parms.Item(iFeld).Value = DBNull.Value
                        Else
                            Parms.Item(iFeld).Value = Felder(iFeld + 1)
                        End If
                    Next
                    Try
                        m_cmd.ExecuteNonQuery()
                    Catch expSQL1 As Exception
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL1.Message
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                    End Try
                End If
            End If
            If Felder(14) <> "" Then 'Staffelpreis 2
                ' Letter and processing flag are set again because block 1 may have been skipped,
                ' which would leave values from an earlier line.
                Parms.Item(0).Value = Felder(1)
                Parms.Item(1).Value = Felder(2)
                If Not (Felder(15) = "0" Or Felder(15) = "") Then
                    If Not IsNumeric(Felder(16)) Then
                        Dim Msg As String = "Rabatt ist nicht numerisch: '" & Felder(16) & "'"
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                        Exit Sub
                    End If
                End If
                If Not m_Datanorm.CheckOnly Then
                    ' Felder(12..20) go to parameters 2 to 10, e.g. Felder(14) to @Preis_1 and
                    ' Felder(16) to @Rabatt_1.
                    For iFeld = 2 To 10
                        If Felder(iFeld + 10) = "" Then
                            Parms.Item(iFeld).Value = DBNull.Value
                        Else
                            Parms.Item(iFeld).Value = Felder(iFeld + 10)
                        End If
                    Next
                    Try
                        m_cmd.ExecuteNonQuery()
                    Catch expSQL2 As Exception
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL2.Message
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                    End Try
                End If
            End If
            If Felder(23) <> "" Then 'Staffelpreis 3
                Parms.Item(0).Value = Felder(1)
                Parms.Item(1).Value = Felder(2)
                If Not (Felder(24) = "0" Or Felder(24) = "") Then
                    If Not IsNumeric(Felder(25)) Then
                        Dim Msg As String = "Rabatt ist nicht numerisch: '" & Felder(25) & "'"
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                        Exit Sub
                    End If
                End If
                If Not m_Datanorm.CheckOnly Then
                    ' Felder(21..29) go to parameters 2 to 10, e.g. Felder(23) to @Preis_1.
                    For iFeld = 2 To 10
                        If Felder(iFeld + 19) = "" Then
                            Parms.Item(iFeld).Value = DBNull.Value
                        Else
                            Parms.Item(iFeld).Value = Felder(iFeld + 19)
                        End If
                    Next
                    Try
                        m_cmd.ExecuteNonQuery()
                    Catch expSQL3 As Exception
                        m_Datanorm.m_AnzFehler += 1
                        m_AnzFehler += 1
                        Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL3.Message
                        m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
                    End Try
                End If
            End If
        End Sub
    End Class
    Public Class DataRabatt
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 9 layout for R lines; six parameters bound by the base Insert.
            MyBase.Open(DN, 9, "R")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataRabatt"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataRabatt (SatzKennZeichen, Filler1, " & _
            "RabattGruppe, RabattKennZeichen, Rabatt, Bezeichnung) VALUES " & _
            "(@SatzKennZeichen, @Filler1, @RabattGruppe, @RabattKennZeichen, @Rabatt, @Bezeichnung)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Filler1", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@RabattGruppe", SqlDbType.VarChar, 4)
            m_cmd.Parameters.Add("@RabattKennZeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Rabatt", SqlDbType.Float)
            m_cmd.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 40)
        End Sub
    End Class
    Public Class DataHauptWarengruppe
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 10 layout; Datanorm.Insert cuts every S line with it, for this table and for
            ' DataWarengruppe.
            MyBase.Open(DN, 10, "S;Hauptwarengruppe")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataHauptWarenGruppe"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataHauptWarenGruppe (SatzKennZeichen, Filler1, " & _
            "HauptWarenGruppe, Bezeichnung) VALUES " & _
            "(@SatzKennZeichen, @Filler1, @HauptWarenGruppe, @Bezeichnung)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Filler1", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@HauptWarenGruppe", SqlDbType.VarChar, 3)
            m_cmd.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 40)
        End Sub
        ''' <summary>
        ''' Binds only Felder(1..4), since the layout can hold more fields than this table's four
        ''' parameters.
        ''' </summary>
        Public Overloads Sub Insert(ByVal SatzNr As Integer, ByVal AnzFelder As Integer, ByVal Felder() As String)
            Dim iFeld As Integer
            Dim Parms As SqlClient.SqlParameterCollection

            m_AnzZeilen += 1
            If Not CheckFelder(SatzNr, AnzFelder, Felder) Then Exit Sub
            If m_Datanorm.CheckOnly Then Exit Sub

            Parms = m_cmd.Parameters
            For iFeld = 1 To 4
                If Felder(iFeld) = "" Then
                    Parms.Item(iFeld - 1).Value = DBNull.Value
                Else
                    Parms.Item(iFeld - 1).Value = Felder(iFeld)
                End If
            Next
            Try
                m_cmd.ExecuteNonQuery()
            Catch expSQL As Exception
                m_Datanorm.m_AnzFehler += 1
                m_AnzFehler += 1
                Dim Msg As String = "Fehler beim Einfügen des Satzes in die Datenbank: " & expSQL.Message
                m_Datanorm.m_Datanorm_Log.Insert(SatzNr, " ", 3, Msg, m_Datanorm.m_Zeile)
            End Try
        End Sub
    End Class
    Public Class DataWarengruppe
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 11 layout; the base Insert checks and binds S fields cut with layout 10
            ' against this layout's length.
            MyBase.Open(DN, 11, "S;Warengruppe")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataWarenGruppe"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataWarenGruppe (SatzKennZeichen, Filler1, " & _
            "HauptWarenGruppe, Filler2, WarenGruppe, Bezeichnung) VALUES " & _
            "(@SatzKennZeichen, @Filler1, @HauptWarenGruppe, @Filler2, @WarenGruppe, @Bezeichnung)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Filler1", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@HauptWarenGruppe", SqlDbType.VarChar, 3)
            m_cmd.Parameters.Add("@Filler2", SqlDbType.VarChar, 40)
            m_cmd.Parameters.Add("@WarenGruppe", SqlDbType.VarChar, 10)
            m_cmd.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 40)
        End Sub
    End Class

    Public Class DataStaffelRohZuAbschlag_2
        Inherits DataNormBasis

        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 12 layout for Z lines; Datanorm.Insert passes only lines whose fifth field is
            ' "4".
            MyBase.Open(DN, 12, "Z;Rhostoffzu-/Abschlag")
            m_cmd.Connection = DN.m_conn
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataStaffelRohZuAbschlag_2"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataStaffelRohZuAbschlag_2 (SatzKennZeichen, " & _
            "VerarbeitungsKz, ArtikelNummer, LfdSatzNummer, BearbeitugsMerker, RohstoffMerker, " & _
            "BezugsPreis, UmrechnungsFaktor_1, Gewicht, UmrechnungsFaktor_2) VALUES " & _
            "(@SatzKennZeichen, @VerarbeitungsKz, @ArtikelNummer, @LfdSatzNummer, " & _
            "@BearbeitungsMerker, @RohstoffMerker, @BezugsPreis, @UmrechnungsFaktor_1, " & _
            "@Gewicht, @UmrechnungsFaktor_2)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@ArtikelNummer", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@LfdSatzNummer", SqlDbType.SmallInt)
            m_cmd.Parameters.Add("@BearbeitungsMerker", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@RohstoffMerker", SqlDbType.VarChar, 2)
            m_cmd.Parameters.Add("@BezugsPreis", SqlDbType.Float)
            m_cmd.Parameters.Add("@UmrechnungsFaktor_1", SqlDbType.Float)
            m_cmd.Parameters.Add("@Gewicht", SqlDbType.Float)
            m_cmd.Parameters.Add("@UmrechnungsFaktor_2", SqlDbType.Float)
        End Sub
    End Class
    Public Class DataSet
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 13 layout; J lines are cut with it before either set handler runs.
            MyBase.Open(DN, 13, "DataSet")
            m_cmd.Connection = DN.m_conn
            ' Empties DataSetSatz for both set handlers, because DataSet_Cydelio does not
            ' truncate.
            If DN.Truncate Then
                m_cmd.CommandText = "TRUNCATE TABLE DataSetSatz"
                ExecNonQuery()
            End If
            Dim sSql As String = "INSERT INTO DataSetSatz (SatzKennZeichen, VerarbeitungsKz, " & _
            "SetSatzNummer, ZeilenNummer, SetMerker, MatchCode, [Text], AufrufMerker, " & _
            "ArtikelNr, Menge) VALUES (@SatzKennZeichen, @VerarbeitungsKz, " & _
            "@SetSatzNummer, @ZeilenNummer, @SetMerker, @MatchCode, @Text, @AufrufMerker, " & _
            "@ArtikelNr, @Menge)"
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@SetSatzNummer", SqlDbType.VarChar, 50)
            m_cmd.Parameters.Add("@ZeilenNummer", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@SetMerker", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Matchcode", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@Text", SqlDbType.VarChar, 28)
            m_cmd.Parameters.Add("@AufrufMerker", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@ArtikelNr", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@Menge", SqlDbType.Float)
        End Sub
    End Class
    Public Class DataSet_Cydelio
        Inherits DataNormBasis
        Public Sub Open(ByVal DN As Datanorm)
            ' SatzID 16 layout; receives J lines with 11 fields.
            MyBase.Open(DN, 16, "DataSet-Cydelio")
            m_cmd.Connection = DN.m_conn
            ' Nicht truncaten, weil DataSet und DataSet_Cydelio in dieselbe Tabelle DataSetSatz inserten.
            Dim sSql As String = "INSERT INTO DataSetSatz (SatzKennZeichen, VerarbeitungsKz, " & _
            "SetSatzNummer, ZeilenNummer, SetMerker, MatchCode, [Text], AufrufMerker, " & _
            "ArtikelNr, Menge, Haendler) VALUES (@SatzKennZeichen, @VerarbeitungsKz, " & _
            "@SetSatzNummer, @ZeilenNummer, @SetMerker, @MatchCode, @Text, @AufrufMerker, " & _
            "@ArtikelNr, @Menge, @Haendler)"
            ' Same columns as DataSet plus Haendler, so parameter 10 receives Felder(11).
            m_cmd.CommandText = sSql
            m_cmd.Parameters.Add("@SatzKennzeichen", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@VerarbeitungsKz", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@SetSatzNummer", SqlDbType.VarChar, 50)
            m_cmd.Parameters.Add("@ZeilenNummer", SqlDbType.TinyInt)
            m_cmd.Parameters.Add("@SetMerker", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@Matchcode", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@Text", SqlDbType.VarChar, 28)
            m_cmd.Parameters.Add("@AufrufMerker", SqlDbType.VarChar, 1)
            m_cmd.Parameters.Add("@ArtikelNr", SqlDbType.VarChar, 15)
            m_cmd.Parameters.Add("@Menge", SqlDbType.Float)
            m_cmd.Parameters.Add("@Haendler", SqlDbType.VarChar, 50)
        End Sub
    End Class

    ''' <summary>
    ''' Opened in the constructor and shared by the log and every handler.
    ''' </summary>
    Private m_conn As SqlClient.SqlConnection
    Private m_CheckOnly As Boolean 'wenn true, dann keine Insert
    Private m_Truncate As Boolean 'wenn true, dann Tabellen truncaten
    ''' <summary>
    ''' Raw current line after DosToWin; also written to the log with each problem.
    ''' </summary>
    Private m_Zeile As String 'aktuelle eingelesene Zeile
    ''' <summary>
    ''' Total errors across all handlers, raised together with each handler's own counter.
    ''' </summary>
    Private m_AnzFehler As Integer
    ''' <summary>
    ''' Lines handled by Insert, including the header; used in the summary.
    ''' </summary>
    Private m_AnzZeilen As Integer
    ''' <summary>
    ''' Opened first in Einlesen, since every handler logs through it.
    ''' </summary>
    Private m_Datanorm_Log As New Datanorm_Log
    Private m_DatanormVersion As Integer
    ''' <summary>
    ''' Handler instances are created with the Datanorm object but stay unusable until Einlesen
    ''' calls their Open.
    ''' </summary>
    Private m_HauptSatz1 As New DataHauptSatz1
    Private m_HauptSatz1NummernÄnderung As New DataHauptSatz1NummernÄnderung
    Private m_HauptSatz1Löschung As New DataHauptSatz1Löschung
    Private m_HauptSatz2 As New DataHauptSatz2
    Private m_Texte As New DataTexte
    Private m_Dimension As New DataDimension
    Private m_Leistung As New DataLeistung
    Private m_Preis As New DataPreis
    Private m_Rabatt As New DataRabatt
    Private m_DataHauptWarenGruppe As New DataHauptWarengruppe
    Private m_DataWarenGruppe As New DataWarengruppe
    Private m_DataStaffelRohZuAbschlag_2 As New DataStaffelRohZuAbschlag_2
    Private m_DataSet As New DataSet
    Private m_DataSet_Cydelio As New DataSet_Cydelio
    Private m_StartZeit As DateTime
End Class
