' Backs a form with two independent workflows for customer addresses. The first reads a customer's
' stored fields and transactions, shows them, and exports them to a CSV file. The second reports
' and removes or deactivates data older than a chosen cutoff, for one customer or in batch mode,
' through stored procedures. The loeschen_* fields drive the deletion side and the DatenInfo_*
' fields drive the info side. The cutoff in loeschen_VonDatum must be set through DatumSetzen
' before DatenInfoKummuliert or DatenLöschen can pass their input check.
Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class AdrDSGVO

    ''' <summary>
    ''' Key (number and group) of the customer targeted for deletion. Zero means none is chosen, and
    ''' batch mode deliberately clears both values to zero.
    ''' </summary>
    Private loeschen_Nummer As Integer = 0
    Private loeschen_Gruppe As Integer = 0
    ''' <summary>
    ''' Separate key for the info/export side, so picking a customer on one side leaves the other
    ''' side untouched.
    ''' </summary>
    Private DatenInfo_Nummer As Integer = 0
    Private DatenInfo_Gruppe As Integer = 0


    ''' <summary>
    ''' Builds one "Label: value" line per field and overwrites the box. With AlleKundenDaten set,
    ''' it adds contact, birthday, bank, SEPA and ID fields on top of the basic address block.
    ''' </summary>
    Private Sub adrAnzeige(ByVal adrs As Adresse, ByVal tbx As Quatero.Controls.EvrovanTextBox, Optional ByVal AlleKundenDaten As Boolean = False)
        Dim text As String = ""

        text = "Nummer: " + adrs.Nummer.ToString + vbNewLine
        text += "Suchname: " + adrs.SuchName + vbNewLine
        text += "Name1: " + adrs.Name1 + vbNewLine
        text += "Name2: " + adrs.Name2 + vbNewLine
        text += "Name3: " + adrs.Name3 + vbNewLine
        text += "zuHänden: " + adrs.zuHänden + vbNewLine
        text += "Straße: " + adrs.Strasse + vbNewLine
        text += "PLZ: " + adrs.PLZ + vbNewLine
        text += "Ort: " + adrs.Ort + vbNewLine
        text += "Land: " + adrs.Land + vbNewLine
        text += "Telefon: " + adrs.Telefon + vbNewLine
        If AlleKundenDaten Then
            text += "eMail: " + adrs.eMail + vbNewLine
            text += "Handy: " + adrs.Handy + vbNewLine
            text += "Geburtstag: " + adrs.Geburtstag.ToShortDateString + vbNewLine
            text += "Anzahl Rückgaben: " + CStr(adrs.AnzahlRückgaben) + vbNewLine
            text += "Bankeinzug: " + CStr(adrs.Bankeinzug) + vbNewLine
            text += "BankKontoNummer: " + adrs.BankKontoNummer + vbNewLine
            text += "Bankname: " + adrs.Bankname + vbNewLine
            text += "Inhaber: " + adrs.KontoInhaber + vbNewLine
            text += "BIC: " + adrs.BIC + vbNewLine
            text += "IBAN: " + adrs.IBAN + vbNewLine
            text += "BLZ: " + CStr(adrs.BLZ) + vbNewLine
            text += "SEPAMandatsreferenz: " + adrs.SEPAMandatsreferenz + vbNewLine
            text += "DSGVO_Vom: " + adrs.DSGVO_Vom.ToShortDateString + vbNewLine
            text += "Homepage: " + adrs.Homepage + vbNewLine
            text += "KundenKartenNr: " + adrs.KundenKartenNr + vbNewLine
            ' Only Mitgliedsnummer is skipped when blank. Every other field is printed even when
            ' it is empty.
            If Not UtilString.IsStringLeer(adrs.Mitgliedsnummer) Then text += "Mitgliedsnummer: " + adrs.Mitgliedsnummer + vbNewLine
            text += "UmsatzSteuerID: " + adrs.UmsatzSteuerID + vbNewLine
        End If

        tbx.Text = text
    End Sub

    ''' <summary>
    ''' Bound to both Enter and CheckedChanged, so one click can run DatumSetzen several times.
    ''' CheckedChanged also fires on a button losing its check, so whichever handler runs last
    ''' decides the cutoff.
    ''' </summary>
    Private Sub rdbOhneUmsatz_1_Enter(sender As Object, e As EventArgs) Handles rdbOhneUmsatz_1.Enter, rdbOhneUmsatz_1.CheckedChanged
        DatumSetzen(1)
    End Sub

    Private Sub rdbOhneUmsatz_2_Enter(sender As Object, e As EventArgs) Handles rdbOhneUmsatz_2.Enter, rdbOhneUmsatz_2.CheckedChanged
        DatumSetzen(2)
    End Sub
    Private Sub rdbOhneUmsatz_3_Enter(sender As Object, e As EventArgs) Handles rdbOhneUmsatz_3.Enter, rdbOhneUmsatz_3.CheckedChanged
        DatumSetzen(3)
    End Sub
    ''' <summary>
    ''' This option moves the cutoff 11 years back. Init and batch mode select it as the default.
    ''' </summary>
    Private Sub rdbOhneUmsatz_10_Enter(sender As Object, e As EventArgs) Handles rdbOhneUmsatz_10.Enter, rdbOhneUmsatz_10.CheckedChanged
        DatumSetzen(11)
    End Sub
    ''' <summary>
    ''' Cutoff for deletion and summary. Until DatumSetzen runs it holds the default Date, which is
    ''' earlier than the lower bound in the input checks, so both checks reject it.
    ''' </summary>
    Private loeschen_VonDatum As Date
    Private Sub DatumSetzen(ByVal Jahre As Integer)
        ' Subtracts whole years from the current local time and keeps the time of day. For
        ' example, Jahre = 3 gives exactly three calendar years before now.
        loeschen_VonDatum = DateAdd(DateInterval.Year, Jahre * -1, Now)
        ' Each cutoff change immediately re-runs the summary, so the text box always matches the
        ' selected period.
        DatenInfoKummuliert(tbxDatenInfo_Loeschen)

    End Sub
    ''' <summary>
    ''' Shows only the basic address fields, then refreshes the summary using the current key and
    ''' cutoff.
    ''' </summary>
    Private Sub Infos_Loeschen_Anzeigen(ByVal adrs As Adresse)
        adrAnzeige(adrs, tbxKundeDaten)
        DatenInfoKummuliert(tbxDatenInfo_Loeschen)
    End Sub
    ''' <summary>
    ''' Clears the key before searching, so a search that returns nothing leaves no customer
    ''' selected rather than the previous one.
    ''' </summary>
    Private Sub btnKundeSuchen_Click(sender As Object, e As EventArgs) Handles btnKundeSuchen.Click
        loeschen_Nummer = 0
        loeschen_Gruppe = 0
        Me.Cursor = Cursors.WaitCursor
        AdrConnect.BeimAnlegenNeueMainform = True
        Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        Me.Cursor = Cursors.Default
        If adr IsNot Nothing Then
            loeschen_Nummer = adr.Nummer
            loeschen_Gruppe = adr.Gruppe
            Infos_Loeschen_Anzeigen(adr)
        End If
    End Sub

    ''' <summary>
    ''' Asks the stored procedure for a text summary of the data affected by the key and cutoff. The
    ''' text comes back through an InputOutput parameter and replaces the box content. Errors are
    ''' shown as a message box and are not rethrown.
    ''' </summary>
    Private Sub DatenInfoKummuliert(ByVal tbx As Quatero.Controls.EvrovanTextBox)

        Try
            ' A customer is required unless batch mode is on, and the cutoff must not precede the
            ' fixed lower bound. Example: batch on with key 0/0 and an 11-year cutoff passes, and
            ' 0/0 is sent to the procedure.
            If ((loeschen_Nummer = 0 OrElse loeschen_Gruppe = 0) And Not chkStapelAktiv.Checked) OrElse Not IsDate(loeschen_VonDatum) OrElse loeschen_VonDatum < CDate("01.01.1990") Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If
            Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "ADRDatenInfo_Kumuliert"
            cmd.Parameters.AddWithValue("@Nummer", loeschen_Nummer)
            cmd.Parameters.AddWithValue("@Gruppe", loeschen_Gruppe)
            cmd.Parameters.AddWithValue("@VonDatum", loeschen_VonDatum)
            ' The procedure's text result is read from this parameter, and its declared size
            ' bounds the returned text.
            cmd.Parameters.Add("@Result", SqlDbType.VarChar, 5000)
            ' An InputOutput parameter is also sent as input, so it starts as an empty string.
            cmd.Parameters("@Result").Value = ""
            cmd.Parameters("@Result").Direction = ParameterDirection.InputOutput
            cmd.ExecuteNonQuery()

            tbx.Text = UtilString.NZ(cmd.Parameters("@Result").Value)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the server-side backup procedure synchronously, with a wait cursor and messages before
    ''' and after, and logs the outcome. Exceptions are handled here, so the caller gets no signal
    ''' of whether the backup succeeded.
    ''' </summary>
    Private Sub Backup_Erstellen()
        Try
            MsgBox("Zusätzliche Datensicherung wird erzeugt - Bitte warten")
            Dim cmd As SqlClient.SqlCommand
            Me.Cursor = Cursors.WaitCursor
            cmd = SqlConnector.CreateSqlCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "sqlUtil_Backup"
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.Default
            MsgBox("Datensicherung beendet")
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "Backup wurde erzeugt - Adressen Stapellöschen")
        Catch ex As Exception
            MsgBox(ex.ToString)
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "FEHLER - Backup wurde NICHT  erzeugt - Adressen Stapellöschen", Logging.Wichtigkeit.Warnung)
        End Try

    End Sub

    ''' <summary>
    ''' Returns five labelled row counts (addresses, invoicing, school book, subscriptions, customer
    ''' orders), one per line. DatenLöschen calls it before and after the procedures to show the
    ''' difference.
    ''' </summary>
    Private Function GetAnzahSätze() As String

        Dim text As String = ""
        Dim Anzahl As Integer = 0
        ' An empty criteria string is passed, so each count covers the whole table.
        Anzahl = SqlConnector.DCount("Nummer", "Adressen", "")
        text += "Adressen: " + Anzahl.ToString + " Sätze" + vbNewLine
        Anzahl = SqlConnector.DCount("Nummer", "KleinteilKopf", "")
        text += "Faktura Vorgänge: " + Anzahl.ToString + " Sätze" + vbNewLine
        Anzahl = SqlConnector.DCount("Nummer", "Schulbuch_Kopf", "")
        text += "Schulbuch Vorgänge: " + Anzahl.ToString + " Sätze" + vbNewLine
        Anzahl = SqlConnector.DCount("Nummer", "BuchAbos", "")
        text += "Abo Vorgänge: " + Anzahl.ToString + " Sätze" + vbNewLine
        Anzahl = SqlConnector.DCount("VorgangNr", "Artikel_KundenReservierung", "")
        text += "Kundenbestellungen: " + Anzahl.ToString + " Sätze" + vbNewLine

        Return text
    End Function


    ''' <summary>
    ''' Shared path for the check-only run and the real deletion. The flow is: validate, confirm
    ''' (real run only), snapshot the counts, back up (batch real run only), call the delete
    ''' procedure, then the deactivation procedure, then record the protocol (real run only), and
    ''' finally print before/after counts. Both procedures receive NurPrüfen, so the same calls
    ''' serve both modes.
    ''' </summary>
    Private Sub DatenLöschen(ByVal NurPrüfen As Boolean, ByVal tbx As Quatero.Controls.EvrovanTextBox)
        Try
            If ((loeschen_Nummer = 0 OrElse loeschen_Gruppe = 0) And Not chkStapelAktiv.Checked) OrElse Not IsDate(loeschen_VonDatum) OrElse loeschen_VonDatum < CDate("01.01.1990") Then
                MsgBox("Bitte geben Sie einen Kunden und den Zeitraum an")
                Exit Sub
            End If
            Dim ok As Boolean = False

            ' A check-only run skips all confirmation dialogs.
            If NurPrüfen Then
                ok = True
            Else
                ' A real run needs three separate Yes answers. A No on the first or second dialog
                ' leaves the method at once, and the third answer alone decides ok.
                ok = EvrovanMsgBox.Show("ACHTUNG - Sie habe sich für das Löschen von Daten entschieden. Dieser Vorgang kann nicht rückgängig gemacht werden",
                                        EvrovanMsgBoxStyle.ButtonYesNo, "JA -Daten LÖSCHEN", "NEIN - Abbrechen", "Daten löschen") = EvrovanMsgBoxResult.EvrovanYes
                If ok Then
                    ok = EvrovanMsgBox.Show("Bitte erstellen Sie vor diesem Vorgang eine aktuelle Datensicherung, sollten Sie keine aktuelle Sicherung haben, jetzt abbrechen",
                                            EvrovanMsgBoxStyle.ButtonYesNo, "JA - Sicherung vorhanden", "NEIN - Abbrechen", "Datensicherung") = EvrovanMsgBoxResult.EvrovanYes
                    If ok Then
                        ok = EvrovanMsgBox.Show("Letzte Chance (nein, es kommt keine weitere Frage mehr)",
                                                EvrovanMsgBoxStyle.ButtonYesNo, "JA - die Daten löschen", "NEIN - Abbrechen", "Datensicherung") = EvrovanMsgBoxResult.EvrovanYes
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
                ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "Stapellöschen - Sicherheitsabfragen wurden bestätigt", Logging.Wichtigkeit.Warnung)
            End If


            ' Counts are taken before any backup or procedure call, so they reflect the state
            ' before this run.
            Dim ZahlenVorher As String = GetAnzahSätze()

            If ok Then
                ' The extra backup and the logged count snapshot happen only for a real batch run.
                ' Single-customer runs do not create a backup here.
                If chkStapelAktiv.Checked AndAlso Not NurPrüfen Then
                    Backup_Erstellen()
                    ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, ZahlenVorher, Logging.Wichtigkeit.Warnung)
                End If
                ' The delete procedure's text replaces the box content, so any earlier summary
                ' from DatenInfoKummuliert is discarded.
                Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "ADR_DSGVO_DatenLoeschen"
                cmd.Parameters.AddWithValue("@Nummer", loeschen_Nummer)
                cmd.Parameters.AddWithValue("@Gruppe", loeschen_Gruppe)
                cmd.Parameters.AddWithValue("@VonDatum", loeschen_VonDatum)
                cmd.Parameters.AddWithValue("@NurPruefen", NurPrüfen)
                cmd.Parameters.Add("@Result", SqlDbType.VarChar, 5000)
                cmd.Parameters("@Result").Value = ""
                cmd.Parameters("@Result").Direction = ParameterDirection.InputOutput
                cmd.ExecuteNonQuery()
                tbx.Text = UtilString.NZ(cmd.Parameters("@Result").Value)


                ' A fresh command with the same parameters runs the deactivation procedure. Its
                ' result is appended on a new line after the delete result.
                cmd = SqlConnector.CreateSqlCommand()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "ADR_DSGVO_InAktivSetzen"
                cmd.Parameters.AddWithValue("@Nummer", loeschen_Nummer)
                cmd.Parameters.AddWithValue("@Gruppe", loeschen_Gruppe)
                cmd.Parameters.AddWithValue("@VonDatum", loeschen_VonDatum)
                cmd.Parameters.AddWithValue("@NurPruefen", NurPrüfen)
                cmd.Parameters.Add("@Result", SqlDbType.VarChar, 5000)
                cmd.Parameters("@Result").Value = ""
                cmd.Parameters("@Result").Direction = ParameterDirection.InputOutput
                cmd.ExecuteNonQuery()
                tbx.Text += vbNewLine + UtilString.NZ(cmd.Parameters("@Result").Value)
                ' Only a real run writes the protocol file and logs the counts after deletion.
                If Not NurPrüfen Then
                    LöschungDesKundenSchreiben(loeschen_Nummer, loeschen_Gruppe)
                    ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, GetAnzahSätze, Logging.Wichtigkeit.Warnung)
                End If
                'Anzahl
                tbx.Text += vbNewLine + "Vor Löschung vorhanden:" + vbNewLine
                tbx.Text += ZahlenVorher
                tbx.Text += vbNewLine + "Nach Löschung vorhanden:" + vbNewLine
                tbx.Text += GetAnzahSätze()

            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to its start state and shows the server's current time. If the constructor
    ''' supplied a customer, it loads that address and fills both the deletion side and the info
    ''' side from it.
    ''' </summary>
    Private Sub Init()
        tbxDatumSystem.Text = CStr(GetAktServerDate())
        chkStapelAktiv.Checked = False
        tbxKundeDaten.Text = ""
        tbxDatenInfo_Datei.Text = ""
        tbxDatenInfo_Loeschen.Text = ""
        ' Checking this option fires its handler, so the 11-year cutoff is set and the summary
        ' runs here. If no customer is set, the prompt is shown instead.
        rdbOhneUmsatz_10.Checked = True
        chkStapelAktiv.Checked = False
        ' The batch group tracks the checkbox, and the result grid stays hidden until a check run
        ' in batch mode fills it.
        grpStapelLoeschen.Enabled = chkStapelAktiv.Checked
        grdKunden.Visible = False
        grpStapelGefunden.Visible = False
        If loeschen_Nummer > 0 Then
            ' Uses loeschen_Nummer and loeschen_Gruppe for both sides, which works because the
            ' constructor sets both key pairs to the same values.
            Dim adr As New Adresse(loeschen_Nummer, CType(loeschen_Gruppe, AdrGruppe), EingrenzungSuche.Keine)
            adr.Nachlesen()
            Infos_Loeschen_Anzeigen(adr)
            Infos_Daten_Anzeigen(adr)
        End If


    End Sub

    ''' <summary>
    ''' Both key pairs start from the same arguments, and zero means no customer. Init must come
    ''' after InitializeComponent because it writes to the controls.
    ''' </summary>
    Public Sub New(ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte)

        ' This call is required by the designer.
        InitializeComponent()
        loeschen_Nummer = UtilInt.NZ(AdrNummer, 0)
        loeschen_Gruppe = UtilInt.NZ(AdrGruppe, 0)
        DatenInfo_Nummer = UtilInt.NZ(AdrNummer, 0)
        DatenInfo_Gruppe = UtilInt.NZ(AdrGruppe, 0)
        Init()
        ' Add any initialization after the InitializeComponent() call. 


    End Sub

    ''' <summary>
    ''' Reads the time from the database server with a one-row query, instead of using the local
    ''' clock.
    ''' </summary>
    Private Function GetAktServerDate() As Date

        Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
        Dim dt As DataTable
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "Select SYSDATETIME() As ServerZeit"
        dt = SqlConnector.GetData(cmd, False)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Return UtilDate.NZ(dt.Rows(0)("ServerZeit"))
        End If
        cmd = Nothing
    End Function
    ''' <summary>
    ''' Turning batch mode on disables the single-customer search, clears the selected key and its
    ''' display, and forces the 11-year cutoff. DatumSetzen is called explicitly because setting an
    ''' option that is already checked raises no event. Turning batch mode off only re-enables
    ''' search, so a customer must be searched again.
    ''' </summary>
    Private Sub chkStapelAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles chkStapelAktiv.CheckedChanged
        grpStapelLoeschen.Enabled = chkStapelAktiv.Checked
        If chkStapelAktiv.Checked Then
            btnKundeSuchen.Enabled = False
            loeschen_Nummer = 0
            loeschen_Gruppe = 0
            rdbOhneUmsatz_10.Checked = True
            DatumSetzen(11)
            tbxKundeDaten.Text = ""
        Else
            btnKundeSuchen.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' In batch mode, binds the grid to the rows tagged ProgID 'DSGVO' in Chef_desk_detail and
    ''' shows it. Otherwise it hides the grid and its group.
    ''' </summary>
    Private Sub grdKundenSetzen()
        If chkStapelAktiv.Checked Then
            grdKunden.DataSource = SqlConnector.GetData("Select AuswertungNr,Bezeichnung01,Bezeichnung02,Bezeichnung03,Bezeichnung04,Feld01,Feld02,Feld03,Feld04,Feld05 from Chef_desk_detail WHERE ProgID='DSGVO'", False)
            grdKunden.Visible = True
            grpStapelGefunden.Visible = True
        Else
            grdKunden.Visible = False
            grpStapelGefunden.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' A dry run through the shared deletion path, followed by a grid refresh so batch results
    ''' appear after the check.
    ''' </summary>
    Private Sub btnNurPruefung_Click(sender As Object, e As EventArgs) Handles btnNurPruefung.Click
        DatenLöschen(True, tbxDatenInfo_Loeschen)
        grdKundenSetzen()


    End Sub
    ''' <summary>
    ''' Produces the invoicing section as semicolon-separated text: first all header rows of the
    ''' info customer, then each header's positions under their own divider. On any exception it
    ''' shows the error and returns an empty string, so this section drops out of the combined text.
    ''' </summary>
    Private Function GetRechnungsDaten() As String

        Dim sql As String = ""
        Dim text As String = ""
        Dim dtkopf, dtPos As DataTable
        Try


            sql = "Select Nummer, RechungsDatum, RechnungsBetrag, Art, LieferscheinBetrag From KleinteilKopf WHERE KundenNummer=" & DatenInfo_Nummer & " And Gruppe= " & DatenInfo_Gruppe
            dtkopf = SqlConnector.GetData(sql, False)
            text = "Faktura Vorgänge" + vbNewLine
            text += "Nummer; RechungsDatum; Betrag; Art" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row As DataRow In dtkopf.Rows
                ' The amount column depends on Art. For example, Art 3 prints RechnungsBetrag and
                ' Art 2 prints LieferscheinBetrag.
                If row("Art") = 1 Or row("Art") = 3 Or row("Art") = 6 Or row("Art") = 10 Then
                    text &= row("Nummer") & ";" & row("RechungsDatum") & ";" & row("RechnungsBetrag") & ";" & row("Art") & vbNewLine
                Else
                    text &= row("Nummer") & ";" & row("RechungsDatum") & ";" & row("LieferscheinBetrag") & ";" & row("Art") & vbNewLine

                End If

            Next
            text += vbNewLine + "Faktura Positionen;" + vbNewLine
            text += "Nummer; ISBN;Matchcode; Stueck" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            ' A second pass over the same header table fetches positions per header number, so
            ' positions are grouped by header rather than mixed.
            For Each row1 As DataRow In dtkopf.Rows
                sql = "Select KopfNummer, ISBN, Matchcode, Stueck From KleinteilElemente WHERE KopfNummer=@KopfNummer"
                Dim cmdPos As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
                cmdPos.CommandType = CommandType.Text
                cmdPos.CommandText = sql
                cmdPos.Parameters.AddWithValue("@KopfNummer", row1("Nummer"))
                dtPos = SqlConnector.GetData(cmdPos, False)
                For Each row As DataRow In dtPos.Rows
                    text &= row("KopfNummer") & ";" & row("ISBN") & ";" & row("Matchcode") & ";" & row("Stueck") & vbNewLine
                Next
                text += "--------------------------------------------" + vbNewLine
                text += vbNewLine
            Next
            Return text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Same two-pass pattern as the invoicing section, using school book headers (number and
    ''' creation date) and their positions.
    ''' </summary>
    Private Function GetSchulbuchDaten() As String

        Dim sql As String = ""
        Dim text As String = ""
        Dim dtkopf, dtPos As DataTable
        Try


            sql = "Select Nummer, AnlageDatum From Schulbuch_Kopf WHERE KundenNummer=" & DatenInfo_Nummer & " And Gruppe= " & DatenInfo_Gruppe
            dtkopf = SqlConnector.GetData(sql, False)
            text = "Schulbuch Vorgänge" + vbNewLine
            text += "Nummer; Datum" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row As DataRow In dtkopf.Rows

                text &= row("Nummer") & ";" & row("AnlageDatum") & vbNewLine
            Next
            text += vbNewLine + "Schulbuch Positionen;" + vbNewLine
            text += "Nummer; ISBN;Matchcode; Stueck" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row1 As DataRow In dtkopf.Rows
                sql = "Select KopfNummer, ISBN, Matchcode, Stueck From Schulbuch_Elemente WHERE KopfNummer=@KopfNummer"
                Dim cmdPos As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
                cmdPos.CommandType = CommandType.Text
                cmdPos.CommandText = sql
                cmdPos.Parameters.AddWithValue("@KopfNummer", row1("Nummer"))
                dtPos = SqlConnector.GetData(cmdPos, False)
                For Each row As DataRow In dtPos.Rows
                    text &= row("KopfNummer") & ";" & row("ISBN") & ";" & row("Matchcode") & ";" & row("Stueck") & vbNewLine
                Next
                text += "--------------------------------------------" + vbNewLine
                text += vbNewLine
            Next

            Return text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""

        End Try

    End Function


    ''' <summary>
    ''' Cash register section. Receipts are selected by address number and group, and positions are
    ''' matched on the pair of register number and receipt number. Errors give an empty string.
    ''' </summary>
    Private Function GetKassenDaten() As String

        Dim sql As String = ""
        Dim text As String = ""
        Dim dtkopf, dtPos As DataTable
        Try


            sql = "Select Kassennr, BelegNr, Datum, ZahlungsBetrag  From KassenBelege WHERE ADrNummer=" & DatenInfo_Nummer & " And ADrGruppe= " & DatenInfo_Gruppe
            dtkopf = SqlConnector.GetData(sql, False)
            text = vbNewLine + vbNewLine + "Kasse Belege" + vbNewLine
            text += "Kassennr;BelegNr;Datum;ZahlungsBetrag" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row As DataRow In dtkopf.Rows

                text &= row("Kassennr") & ";" & row("BelegNr") & ";" & row("Datum") & ";" & row("ZahlungsBetrag") & vbNewLine
            Next
            text += vbNewLine + "Kasse Positionen;" + vbNewLine
            text += "KassenNr;BelegNr;ISBN;Matchcode;Menge" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row1 As DataRow In dtkopf.Rows
                sql = "Select KassenNr, BelegNr, ISBN, Matchcode, Menge From KassenVorgänge WHERE KassenNr=@KassenNr And BelegNr=@BelegNr"
                Dim cmdPos As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
                cmdPos.CommandType = CommandType.Text
                cmdPos.CommandText = sql
                cmdPos.Parameters.AddWithValue("@KassenNr", row1("KassenNr"))
                cmdPos.Parameters.AddWithValue("@BelegNr", row1("BelegNr"))
                dtPos = SqlConnector.GetData(cmdPos, False)
                For Each row As DataRow In dtPos.Rows
                    text &= row("Kassennr") & ";" & row("BelegNr") & ";" & row("ISBN") & ";" & row("Matchcode") & ";" & row("Menge") & vbNewLine
                Next
                text += "--------------------------------------------" + vbNewLine
                text += vbNewLine
            Next
            text += vbNewLine

            Return text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""

        End Try

    End Function
    ''' <summary>
    ''' Customer orders section. Headers are filtered by customer number only, without a group.
    ''' Details are joined to the article table with a left join, so a detail without a matching
    ''' article still produces a line with empty article fields.
    ''' </summary>
    Private Function GetKundenReservierungen() As String

        Dim sql As String = ""
        Dim text As String = ""
        Dim dtkopf, dtPos As DataTable
        Try


            sql = "Select  VorgangNr, DatumOrder  From Artikel_KundenReservierung " +
                " WHEre KundenNr=" & DatenInfo_Nummer
            dtkopf = SqlConnector.GetData(sql, False)
            text = vbNewLine + vbNewLine + "Bestellungen" + vbNewLine
            text += "VorgangNr; Bestellt_am" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row As DataRow In dtkopf.Rows

                text &= row("VorgangNr") & ";" & row("DatumOrder") & vbNewLine
            Next
            text += vbNewLine + "Bestellungen Positionen;" + vbNewLine
            text += "VorgangNr;ISBN;Matchcode;Menge" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row1 As DataRow In dtkopf.Rows
                sql = "Select Artikel_KundenReservierung.VorgangNr, Artikel.iSBN, Artikel.Matchcode, Artikel.VK  
                   From Artikel_KundenReservierung_Details 
                   Inner Join Artikel_KundenReservierung on Artikel_KundenReservierung.VorgangNr = Artikel_KundenReservierung_Details.VorgangNr 
                   Left Join Artikel ON Artikel.Artikelident=Artikel_KundenReservierung_Details.ArtikelIdent WHERE  Artikel_KundenReservierung.VorgangNr=@VorgangNr"
                Dim cmdPos As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
                cmdPos.CommandType = CommandType.Text
                cmdPos.CommandText = sql
                cmdPos.Parameters.AddWithValue("@VorgangNr", row1("VorgangNr"))
                dtPos = SqlConnector.GetData(cmdPos, False)
                For Each row As DataRow In dtPos.Rows
                    text &= row("VorgangNr") & ";" & row("ISBN") & ";" & row("Matchcode") & ";" & row("VK") & vbNewLine
                Next
                text += "--------------------------------------------" + vbNewLine
                text += vbNewLine
            Next
            text += vbNewLine

            Return text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""

        End Try

    End Function
    ''' <summary>
    ''' Subscriptions section. It is single-level and prints one line per subscription, with no
    ''' position lookup.
    ''' </summary>
    Private Function GetAboDaten() As String

        Dim sql As String = ""
        Dim text As String = ""
        Dim dtkopf As DataTable
        Try


            sql = "SELECT  Nummer,ErfassungsDatum, MatchCode,Stueck,Letzte_Ausführung from BuchAbos " +
                  "WHERE KundenNummer=" & DatenInfo_Nummer & " AND Gruppe=" & DatenInfo_Gruppe
            dtkopf = SqlConnector.GetData(sql, False)
            text = vbNewLine + vbNewLine + "Abo / Fortsetzungen" + vbNewLine
            text += "Nummer;ErfassungsDatum; MatchCode;Stueck;Letzte_Ausführung" + vbNewLine
            text += "--------------------------------------------" + vbNewLine
            For Each row As DataRow In dtkopf.Rows

                text &= row("Nummer") & ";" & row("ErfassungsDatum") & ";" & row("MatchCode") & ";" & row("Stueck") & ";" & row("Letzte_Ausführung") & vbNewLine
            Next
            text += vbNewLine

            Return text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Concatenates the five sections, separated by dividers, into the export box. A section that
    ''' failed contributes nothing, but its dividers remain.
    ''' </summary>
    Private Sub VorgängeAnzeigen()
        Dim text As String = ""

        text = GetRechnungsDaten()
        text += "----------------------------------------------------------------"
        text += GetKassenDaten()
        text += "----------------------------------------------------------------"
        text += GetKundenReservierungen()
        text += "----------------------------------------------------------------"
        text += GetAboDaten()
        text += "----------------------------------------------------------------"
        text += GetSchulbuchDaten()
        tbxDatenInfo_Datei.Text = text

    End Sub
    ''' <summary>
    ''' Writes both info boxes to a CSV file in the application path, named after the info
    ''' customer's number, then opens that folder in Explorer. Because the name uses only the
    ''' number, the same number in another group maps to the same file.
    ''' </summary>
    Private Sub DatenDesKundenSchreiben()
        Dim AnwPfad As String = App.ProgPfad.AnwendungsPfad
        Dim empfFile As String = AnwPfad + "\AdressDatenDSGVO_" + DatenInfo_Nummer.ToString + ".csv"
        ' The existing file is deleted up front, and the writer below also opens in overwrite
        ' mode.
        If FileIO.FileSystem.FileExists(empfFile) Then
            FileIO.FileSystem.DeleteFile(empfFile)
        End If
        Dim sw As System.IO.StreamWriter = Nothing
        Try

            ' Encoding.Unicode writes UTF-16 text with a byte-order mark.
            sw = New System.IO.StreamWriter(empfFile, False, System.Text.Encoding.Unicode)

            sw.WriteLine(tbxKundeDaten_Infos.Text)
            sw.WriteLine(tbxDatenInfo_Datei.Text)

            sw.Close()
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DatenDesKundenSchreiben von Adresse: " + DatenInfo_Nummer.ToString)
            MsgBox("Die Datei: " + empfFile + " wurde erzeugt")

            System.Diagnostics.Process.Start("explorer.exe", AnwPfad)

        Catch ex As Exception
            MsgBox(ex.ToString)
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DatenDesKundenSchreiben Fehler bei Adresse: " + DatenInfo_Nummer.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Records the outcome of a real run. It writes a log entry (one fixed message in batch mode,
    ''' otherwise chosen by looking the address up again), then appends one line to the protocol
    ''' file in the data path.
    ''' </summary>
    Private Sub LöschungDesKundenSchreiben(ByVal Nummer As Integer, ByVal Gruppe As Integer)
        If chkStapelAktiv.Checked Then
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DSGVO - Stapellöschung durchgeführt", Logging.Wichtigkeit.Warnung)

        Else
            ' If the address row no longer exists, it is logged as deleted. Otherwise a second
            ' lookup on Kunde_deaktiv chooses between the two remaining messages.
            If UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Adressen", "Nummer=" & Nummer & " AND GRUPPE=" & Gruppe)) Then
                ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DSGVO - Löschung der Adresse: " & Nummer, Logging.Wichtigkeit.Warnung)
            Else
                If UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Adressen", "Kunde_deaktiv<>0 AND Nummer=" & Nummer & " AND GRUPPE=" & Gruppe)) Then
                    ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DSGVO - Inaktiv gesetzt bei Adresse: " & Nummer, Logging.Wichtigkeit.Warnung)
                Else

                    ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "DSGVO - FEHLER Inaktiv setzen bei Adresse: " & Nummer, Logging.Wichtigkeit.Warnung)

                End If

            End If

        End If
        Dim AnwPfad As String = App.ProgPfad.DatenPfad
        Dim empfFile As String = AnwPfad + "\AdressDatenDSGVO_Protokoll.txt"
        Dim sw As System.IO.StreamWriter = Nothing

        Try

            ' Opened in append mode, so the protocol keeps growing across runs.
            sw = New System.IO.StreamWriter(empfFile, True, System.Text.Encoding.Unicode)
            Dim line As String
            ' Batch lines record the current time and the cutoff. Single lines record the current
            ' time, number and group, separated by semicolons.
            If chkStapelAktiv.Checked Then
                line = Now.ToString + "; Stapellöschen;" + Me.loeschen_VonDatum.ToString
            Else
                line = Now.ToString + ";" + Nummer.ToString + ";" + Gruppe.ToString
            End If
            sw.WriteLine(line)
            sw.Close()
            ProgLog.Anlegen(Logging.LibrasModul.Vierbasis, "Löschung von Adresse:" + Nummer.ToString + " wurde dokumentiert")

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Shows the full field list and then the transaction sections. The section queries read
    ''' DatenInfo_Nummer and DatenInfo_Gruppe rather than adrs, so those fields must be set before
    ''' this call, as both callers do.
    ''' </summary>
    Private Sub Infos_Daten_Anzeigen(ByVal adrs As Adresse)
        adrAnzeige(adrs, tbxKundeDaten_Infos, True)
        VorgängeAnzeigen()
    End Sub

    ''' <summary>
    ''' Same search pattern as the deletion side, but it sets only the info key. The key is cleared
    ''' first, so a search that returns nothing leaves no customer selected.
    ''' </summary>
    Private Sub btnKundeSuchen_Infos_Click(sender As Object, e As EventArgs) Handles btnKundeSuchen_Infos.Click
        DatenInfo_Nummer = 0
        DatenInfo_Gruppe = 0
        Me.Cursor = Cursors.WaitCursor
        AdrConnect.BeimAnlegenNeueMainform = True
        Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        Me.Cursor = Cursors.Default
        If adr IsNot Nothing Then
            DatenInfo_Nummer = adr.Nummer
            DatenInfo_Gruppe = adr.Gruppe
            Infos_Daten_Anzeigen(adr)
        End If
    End Sub
    ''' <summary>
    ''' Requires that both info boxes hold text, that is, that a customer has been shown, before
    ''' writing the file.
    ''' </summary>
    Private Sub btnDateiErzeugen_Click(sender As Object, e As EventArgs) Handles btnDateiErzeugen.Click
        If UtilString.IsStringLeer(tbxDatenInfo_Datei.Text) OrElse UtilString.IsStringLeer(tbxKundeDaten_Infos.Text) Then
            MsgBox("Bitte erst einen Kunden wählen")
            Exit Sub
        End If
        DatenDesKundenSchreiben()
    End Sub

    ''' <summary>
    ''' Real deletion through the shared path, which asks for three confirmations before running the
    ''' procedures.
    ''' </summary>
    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        DatenLöschen(False, tbxDatenInfo_Loeschen)

    End Sub
End Class
