' Loads and stores single hour entries in the table KT_ABA_Online_Stunden, where a row is keyed by
' KopfNummer, LfdNr_Termin and LfdNr. The query methods each build a filter from the current
' VorgangNummer and LfdNr_Termin and hand the result to DatenLesen, which copies the first row
' into the properties. DatenSchreiben checks the properties, decides between insert and update,
' and lets DatenBesetzen fill the columns. Set VorgangNummer and LfdNr_Termin before any query or
' write, because every filter uses them. Pause handling adds the duration of each pause-type row
' to the work row whose time span encloses it.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Regie_Utilities
Imports Quatero.WebService.TelbeNia

Public Class Stunden
    ''' <summary>
    ''' With Automatik, DatenSchreiben looks for an existing row with the full key and picks Anlegen
    ''' or Update from that.
    ''' </summary>
    Public Enum Schreibart
        Automatik
        Anlegen
        Update
    End Enum
    Private m_Bemerkung, m_LfdNr_Termin, m_Kostenstelle As String
    Private m_GesamtZeit_Auftrag As Double
    Public Property VorgangNummer As String
    Public Property LfdNr As Integer

    Public Property Von As Date
    Public Property Bis As Date
    Public Property Monteur As Integer
    Public Property Dauer As Double
    Public Property Pause As Double

    Public Property Kostenstelle As String
        Get
            Return m_Kostenstelle
        End Get
        Set(value As String)
            ' The value goes through UtilString.NZLeft with a limit of 50 before it is stored, so
            ' a read returns the normalized value and not the raw input.
            m_Kostenstelle = UtilString.NZLeft(value, 50)
        End Set
    End Property
    Public Property Bemerkung As String
        Get
            Return m_Bemerkung
        End Get
        Set(value As String)
            m_Bemerkung = UtilString.NZLeft(value, 50)
        End Set
    End Property

    Public Property LfdNr_Termin As String
        Get
            Return m_LfdNr_Termin
        End Get
        Set(value As String)
            ' Normalized with a length of 2, which matches the two-character default "01" set in
            ' New.
            m_LfdNr_Termin = UtilString.NZLeft(value, "", 2)
        End Set
    End Property

    Public Property Verrechnet As Boolean
    Public Property Typ As WarenkorbXML.ArbeitszeitTyp
    ReadOnly Property GesamtZeitAuftrag As Double
        Get
            ' Sums Dauer over all rows of the same Vorgang and Termin on each read, so it reflects
            ' the table rather than this object, and it falls back to 0 when DSum yields nothing.
            Return UtilDouble.NZ(RegieAuftrag.SqlConnector.DSum("Dauer", "KT_ABA_Online_Stunden", "KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "'"), 0)
        End Get
    End Property
    Private Shared Function SqlString(ByVal Wert As String) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal; O'Neil
        ' becomes O''Neil.
        Return Replace(Wert, "'", "''")
    End Function
    Public Function First()
        Dim dt As DataTable
        ' Because of ORDER BY LfdNr and DatenLesen taking row 0, this loads the entry with the
        ' lowest LfdNr.
        dt = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KT_ABA_Online_Stunden WHERE KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "' ORDER BY LfdNr")
        Return DatenLesen(dt)
    End Function
    Public Function Akt()
        Dim dt As DataTable
        ' Reloads the entry with the current LfdNr and returns False when it no longer exists.
        dt = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KT_ABA_Online_Stunden WHERE KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "' AND LfdNr=" & LfdNr)
        Return DatenLesen(dt)
    End Function
    Public Function Random()
        Dim dt As DataTable
        dt = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KT_ABA_Online_Stunden WHERE KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "' ORDER BY LfdNr")
        Return DatenLesen(dt)
    End Function
    Public Function NextStunden()
        Dim dt As DataTable
        ' Loads the next higher LfdNr, so repeated calls walk the entries in order. With rows 1, 3
        ' and 5 and LfdNr = 1, the first call loads 3 and the second loads 5.
        dt = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KT_ABA_Online_Stunden WHERE KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "' AND LfdNr>" & LfdNr & " ORDER BY LfdNr")
        Return DatenLesen(dt)
    End Function
    Public Sub StundenLöschen()
        ' Deletion is delegated to Daten, keyed only by Vorgang and Termin and not by LfdNr.
        Dim DB As New Daten
        DB.VorgangsNummer = VorgangNummer
        DB.LfdNr = LfdNr_Termin
        DB.StundenLöschen(False)
    End Sub
    Public Function DatenLesen(dt As DataTable) As Boolean
        Try
            ' Init runs first, so an empty result leaves the data fields reset. The key fields
            ' VorgangNummer, LfdNr and LfdNr_Termin stay as they were for the next query.
            Me.Init()
            If dt.Rows.Count > 0 Then
                VorgangNummer = UtilString.NZ(dt.Rows(0)("KopfNummer"))
                Typ = UtilInt.NZ(dt.Rows(0)("Typ"))
                LfdNr = UtilInt.NZ(dt.Rows(0)("LfdNr"))
                LfdNr_Termin = UtilString.NZ(dt.Rows(0)("LfdNr_Termin"))
                Von = UtilDate.NZ(dt.Rows(0)("Von"))
                Bis = UtilDate.NZ(dt.Rows(0)("Bis"))
                Monteur = UtilInt.NZ(dt.Rows(0)("Monteur"))
                Dauer = UtilDouble.NZ(dt.Rows(0)("Dauer"))
                Pause = UtilDouble.NZ(dt.Rows(0)("Pause"))
                Kostenstelle = UtilString.NZ(dt.Rows(0)("Kostenstelle"))
                Bemerkung = UtilString.NZ(dt.Rows(0)("Bemerkung"))
                Verrechnet = UtilBool.NZ(dt.Rows(0)("Verrechnet"))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any error is shown to the user and turned into False, so callers cannot tell it
            ' apart from "no row".
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function
    Private Sub Init()
        ' Assigning Nothing sets the Date fields to Date.MinValue, the numbers to 0 and Boolean to
        ' False.
        Typ = WarenkorbXML.ArbeitszeitTyp.Arbeit
        Von = Nothing
        Bis = Nothing
        Monteur = Nothing
        Dauer = Nothing
        Pause = Nothing
        Kostenstelle = ""
        Bemerkung = ""
        Verrechnet = Nothing
    End Sub
    Private Sub DatenBesetzen(ByRef Sql)
        Sql.AddFeldWithValue("KopfNummer", VorgangNummer)

        ' When LfdNr is empty, it takes the highest LfdNr of the same Vorgang and Termin plus one;
        ' existing 1, 2 and 4 give 5, and no rows give 1. The object keeps the new number for
        ' later calls. Sql is late bound and receives both insert and update builders.
        If UtilInt.NumLeer(LfdNr) Then LfdNr = UtilInt.NZ(RegieAuftrag.SqlConnector.DMax("LfdNr", "KT_ABA_Online_Stunden", "KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin) & "'"), 0) + 1
        Sql.AddFeldWithValue("LfdNr", LfdNr)
        Sql.AddFeldWithValue("LfdNr_Termin", LfdNr_Termin)

        Sql.AddFeldWithValue("Typ", UtilInt.NZ(Typ))
        ' Only years after 2000 are written as they are; otherwise the 01.01.1900 placeholder is
        ' stored. A date in the year 2000 passes the check in DatenSchreiben but is stored here as
        ' 01.01.1900.
        If UtilDate.NZ(Von).Year > 2000 Then Sql.AddFeldWithValue("Von", UtilDate.NZ(Von)) Else Sql.AddFeldWithValue("Von", CDate("01.01.1900"))
        If UtilDate.NZ(Bis).Year > 2000 Then Sql.AddFeldWithValue("Bis", UtilDate.NZ(Bis)) Else Sql.AddFeldWithValue("Von", CDate("01.01.1900"))
        Sql.AddFeldWithValue("Monteur", UtilInt.NZ(Monteur))
        Sql.AddFeldWithValue("Dauer", UtilDouble.NZ(Dauer))
        Sql.AddFeldWithValue("Pause", UtilDouble.NZ(Pause))
        Sql.AddFeldWithValue("Kostenstelle", UtilString.NZ(Kostenstelle))
        Sql.AddFeldWithValue("Bemerkung", UtilString.NZ(Bemerkung))
        Sql.AddFeldWithValue("Verrechnet", UtilBool.NZ(Verrechnet))
    End Sub
    Public Function DatenSchreiben(ByVal Art As Schreibart) As Boolean
        Dim Sql As SqlShortInsert
        Dim SqlUpdate As SqlShortUpdate

        ' Starts as True; each failed check or exception below returns False.
        DatenSchreiben = True
        Try
            ' The checks run in this order: key, times, Monteur. Each one shows a message and logs
            ' the failure as very critical before it aborts.
            If UtilString.IsStringLeer(VorgangNummer) OrElse UtilString.IsStringLeer(LfdNr_Termin) Then
                EvrovanMsgBox.Show("Vorgang / TerminNr wurde nicht angeben", EvrovanMsgBoxStyle.PictureExclamation)
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Stundenschreiben: Es wurde keine gültige VorgangNummer oder Terminnummer übergeben", ProgLog.Wichtigkeit.sehr_kritisch)
                Return False
            End If
            If UtilDate.NZ(Von).Year < 2000 Or UtilDate.NZ(Bis).Year < 2000 Then
                EvrovanMsgBox.Show("Es wurde keine gültige Zeit übergeben - Schreiben der Stunden nicht möglich Vorgang: " & VorgangNummer, EvrovanMsgBoxStyle.PictureExclamation)
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Stundenschreiben: Es wurde keine gültige Zeit übergeben" & VorgangNummer, ProgLog.Wichtigkeit.sehr_kritisch)
                Return False
            End If

            If UtilInt.NumLeer(Monteur) Then
                EvrovanMsgBox.Show("Es wurde keine gültige Monteurnummer übergeben - Schreiben der Stunden nicht möglich Vorgang: " & VorgangNummer, EvrovanMsgBoxStyle.PictureExclamation)
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Stundenschreiben: Es wurde keine gültige Monteurnummer übergeben" & VorgangNummer, ProgLog.Wichtigkeit.sehr_kritisch)
                Return False
            End If
            If Art = Schreibart.Automatik Then
                ' Insert is chosen when LfdNr is empty or no row matches the full key; update is
                ' chosen otherwise.
                If UtilInt.NumLeer(LfdNr) OrElse UtilString.IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("KopfNummer", "KT_ABA_Online_Stunden", "KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr=" & LfdNr.ToString & " AND LfdNr_Termin='" & SqlString(LfdNr_Termin.ToString) & "'")) Then
                    Art = Schreibart.Anlegen
                Else
                    Art = Schreibart.Update
                End If
            End If
            If Art = Schreibart.Update Then
                SqlUpdate = New SqlShortUpdate("KT_ABA_Online_Stunden", "KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr=" & LfdNr.ToString & " AND LfdNr_Termin='" & SqlString(LfdNr_Termin.ToString) & "'")
                DatenBesetzen(SqlUpdate)
                SqlUpdate.Execute()
            ElseIf Art = Schreibart.Anlegen Then
                Sql = New SqlShortInsert("KT_ABA_Online_Stunden")
                DatenBesetzen(Sql)
                Sql.Execute()
            End If

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function
    Private Sub PauseInArbeitsSatzSchreiben(Minuten As Double, Vorgang As String, LfdNr_Termin As String, VonDatum As Date, BisDatum As Date, Monteur As Integer)
        VorgangNummer = Vorgang
        ' Finds the same Monteur's work row in this Vorgang and Termin whose span strictly
        ' encloses the pause: a row from 08:00 to 12:00 matches a pause from 10:00 to 10:30. The
        ' LfdNr_Termin parameter hides the property, and Akt still filters on the property.
        LfdNr = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Lfdnr", "KT_ABA_Online_Stunden", "Monteur=" & UtilInt.NZ(Monteur) & " AND KopfNummer='" & SqlString(Vorgang) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin.ToString) & "' AND Von <'" & UtilDate.DateToSQLFormat(VonDatum) & "' AND Bis >'" & UtilDate.DateToSQLFormat(BisDatum) & "'"))
        ' If no enclosing row exists, LfdNr becomes 0, Akt normally finds nothing, and nothing is
        ' written.
        If Akt() Then
            ' The pause row's Dauer is added on top of any pause already stored on the work row.
            Pause = Pause + Minuten
            Me.DatenSchreiben(Schreibart.Update)
        End If
    End Sub
    Public Sub PausenFürAktuellenVorgangSuchenUndSchreiben()
        'Pausen zwischen von und bis einer Stundenzeile eintragen
        Dim dt As DataTable

        ' Each loop pass loads a different work row into this same object, so afterwards the
        ' properties hold the last updated row and not the one the caller set.
        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM KT_ABA_Online_Stunden WHERE Typ=" & WarenkorbXML.ArbeitszeitTyp.Pause & " AND KopfNummer='" & SqlString(VorgangNummer) & "' AND LfdNr_Termin='" & SqlString(LfdNr_Termin.ToString) & "'")
        For Each row As DataRow In dt.Rows
            ' The direct CDbl, CStr, CDate and CInt conversions need non-null columns, and this
            ' method does not catch errors.
            PauseInArbeitsSatzSchreiben(CDbl(row("Dauer")), VorgangNummer, CStr(row("LfdNr_Termin")), CDate(row("Von")), CDate(row("Bis")), CInt(row("Monteur")))
        Next
    End Sub


    Public Sub New()
        ' Defaults for a new entry: Termin "01", type Arbeit, zero times, and LfdNr left at 0 so
        ' that DatenBesetzen can number it.
        Kostenstelle = ""
        Pause = 0
        Dauer = 0
        Verrechnet = False
        LfdNr_Termin = "01"
        Typ = WarenkorbXML.ArbeitszeitTyp.Arbeit
    End Sub
End Class
