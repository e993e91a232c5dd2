' Shows and edits the working-time bookings of one personnel address as a detail page of the
' address main window, together with period statistics from a stored procedure. A shared password
' guards access, and the main form caches the outcome. ShowAdresse checks that flag, then reloads
' the grid through grdZeitenSetzen and the statistic boxes through StatistikRechnen. setEnabeled
' decides editability from the flag and the main form's edit mode. The grid is bound to an
' editable query result kept in m_SqlReZeiten, and cell validation writes edits back through
' Speichern, while print, preview and CSV export can afterwards flag the loaded rows as
' transferred.
Imports lorreZo
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.App
Imports BelleTra.Basis.Variables
Imports BelleTra.Adressen.Allgemein

Public Class AdrDetailsPersonalZeiten
    Inherits EvrovanForm
    Implements IAdrDetailForm
    ''' <summary>
    ''' Address whose times are shown. ShowAdresse replaces it when a non-null address is passed,
    ''' and the queries, the statistics and new bookings read its number and group.
    ''' </summary>
    Private m_Adresse As Adresse
    ''' <summary>
    ''' Owning main window. It supplies the bsAdr binding source, the cached Personal_PasswortOK
    ''' flag, the view status and the address tree used for navigation. ShowAdresse and setEnabeled
    ''' dereference it without a check.
    ''' </summary>
    Private m_MainForm As AdrMain
    ''' <summary>
    ''' Editable result behind the grid, replaced on every grdZeitenSetzen. Speichern and
    ''' uebergebenSetzen save through it, so both work only after a successful load.
    ''' </summary>
    Private m_SqlReZeiten As SqlConnectResult
#Region "Start"

    ''' <summary>
    ''' Keeps the address and main window, then registers the navigation buttons, date pickers, grid
    ''' and target-hour boxes in the base form's ControlsDoNotEnabledSetzen collection. setEnabeled
    ''' sets the Enabled state of the pickers, the grid and the hour boxes itself.
    ''' </summary>
    Public Sub New(nAdresse As Adresse, nMainForm As AdrMain)
        InitializeComponent()
        m_Adresse = nAdresse
        m_MainForm = nMainForm

        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Bis_Zeiten)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Von_Zeiten)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grdZeiten)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtZeitMonat)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtZeitWoche)
    End Sub

    ''' <summary>
    ''' LoadFormular runs first: it fills the combo columns, sets the date range and binds the text
    ''' boxes before ShowAdresse loads data and asks for the password.
    ''' </summary>
    Private Sub AdrDetailsReservierungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub LoadFormular()
        ' Lookup lists for the two combo columns are bound sorted by Bezeichnung; clearing
        ' DataSource first makes the column take the new table.
        With clm_cmbArt
            .DataSource = Nothing
            .DataSource = SQLConnect.GetData("SELECT Art, Bezeichnung FROM Zeiterfassung_Art ORDER BY Bezeichnung", False)
            .ValueMember = "Art"
            .DisplayMember = "Bezeichnung"
        End With

        With clm_cmb_ZeitArt
            .DataSource = Nothing
            .DataSource = SQLConnect.GetData("SELECT Nummer, Bezeichnung FROM Zeiterfassung_ZeitArt ORDER BY Bezeichnung", False)
            .ValueMember = "Nummer"
            .DisplayMember = "Bezeichnung"
        End With


        ' The default range runs from the first of the current month to the first of the next
        ' month. grdZeitenSetzen widens the upper bound to 23:59:59.999, so bookings on that next
        ' first day are included too. Setting the pickers raises their ValueChanged handlers,
        ' which call grdZeitenSetzen.
        Dim nDate As Date = New Date(Now.Year, Now.Month, 1)
        Von_Zeiten.Value = nDate

        Bis_Zeiten.Value = nDate.AddMonths(1)

        ' Target hours per month and week and the morning and evening bonus times are bound to the
        ' main window's address binding source, so their edits go into the address record, not
        ' into the times table.
        txtZeitMonat.DataBindings.Add("Text", m_MainForm.bsAdr, "SollMengeMonat")
        txtZeitWoche.DataBindings.Add("Text", m_MainForm.bsAdr, "SollMengeWoche")

        txtBonusZeit_Morgens.DataBindings.Add("Text", m_MainForm.bsAdr, "BonusZeit_Morgens")
        txtBonusZeit_Abends.DataBindings.Add("Text", m_MainForm.bsAdr, "BonusZeit_Abends")
    End Sub

    ''' <summary>
    ''' The overload without an argument reloads the current m_Adresse, because a Nothing argument
    ''' keeps it.
    ''' </summary>
    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub



