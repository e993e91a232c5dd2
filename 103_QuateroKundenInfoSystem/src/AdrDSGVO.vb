' Shows and exports the stored data of one customer address, and reports and deletes that
' customer's data, or the data of all customers in batch mode, older than a chosen cut-off date.
' The overview side collects labelled lines into section lists: address and contacts, cash
' receipts, Regie orders, purchase orders and project documents. Each section is appended to
' DsgvoColl in display order, which is later written as a CSV file. The deletion side keeps its
' own customer and cut-off date in the loeschen_ fields. It shows a summary from a stored
' procedure, then runs a deletion procedure after confirmations, an optional backup and logging.
' Because every section builder appends rather than replaces, ClearColls must run before a new
' customer is loaded.
Imports System.Windows.Forms
Imports System.IO
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.App
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Controls


''' <summary>
''' Form with two independent customer selections: the loeschen_ pair drives the summary and
''' deletion, and the DatenInfo_ pair names the exported file.
''' </summary>
Public Class AdrDSGVO

    ''' <summary>
    ''' Provides only the amount formatting for the Regie section lines.
    ''' </summary>
    Dim KISProv As New KISBaumProvider
    ''' <summary>
    ''' Replaced by a new statistics object on every GetAuftragsDaten call and then walked kind by
    ''' kind through its cursor methods.
    ''' </summary>
    Private _CurrentAuftragsDaten As Quatero.Projektauftrag.Datenzugriff.clsAuftragStatistikDaten
    ''' <summary>
    ''' Caches for the three purchase order kinds. GetBestellDaten loads a list only while its field
    ''' is Nothing, and ClearColls sets all three back to Nothing so the next address gets fresh
    ''' lists.
    ''' </summary>
    Public _CurrentBestellungenLieferanten As List(Of KISBestellung)
    Public _CurrentBestellungenProjekt As List(Of KISBestellung)
    Public _CurrentBestellungenRegie As List(Of KISBestellung)

    ''' <summary>
    ''' Customer for the deletion side; 0 means none selected. The validations accept 0 only when
    ''' batch mode is on, and switching batch mode on sets both fields to 0.
    ''' </summary>
    Private loeschen_Nummer As Integer = 0
    Private loeschen_Gruppe As Integer = 0

    ''' <summary>
    ''' Customer for the data overview; its number becomes the prefix of the exported CSV file name.
    ''' </summary>
    Private DatenInfo_Nummer As Integer = 0
    Private DatenInfo_Gruppe As Integer = 0

    ''' <summary>
    ''' Cut-off date set only by DatumSetzen. Until then it holds the default Date value, which lies
    ''' below the 1990 bound checked before any procedure call.
    ''' </summary>
    Dim loeschen_VonDatum As Date

    ''' <summary>
    ''' Full export content: the address lines first, then the section lines from VorgängeAnzeigen.
    ''' Semicolons inside the lines become the CSV column separators.
    ''' </summary>
    Public DsgvoColl As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Per-section buffers; each builder clears or appends its own list, and the lines are then
    ''' copied into DsgvoColl.
    ''' </summary>
    Public DsgvoCollAdresse As List(Of String) = New List(Of String)
    Public DsgvoCollRegie As List(Of String) = New List(Of String)
    Public DsgvoCollProjekt As List(Of String) = New List(Of String)
    Public DsgvoCollBestellung As List(Of String) = New List(Of String)
    Public DsgvoCollKasse As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Builds the address section as "Label:; value" lines, appends the contact rows, then copies
    ''' every line to DsgvoColl. Both customer text boxes get a copy with the semicolons turned into
    ''' spaces.
    ''' </summary>
    Private Sub adrAnzeige(ByVal adrs As Adresse, ByVal tbx As EvrovanTextBox)
        ' Only the section list is cleared here; DsgvoColl keeps growing, so callers clear it
        ' first through ClearColls.
        DsgvoCollAdresse.Clear()
        DsgvoCollAdresse.Add("====================================================")
        DsgvoCollAdresse.Add("Grunddaten:")
        DsgvoCollAdresse.Add(" ")
        ' Example: number 4711 gives "Adressnummer:; 4711", which shows as "Adressnummer:  4711"
        ' in the text box and as two columns in the CSV file.
        DsgvoCollAdresse.Add("Adressnummer:; " & adrs.Nummer)
        DsgvoCollAdresse.Add("Anrede:; " & adrs.Anrede)
        DsgvoCollAdresse.Add("Suchname:; " & adrs.SuchName)
        DsgvoCollAdresse.Add("Name1:; " & adrs.Name1)
        DsgvoCollAdresse.Add("Name2:; " & adrs.Name2)
        DsgvoCollAdresse.Add("Name3:; " & adrs.Name3)
        DsgvoCollAdresse.Add("Zu Händen:; " & adrs.zuHänden)
        DsgvoCollAdresse.Add("Straße:; " & adrs.Strasse)
        DsgvoCollAdresse.Add("PLZ / Ort:; " & adrs.PLZ & " " & adrs.Ort)
        DsgvoCollAdresse.Add("Telefon:; " & adrs.Telefon)
        DsgvoCollAdresse.Add("Fax:; " & adrs.Fax)
        DsgvoCollAdresse.Add("Mobil:; " & adrs.Handy)
        DsgvoCollAdresse.Add("E-Mail:; " & adrs.eMail)
        DsgvoCollAdresse.Add("Website:;" & adrs.Website)
        DsgvoCollAdresse.Add("====================================================")
        DsgvoCollAdresse.Add("Bankverbindung:")
        DsgvoCollAdresse.Add(" ")
        DsgvoCollAdresse.Add("Bankname:; " & adrs.Bankname)
        DsgvoCollAdresse.Add("BLZ:; " & adrs.BLZ)
        DsgvoCollAdresse.Add("KontoNr:; " & adrs.BankKontoNummer)
        DsgvoCollAdresse.Add("IBAN:; " & adrs.IBAN)
        DsgvoCollAdresse.Add("BIC:; " & adrs.BIC)
        DsgvoCollAdresse.Add("Inhaber:; " & adrs.KontoInhaber)
        DsgvoCollAdresse.Add("====================================================")
        DsgvoCollAdresse.Add("SEPA-Daten:")
        DsgvoCollAdresse.Add(" ")
        DsgvoCollAdresse.Add("MandatsNr:;" & adrs.Mandatsnummer)
        DsgvoCollAdresse.Add("Mandatsdatum:;" & adrs.MandatsDatum)
        DsgvoCollAdresse.Add("Lastschrift-Sequenz:;" & adrs.Lastschriftsequenz)
        DsgvoCollAdresse.Add("====================================================")
        DsgvoCollAdresse.Add("Steuerdaten:")
        DsgvoCollAdresse.Add(" ")
        DsgvoCollAdresse.Add("USt-IdNr.:; " & adrs.UStIdNr)
        DsgvoCollAdresse.Add("SteuerNr:; " & adrs.Steuernummer)


        ' GetAdressKontakte is declared without a return type, so its result is cast back to the
        ' DataTable it builds.
        Dim dts As DataTable = CType(GetAdressKontakte(adrs.Nummer), DataTable)
        DsgvoCollAdresse.Add("====================================================")
        DsgvoCollAdresse.Add("Kontaktdaten:")
        DsgvoCollAdresse.Add(" ")


        ' The column header line is written only when at least one contact exists; otherwise the
        ' section ends directly after its title.
        If dts.Rows.Count > 0 Then
            DsgvoCollAdresse.Add("Kontakte_Typ; Kontakte_Bezeichnung; Kontakte_Wert")
            For Each row As DataRow In dts.Rows
                ' The column names here must match the aliases in the GetAdressKontakte query,
                ' dots included.
                Dim str As String = row("Kontakt.Kontakte_Typ") & "; " & row("Kontakt.Kontakte_Bezeichnung") & "; " & row("Kontakt.Kontakte_Wert")

                DsgvoCollAdresse.Add(str)
            Next
        End If
        DsgvoCollAdresse.Add("====================================================")

        Dim tbxstr As String = ""

        ' Each line goes to the display string with spaces for semicolons, and is added unchanged
        ' to DsgvoColl for the file.
        For Each zeile As String In DsgvoCollAdresse
            tbxstr += zeile.Replace(";", " ") & vbCrLf
            DsgvoColl.Add(zeile)
        Next

        tbxKundeDaten.Text = tbxstr
        tbxKundeDaten_Infos.Text = tbxstr

    End Sub

    ''' <summary>
    ''' Reads the contact rows of one address with a parameterised query, ordered by their line
    ''' number. It aliases the columns to the "Kontakt.*" names that adrAnzeige reads.
    ''' </summary>
    Private Function GetAdressKontakte(ByVal AdrNummer As Integer)

        Dim cmd As New System.Data.SqlClient.SqlCommand
        Dim sqlCon As New SqlConnector

        cmd.Connection = sqlCon.GetSqlCon
        ' Allows the query up to 60 seconds, above the SqlCommand default of 30.
        cmd.CommandTimeout = 60

        cmd.CommandText = " SELECT AdrKontakt.Typ As [Kontakt.Kontakte_TypID], dbo.AdrGetKontaktTypBezeichnung(AdrKontakt.Typ) As [Kontakt.Kontakte_Typ], " &
                "  AdrKontakt.Bezeichnung As [Kontakt.Kontakte_Bezeichnung], AdrKontakt.Telefon As [Kontakt.Kontakte_Wert], 0 As [Kontakt.Kontakte_LetzteZeile] FROM Telefon As AdrKontakt " &
                " WHERE AdrKontakt.AdrNummer=@Nummer " &
                " ORDER BY AdrKontakt.ZeilenNr "
        cmd.Parameters.AddWithValue("@Nummer", AdrNummer)

        Dim dt As DataTable = sqlCon.GetData(cmd)

        Return dt

    End Function

