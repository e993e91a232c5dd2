' Shows the dunning selection rows stored for the current computer and starts printing or
' previewing them. On load, the clerk list and the two date fields are filled first, and then the
' selection table is bound to the grid. Both print buttons pass the clerk, the computer ID and the
' two dates to the print class, along with two callbacks. One callback marks each printed
' customer's rows in the selection table, and the other ends the dialog with OK when the preview
' closes.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports quatero.Druckengine
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Kostenueberwachung
Imports Quatero.Dokumente.Daten
Imports Quatero.Basis.IxmeTo
Imports DebiConnect
Imports Quatero.Controls

Public Class DebiVerwMahnungDrucken


    Private Sub DebiVerwMahnungDrucken_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
        ShowData()
    End Sub

    Private Sub DebiVerwMahnungDrucken_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any close that did not set OK becomes Cancel, so callers only ever see OK or Cancel.
        If DialogResult <> DialogResult.OK Then
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub LoadFormular()
        ' Default dates are today for payments considered and ten days later for the last
        ' deadline.
        txtZahlungBerücksichtigt.Text = Date.Today
        txtLetzteFrist.Text = Date.Today.AddDays(10)

        Dim dt As DataTable
        ' Only program users are listed, the entry named 'Alle' is left out, and the list is
        ' sorted by name. The combo shows the name and keeps the resource ID as its value.
        dt = DebiConnect.SqlConnector.GetData("SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung  FROM pm_Ressourcen  WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle'))  ORDER BY pm_Ressourcen.Bezeichnung")
        cmbSachbearbeiter.DataSource = dt
        cmbSachbearbeiter.DisplayMember = "Bezeichnung"
        cmbSachbearbeiter.ValueMember = "RessourceID"
        cmbSachbearbeiter.SelectedValue = ZugriffRecht.GetCurrentUserID

        'Sachbearbeiter kann Mahnung nur erstellen wenn ein Sachbearbeiter vorgegeben ist.
        SetSachbearbeiterAnsicht()
    End Sub

    Private Sub ShowData()
        ' Only rows tagged with this computer's ID are loaded. The same ID filters the update in
        ' MahnungGedruckt and is passed to the print class.
        Dim AuswahlDt As DataTable = DebiConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_MahnungDrucken_Auswahl WHERE RechnerId='" & DebiConnect.SqlConnector.GetSqlComputerId & "'")
        bs.DataSource = AuswahlDt
        bNavAuswahl.BindingSource = bs

        ' Clearing the source first makes the grid rebind and rebuild its columns from the current
        ' table before the columns are looked up by name below.
        grdMahnung.DataSource = Nothing
        grdMahnung.DataSource = bs

        grdMahnung.Columns("ID").Visible = False
        grdMahnung.Columns("RechnerId").Visible = False
        'Spaltenformate
        grdMahnung.Columns("Mahnstufe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter 'Zentriert

        grdMahnung.SetColumnFormat("RechDatum", EvrovanDataGridViewColumnFormat.Datum) 'Datum
        grdMahnung.SetColumnFormat("MahnDatum", EvrovanDataGridViewColumnFormat.Datum) 'Datum
        grdMahnung.SetColumnFormat("FälligAm", EvrovanDataGridViewColumnFormat.Datum) 'Datum
        grdMahnung.SetColumnFormat("ZahlDatum", EvrovanDataGridViewColumnFormat.Datum) 'Datum

        grdMahnung.SetColumnFormat("RechBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdMahnung.SetColumnFormat("Mahngebühren", EvrovanDataGridViewColumnFormat.Betrag)
        grdMahnung.SetColumnFormat("ZahlungBisher", EvrovanDataGridViewColumnFormat.Betrag)
        grdMahnung.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdMahnung.SetColumnFormat("Mahnkosten_Gebührbetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdMahnung.SetColumnFormat("Mahnkosten_Verzugszinsbetrag", EvrovanDataGridViewColumnFormat.Betrag)
    End Sub

    Private Sub SetSachbearbeiterAnsicht()
        'Mahung kann nur vom Sachbearbeiter erstellt werden
        Dim Sachbearbeitereinstellung As Integer
        ' The setting defaults to 1 when none is stored. A value of 1 locks the combo on the
        ' preselected current user, and any other value lets the user choose another clerk.
        Sachbearbeitereinstellung = VorgabeInt.GetVorgabewert("MahnungSachbearbeiterEinstellungen", 1)
        If Sachbearbeitereinstellung = 1 Then 'NurSachbearbeiterMahnungAnlegen
            cmbSachbearbeiter.Enabled = False
        Else
            cmbSachbearbeiter.Enabled = True
        End If

    End Sub

    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(sender As System.Object, e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub Drucken(ByVal Vorschau As Boolean)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim MahnungVorlage As Integer = VorgabeInt.GetVorgabewert("DebiVerwMahnVorlage", 1)
            Dim Mahndrucken As New evrovanMahnungenDrucken(App.ProgPfad.LokalerPfad, App.ProgPfad.DatenPfad)
            ' The clerk is passed by its displayed name, not its ID. The date texts go through
            ' UtilDate.NZ with the same defaults LoadFormular sets.
            Mahndrucken.DebiVerw_MahnungDrucken(Vorschau, MahnungVorlage, cmbSachbearbeiter.Text, DebiConnect.SqlConnector.GetSqlComputerId, UtilDate.NZ(txtLetzteFrist.Text, Date.Today.AddDays(10)), UtilDate.NZ(txtZahlungBerücksichtigt.Text, Date.Today), AddressOf MahnungGedruckt, AddressOf MahnungDruckVorschauGeschlossen)
            ' A direct print ends the dialog with OK at once. A preview keeps the dialog open
            ' until MahnungDruckVorschauGeschlossen sets OK.
            If Vorschau = False Then
                DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after both success and the rethrow, so the wait cursor is always reset.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Called back by the print class for each printed customer. It sets the flag behind Gedruckt
    ''' and marks all of that customer's selection rows for this computer as printed.
    ''' </summary>
    Private Sub MahnungGedruckt(ByVal KdNr As Integer)
        m_Gedruckt = True 'Mindistens ein Kunde gedruckt
        DebiConnect.SqlConnector.RunSql("UPDATE DebiVerw_MahnungDrucken_Auswahl SET Gedruckt=1 WHERE RechnerId='" & DebiConnect.SqlConnector.GetSqlComputerId & "' AND KdNr=" & KdNr)
    End Sub

    Private Sub MahnungDruckVorschauGeschlossen()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnEinstellungen_Click(sender As System.Object, e As System.EventArgs) Handles btnEinstellungen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Debitoren, "Mahnung")
        ' Re-reads the clerk setting after the settings dialog, so the combo's lock state follows
        ' a changed value without reopening this form.
        SetSachbearbeiterAnsicht()
    End Sub

    Private ReadOnly Property ELOArchivierungFragen As Boolean
        Get
            ' Returns True only when archiving is switched on and the config value is 0. Otherwise
            ' it returns False.
            Dim blnArchivierung As Boolean = RegistryBool.GetSetting(RegistrySection.ELOArchivierung, "blnArchivierung", False)
            If blnArchivierung Then
                Dim lngConfig As Integer = RegistryInt.GetSetting(RegistrySection.ELOArchivierung, "bytConfig", 0) 'default ohne Nachfrage
                If lngConfig = 0 Then 'Nachfragen System
                    Return True
                End If
            End If
            Return False
        End Get
    End Property

    Private m_Gedruckt As Boolean
    ''' <summary>
    ''' Becomes True once MahnungGedruckt has been called for at least one customer. It stays False
    ''' if no print callback arrived.
    ''' </summary>
    Public ReadOnly Property Gedruckt As Boolean
        Get
            Gedruckt = m_Gedruckt
        End Get
    End Property

End Class