#End Region

#Region "Zeiten"
    ''' <summary>
    ''' True while grdZeitenSetzen rebinds the grid. grdZeiten_BeginCellEdit reads it to suppress
    ''' its hint during loading.
    ''' </summary>
    Dim isLoading As Boolean = True

    ''' <summary>
    ''' Rebinds both combo columns to the same lookup tables as LoadFormular, unsorted and through
    ''' AdrConnect.SqlConnector. It is called after each grid reload.
    ''' </summary>
    Private Sub cmbBoxenStetzen()
        Dim cTmp As DataGridViewComboBoxColumn
        cTmp = CType(grdZeiten.Columns("clm_cmb_ZeitArt"), DataGridViewComboBoxColumn)
        cTmp.DataSource = Allgemein.AdrConnect.SqlConnector.GetData("SELECT Nummer, Bezeichnung From Zeiterfassung_ZeitArt", False)
        cTmp.DisplayMember = "Bezeichnung"
        cTmp.ValueMember = "Nummer"

        cTmp = New DataGridViewComboBoxColumn
        cTmp = CType(grdZeiten.Columns("clm_cmbArt"), DataGridViewComboBoxColumn)
        cTmp.DataSource = Allgemein.AdrConnect.SqlConnector.GetData("SELECT Art, Bezeichnung From Zeiterfassung_Art", False)
        cTmp.DisplayMember = "Bezeichnung"
        cTmp.ValueMember = "Art"
    End Sub

    ''' <summary>
    ''' Reloads the bookings for the picker range into the grid. The outer condition skips the
    ''' reload while the main window has no address data, the grid has data bindings or no address
    ''' is set. setEnabeled still runs afterwards.
    ''' </summary>
    Private Sub grdZeitenSetzen()
        isLoading = True
        If Not m_MainForm Is Nothing AndAlso Not m_MainForm.bsAdr.DataSource Is Nothing AndAlso grdZeiten.DataBindings.Count <= 0 AndAlso Not m_Adresse Is Nothing Then

            ' The range is normalised to whole days: Von from 00:00:00.000, Bis up to
            ' 23:59:59.999. A Von and Bis on the same day therefore return all bookings of that
            ' day.
            Dim dBis As Date = New Date(Bis_Zeiten.Value.Year, Bis_Zeiten.Value.Month, Bis_Zeiten.Value.Day, 23, 59, 59, 999)
            Dim dVon As Date = New Date(Von_Zeiten.Value.Year, Von_Zeiten.Value.Month, Von_Zeiten.Value.Day, 0, 0, 0, 0)
            ' Besides the row columns, MengeTagGes sums Menge over all rows of the same address
            ' whose Von falls on the same calendar day, compared as dd.MM.yyyy text. That day
            ' total is limited neither by the date filter nor by group, so it can include rows
            ' outside the shown range. Only group 4 rows are listed.
            Dim strSql As String = "SELECT *,  (Select sum(b.Menge) from [dbo].[Adressen_Personal_Zeiten] b where a.adrnummer = b.adrnummer and format(b.von,'dd.MM.yyyy') = format(a.von,'dd.MM.yyyy'))  as MengeTagGes
                    FROM Adressen_Personal_Zeiten a WHERE a.AdrNummer=" & m_Adresse.Nummer & " AND a.AdrGruppe=" & 4
            strSql &= " AND BuchungsDatum>='" & UtilDate.DateToSQLFormat(dVon) & "' AND Buchungsdatum<='" & UtilDate.DateToSQLFormat(dBis) & "'"

            ' Newest booking date first.
            strSql &= " ORDER BY Buchungsdatum DESC"
            ' Grid and binding source are unbound before the new query so no rows from the
            ' previous range remain. If the query returns Nothing, both stay empty.
            grdZeiten.DataSource = Nothing
            bsPersonalZeiten.DataSource = Nothing

            m_SqlReZeiten = Nothing
            m_SqlReZeiten = Allgemein.AdrConnect.SqlConnector.GetDataEdit(strSql)

            If Not m_SqlReZeiten Is Nothing Then

                bsPersonalZeiten.DataSource = m_SqlReZeiten.DataTable
                ' Columns come from the designer, so automatic generation is turned off. The
                ' formats show only times for Von and Bis and the date for BuchungsDatum. Menge is
                ' read-only because grdZeiten_CellValidating computes it from Von and Bis.
                grdZeiten.AutoGenerateColumns = False
                grdZeiten.DataSource = bsPersonalZeiten.DataSource
                bNavPersonalZeiten.BindingSource = bsPersonalZeiten
                grdZeiten.Columns("clm_Von").DefaultCellStyle.Format = "HH:mm"
                grdZeiten.Columns("clm_Bis").DefaultCellStyle.Format = "HH:mm"
                grdZeiten.Columns("clm_BuchungsDatum").DefaultCellStyle.Format = "dd.MM.yyyy"
                grdZeiten.Columns("clm_BuchungsDatum").ReadOnly = False
                grdZeiten.Columns("clm_Menge").ReadOnly = True

                cmbBoxenStetzen()
                grdZeiten.Enabled = True

                ' Base-form enabling is applied once data is bound; setEnabeled runs afterwards
                ' and sets this page's controls.
                EvrovanFormControlsEnabledSetzen = True
                EvrovanForm_SetControlEnabled()
            End If
        End If

        ' Cleared even when the load was skipped, so edit hints work again.
        isLoading = False
        setEnabeled()
    End Sub


    ''' <summary>
    ''' Fills the statistic boxes from the Zeiterfassung_Statistik procedure for the current
    ''' address, with Art 0 and the current time as start. Each output is declared InputOutput and
    ''' seeded with a decimal 0 so it carries a type and value into the call. After ExecuteNonQuery
    ''' the values are read back: current and previous periods through UtilDouble.NZ, averages
    ''' rounded to two decimals. m_Adresse must be set.
    ''' </summary>
    Private Sub StatistikRechnen()
        Dim cmd As SqlClient.SqlCommand = SQLConnect.CreateSqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Zeiterfassung_Statistik"
        cmd.Parameters.AddWithValue("@IN_AdrNummer", m_Adresse.Nummer)
        cmd.Parameters.AddWithValue("@IN_AdrGruppe", m_Adresse.Gruppe)
        cmd.Parameters.AddWithValue("@IN_Art", 0)
        cmd.Parameters.AddWithValue("@IN_StartDatum", Now)

        cmd.Parameters.AddWithValue("@Out_AktWoche", 0D)
        cmd.Parameters("@Out_AktWoche").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_AktMonat", 0D)
        cmd.Parameters("@Out_AktMonat").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_AktJahr", 0D)
        cmd.Parameters("@Out_AktJahr").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_VorWoche", 0D)
        cmd.Parameters("@Out_VorWoche").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_VorMonat", 0D)
        cmd.Parameters("@Out_VorMonat").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_VorJahr", 0D)
        cmd.Parameters("@Out_VorJahr").Direction = ParameterDirection.InputOutput

        cmd.Parameters.AddWithValue("@Out_DurchWoche", 0D)
        cmd.Parameters("@Out_DurchWoche").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_DurchMonat", 0D)
        cmd.Parameters("@Out_DurchMonat").Direction = ParameterDirection.InputOutput
        cmd.Parameters.AddWithValue("@Out_DurchJahr", 0D)
        cmd.Parameters("@Out_DurchJahr").Direction = ParameterDirection.InputOutput

        cmd.ExecuteNonQuery()

        'aktuell
        txtAktWoche.Text = UtilDouble.NZ(cmd.Parameters("@Out_AktWoche").Value)
        txtAktMonat.Text = UtilDouble.NZ(cmd.Parameters("@Out_AktMonat").Value)
        txtAktJahr.Text = UtilDouble.NZ(cmd.Parameters("@Out_AktJahr").Value)

        'vergangen
        txtVorWoche.Text = UtilDouble.NZ(cmd.Parameters("@Out_VorWoche").Value)
        txtVorMonat.Text = UtilDouble.NZ(cmd.Parameters("@Out_VorMonat").Value)
        txtVorJahr.Text = UtilDouble.NZ(cmd.Parameters("@Out_VorJahr").Value)

        'Durchschnitt
        txtDurchWoche.Text = UtilDouble.SetNachkomma(cmd.Parameters("@Out_DurchWoche").Value, 2)
        txtDurchMonat.Text = UtilDouble.SetNachkomma(cmd.Parameters("@Out_DurchMonat").Value, 2)
        txtDurchJahr.Text = UtilDouble.SetNachkomma(cmd.Parameters("@Out_DurchJahr").Value, 2)

    End Sub

    ''' <summary>
    ''' Returns True without a prompt when no password is configured. Otherwise the entry must equal
    ''' the stored text exactly, so a different or empty entry fails.
    ''' </summary>
    Private Function PasswortEingeben() As Boolean
        Dim strPasswort As String = UtilString.NZ(GlobalVar.Zeiterfassung_Passwort)
        If UtilString.IsStringLeer(strPasswort) Then Return True

        Dim strNeuePwEingabe As String = EvrovanEingabeBox.ShowPasswordEingabe("Passwort", "Personal Passwort erforderlich", "")
        If strPasswort = strNeuePwEingabe Then Return True Else Return False
    End Function


    ''' <summary>
    ''' Entry point from the main window, where a Nothing argument keeps the current address. The
    ''' password is only asked while the main window's flag is False, and a success is stored there,
    ''' so later calls skip the prompt. Without access the grid and statistics are not reloaded, and
    ''' setEnabeled locks editing.
    ''' </summary>
    Public Sub ShowAdresse(nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse

        If Not nAdresse Is Nothing Then m_Adresse = nAdresse
        If Not m_MainForm.Personal_PasswortOK Then m_MainForm.Personal_PasswortOK = PasswortEingeben()

        If m_MainForm.Personal_PasswortOK Then
            grdZeitenSetzen()
            StatistikRechnen()
        Else
            EvrovanMsgBox.Show("Das Passwort für die Personaldaten ist leider falsch", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
        setEnabeled()
    End Sub

    ''' <summary>
    ''' Editing is allowed only with a valid password and the main window in Bearbeiten status. The
    ''' date pickers and the grid stay enabled in every case so the list can be browsed; only
    ''' ReadOnly and the action buttons follow the status.
    ''' </summary>
    Sub setEnabeled()
        Dim blnStatus As Boolean = False

        If m_MainForm.Personal_PasswortOK Then

            If m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten Then
                blnStatus = True
            Else
                blnStatus = False
            End If
        Else
            blnStatus = False
        End If

        Bis_Zeiten.Enabled = True
        Von_Zeiten.Enabled = True
        grdZeiten.Enabled = True
        grdZeiten.ReadOnly = Not blnStatus
        btnNeuArbeit.Enabled = blnStatus
        btnNeuPause.Enabled = blnStatus
        btnZeitLoeschen.Enabled = blnStatus
        btnPwAendern.Enabled = blnStatus

        txtZeitMonat.Enabled = blnStatus
        txtZeitWoche.Enabled = blnStatus

        txtBonusZeit_Abends.Enabled = blnStatus
        txtBonusZeit_Morgens.Enabled = blnStatus


        ' Print, export and preview also need at least one loaded row, so an empty range cannot be
        ' output or marked as transferred.
        If bsPersonalZeiten.Count > 0 And blnStatus Then
            cmdDrucken.Enabled = True
            cmdExport.Enabled = True
            cmdVorschau.Enabled = True
        Else
            cmdDrucken.Enabled = False
            cmdExport.Enabled = False
            cmdVorschau.Enabled = False

        End If
    End Sub


#End Region


#Region "Implements"
    ''' <summary>
    ''' A right click opens the address tree's context menu for this page when the main window and
    ''' its tree exist.
    ''' </summary>
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs)

        If e.Button = MouseButtons.Right AndAlso Not m_MainForm Is Nothing AndAlso Not m_MainForm.AdrBaum Is Nothing Then
            m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
        End If

    End Sub

    ''' <summary>
    ''' Both interface callbacks just reload the page, which raises the password prompt if access
    ''' has not been granted yet.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        ShowAdresse()
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ShowAdresse()
    End Sub


    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs)
        SetControlStatus()
    End Sub

    Private Sub SetControlStatus()
        ' btnNext's visibility follows the Enabled state of btnEnabledStatus.
        btnNext.Visible = btnEnabledStatus.Enabled
        btnPrev.Visible = btnPrev.Enabled
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Previous jumps to the Faktura detail node and next jumps to the Nachricht node of the
        ' address tree.
        If Not m_MainForm Is Nothing AndAlso Not m_MainForm.AdrBaum Is Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Faktura)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If Not m_MainForm Is Nothing AndAlso Not m_MainForm.AdrBaum Is Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Nachricht)
    End Sub

    ''' <summary>
    ''' Setting the address does not reload the grid; ShowAdresse does.
    ''' </summary>
    Public Property Adresse() As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(ByVal value As Adresse)
            m_Adresse = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the editable result that SatzAnlegen uses to insert a new booking; each insert
    ''' overwrites it.
    ''' </summary>
    Public Property SqlRe() As SqlConnectResult Implements IAdrDetailForm.SqlRe
#End Region

#Region "Reservierungen"
#End Region


    ''' <summary>
    ''' Deletes the current row after confirmation, identified by its clmID cell. Rows flagged
    ''' Uebergeben are refused with a ten-second hint. The grid is reloaded afterwards so the day
    ''' totals are recalculated.
    ''' </summary>
    Private Sub btnZeitLoeschen_Click(sender As Object, e As EventArgs) Handles btnZeitLoeschen.Click
        If grdZeiten.RowCount <= 0 OrElse grdZeiten.CurrentRow Is Nothing Then Exit Sub

        If UtilBool.NZ(grdZeiten.CurrentRow.Cells("clm_Uebergeben").Value, False) Then
            clsPushNotification.showPushInfo("Hinweis: Übergebene Datensätze können nicht bearbeitet werden.", 10)
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Soll die gebuchte Zeit am " & grdZeiten.Rows(grdZeiten.CurrentRow.Index).Cells("clm_BuchungsDatum").Value & " wirklich gelöscht werden?", EvrovanMsgBoxStyle.PictureInformation, "Zeit löschen", "Zeit nicht löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            SQLConnect.RunSql("DELETE FROM Adressen_Personal_Zeiten WHERE ID = " & grdZeiten.Rows(grdZeiten.CurrentRow.Index).Cells("clmID").Value, True, True, 30)
            grdZeitenSetzen()
        End If
    End Sub

    Private Sub btnNeuArbeit_Click(sender As Object, e As EventArgs) Handles btnNeuArbeit.Click
        SatzAnlegen(False)
    End Sub

    Private Sub btnNeuPause_Click(sender As Object, e As EventArgs) Handles btnNeuPause.Click
        SatzAnlegen(True)
    End Sub


    ''' <summary>
    ''' Anlegen um Zeiten zu erfassen
    ''' </summary>
    Private Sub SatzAnlegen(nPause As Boolean)

        ' The event log entry is written before the address check, so it is recorded even when no
        ' booking is created.
        AdrBaum.addEventLogEntry(Me.Name, "ZeitenErfassen")

        If Adresse Is Nothing Then Exit Sub

        Dim dDatum As Date = Now

        ' The ID = -1 filter yields an editable table with the right columns. Rows(0) then refers
        ' to the added row, which holds only if no record has ID -1.
        SqlRe = Allgemein.AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen_Personal_Zeiten WHERE ID = -1")
        SqlRe.DataTable.Rows.Add(SqlRe.DataTable.NewRow())

        With SqlRe.DataTable.Rows(0)
            ' Art 1 marks a pause and 10 a working period; the grid displays them through the
            ' Zeiterfassung_Art lookup.
            If nPause Then
                .Item("Art") = 1
            Else
                .Item("Art") = 10
            End If

            .Item("BuchungsDatum") = dDatum

            .Item("AdrGruppe") = CInt(m_Adresse.Gruppe)
            .Item("AdrNummer") = m_Adresse.Nummer

            ' Von and Bis both start at the current time, so the new row has zero duration until
            ' the user edits the times and the grid validation computes Menge.
            .Item("Von") = dDatum
            .Item("Bis") = dDatum
        End With


        ' The row is saved before grdZeitenSetzen, so the reload shows it, provided the current
        ' time lies in the picker range.
        SqlRe.SaveChanges()

        grdZeitenSetzen()
    End Sub

    Private Sub cmdVorschau_Click(sender As Object, e As EventArgs) Handles cmdVorschau.Click
        ' The report gets the address and the picker range, with Bis extended to 23:59:59 of its
        ' day. Afterwards the user is asked whether to mark the loaded rows as transferred.
        Dim drvZeit As New lorreZo.clsPersonalzeiten(0, Me.Adresse.Nummer, Me.Adresse.Gruppe, Von_Zeiten.Value, New Date(Bis_Zeiten.Value.Year, Bis_Zeiten.Value.Month, Bis_Zeiten.Value.Day, 23, 59, 59))

        Dim m_Druckengine As New FormAusdrucke()
        m_Druckengine.ConnectString = SQLConnect.ConnectionString
        m_Druckengine.LokalerPfad = App.ProgPfad.LokalerPfad
        m_Druckengine.Preview(drvZeit)

        FrageUebergebenSetzen()

    End Sub

    Private Sub cmdDrucken_Click(sender As Object, e As EventArgs) Handles cmdDrucken.Click

        ' Uses the same report parameters as the preview, then asks the same question.
        Dim drvZeit As New lorreZo.clsPersonalzeiten(0, Me.Adresse.Nummer, Me.Adresse.Gruppe, Von_Zeiten.Value, New Date(Bis_Zeiten.Value.Year, Bis_Zeiten.Value.Month, Bis_Zeiten.Value.Day, 23, 59, 59))

        Dim m_Druckengine As New FormAusdrucke()
        m_Druckengine.ConnectString = SQLConnect.ConnectionString
        m_Druckengine.LokalerPfad = App.ProgPfad.LokalerPfad
        m_Druckengine.Print(drvZeit, 0, False)

        FrageUebergebenSetzen()
    End Sub

    ''' <summary>
    ''' Exports the address's bookings in the range as semicolon-separated UTF-8 CSV.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Dim dateiDialog As New SaveFileDialog
        dateiDialog.Filter = "*.csv | *.*"
        dateiDialog.DefaultExt = "csv"
        dateiDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        Dim ergebnis As DialogResult = dateiDialog.ShowDialog()

        If ergebnis = DialogResult.OK Then
            Dim strDateiname As String
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Dim schreibeErgebnis As Boolean = True
            Dim writer As System.IO.StreamWriter = Nothing

            Try
                With dateiDialog

                    ' Unlike grdZeitenSetzen, this query uses m_Adresse.Gruppe and the raw picker
                    ' values including their time of day, so the exported rows can differ from the
                    ' grid's.
                    Dim sqlSelectPersonalzeit As String = "SELECT * FROM Adressen_Personal_Zeiten " &
                                              String.Format("WHERE AdrGruppe = {0} And AdrNummer = {1} AND BuchungsDatum >= '{2}' AND BuchungsDatum <= '{3}' ",
                                                            CInt(m_Adresse.Gruppe),
                                                            m_Adresse.Nummer,
                                                            UtilDate.DateToSQLFormat(Von_Zeiten.Value),
                                                            UtilDate.DateToSQLFormat(Bis_Zeiten.Value))

                    Dim dt As DataTable = SQLConnect.GetData(sqlSelectPersonalzeit, False)
                    Dim outStr As String = DataTableExport.ToCSV(dt, ";")
                    strDateiname = .FileName

                    ' False overwrites an existing file, and Finally closes the writer even when
                    ' writing fails.
                    writer = New System.IO.StreamWriter(strDateiname, False, encoding)
                    writer.Write(outStr)
                    writer.Flush()
                End With
            Catch ex As Exception
                ' A failure anywhere from query to write is reported once and suppresses the
                ' follow-up questions below.
                schreibeErgebnis = False
                EvrovanMsgBox.Show("Fehler beim Schreiben der csv. Export nicht erfolgreich",
                                   EvrovanMsgBoxStyle.ButtonOKOnly,
                                   "Personalzeiten")
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try

            If schreibeErgebnis Then
                ' After success the user may open the target folder in Explorer, then is asked
                ' whether to mark rows as transferred.
                Dim ergDatei As EvrovanMsgBoxResult = EvrovanMsgBox.Show(
                    String.Format("CSV-Export erfolgreich{0} Die Datei im Exploere anzeigen?", vbNewLine),
                    EvrovanMsgBoxStyle.PictureInformation Or EvrovanMsgBoxStyle.ButtonYesNo,
                    "Personalzeiten")

                Dim verzeichnisname As String = System.IO.Path.GetDirectoryName(strDateiname)
                Dim dateiname As String = System.IO.Path.GetFileName(strDateiname)

                If ergDatei = EvrovanMsgBoxResult.EvrovanYes AndAlso Not String.IsNullOrWhiteSpace(strDateiname) Then
                    UtilFile.OpenFolderInExplorer(verzeichnisname, dateiname)
                End If

                FrageUebergebenSetzen()
            End If
        End If
    End Sub

    Private Sub FrageUebergebenSetzen()
        ' Only a Yes answer changes data.
        If EvrovanMsgBox.Show("Zeiten auf ""übergeben"" setzen?", EvrovanMsgBoxStyle.PictureInformation, "Ja", "Nein", "AdrDetailsPersonalZeiten", "uebergeben setzen", "Personalzeiten") = EvrovanMsgBoxResult.EvrovanYes Then
            uebergebenSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Flags every row currently loaded in m_SqlReZeiten, which is the grid's range and not
    ''' necessarily the set printed or exported. All rows are saved in one call, and a prior
    ''' successful grid load is required.
    ''' </summary>
    Private Sub uebergebenSetzen()
        For Each datatableRow As DataRow In m_SqlReZeiten.DataTable.Rows
            datatableRow.Item("Uebergeben") = True
        Next

        m_SqlReZeiten.SaveChanges()
    End Sub

    Private Sub Speichern()
        ' Commits the pending grid edit into the bound DataTable with EndEdit, then writes all
        ' changes of m_SqlReZeiten. Nothing happens when nothing is bound.
        If grdZeiten.DataSource Is Nothing OrElse m_SqlReZeiten Is Nothing Then Exit Sub

        bsPersonalZeiten.DataSource = grdZeiten.DataSource
        bsPersonalZeiten.EndEdit()
        m_SqlReZeiten.DataTable = bsPersonalZeiten.DataSource
        m_SqlReZeiten.SaveChanges()
    End Sub

    Private Sub grdZeiten_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdZeiten.RowValidated

    End Sub

    Private Sub grdZeiten_BeginCellEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdZeiten.CellBeginEdit
        Dim grdRow As DataGridViewRow = grdZeiten.Rows(e.RowIndex)

        ' The comparison result is stored, not the cell value. The edit is cancelled whenever
        ' Value = False does not hold, which covers rows flagged True. During loading the cancel
        ' still happens and only the hint is suppressed.
        Dim uebergeben As Object = grdZeiten.Rows(e.RowIndex).Cells("clm_Uebergeben").Value = False

        If Not uebergeben Then
            If Not isLoading Then clsPushNotification.showPushInfo("Hinweis: Übergebene Datensätze können nicht bearbeitet werden.", 10)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs before a cell's new value is committed: e.FormattedValue is the entered text while the
    ''' cell still holds the old value.
    ''' </summary>
    Private Sub grdZeiten_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdZeiten.CellValidating
        ' With no rows, only the pending changes are written.
        If grdZeiten.RowCount <= 0 Then
            Speichern()
            Exit Sub
        End If

        ' Only the time is edited in Von and Bis. The typed text is appended to the date part of
        ' the stored value, so the booking day is kept: a Von at 08:00 with input 09:30 becomes
        ' the same day at 09:30.
        If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Von" Or grdZeiten.Columns(e.ColumnIndex).Name = "clm_Bis" Then
            Dim dVon As Date = grdZeiten.CurrentRow.Cells("clm_Von").Value
            Dim dBis As Date = grdZeiten.CurrentRow.Cells("clm_Bis").Value

            If IsDate(e.FormattedValue) Then

                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Von" Then grdZeiten.CurrentRow.Cells("clm_Von").Value = CDate(dVon.ToShortDateString) & " " & e.FormattedValue
                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Bis" Then grdZeiten.CurrentRow.Cells("clm_Bis").Value = CDate(dBis.ToShortDateString) & " " & e.FormattedValue

                ' The save happens before Menge is recalculated below, so the new Menge is written
                ' by a later Speichern call.
                Speichern()
            Else
                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Von" Then grdZeiten.CurrentRow.Cells("clm_Von").Value = dVon
                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Bis" Then grdZeiten.CurrentRow.Cells("clm_Bis").Value = dBis

                MsgBox("Keine gültige Zeit")
                Exit Sub
            End If
            ' Menge is the difference in whole minutes divided by 60, rounded to two decimals: Von
            ' 08:00 and Bis 16:45 give 525 minutes, so 8.75. A negative result restores the edited
            ' cell's previous value.
            Dim dZeit As Double = UtilDouble.SetNachkomma(DateDiff(DateInterval.Minute, grdZeiten.CurrentRow.Cells("clm_Von").Value, grdZeiten.CurrentRow.Cells("clm_Bis").Value) / 60, 2)
            If dZeit < 0 Then
                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Von" Then grdZeiten.CurrentRow.Cells("clm_Von").Value = dVon
                If grdZeiten.Columns(e.ColumnIndex).Name = "clm_Bis" Then grdZeiten.CurrentRow.Cells("clm_Bis").Value = dBis
                MsgBox("ACHTUNG - negative Zeit nicht möglich.")
            Else
                grdZeiten.CurrentRow.Cells("clm_Menge").Value = dZeit
            End If
        ElseIf grdZeiten.Columns(e.ColumnIndex).Name = "clm_BuchungsDatum" Then
            ' A new booking date moves Von and Bis to the same day while keeping their times, so
            ' Von's day, which groups the day total, matches the booking date. Input that does not
            ' parse as dd.MM.yyyy is ignored and leaves Von and Bis unchanged.
            Try
                Dim dVon As Date = grdZeiten.CurrentRow.Cells("clm_Von").Value
                Dim dBis As Date = grdZeiten.CurrentRow.Cells("clm_Bis").Value

                Dim dNeu As Date = Date.ParseExact(e.FormattedValue, "dd.MM.yyyy", Nothing)

                If dNeu.Day <> dVon.Day Or dNeu.Month <> dVon.Month Or dNeu.Year <> dVon.Year Then
                    dVon = New Date(dNeu.Year, dNeu.Month, dNeu.Day, dVon.Hour, dVon.Minute, dVon.Second)
                    dBis = New Date(dNeu.Year, dNeu.Month, dNeu.Day, dBis.Hour, dBis.Minute, dBis.Second)
                    grdZeiten.CurrentRow.Cells("clm_Von").Value = dVon
                    grdZeiten.CurrentRow.Cells("clm_Bis").Value = dBis

                End If
            Catch ex As Exception
                'Fehler in Eingabeformat tolerieren
            End Try

        ElseIf grdZeiten.Columns(e.ColumnIndex).Name = "clm_Bemerkung" Then
            ' Leaving a remark cell triggers a save of pending changes.
            Speichern()
        End If
    End Sub

    Private Sub txtZeitMonat_TextChanged(sender As Object, e As EventArgs) Handles txtZeitMonat.TextChanged
        ' Debug output only; the value reaches the address record through the binding set in
        ' LoadFormular.
        Debug.Print(txtZeitMonat.Text)
    End Sub

    Private Sub btnPwAendern_Click(sender As Object, e As EventArgs) Handles btnPwAendern.Click
        ' Changes the shared password in GlobalVar only after the old one is entered correctly and
        ' the new one is non-empty and typed twice identically. The Personal_PasswortOK flag is
        ' left as it is.
        Dim blnPwAlt As String = EvrovanEingabeBox.ShowPasswordEingabe("Bitte geben Sie das bisherige Passwort ein", "Passwort", "")
        If blnPwAlt = GlobalVar.Zeiterfassung_Passwort Then
            Dim strNeuerPw As String = EvrovanEingabeBox.ShowPasswordEingabe("Bitte geben Sie das neue Passwort ein", "Passwort", "")
            If strNeuerPw <> "" Then


                Dim strNeuerPwWdh As String = EvrovanEingabeBox.ShowPasswordEingabe("Bitte wiederholen Sie das neue Passwort.", "Passwort", "")

                If strNeuerPw = strNeuerPwWdh Then
                    GlobalVar.Zeiterfassung_Passwort = strNeuerPw
                    EvrovanMsgBox.Show("Das neue Kennwort wurde gespeichert!", EvrovanMsgBoxStyle.ButtonOKOnly)
                Else
                    EvrovanMsgBox.Show("Die Kennwörter stimmen nicht überein!", EvrovanMsgBoxStyle.ButtonOKOnly)
                End If
            Else
                EvrovanMsgBox.Show("Das Kennwort darf nicht leer sein!", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If

        Else
            EvrovanMsgBox.Show("Das Kennwort ist falsch!", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Private Sub Bis_Zeiten_ValueChanged(sender As Object, e As EventArgs) Handles Bis_Zeiten.ValueChanged
        ' Every change of either picker reloads the grid. The statistics are not recalculated,
        ' since StatistikRechnen uses the current time rather than the picker range.
        grdZeitenSetzen()
    End Sub

    Private Sub Von_Zeiten_ValueChanged(sender As Object, e As EventArgs) Handles Von_Zeiten.ValueChanged
        grdZeitenSetzen()
    End Sub
End Class