#Region "Löschen"

    ''' <summary>
    ''' Each period radio button handles both Enter and CheckedChanged, so one click can recompute
    ''' the cut-off date and query the summary more than once.
    ''' </summary>
    Private Sub rdbOhneUmsatz_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOhneUmsatz_1.Enter, rdbOhneUmsatz_1.CheckedChanged
        DatumSetzen(1)
    End Sub

    Private Sub rdbOhneUmsatz_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOhneUmsatz_2.Enter, rdbOhneUmsatz_2.CheckedChanged
        DatumSetzen(2)
    End Sub

    Private Sub rdbOhneUmsatz_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOhneUmsatz_3.Enter, rdbOhneUmsatz_3.CheckedChanged
        DatumSetzen(3)
    End Sub

    ''' <summary>
    ''' This option passes 11 years, the same value the batch switch passes when it selects this
    ''' button.
    ''' </summary>
    Private Sub rdbOhneUmsatz_10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOhneUmsatz_10.Enter, rdbOhneUmsatz_10.CheckedChanged
        DatumSetzen(11)
    End Sub

    ''' <summary>
    ''' Sets the cut-off date to now minus the given number of years (Jahre = 3 gives the same day
    ''' and time three years back), then refreshes the summary box.
    ''' </summary>
    Private Sub DatumSetzen(ByVal Jahre As Integer)
        loeschen_VonDatum = DateAdd(DateInterval.Year, Jahre * -1, Now)
        ' Every period change therefore hits the database, or shows the missing-customer message
        ' when no customer is set and batch mode is off.
        DatenInfoKummuliert(tbxDatenInfo_Loeschen)
    End Sub

    ''' <summary>
    ''' Fills the address section first, then the deletion summary for the same customer.
    ''' </summary>
    Private Sub Infos_Loeschen_Anzeigen(ByVal adrs As Adresse)
        adrAnzeige(adrs, tbxKundeDaten)
        DatenInfoKummuliert(tbxDatenInfo_Loeschen)
    End Sub

    ''' <summary>
    ''' Clears the deletion customer before searching, so a cancelled search leaves no customer
    ''' selected instead of the previous one.
    ''' </summary>
    Private Sub btnKundeSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKundeSuchen.Click
        loeschen_Nummer = 0
        loeschen_Gruppe = 0
        Me.Cursor = Cursors.WaitCursor
        Dim adrs As Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        Me.Cursor = Cursors.Default

        If Not adrs Is Nothing Then

            ' Both display methods below append to DsgvoColl, so all lists and order caches are
            ' reset before the new address is loaded.
            ClearColls()
            loeschen_Nummer = adrs.Nummer
            loeschen_Gruppe = CInt(adrs.Gruppe)

            ' The address lines must be added before the operation sections so that DsgvoColl, and
            ' with it the CSV file, starts with the address.
            Infos_Loeschen_Anzeigen(adrs)
            Infos_Daten_Anzeigen(adrs)

        End If

    End Sub

    Private Sub DatenInfoKummuliert(ByVal tbx As EvrovanTextBox)

        Try

            ' In batch mode a zero customer passes this check and 0 is sent as number and group.
            If (loeschen_Nummer = 0 Or loeschen_Gruppe = 0) And Not chkStapelAktiv.Checked Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If
            If Not IsDate(loeschen_VonDatum) Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If

            ' An unset cut-off date holds the default Date value and falls below this bound, so
            ' nothing runs until a period has been chosen.
            If loeschen_VonDatum < CType("01.01.1990", Date) Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If

            Dim SqlCmd As SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "DSGVO_DatenInfo_Kumuliert"

            SqlCmd.Parameters.AddWithValue("@Nummer", loeschen_Nummer)
            SqlCmd.Parameters.AddWithValue("@Gruppe", loeschen_Gruppe)
            SqlCmd.Parameters.AddWithValue("@VonDatum", loeschen_VonDatum)
            ' Declared as InputOutput with an empty start value, so the procedure gets a defined
            ' input and can return up to 5000 characters.
            SqlCmd.Parameters.Add("@Result", SqlDbType.VarChar, 5000)
            SqlCmd.Parameters("@Result").Value = ""
            SqlCmd.Parameters("@Result").Direction = ParameterDirection.InputOutput

            SqlCmd.ExecuteNonQuery()

            tbx.Text = NZ(SqlCmd.Parameters("@Result").Value)

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the sqlUtil_Backup procedure with a 600-second timeout and writes a normal or critical
    ''' log entry depending on the outcome. The first message box blocks until confirmed, so the
    ''' wait cursor appears only once the backup starts.
    ''' </summary>
    Public Sub Backup_Erstellen()
        Try
            MsgBox("Zusätzliche Datensicherung wird erzeugt - Bitte warten")

            Me.Cursor = Cursors.WaitCursor

            Dim SqlCmd As SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "sqlUtil_Backup"
            SqlCmd.CommandTimeout = 600
            SqlCmd.ExecuteNonQuery()

            Me.Cursor = Cursors.Default

            MsgBox("Datensicherung beendet")
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "Backup wurde erzeugt - Adressen Stapellöschen")

        Catch ex As Exception
            MsgBox(ex.ToString)
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "FEHLER - Backup wurde NICHT  erzeugt - Adressen Stapellöschen", ProgLog.Wichtigkeit.kritisch)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the rows of three tables and returns them as log text, such as "Adressen: 1200
    ''' Sätze". DatenLöschen logs it before and after a deletion, so the two entries can be
    ''' compared.
    ''' </summary>
    Private Function GetAnzahlSätze() As String
        Dim bld As String = ""
        Dim anz As Integer = 0
        anz = AdrConnect.SqlConnector.DCount("Nummer", "Adressen", "")
        bld += "Adressen: " & anz.ToString & " Sätze" & vbCrLf
        anz = AdrConnect.SqlConnector.DCount("Nummer", "KleinteilKopf", "")
        bld += "Faktura Vorgänge: " & anz.ToString & " Sätze" & vbCrLf
        anz = AdrConnect.SqlConnector.DCount("VorgangNr", "Artikel_KundenReservierung", "")
        bld += "Kundenbestellungen: " & anz.ToString & " Sätze" & vbCrLf

        Return bld
    End Function

    ''' <summary>
    ''' NurPrüfen = True is the check-only run: it skips the three confirmations, passes the flag to
    ''' DSGVO_DatenLoeschen and writes no protocol. In both modes the result text is shown, linked
    ''' orders are removed when the address no longer exists, and the form closes.
    ''' </summary>
    Private Sub DatenLöschen(ByVal NurPrüfen As Boolean, ByVal tbx As EvrovanTextBox)

        Try

            If (loeschen_Nummer = 0 Or loeschen_Gruppe = 0) And Not chkStapelAktiv.Checked Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If
            If Not IsDate(loeschen_VonDatum) Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If

            If loeschen_VonDatum < CType("01.01.1990", Date) Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If

            ' Three dialogs in a row: a No on the first or second leaves at once, while the answer
            ' to the third is kept in ok and decides below whether the procedure runs.
            Dim ok As Boolean = False
            If Not NurPrüfen Then
                ok = EvrovanMsgBox.Show("ACHTUNG - Sie haben sich für das Löschen von Daten entschieden. Dieser Vorgang kann nicht rückgängig gemacht werden.", _
                                     EvrovanMsgBoxStyle.ButtonYesNo, "JA -Daten LÖSCHEN", "NEIN - Abbrechen", "Daten löschen") = EvrovanMsgBoxResult.EvrovanYes
                If ok Then
                    ok = EvrovanMsgBox.Show("Bitte erstellen Sie vor diesem Vorgang eine aktuelle Datensicherung. Sollten Sie keine aktuelle Sicherung haben, jetzt abbrechen", _
                                         EvrovanMsgBoxStyle.ButtonYesNo, "JA - Sicherung vorhanden", "NEIN - Abbrechen", "Datensicherung") = EvrovanMsgBoxResult.EvrovanYes
                    If ok Then
                        ok = EvrovanMsgBox.Show("Soll dieser Kunde endgültig gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo, "JA - die Daten löschen", "NEIN - Abbrechen", "Datensicherung") = EvrovanMsgBoxResult.EvrovanYes
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If

                ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "Stapellöschen - Sicherheitsabfragen wurden bestätigt", ProgLog.Wichtigkeit.kritisch)
            Else
                ' The check-only run needs no confirmation.
                ok = True
            End If

            ' Taken before anything is deleted, so the log can show the counts as they were.
            Dim log As String = GetAnzahlSätze()

            If ok Then

                ' The backup question is also asked in check-only mode, but the backup and the
                ' pre-deletion log entry happen only for a real deletion.
                If EvrovanMsgBox.Show("Soll vor dem Löschen der Adresse " & loeschen_Nummer & " eine Sicherung erstellt werden?", EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                    If Not NurPrüfen Then
                        Backup_Erstellen()
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, log, ProgLog.Wichtigkeit.kritisch)
                    End If
                End If

                Dim SqlCmd As SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "DSGVO_DatenLoeschen"

                SqlCmd.Parameters.AddWithValue("@Nummer", loeschen_Nummer)
                SqlCmd.Parameters.AddWithValue("@Gruppe", loeschen_Gruppe)
                SqlCmd.Parameters.AddWithValue("@VonDatum", loeschen_VonDatum)
                SqlCmd.Parameters.AddWithValue("@NurPruefen", NurPrüfen)
                SqlCmd.Parameters.Add("@Result", SqlDbType.VarChar, 5000)
                SqlCmd.Parameters("@Result").Value = ""
                SqlCmd.Parameters("@Result").Direction = ParameterDirection.InputOutput

                SqlCmd.ExecuteNonQuery()

                ' The procedure's result text is shown to the user as it was returned.
                EvrovanMsgBox.Show(NZ(SqlCmd.Parameters("@Result").Value), EvrovanMsgBoxStyle.ButtonOKOnly)

                ' AdressePruefen is True when no row with this number remains in Adressen; only
                ' then are the orders linked to it deleted. This check runs in both modes.
                If AdressePruefen(loeschen_Nummer) Then
                    AuftragsdatenLoeschen(loeschen_Nummer)
                End If

                ' Only a real deletion is written to the protocol file and followed by a second
                ' count log for comparison.
                If Not NurPrüfen Then
                    LöschungDesKundenSchreiben(loeschen_Nummer, loeschen_Gruppe)
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, GetAnzahlSätze(), ProgLog.Wichtigkeit.kritisch)

                End If

                ' The form closes after every completed run, check-only included, so a further run
                ' needs the form to be opened again.
                Me.Close()

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the orders linked to the address with group 21, one row per order because of GROUP BY.
    ''' It announces how many there are, then runs AB_DEL_AuftragKomplett for each one.
    ''' </summary>
    Private Sub AuftragsdatenLoeschen(ByVal AdrNr As Integer)

        Dim sql As String = "SELECT Auftrag.AuftragNr 
                FROM Auftrag
                LEFT JOIN Auftrag_Adr ON  Auftrag.AuftragNr = Auftrag_Adr.AuftragNr 
                WHERE Auftrag_Adr.AdrNummer = '" & AdrNr & "'
                AND Auftrag_Adr.Gruppe = '21'
                GROUP BY Auftrag.AuftragNr"

        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(sql)
        If dt.Rows.Count > 0 Then
            ' AuftragsLöschen
            EvrovanMsgBox.Show("Es werden " & dt.Rows.Count & " Aufträge gelöscht.", EvrovanMsgBoxStyle.ButtonOKOnly)
            ' One procedure call per order. An exception stops the loop, leaves the orders already
            ' handled deleted, and reaches the handler in DatenLöschen.
            For Each dr As Object In dt.Rows
                Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "AB_DEL_AuftragKomplett"
                cmd.Parameters.AddWithValue("@AuftragNr", dr("AuftragNr"))
                cmd.ExecuteNonQuery()
            Next
        End If


    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns the Boolean as Object. True means no address
    ''' with this number exists.
    ''' </summary>
    Private Function AdressePruefen(ByVal AdrNr As Integer)

        Dim sql As String = "SELECT * 
                FROM Adressen
                WHERE Nummer = '" & AdrNr & "'"

        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(sql)
        If dt.Rows.Count = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

    ''' <summary>
    ''' Makes sure an address group whose name contains "DSGVO" exists, inserting one with the next
    ''' free number if not. The LIKE pattern also counts any longer name that contains the word as
    ''' already present.
    ''' </summary>
    Private Sub AdrGruppeAnlegen()

        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM AdrGruppe WHERE Gruppe LIKE '%DSGVO%'"
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)

        If dt.Rows.Count = 0 Then
            AdrConnect.SqlConnector.RunSql("INSERT INTO AdrGruppe(Nummer, Gruppe, NeueAdrNummer, Aktiv)
                               VALUES(" & GetMaxGruppenNummer() & ", 'DSGVO', 1, 0);")
        End If

    End Sub

    ''' <summary>
    ''' Returns one above the current highest group number; for example, a highest Nummer of 7 gives
    ''' 8.
    ''' </summary>
    Private Function GetMaxGruppenNummer() As Integer
        Return UtilInt.NZ(AdrConnect.SqlConnector.DMax("Nummer", "AdrGruppe", "")) + 1
    End Function

    ''' <summary>
    ''' Resets the form, preselects the default period and makes sure the group exists. When a
    ''' customer number was passed in, it loads that address into both sides.
    ''' </summary>
    Private Sub Init()

        ' Shows the database server's clock rather than the local one.
        tbxDatumSystem.Text = GetAktServerDate()

        chkStapelAktiv.Checked = False
        tbxKundeDaten.Text = ""
        tbxDatenInfo_Datei.Text = ""
        tbxDatenInfo_Loeschen.Text = ""

        ' Checking this option fires its CheckedChanged handler, which sets the cut-off date and
        ' loads the summary. The loeschen_ fields are already set by the constructor at this
        ' point.
        rdbOhneUmsatz_10.Checked = True

        chkStapelAktiv.Checked = False
        grpStapelLoeschen.Enabled = chkStapelAktiv.Checked

        AdrGruppeAnlegen()

        ' A new Adresse is filled by Nachlesen, then displayed. The lists are still empty on the
        ' first load, so no ClearColls call is needed here.
        If loeschen_Nummer > 0 Then
            Dim adrs As New Adresse(loeschen_Nummer, loeschen_Gruppe)
            adrs.Nachlesen()
            Infos_Loeschen_Anzeigen(adrs)
            Infos_Daten_Anzeigen(adrs)
        End If

    End Sub

    ''' <summary>
    ''' An empty customer number shows a message and closes. Otherwise the same number and group go
    ''' into both the deletion and the overview fields before Init runs.
    ''' </summary>
    Public Sub New(ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte)

        InitializeComponent()


        If UtilInt.NumLeer(AdrNummer) Then
            MsgBox("Es wurde kein Kunde ausgewählt")
            Me.Close()
        Else

            loeschen_Nummer = UtilInt.NZ(AdrNummer, 0)
            loeschen_Gruppe = UtilInt.NZ(AdrGruppe, 0)
            DatenInfo_Nummer = UtilInt.NZ(AdrNummer, 0)
            DatenInfo_Gruppe = UtilInt.NZ(AdrGruppe, 0)

            Init()
        End If

    End Sub

    ''' <summary>
    ''' Reads the server time with SYSDATETIME(). When no row comes back it returns a fixed fallback
    ''' date.
    ''' </summary>
    Private Function GetAktServerDate() As DateTime
        Dim dateTime As DateTime

        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "Select SYSDATETIME() As ServerZeit"
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dateTime = UtilDate.NZ(dt.Rows(0)!ServerZeit)
        Else
            dateTime = #1/2/1900#
        End If
        cmd = Nothing

        Return dateTime
    End Function

    ''' <summary>
    ''' Batch mode enables the batch group, disables the customer search, clears the deletion
    ''' customer and the address box, and forces the default period. Turning it off only re-enables
    ''' the search; the previous customer is not restored.
    ''' </summary>
    Private Sub chkStapelAktiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStapelAktiv.CheckedChanged

        grpStapelLoeschen.Enabled = chkStapelAktiv.Checked

        If chkStapelAktiv.Checked Then
            btnKundeSuchen.Enabled = False
            loeschen_Nummer = 0
            loeschen_Gruppe = 0
            rdbOhneUmsatz_10.Checked = True
            ' Called directly because the option may already be checked, in which case setting it
            ' again fires no CheckedChanged and the summary would not refresh.
            DatumSetzen(11)
            tbxKundeDaten.Text = ""
        Else
            btnKundeSuchen.Enabled = True
        End If

    End Sub

    Private Sub btnNurPruefung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNurPruefung.Click
        DatenLöschen(True, tbxDatenInfo_Loeschen)
    End Sub

    ''' <summary>
    ''' Writes a critical log entry on the outcome, then appends one line to the protocol file in
    ''' the data folder. In batch mode a single batch entry is logged. Otherwise one lookup tells
    ''' whether the address still exists, and if it does, a lookup limited to the DSGVO subgroup
    ''' picks between the two remaining messages.
    ''' </summary>
    Private Sub LöschungDesKundenSchreiben(ByVal Nummer As Integer, ByVal Gruppe As Integer)

        If chkStapelAktiv.Checked Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DSGVO - Stapellöschung durchgeführt", ProgLog.Wichtigkeit.kritisch)
        Else
            If IsStringLeer(AdrConnect.SqlConnector.DLookUp("Nummer", "Adressen", "Nummer=" & Nummer & " AND GRUPPE=" & Gruppe)) Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DSGVO - Löschung der Adresse: " & Nummer, ProgLog.Wichtigkeit.kritisch)
            Else
                If IsStringLeer(AdrConnect.SqlConnector.DLookUp("Nummer", "Adressen", "UnterGruppe = (SELECT Nummer FROM AdrGruppe WHERE Gruppe = 'DSGVO') AND Nummer=" & Nummer & " AND GRUPPE=" & Gruppe)) Then
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DSGVO - Inaktiv gesetzt bei Adresse: " & Nummer, ProgLog.Wichtigkeit.kritisch)
                Else
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DSGVO - FEHLER Inaktiv setzen bei Adresse: " & Nummer, ProgLog.Wichtigkeit.kritisch)
                End If

            End If
        End If

        Dim path As String = App.ProgPfad.DatenPfad
        Dim file As String = path & "\AdressDatenDSGVO_Protokoll.txt"
        Dim fs As StreamWriter = Nothing
        Try

            ' Opened in append mode, so each deletion adds a line and the file is created on first
            ' use.
            fs = New StreamWriter(file, True, System.Text.Encoding.UTF8)

            Dim str As String
            ' Batch runs record the time and the cut-off date; single runs record the time, number
            ' and group, for example "…;4711;1".
            If chkStapelAktiv.Checked Then
                str = Now.ToString & "; Stapellöschen;" & loeschen_VonDatum.ToString
            Else
                str = Now.ToString & ";" & Nummer.ToString & ";" & Gruppe.ToString
            End If

            fs.WriteLine(str)
            fs.Close()

            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "Löschung von Adresse:" & Nummer.ToString & " wurde dokumentiert")

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

