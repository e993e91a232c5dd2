' Connects order numbers, status codes and log tables in a SQL Server database through classes
' that each run their own SqlCommand objects. WebFleetConnect holds account settings and a
' SqlConnection, and offers helpers that percent-encode umlauts, turn numeric order states into
' German text and find the Monteur booked for an order number. NaviAuftragsLog writes one row per
' order message and can check by MsgId whether that message is already stored.
' DataTableStringCreator turns delimited text into a DataTable. System_ProgLog inserts log rows
' with an ID it computes itself, and System_ProgLogTomTom fills those rows for the TomTom module
' and deletes them after two months.
Imports System
Imports System.Text
Imports System.Data.SqlClient
Imports System.Web
Imports System.Math

Imports System.Data
Imports System.Xml.XPath


Partial Public Class BrinoTec


    Partial Public Class WebFleetConnect
        Public Property Account As String
        Public Property Username As String
        Public Property Password As String
        ''' <summary>
        ''' Must already be open when GetMonteurZuVorgang runs, because the reader is executed on it
        ''' directly.
        ''' </summary>
        Public Property SqlConnection As SqlConnection
        Public Property FremdDaten As Boolean

        ''' <summary>
        ''' Percent-encodes only the German umlauts and ß, using single-byte codes rather than UTF-8
        ''' sequences; all other characters, including spaces and reserved URL characters, are
        ''' returned unchanged.
        ''' </summary>
        Private Function MyUrlEncode(ByVal str As String) As String
            str = str.Replace("Ä", "%C4")
            str = str.Replace("Ö", "%D6")
            str = str.Replace("Ü", "%DC")
            str = str.Replace("ß", "%DF")
            str = str.Replace("ä", "%E4")
            str = str.Replace("ö", "%F6")
            str = str.Replace("ü", "%FC")
            Return str
        End Function

        ''' <summary>
        ''' Maps an order-state code to German display text, with codes grouped by hundreds; any
        ''' value not listed, for example 0 or 104, gives "Status unbekannt".
        ''' </summary>
        Private Function GetStatusStr(ByVal Zahl As Integer) As String
            Select Case Zahl
                Case 100
                    Return "Auftrag gesendet"
                Case 101
                    Return "Auftrag empfangen"
                Case 102
                    Return "Auftrag gelesen"
                Case 103
                    Return "Auftrag angenommen"
                Case 201
                    Return "Auftrag begonnen"
                Case 202
                    Return "Ziel erreicht"
                Case 203
                    Return "Arbeit begonnen"
                Case 204
                    Return "Arbeit beendet"
                Case 205
                    Return "Rückfahrt begonnen"
                Case 298
                    Return "Auftrag fortgesetzt"
                Case 299
                    Return "Auftrag unterbrochen"
                Case 301
                    Return "Auftrag abgebrochen"
                Case 302
                    Return "Auftrag abgelehnt"
                Case 401
                    Return "Auftrag abgeschlossen"
                Case Else
                    Return "Status unbekannt"
            End Select
        End Function

        ''' <summary>
        ''' Values follow declaration order from 0, so action is 0 and outstandingMessages is 3.
        ''' </summary>
        Private Enum DeleteResultField
            action
            result
            acknowledgedMessages
            outstandingMessages
        End Enum

        ''' <summary>
        ''' Values run from msgid = 0 to order_state = 6 in declaration order.
        ''' </summary>
        Private Enum OrderField
            msgid
            msg_time
            msg_type
            msg_text
            objectno
            orderno
            order_state
        End Enum

        ''' <summary>
        ''' AuftragsNr must not be Nothing. When no appointment matches, the caller gets an empty
        ''' Monteur with default fields, not Nothing.
        ''' </summary>
        Private Function GetMonteurZuVorgang(ByVal AuftragsNr As String) As Monteur
            ' "4711_03" gives Vorgang "4711" and LfdNr "03"; without an underscore the whole text
            ' is the Vorgang and LfdNr defaults to "01"; parts after a second underscore are
            ' ignored.
            Dim s As String() = AuftragsNr.Split("_"c)
            Dim vorgNr As String = ""
            Dim lfdNr As String = ""
            If s.Length > 1 Then
                vorgNr = s(0)
                lfdNr = s(1)
            ElseIf s.Length = 1 Then
                vorgNr = s(0)
                lfdNr = "01"
            Else
                Return Nothing
            End If

            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = Me.SqlConnection
            ' The inner join limits matches to addresses in Gruppe 4 whose Nummer equals the
            ' appointment's AngestelltenNr, so an appointment without such an address yields no
            ' row.
            sqlCmd.CommandText = "SELECT Adressen.AdressID, Adressen.Nummer, Adressen.Name1 FROM KT_ABA_Termin " _
                    & "INNER JOIN Adressen  ON KT_ABA_Termin.AngestelltenNr=Adressen.Nummer AND Adressen.Gruppe=4 " _
                    & " WHERE KT_ABA_Termin.Nummer=@Nummer AND KT_ABA_Termin.LfdNr=@LfdNr "
            sqlCmd.Parameters.AddWithValue("@Nummer", vorgNr)
            sqlCmd.Parameters.AddWithValue("@LfdNr", lfdNr)
            Dim sqlReader As SqlDataReader = sqlCmd.ExecuteReader()
            ' Only the first matching row is read. GetInt32 needs both numeric columns to hold
            ' non-null int values.
            sqlReader.Read()
            Dim mont As New Monteur
            If sqlReader.HasRows Then
                mont.AdressID = sqlReader.GetInt32(0)
                mont.MonteurNr = sqlReader.GetInt32(1)
                mont.MonteurName = sqlReader.GetString(2)
            End If
            ' Closing the reader frees the shared connection, which without MARS allows only one
            ' open reader at a time.
            sqlReader.Close()

            Return mont
        End Function

       
    End Class

    ''' <summary>
    ''' Parses text into a DataTable of string columns. The settings are the field delimiter, the
    ''' enclosing character stripped from each field, and whether the first qualifying row holds
    ''' column names.
    ''' </summary>
    Private Class DataTableStringCreator

        Public Property Trennzeichen As String = ";"
        Public Property Umschlusszeichen As String = """"
        Public Property ErsteZeileBeschreibung As Boolean = True


        Public Function GetDataTable(ByVal DataStr As String) As DataTable
            If IsNothing(DataStr) OrElse DataStr.Length <= 0 Then
                Return Nothing
            End If
            ' Rows are split on CR only. In CR LF text each later row therefore keeps a leading
            ' LF.
            Dim rows As String() = DataStr.Split(vbCr(0))
            If rows Is Nothing OrElse rows.Length <= 0 Then
                Return Nothing
            End If
            Dim dt As DataTable = New DataTable()
            Dim columns As String()
            Dim lgColumn As Integer
            Dim leseWerte As Boolean = False
            Dim lgErmittelt As Boolean = False
            Dim drNew As DataRow
            For Each row As String In rows
                ' Lines without the delimiter, such as empty trailing lines, are skipped and
                ' cannot become the header row.
                If IsNothing(row) OrElse row.IndexOf(Trennzeichen) = -1 Then
                    Continue For
                End If
                ' When the second character is a quote, the first one is dropped; this removes the
                ' leftover LF in front of a quoted first field.
                If row.Chars(1) = """"c Then
                    row = Right(row, row.Length - 1)
                End If
                ' A delimiter longer than one character is replaced by the single placeholder ʒ so
                ' that Split can work on one Char.
                If Trennzeichen.Length > 1 Then
                    row = row.Replace(Trennzeichen, "ʒ")
                    columns = row.Split("ʒ"c)
                Else
                    columns = row.Split(CChar(Trennzeichen))
                End If
                ' Only the first qualifying row decides the columns; later rows reuse them.
                If lgErmittelt = False Then
                    If ErsteZeileBeschreibung Then
                        'Überschriften
                        For Each sp As String In columns
                            If Not IsNothing(sp) Then
                                dt.Columns.Add(UmschlussZeichenEntf(sp))
                            End If
                        Next
                        ' The header row is not stored as data. Because leseWerte turns True at
                        ' the end of every pass, each later row is read as data.
                        leseWerte = False
                    Else
                        'Anzahl der Werte entspricht Anzahl Definitionen
                        DataTableAddColumns(dt, columns.Length)
                        ' Without a header, the first row sets the column count (three fields give
                        ' Column_1 to Column_3) and is also stored as data.
                        leseWerte = True
                    End If
                    lgErmittelt = True
                End If
                ' Fields fill columns by position: with the header "Nr";"Ort", the row "1";"X"
                ' becomes Nr = 1 and Ort = X once the quotes are stripped.
                If leseWerte AndAlso columns.Length > 0 Then
                    lgColumn = 0
                    drNew = dt.NewRow()
                    For Each sp As String In columns
                        If Not IsNothing(sp) Then
                            drNew(lgColumn) = UmschlussZeichenEntf(sp)
                            lgColumn = lgColumn + 1
                        End If
                    Next
                    dt.Rows.Add(drNew)
                End If
                leseWerte = True
            Next
            Return dt
        End Function

        ''' <summary>
        ''' Names the columns Column_1 to Column_n. A count of zero or less adds no columns.
        ''' </summary>
        Private Sub DataTableAddColumns(ByVal dt As DataTable, ByVal colCount As Integer)
            For i As Integer = 1 To colCount
                dt.Columns.Add("Column_" & i)
            Next
        End Sub

        ''' <summary>
        ''' Removes at most one enclosing character from each end, so a quoted "ab" becomes ab. An
        ''' Umschlusszeichen longer than one character never matches the single character compared.
        ''' Nothing or empty input returns "".
        ''' </summary>
        Private Function UmschlussZeichenEntf(ByVal value As String) As String
            If IsNothing(value) OrElse value.Length <= 0 Then
                Return ""
            End If
            Try
                If Left(value, 1) = Umschlusszeichen Then
                    value = Right(value, value.Length - 1)
                End If
                If Right(value, 1) = Umschlusszeichen Then
                    value = Left(value, value.Length - 1)
                End If
            Catch ex As Exception
                ' On a string error, the value as changed so far is returned.
                Return value
            End Try
            Return value
        End Function

    End Class

    ''' <summary>
    ''' Holds one row of Navi_Auftragslog. The caller sets the properties and then calls Anlegen,
    ''' and can call Exists first to avoid storing the same MsgId twice.
    ''' </summary>
    Private Class NaviAuftragsLog
        Public Property SqlConnection As SqlConnection
        Public Property AuftragsNr As String
        Public Property MonteurNr As Integer
        Public Property MonteurName As String
        Public Property FahrzeugNr As String
        Public Property Arbeitsstelle As String
        Public Property Status As String
        Public Property StatusInt As Integer
        Public Property Datum As DateTime
        Public Property MsgId As String
        Public Property ZFGebucht As Boolean

        Public Sub New(ByVal conn As SqlConnection)
            Me.SqlConnection = conn
        End Sub

        ''' <summary>
        ''' Each string passes through UtilString.NZLeft with its own number per column. Datum
        ''' passes through UtilDate.NZ, which returns any DateTime unchanged because IsDate accepts
        ''' it.
        ''' </summary>
        Public Sub Anlegen()
            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = Me.SqlConnection
            sqlCmd.CommandText = "INSERT INTO Navi_Auftragslog (AuftragsNr, MonteurNr, MonteurName, FahrzeugNr, " _
                & "Arbeitsstelle, Status, StatusInt, Datum, MsgId, ZFGebucht) " _
                & " VALUES(@AuftragsNr, @MonteurNr, @MonteurName, @FahrzeugNr, @Arbeitsstelle, @Status, @StatusInt, @Datum, @MsgId, @ZFGebucht)"
            sqlCmd.Parameters.AddWithValue("@AuftragsNr", UtilString.NZLeft(Me.AuftragsNr, 50))
            sqlCmd.Parameters.AddWithValue("@MonteurNr", UtilInt.NZ(Me.MonteurNr))
            sqlCmd.Parameters.AddWithValue("@MonteurName", UtilString.NZLeft(Me.MonteurName, 30))
            sqlCmd.Parameters.AddWithValue("@FahrzeugNr", UtilString.NZLeft(Me.FahrzeugNr, 50))
            sqlCmd.Parameters.AddWithValue("@Arbeitsstelle", UtilString.NZLeft(Me.Arbeitsstelle, 150))
            sqlCmd.Parameters.AddWithValue("@Status", UtilString.NZLeft(Me.Status, 50))
            sqlCmd.Parameters.AddWithValue("@StatusInt", UtilInt.NZ(Me.StatusInt))
            sqlCmd.Parameters.AddWithValue("@Datum", UtilDate.NZ(Me.Datum))
            sqlCmd.Parameters.AddWithValue("@MsgId", UtilString.NZLeft(Me.MsgId, 20))
            sqlCmd.Parameters.AddWithValue("@ZFGebucht", Me.ZFGebucht)
            sqlCmd.ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' ExecuteScalar returns Nothing only when no row has this MsgId, so any match counts as
        ''' existing.
        ''' </summary>
        Public Function Exists() As Boolean
            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = Me.SqlConnection
            sqlCmd.CommandText = "SELECT LaufendeNummer FROM Navi_Auftragslog WHERE MsgId=@MsgId"
            sqlCmd.Parameters.AddWithValue("@MsgId", Me.MsgId)
            Dim retval = sqlCmd.ExecuteScalar()
            If retval Is Nothing Then
                Return False
            End If
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Filled by GetMonteurZuVorgang. All fields keep their defaults when no appointment matches.
    ''' </summary>
    Private Class Monteur
        Public Property AdressID As Int32
        Public Property MonteurNr As Integer
        Public Property MonteurName As String
    End Class

    ''' <summary>
    ''' Values start at 1, so an uninitialized UrlTyp, which is 0, matches no member.
    ''' </summary>
    Public Enum UrlTyp
        EvrovanConnect = 1
        ArtikelDeeplLink = 2
        EvrovanMareon = 3
        Stundenbericht = 4
        NotebookAbgleich = 5
    End Enum


    Private Class System_ProgLogTomTom
        Inherits System_ProgLog

        Public Sub New(ByVal conn As SqlConnection)
            MyBase.New(conn)
        End Sub

        ''' <summary>
        ''' Fills every field, with Benutzer and Wichtigkeit set to -1 and Datum to now, and then
        ''' inserts through the base Anlegen.
        ''' </summary>
        Public Function AnlegenTomTomLog(ByVal nBeschreibung As String) As Boolean
            MyBase.Modul = "TomTom"
            Me.Datum = DateTime.Now
            Me.Benutzer = -1
            Me.Beschreibung = nBeschreibung
            Me.Wichtigkeit = -1

            Return Me.Anlegen()
        End Function

        Public Sub DeleteOldTomTomLogs()
            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = Me.SqlConnection
            ' The literal 'TomTom' must match the Modul set by AnlegenTomTomLog, or those rows are
            ' never deleted.
            sqlCmd.CommandText = "DELETE FROM System_ProgLog WHERE Modul='TomTom' AND Datum<@BisDatum"
            ' The cutoff is midnight at the start of the day two months before today, so entries
            ' from that day onward are kept.
            sqlCmd.Parameters.AddWithValue("@BisDatum", DateTime.Today.AddMonths(-2))
            sqlCmd.ExecuteNonQuery()
        End Sub

    End Class


End Class

''' <summary>
''' Writes program-log rows to System_ProgLog, computing each row's ID itself before inserting.
''' </summary>
Public Class System_ProgLog

    Public Property SqlConnection As SqlConnection
    Public Property Modul As String
    Public Property Datum As DateTime
    Public Property Benutzer As Integer
    Public Property Beschreibung As String
    Public Property Wichtigkeit As Integer

    Public Sub New(ByVal conn As SqlConnection)
        Me.SqlConnection = conn
    End Sub

    ''' <summary>
    ''' Gets the ID from GetNextID in a separate query just before the insert. Modul is cut to 25
    ''' characters and Beschreibung to 1000. Returns True whenever ExecuteNonQuery does not throw.
    ''' </summary>
    Public Function Anlegen() As Boolean
        Dim sqlCmd As SqlCommand = New SqlCommand()
        sqlCmd.Connection = Me.SqlConnection
        sqlCmd.CommandText = "INSERT INTO System_ProgLog (ID, Modul, Datum, Benutzer, Beschreibung, Wichtigkeit) " _
            & " VALUES(@ID, @Modul, @Datum, @Benutzer, @Beschreibung, @Wichtigkeit)"
        sqlCmd.Parameters.AddWithValue("@ID", Me.GetNextID())
        sqlCmd.Parameters.AddWithValue("@Modul", Left(Me.Modul, 25))
        sqlCmd.Parameters.AddWithValue("@Datum", Me.Datum)
        sqlCmd.Parameters.AddWithValue("@Benutzer", Me.Benutzer)
        sqlCmd.Parameters.AddWithValue("@Beschreibung", Left(Me.Beschreibung, 1000))
        sqlCmd.Parameters.AddWithValue("@Wichtigkeit", Me.Wichtigkeit)
        sqlCmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' If the highest stored ID is 41, the next ID is 42.
    ''' </summary>
    Private Function GetNextID() As Integer
        Dim sqlCmd As SqlCommand = New SqlCommand()
        sqlCmd.Connection = Me.SqlConnection
        sqlCmd.CommandText = "SELECT MAX(ID) FROM System_ProgLog"

        Return CInt(sqlCmd.ExecuteScalar()) + 1
    End Function

End Class
