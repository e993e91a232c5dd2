' Writes, reads and deletes rows in the `System_ProgLog` table. Every write funnels into the one
' shared `Anlegen` overload that builds a `SqlShortInsert`. The other overloads only fill in the
' importance `nicht_zugewiesen`, no own connection, or exception text split into 1000-character
' pieces. An instance brackets a section of work: the constructor logs ">>" plus the section name,
' and `Dispose` logs the name plus ">>", so a `Using` block marks where the section starts and
' ends. Modules are stored by enum member name, and the read and delete methods filter on that
' same text.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben


Public Class ProgLog
    Implements IProgLog, IDisposable

    ''' <summary>
    ''' Module and section name are kept so that `LogEintrag` and `Dispose` can log under the values
    ''' given to the constructor.
    ''' </summary>
    Private intModul As EvrovanModul
    Private strBereichBez As String

    ''' <summary>
    ''' One row of `GetLogEntryObjects`; `Benutzer` holds the numeric user ID as text.
    ''' </summary>
    Public Class ProgLogEntry
        Public Property ID() As Integer
        Public Property Modul() As EvrovanModul
        Public Property Datum() As Date
        Public Property Beschreibung() As String
        Public Property Wichtigkeit() As Wichtigkeit
        Public Property Benutzer() As String
        Public Property BenutzerBezeichnunng() As String
        ''' <summary>
        ''' The module column stores the enum member name, so this setter turns that text back into
        ''' `Modul`.
        ''' </summary>
        Public WriteOnly Property ModulBezeichnung() As String
            Set(ByVal value As String)
                ' VB copies the ByRef result back into the `Modul` property, so a successful parse
                ' stores that member and an unknown name falls back to `Allgemein`.
                If Not [Enum].TryParse([value], Modul) Then
                    Me.Modul = EvrovanModul.Allgemein
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Without the section constructor, `intModul` stays `Allgemein` and `strBereichBez` stays
    ''' Nothing, so `Dispose` logs just "&gt;&gt;".
    ''' </summary>
    Public Sub New()
    End Sub

    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String, ByVal ex As Exception)
        Anlegen(Modul, Beschreibung, ex, Wichtigkeit.nicht_zugewiesen)
    End Sub

    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String, ByVal ex As Exception, ByVal Wichtigkeit As Wichtigkeit)
        Anlegen(Modul, Beschreibung, ex, Wichtigkeit, False)
    End Sub

    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String, ByVal ex As Exception, ByVal Wichtigkeit As Wichtigkeit, ByVal useOwnCon As Boolean)
        ' `ex` must not be Nothing, because its `Message` and `StackTrace` are read
        ' unconditionally.
        Dim s As String = Beschreibung + vbNewLine + ex.Message + vbNewLine + "Stacktrace: " + ex.StackTrace
        If s.Length > 1000 Then
            Dim indx As Integer
            ' Example with 2500 characters: 2500/1000 + 1 = 3.5, which `CInt` rounds to 4. The
            ' loop then runs n = 0..4, and the guard below keeps n = 0, 1, 2, writing three rows
            ' that start at positions 1, 1001 and 2001.
            Dim anz As Integer = CInt(s.Length / 1000 + 1)
            For n As Integer = 0 To anz
                If s.Length > (n * 1000) Then
                    ' `Mid` is 1-based, hence the +1.
                    indx = n * 1000 + 1
                    Dim teilString = Mid(s, indx, 1000)
                    Anlegen(Modul, teilString, Wichtigkeit, useOwnCon)
                End If
            Next

        Else
            Anlegen(Modul, s, Wichtigkeit, useOwnCon)
        End If
    End Sub

    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String)
        Anlegen(Modul, Beschreibung, Wichtigkeit.nicht_zugewiesen)
    End Sub

    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String, ByVal Wichtigkeit As Wichtigkeit)
        Anlegen(Modul, Beschreibung, Wichtigkeit, False)
    End Sub

    ''' <summary>
    ''' The single writer behind every other overload. With `useOwnCon` the insert runs on a freshly
    ''' opened connection that is disposed in `Finally`; otherwise `cmd` stays Nothing and
    ''' `SqlShortInsert` receives it as is.
    ''' </summary>
    Public Shared Sub Anlegen(ByVal Modul As EvrovanModul, ByVal Beschreibung As String, ByVal Wichtigkeit As Wichtigkeit, ByVal useOwnCon As Boolean)
        Dim conn As SqlClient.SqlConnection = Nothing
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            If useOwnCon = True Then
                conn = New SqlClient.SqlConnection(SqlConnect.GetConnectionString())
                conn.Open()
                cmd = conn.CreateCommand
            End If
            Dim qryI As New SqlShortInsert(cmd, "System_ProgLog")
            ' The module is stored as its member name, passed through `NZLeft` with a limit of 25.
            ' `LöscheAlteLogs` applies the same limit, so the stored and compared texts agree.
            qryI.AddFeldWithValue("Modul", UtilString.NZLeft(Modul.ToString, 25))
            qryI.AddFeldWithValue("Beschreibung", UtilString.NZLeft(Beschreibung, 1000))
            qryI.AddFeldWithValue("Wichtigkeit", Wichtigkeit)
            qryI.AddFeldWithValue("Datum", Date.Now)
            qryI.AddFeldWithValue("Benutzer", ZugriffRecht.GetCurrentUserID)
            qryI.FehlermeldungIgnorieren = True
            qryI.Execute()
        Catch ex As SqlException
            If ex.Message IsNot Nothing AndAlso ex.Message.Contains("ID") Then
                Debug.Print("ProgLogAnlegen ID Spalte Fehler wegen Reorg abgefangen!: " + ex.Message)
            Else
                Throw ex
            End If

        Finally
            If conn IsNot Nothing Then
                conn.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' These `IProgLog` implementations forward to the shared overloads, so they never use their
    ''' own connection.
    ''' </summary>
    Public Sub Anlegen_Interface(ByVal Modul As BaseProgLogEvrovanModul, ByVal Beschreibung As String) Implements IProgLog.Anlegen
        Anlegen(Modul, Beschreibung, Wichtigkeit.nicht_zugewiesen)
    End Sub

    Public Sub Anlegen_Interface(ByVal Modul As BaseProgLogEvrovanModul, ByVal Beschreibung As String, ByVal Wichtigkeit As BaseProgLogWichtigkeit) Implements IProgLog.Anlegen
        Anlegen(Modul, Beschreibung, Wichtigkeit)
    End Sub

    ''' <summary>
    ''' The values are not in name order (`Bestellwesen` = 27). Since rows store the member name,
    ''' renaming a member hides existing rows from the module filters and turns them into
    ''' `Allgemein` when read back.
    ''' </summary>
    Public Enum EvrovanModul
        Allgemein = 0
        Adressen = 1
        Artikel = 2
        Auftrag = 3
        Bestellwesen = 27
        Debitorenverwaltung = 4
        Fibu_Export = 5
        FiBuKonten = 6
        Kassenbuch = 7
        Kleinteile = 8
        Kreditorenverwaltung = 9
        Kundendienst = 10
        Navi = 11
        PIZ = 12
        Registry = 13
        Terminplaner = 14
        ZeitErf = 15
        Statistik = 16
        Briefprogramm = 17
        Tools = 18
        Mareon = 19
        Druckengine = 20
        ABA_Online = 21
        Quatero_Cloud = 22
        Kasse = 23
        ZUGFeRD = 24
        ZUGFeRD_Abrufdienst = 25
        Werkzeugverwaltung = 26
        MobZeitErf = 28
        StammdatenAbgleich_Dienst = 29
        evrovanManuellerAufruf = 30
    End Enum

    Public Enum Wichtigkeit
        nicht_zugewiesen = 0
        unkritisch = 1
        kritisch = 2
        sehr_kritisch = 3
    End Enum


    ''' <summary>
    ''' Returns at most `Anzahl` rows for the module, newest first.
    ''' </summary>
    Public Shared Function GetLogEntries(ByVal Modul As EvrovanModul, ByVal Anzahl As Integer) As DataTable
        Dim tbl As DataTable
        tbl = DbConnect.SqlConnector.GetData("SELECT TOP " & Anzahl & " * FROM System_ProgLog WHERE Modul = '" & _
                                 Modul.ToString & "' ORDER BY DATUM DESC")
        Return tbl
    End Function

    ''' <summary>
    ''' Einträge vom Errorlog
    ''' </summary>
    ''' <param name="Modul"></param>
    ''' <param name="AnzahlTage"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetLogEntryObjects(ByVal Modul As EvrovanModul, ByVal AnzahlTage As Integer) As List(Of ProgLogEntry)
        ' The LEFT JOIN adds a user name only when the resource is flagged as a program user;
        ' other rows keep a null name, which `NZ` turns into an empty string. With `AnzahlTage` =
        ' 7 the cutoff is `DATEADD(day, -7, GETDATE())`, which counts from the current time of
        ' day.
        Dim tbl As DataTable
        tbl = DbConnect.SqlConnector.GetData("SELECT " & _
                                   " System_ProgLog.ID, System_ProgLog.Modul, System_ProgLog.Datum, System_ProgLog.Benutzer, pm_Ressourcen.Bezeichnung AS BenutzerBezeichnung, " & _
                                   " System_ProgLog.Beschreibung, System_ProgLog.Wichtigkeit" & _
                                   " FROM System_ProgLog " & _
                                   " LEFT JOIN pm_Ressourcen ON System_ProgLog.Benutzer = pm_Ressourcen.RessourceID AND pm_Ressourcen.IstProgBenutzer = 1 " & _
                                   " WHERE Modul = '" & Modul.ToString & "'" & _
                                   "    AND Datum >= DATEADD(day, " & (AnzahlTage * -1) & ", GETDATE()) " & _
                                   " ORDER BY DATUM DESC")

        Dim ret As New List(Of ProgLogEntry)()
        ' A Nothing table yields an empty list rather than Nothing.
        If (tbl IsNot Nothing) Then
            For Each row As DataRow In tbl.Rows
                Dim entry As New ProgLogEntry
                entry.ID = UtilInt.NZ(row("ID"))
                entry.ModulBezeichnung = UtilString.NZ(row("Modul"))
                entry.Beschreibung = UtilString.NZ(row("Beschreibung"))
                entry.Datum = UtilDate.NZ(row("Datum"))
                entry.Benutzer = CStr(UtilInt.NZ(row("Benutzer")))
                entry.BenutzerBezeichnunng = UtilString.NZ(row("BenutzerBezeichnung"))
                ' The importance is read back as an integer and cast to the local enum.
                entry.Wichtigkeit = CType(UtilInt.NZ(row("Wichtigkeit")), Wichtigkeit)
                ret.Add(entry)
            Next
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Runs at most once per seven days: when the stored date is older than today minus 7 days,
    ''' rows older than one year are deleted and today is stored. A missing setting defaults to
    ''' today, which does not trigger a delete.
    ''' </summary>
    Private Shared Sub Clean()
        Dim s As String = VorgabeStr.GetVorgabewert("LastLogClean", CStr(Date.Today))
        Dim d As Date = UtilDate.NZ(s, Date.Today)
        Dim da7 As DateTime = DateAdd(DateInterval.Day, -7, Date.Today)

        If da7 > d Then
            Dim cmd As New SqlCommand()
            cmd.Connection = DbConnect.SqlConnector.GetSqlCon()
            cmd.CommandText = "DELETE FROM System_ProgLog WHERE Datum < DATEADD(year,-1,GETDATE())"
            cmd.ExecuteNonQuery()
            VorgabeStr.SaveVorgabewert("LastLogClean", CStr(Date.Today))
        End If
    End Sub

    ''' <summary>
    ''' Example: `ÄlterAlsTage` = 30 becomes -30, which deletes that module's rows older than 30
    ''' days from now.
    ''' </summary>
    Public Shared Sub LöscheAlteLogs(ByVal Modul As EvrovanModul, ByVal ÄlterAlsTage As Integer)
        Dim cmd As New SqlCommand()
        cmd.Connection = DbConnect.SqlConnector.GetSqlCon()
        cmd.CommandText = "DELETE FROM System_ProgLog WHERE Modul=@Modul " & _
                          "AND Datum < DATEADD(day, @AelterAlsTage, GETDATE())"
        cmd.Parameters.AddWithValue("@Modul", UtilString.NZLeft(Modul.ToString, 25))
        cmd.Parameters.AddWithValue("@AelterAlsTage", ÄlterAlsTage * -1)

        cmd.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Writes the start marker immediately; the matching end marker comes from `Dispose`.
    ''' </summary>
    Public Sub New(ByVal Modul As EvrovanModul, ByVal BereichBez As String)
        strBereichBez = BereichBez
        intModul = Modul
        Anlegen(intModul, ">>" & BereichBez)
    End Sub

    Public Sub LogEintrag(ByVal L As String)
        If L.Length > 1000 Then
            ' Example with 2500 characters: 2500 \ 1000 = 2, so n runs 0..2 and the pieces start
            ' at positions 1, 1001 and 2001.
            Dim ganzzahl As Integer = L.Length \ 1000
            For n As Integer = 0 To ganzzahl
                Dim Teil As String = Mid(L, n * 1000 + 1, 1000)
                Anlegen(intModul, Teil)
            Next
        Else
            Anlegen(intModul, L)
        End If

    End Sub

    Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe

    '' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag ensures the end marker is written only once, however often `Dispose` is called.
        If Not Me.disposedValue Then
            If disposing Then
                Anlegen(intModul, strBereichBez & ">>")
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable-Unterstützung "
    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(ByVal disposing As Boolean) Bereinigungscode ein.
        Dispose(True)
    End Sub
#End Region


End Class