#Region "DatenUebersicht"

    ''' <summary>
    ''' Builds the operation sections only; the address section comes from adrAnzeige.
    ''' </summary>
    Private Sub Infos_Daten_Anzeigen(ByVal adrs As Adresse)

        VorgängeAnzeigen(adrs)

    End Sub

    ''' <summary>
    ''' Sets only the overview customer. Because ClearColls also empties DsgvoColl, an export after
    ''' this search holds the operation sections without the address lines.
    ''' </summary>
    Private Sub btnKundeSuchen_Infos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKundeSuchen_Infos.Click
        DatenInfo_Nummer = 0
        DatenInfo_Gruppe = 0

        Me.Cursor = Cursors.WaitCursor
        Dim adrs As Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        Me.Cursor = Cursors.Default

        If Not adrs Is Nothing Then
            ClearColls()
            DatenInfo_Nummer = adrs.Nummer
            DatenInfo_Gruppe = CInt(adrs.Gruppe)

            Infos_Daten_Anzeigen(adrs)

        End If

    End Sub

    ''' <summary>
    ''' Empties every list and drops the order caches. Every builder appends, so without this a
    ''' second customer's lines would follow the first one's.
    ''' </summary>
    Private Sub ClearColls()
        DsgvoColl.Clear()
        DsgvoCollAdresse.Clear()
        DsgvoCollBestellung.Clear()
        DsgvoCollKasse.Clear()
        DsgvoCollProjekt.Clear()
        DsgvoCollRegie.Clear()

        _CurrentBestellungenProjekt = Nothing
        _CurrentBestellungenRegie = Nothing
        _CurrentBestellungenLieferanten = Nothing

    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        DatenLöschen(False, tbxDatenInfo_Loeschen)
    End Sub

    Private Sub btnDateiErzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateiErzeugen.Click

        ' The export requires both overview text boxes to hold text, which they do only after a
        ' customer has been loaded.
        If IsStringLeer(tbxDatenInfo_Datei.Text) OrElse IsStringLeer(tbxKundeDaten_Infos.Text) Then
            MsgBox("Bitte erst einen Kunden wählen")
        Else
            DatenDesKundenSchreiben()
        End If

    End Sub

    ''' <summary>
    ''' Writes DsgvoColl as "&lt;number&gt;_DSGVO_vom_&lt;short date&gt;.csv" into a DSGVO subfolder
    ''' of the data path, then opens that folder in Explorer. Creating the folder or removing an
    ''' older file of the same name ends the export with a message if it fails.
    ''' </summary>
    Private Sub DatenDesKundenSchreiben()

        Dim path As String = App.ProgPfad.DatenPfad & "DSGVO\"
        Dim file As String = App.ProgPfad.DatenPfad & "DSGVO\" & DatenInfo_Nummer.ToString & "_DSGVO_vom_" & DateTime.Now.ToShortDateString & ".csv"


        If Not FileIO.FileSystem.DirectoryExists(path) Then
            Try
                FileIO.FileSystem.CreateDirectory(path)
            Catch ex As Exception
                MsgBox("Das Verzeichnis kann nicht erstellt werden. Möglicherweise besitzen Sie nicht ausreichend Berechtigungen hierfür.")
                Exit Sub
            End Try
        End If

        ' An export repeated on the same day has the same name, so the older file is deleted
        ' first.
        If FileIO.FileSystem.FileExists(file) Then
            Try
                FileIO.FileSystem.DeleteFile(file)
            Catch ex As Exception
                MsgBox("Die Datei kann nicht gelöscht werden. Eventuell wird diese von einem anderen Programm gesperrt.")
                Exit Sub
            End Try
        End If

        Dim fs As StreamWriter = Nothing

        Try

            ' False overwrites any file; Encoding.UTF8 writes a byte order mark at the start.
            fs = New StreamWriter(file, False, System.Text.Encoding.UTF8)

            For Each zeile As String In DsgvoColl
                fs.Write(zeile & vbCrLf)
            Next

            fs.Close()

            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DatenDesKundenSchreiben von Adresse: " & DatenInfo_Nummer.ToString)
            MsgBox("Die Datei: " & file & " wurde erzeugt")
            System.Diagnostics.Process.Start("explorer.exe", path)

        Catch ex As Exception

            MsgBox(ex.ToString)
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, "DatenDesKundenSchreiben Fehler bei Adresse: " & DatenInfo_Nummer.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the four section builders in a fixed order: cash, Regie, purchase orders, projects.
    ''' Each section is appended to DsgvoColl followed by a blank separator line. The overview box
    ''' shows the lines with their semicolons, unlike the address box.
    ''' </summary>
    Private Sub VorgängeAnzeigen(ByVal adrs As Adresse)
        Dim str As String
        Dim lngStr As String = ""

        GetKassenDaten(adrs)
        For Each str In DsgvoCollKasse
            lngStr += str & vbCrLf
            DsgvoColl.Add(str)
        Next
        DsgvoColl.Add(" ")

        GetRegieDaten(adrs)
        For Each str In DsgvoCollRegie
            lngStr += str & vbCrLf
            DsgvoColl.Add(str)
        Next
        DsgvoColl.Add(" ")

        GetBestellDaten(adrs)
        For Each str In DsgvoCollBestellung
            lngStr += str & vbCrLf
            DsgvoColl.Add(str)
        Next
        DsgvoColl.Add(" ")

        GetAuftragsDaten(adrs)
        For Each str In DsgvoCollProjekt
            lngStr += str & vbCrLf
            DsgvoColl.Add(str)
        Next
        DsgvoColl.Add(" ")

        tbxDatenInfo_Datei.Text = lngStr
    End Sub

    ''' <summary>
    ''' Lists the cash receipts of the address's number and group. Each row becomes a line such as
    ''' "KassenNr.: 3; BelegNr.: 17; Datum: …; Zahlungsbetrag: 12,50". On an error the message is
    ''' shown and the lines added so far stay in the section.
    ''' </summary>
    Private Sub GetKassenDaten(ByVal adrs As Adresse)
        Dim strSql As String = ""
        Dim dt As DataTable

        Try
            DsgvoCollKasse.Add("====================================================")
            DsgvoCollKasse.Add("Kassendaten:")
            DsgvoCollKasse.Add(" ")

            ' The group enum is cast to its integer value for the SQL comparison.
            strSql = "Select Kassennr,BelegNr, Datum, ZahlungsBetrag  From KassenBelege WHERE ADrNummer=" & adrs.Nummer & " And ADrGruppe= " & CInt(adrs.Gruppe)
            dt = Adressen.Allgemein.AdrConnect.SqlConnector.GetData(strSql)

            DsgvoCollKasse.Add("Kasse Belege")
            DsgvoCollKasse.Add("KassenNr;BelegNr;Datum;ZahlungsBetrag")
            DsgvoCollKasse.Add("----------------------------------------------------------------")

            For Each row As DataRow In dt.Rows

                Dim str As String = "KassenNr.: " & UtilString.NZ(row("Kassennr") & "; ")
                str += "BelegNr.: " & UtilString.NZ(row("BelegNr") & "; ")
                str += "Datum: " & UtilString.NZ(UtilDate.NZ(row("Datum")).ToShortDateString & "; ")
                str += "Zahlungsbetrag: " & UtilString.NZ(row("ZahlungsBetrag"))
                DsgvoCollKasse.Add(str)

            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub GetBestellDaten(ByVal adrs As Adresse)

        DsgvoCollBestellung.Add("====================================================")
        DsgvoCollBestellung.Add("Bestelldaten:")
        DsgvoCollBestellung.Add(" ")

        ' Each of the three kinds is loaded from KISConnect only when its cache field is Nothing.
        ' A kind with no orders adds no sub-block, only the section title stays.
        Dim anzahl As Integer

        'Projekt
        If _CurrentBestellungenProjekt Is Nothing Then _CurrentBestellungenProjekt = KISConnect.GetBestellungen(adrs, KISConnect.GetBestellungenOption.Projekt, False)
        anzahl = _CurrentBestellungenProjekt.Count
        If anzahl > 0 Then
            DsgvoCollBestellung.Add("-----------------------------------------------------------------------------")
            ' Gives a header such as "Projekt-Bestellungen; Anzahl: 3" above one line per order.
            Dim head As String = "Projekt-Bestellungen; Anzahl: " & anzahl
            DsgvoCollBestellung.Add(head)
            DsgvoCollBestellung.Add(" ")
            DsgvoCollBestellung.Add("Nummer;Datum")
            For Each bestellung As KISBestellung In _CurrentBestellungenProjekt
                Dim bld As String = "Bestellnummer: " & bestellung.Nummer & ";"
                bld += "Datum: " & bestellung.BestellDatum.ToShortDateString
                DsgvoCollBestellung.Add(bld)
            Next

        End If

        anzahl = 0

        'Regieauftrag
        If _CurrentBestellungenRegie Is Nothing Then _CurrentBestellungenRegie = KISConnect.GetBestellungen(adrs, KISConnect.GetBestellungenOption.Regie, False)
        anzahl = _CurrentBestellungenRegie.Count
        If anzahl > 0 Then
            DsgvoCollBestellung.Add("-----------------------------------------------------------------------------")
            Dim head As String = "Regie-Bestellungen; Anzahl: " & anzahl
            DsgvoCollBestellung.Add(head)
            DsgvoCollBestellung.Add(" ")
            DsgvoCollBestellung.Add("Nummer;Datum;Bezeichnung")
            For Each bestellung As KISBestellung In _CurrentBestellungenRegie
                Dim bld As String = "Bestellnummer: " & bestellung.Nummer & ";"
                bld += "Datum: " & bestellung.BestellDatum.ToShortDateString
                ' Only Regie orders carry a description column, and it is left out when empty.
                If Not IsStringLeer(bestellung.Bezeichnung) Then
                    bld += ";Bezeichnung: " & String.Format(bestellung.Bezeichnung)
                End If
                DsgvoCollBestellung.Add(bld)
            Next

        End If

        anzahl = 0

        'Lieferant
        If _CurrentBestellungenLieferanten Is Nothing Then _CurrentBestellungenLieferanten = KISConnect.GetBestellungen(adrs, KISConnect.GetBestellungenOption.Lieferant, False)
        anzahl = _CurrentBestellungenLieferanten.Count
        If anzahl > 0 Then
            DsgvoCollBestellung.Add("-----------------------------------------------------------------------------")
            Dim head As String = "Lieferanten-Bestellungen; Anzahl: " & anzahl
            DsgvoCollBestellung.Add(head)
            DsgvoCollBestellung.Add(" ")
            DsgvoCollBestellung.Add("Nummer;Datum")
            For Each bestellung As KISBestellung In _CurrentBestellungenLieferanten
                Dim bld As String = "Bestellnummer: " & bestellung.Nummer & ";"
                bld += "Datum: " & bestellung.BestellDatum.ToShortDateString
                DsgvoCollBestellung.Add(bld)
            Next

        End If

        anzahl = 0

    End Sub

    ''' <summary>
    ''' For each Regie kind found for the customer, writes a header with its name, count and amount,
    ''' then one line per order. Each order line gets its own turnover from GetRegieJahresUmsatz
    ''' called with that kind and order number.
    ''' </summary>
    Private Sub GetRegieDaten(ByVal adrs As Adresse)
        DsgvoCollRegie.Add("====================================================")
        DsgvoCollRegie.Add("Regiedaten:")

        Dim rArten As List(Of KISRegieauftrag.RegieArt) = KISConnect.GetRegieArtenZuKunde(adrs, False)
        If rArten.Count > 0 Then
            For Each rArt As KISRegieauftrag.RegieArt In rArten
                DsgvoCollRegie.Add(" ")
                DsgvoCollRegie.Add("-----------------------------------------------------------------------------")

                Dim dblKundeSumme As Double = KISConnect.GetRegieJahresUmsatz(adrs, False, -1, "")

                Dim strKopf As String = "Regie-" & rArt.GetBezeichnung() & ";"
                strKopf += "Anzahl: " & rArt.AnzahlVorhanden & ";"
                strKopf += "Betrag: " & KISProv.GetBetragFormatted(dblKundeSumme)
                DsgvoCollRegie.Add(strKopf)
                DsgvoCollRegie.Add(" ")

                Dim rAuftr As List(Of KISRegieauftrag) = KISConnect.GetRegieaufträgeZuKundeUndArt(adrs, rArt.Art, False)

                DsgvoCollRegie.Add("Nummer; NummerNachArt; Datum; Umsatz")

                For Each reg As KISRegieauftrag In rAuftr
                    ' Passing the kind and order number gives the turnover of this one order.
                    Dim dblUmsatz As Double = KISConnect.GetRegieJahresUmsatz(adrs, False, rArt.Art, reg.Nummer)
                    Dim str As String = "Vorgangsnummer: " & UtilString.NZ(reg.Nummer) & "; "
                    str += rArt.GetBezeichnung() & "-Nr.: " & UtilString.NZ(reg.NummerNachArt) & "; "
                    str += "Vom: " & UtilString.NZ(reg.GetDatum()) & "; "
                    str += "Betrag: " & UtilString.NZ(KISProv.GetBetragFormatted(dblUmsatz))
                    DsgvoCollRegie.Add(str)
                Next

            Next

        End If


    End Sub

    ''' <summary>
    ''' Loads all project documents of the address into a fresh statistics object. It then writes up
    ''' to eight kinds: material demand, blanket, quote, order, partial invoice, final invoice,
    ''' credit note and delivery note. Each kind with a count above zero gets a summary line and one
    ''' detail line per document.
    ''' </summary>
    Private Sub GetAuftragsDaten(ByVal adrs As Adresse)
        DsgvoCollProjekt.Add("====================================================")
        DsgvoCollProjekt.Add("Auftragsdaten:")
        DsgvoCollProjekt.Add(" ")

        Dim CurrentKISBaumprov As New KISBaumProvider

        _CurrentAuftragsDaten = New Quatero.Projektauftrag.Datenzugriff.clsAuftragStatistikDaten
        ' The date range spans every plausible document date, so the address's full history is
        ' included.
        _CurrentAuftragsDaten.DatenErmitteln("", #12/31/1899#, #12/31/2999#, adrs.Nummer, False, False, True)

        'Materialbedarf
        If _CurrentAuftragsDaten.AnzahlMaterialbedarf > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Materialbedarf", _CurrentAuftragsDaten.AnzahlMaterialbedarf, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeMaterialbedarf))

            DsgvoCollProjekt.Add(" ")

            ' Cursor pattern shared by all eight kinds: MoveFirst is False when there is nothing
            ' to read. The loop reads the current details, and stops on an empty collection or
            ' when MoveNext has passed the last row.
            If _CurrentAuftragsDaten.MoveFirstMaterialbedarf Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Materialbedarfs-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurMaterialbedarfDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Materialbedarf")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextMaterialbedarf()
                    If _CurrentAuftragsDaten.EOFMaterialbedarf Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        ' Blankett
        If _CurrentAuftragsDaten.AnzahlBlankette > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Blankett", _CurrentAuftragsDaten.AnzahlBlankette, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeBlankette))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstBlankett Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr.;Blankett-Nr;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurBlankettDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Blankett")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextBlankett()
                    If _CurrentAuftragsDaten.EOFBlankett Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        If _CurrentAuftragsDaten.AnzahlAngebote > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Angebot", _CurrentAuftragsDaten.AnzahlAngebote, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeAngebote))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstAngebot Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Angebots-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurAngebotDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Angebot")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextAngebot()
                    If _CurrentAuftragsDaten.EOFAngebot Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        'Auftrag
        If _CurrentAuftragsDaten.AnzahlAufträge > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Auftrag", _CurrentAuftragsDaten.AnzahlAufträge, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeAufträge))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstAuftrag Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Auftrags-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurAuftragDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Auftrag")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextAuftrag()
                    If _CurrentAuftragsDaten.EOFAuftrag Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        'Abschlagsrechnung
        If _CurrentAuftragsDaten.AnzahlABRechnungen > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Abschlagsrechnung", _CurrentAuftragsDaten.AnzahlABRechnungen, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeABRechnungen))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstABRechnung Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Abschlagsrechnungs-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurABRechnungDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Abschlagsrechnung")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextABRechnung()
                    If _CurrentAuftragsDaten.EOFABRechnung Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        'Schlussrechnung
        If _CurrentAuftragsDaten.AnzahlSchlußrechnungen > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Schlussrechnung", _CurrentAuftragsDaten.AnzahlSchlußrechnungen, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeSchlußrechnungen))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstSchlußrechnung Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Rechnungs-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurSchlußrechnungDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Schlußrechnung")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextSchlußrechnung()
                    If _CurrentAuftragsDaten.EOFSchlußrechnung Then
                        Exit Do
                    End If
                Loop
            End If

        End If
        'Gutschrift
        If _CurrentAuftragsDaten.AnzahlGutschriften > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Gutschrift", _CurrentAuftragsDaten.AnzahlGutschriften, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeGutschriften))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstGutschrift Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Gutschrifts-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurGutschriftDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Gutschrift")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextGutschrift()
                    If _CurrentAuftragsDaten.EOFGutschrift Then
                        Exit Do
                    End If
                Loop
            End If
        End If
        ' Lieferscheine
        If _CurrentAuftragsDaten.AnzahlLieferscheine > 0 Then
            DsgvoCollProjekt.Add("-----------------------------------------------------------------------------")
            AddProjektStatusElement("Lieferschein", _CurrentAuftragsDaten.AnzahlLieferscheine, _
                                    GetBetragFormatted(_CurrentAuftragsDaten.SummeLieferscheine))
            DsgvoCollProjekt.Add(" ")

            If _CurrentAuftragsDaten.MoveFirstLieferschein Then
                DsgvoCollProjekt.Add(" ;Vorgangs-Nr;Lieferschein-Nr.:;VorgangDatum;Bez;Betrag")
                Do
                    Dim CurrentColl As Collection = _CurrentAuftragsDaten.GetCurLieferscheinDetails
                    If CurrentColl IsNot Nothing AndAlso CurrentColl.Count > 0 Then
                        AddProjekt(CurrentColl, "Lieferschein")
                    Else
                        Exit Do
                    End If
                    _CurrentAuftragsDaten.MoveNextLieferschein()
                    If _CurrentAuftragsDaten.EOFLieferschein Then
                        Exit Do
                    End If
                Loop
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: ("Angebot", 2, formatted amount) gives "Projekt-Angebot; Anzahl: 2; Betrag: …".
    ''' CStr prints a whole Double without decimals.
    ''' </summary>
    Private Sub AddProjektStatusElement(ByVal str As String, ByVal Anzahl As Double, ByVal Betrag As String)
        Dim lng As String = "Projekt-" & str & "; Anzahl: " & CStr(Anzahl) & "; Betrag: " & Betrag
        DsgvoCollProjekt.Add(lng)
    End Sub

    ''' <summary>
    ''' Writes one document as "&lt;Status&gt;-Nr.:; order; number; date; description; amount",
    ''' matching the column header of its kind. The collection must contain the keys AuftragNr, Nr,
    ''' VorgangDatum, Bez and Betrag.
    ''' </summary>
    Private Sub AddProjekt(ByVal curColl As Collection, ByVal Status As String)
        Dim lngStr As String
        If curColl.Count > 0 Then
            lngStr = Status & "-Nr.:; "
            lngStr = lngStr & NZ(curColl("AuftragNr")) & "; "
            lngStr = lngStr & NZ(curColl("Nr")) & "; "
            lngStr = lngStr & UtilDate.NZ(curColl("VorgangDatum")).ToShortDateString & "; "
            lngStr = lngStr & NZ(curColl("Bez")) & "; "
            lngStr = lngStr & NZ(curColl("Betrag"))

            DsgvoCollProjekt.Add(lngStr)
        End If
    End Sub

    ''' <summary>
    ''' Formats with "n", meaning group separators and two decimals in the current culture, and
    ''' appends the home currency code. For example, 1234.5 gives "1,234.50" plus the code in an
    ''' English culture.
    ''' </summary>
    Private Function GetBetragFormatted(ByVal Betrag As Double) As String

        Return String.Format("{0} {1}", Format(Betrag, "n"), Waehrung.GetHauswaehrung.WKZ)

    End Function

    ''' <summary>
    ''' Puts the text summary from GetDaten into the deletion info box.
    ''' </summary>
    Private Sub InfoZuKunde()
        Dim strText As String = ""
        strText = GetDaten()

        tbxDatenInfo_Loeschen.Text = strText
    End Sub

    ''' <summary>
    ''' Runs six aggregate queries and joins one line per result: invoices and credits, open
    ''' delivery notes, cash receipts, purchase orders, project documents, and a count of service
    ''' objects. Outside batch mode each query is limited to loeschen_Nummer; in batch mode the
    ''' totals cover all customers. With no matching rows, ISNULL turns the values into 0 and a
    ''' fixed fallback date.
    ''' </summary>
    Private Function GetDaten()
        Dim dt As DataTable = New DataTable
        Dim sqlCmd As String = ""
        Dim strText As String = ""

        'Kleinteile
        sqlCmd = "SELECT count(*) AS Anzahl, 
		        isnull(Sum(isnull(GesamtBetrag,0)),0) AS Betrag, 
		        isnull(Max(Rechnungsdatum), cast('01.01.1900' as datetime)) AS Zuletzt
	            FROM KleinteilKopf  
	            WHERE (Art=1 OR Art=3 OR Art=4 OR Art=7)"
        If Not chkStapelAktiv.Checked Then
            ' The base query already has a WHERE clause, so the customer filter is joined with
            ' AND.
            sqlCmd = sqlCmd & " AND KundenNummer = '" & loeschen_Nummer & "'"
        End If

        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        ' An aggregate without GROUP BY always returns exactly one row, so this branch runs even
        ' when nothing matches.
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & "Anzahl Regie Rechnungen / Gutschriften:  " & dr("Anzahl") & " Betrag: " & dr("Betrag") & " , zuletzt: " & dr("Zuletzt")
        End If


        'Offene Lieferscheine
        sqlCmd = "	SELECT isnull(count(*),0) AS Anzahl,
			    isnull(Sum(isnull(GesamtBetrag,0)),0) AS Betrag,
		        isnull(Max(Rechnungsdatum), cast('01.01.1900' as datetime)) AS Zuletzt
	            FROM KleinteilKopf
	            WHERE (Art=2  AND Abgeschlossen=0)"
        If Not chkStapelAktiv.Checked Then
            sqlCmd = sqlCmd & " AND KundenNummer = '" & loeschen_Nummer & "'"
        End If
        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & vbCrLf & "Anzahl Regie Offene Lieferscheine: " & dr("Anzahl") & " Betrag: " & dr("Betrag") & " , zuletzt: " & dr("Zuletzt")
        End If


        ' Kasse Belege

        sqlCmd = "	SELECT  isnull(count(*), 0) AS Anzahl, 
			    isnull(Sum(Isnull(KassenBelege.ZahlungsBetrag, 0)), 0) AS Betrag, 
			    isnull(Max(KassenBelege.Datum), CAST('01.01.1900' as datetime)) AS Zuletzt 
	            FROM KassenBelege  "
        ' This base query and the purchase order query have no WHERE clause, so the customer
        ' filter adds one.
        If Not chkStapelAktiv.Checked Then
            sqlCmd = sqlCmd & " WHERE AdrNummer = '" & loeschen_Nummer & "'"
        End If
        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & vbCrLf & "Anzahl Kassenvorgänge: " & dr("Anzahl") & " Betrag: " & dr("Betrag") & " , zuletzt: " & dr("Zuletzt")
        End If

        'Bestellungen
        sqlCmd = "	SELECT ISNULL(count(*), 0) AS Anzahl,
		        ISNULL(Sum(IsNull(BestellKopf.BestellBetrag ,0)),0) AS Betrag,
		        ISNULL(Max(BestellKopf.ErfassungsDatum), Cast('01.01.1900' AS datetime)) AS Zuletzt
	            FROM BestellKopf "
        If Not chkStapelAktiv.Checked Then
            sqlCmd = sqlCmd & " WHERE KundenNummer = '" & loeschen_Nummer & "'"
        End If
        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & vbCrLf & "Anzahl Bestellungen: " & dr("Anzahl") & " Betrag: " & dr("Betrag") & " , zuletzt: " & dr("Zuletzt")
        End If

        'Projekt Vorgänge
        sqlCmd = "	SELECT ISNULL(count(*), 0) AS Anzahl,
		        ISNULL(Sum(ISNULL(DebiVerwView.RechBetrag, 0)), 0) AS Betrag,
		        ISNULL(Max(DebiVerwView.RechDatum), CAST('01.01.1900' AS datetime)) AS Zuletzt
	            FROM Auftrag
	            INNER JOIN DebiVerwView ON Auftrag.AuftragNr = DebiVerwView.VorgNr
	            WHERE DebiVerwView.RechnungVon = '1'"
        If Not chkStapelAktiv.Checked Then
            sqlCmd = sqlCmd & " AND DebiVerwView.KdNr = '" & loeschen_Nummer & "'"
        End If

        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & vbCrLf & "Anzahl Projektvorgänge: " & dr("Anzahl") & " Betrag: " & dr("Betrag") & " , zuletzt: " & dr("Zuletzt")
        End If

        'Kundendiensttafeln
        sqlCmd = "	SELECT ISNULL(count(*), 0) AS Anzahl
	            FROM KD_Baum
	            WHERE Typ = '1' "
        ' Service objects are only counted, so this line has no amount or date.
        If Not chkStapelAktiv.Checked Then
            sqlCmd = sqlCmd & " AND KD_Baum.ObjektID = '" & loeschen_Nummer & "'"
        End If

        dt = AdrConnect.SqlConnector.GetData(sqlCmd)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            strText = strText & vbCrLf & "Anzahl Kundendienstobjekte: " & dr("Anzahl")
        End If

        Return strText

    End Function

#End Region

End Class
