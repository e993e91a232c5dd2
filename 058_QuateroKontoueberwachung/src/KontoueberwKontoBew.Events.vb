' Holds the loading and event handling of the account-movement import form. LoadFormular fills the
' lists and binds every settings control to the BindingSource bs; LoadProfil then points bs and
' the sign-number grid at the records of the chosen profile, and FelderAnzeigen shows or hides
' field groups by the profile's switches. The Buchen and Skonto ticks of the import grid are
' written back by Speichern_GrdZuordnung before every action that assigns or books, and on
' closing. Changes to settings fields redraw the field groups and a shown preview unless Init is
' set.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Controls

''' <summary>
''' The loading of the form and its profiles, and the handlers of its buttons and fields.
''' </summary>
Partial Public Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>Fills the lists of the form and binds the settings fields to the profile record.</summary>
    Private Sub LoadFormular()
        LoadProfilListe()
        cmbKassenkonten.DisplayMember = "Kontoname"
        cmbKassenkonten.ValueMember = "ID"
        ' Only accounts flagged active for the cash book are offered, the same list the
        ' print/export form shows.
        cmbKassenkonten.DataSource = KontoüConnect.SqlConnector.GetData("SELECT ID, Kontoname FROM Auftrag_Kreditoren_KtoStammdaten WHERE InKassenbuchAktiv = 1 ORDER BY Kontoname")
        cmbFesteWährung.DisplayMember = "WKZ"
        cmbFesteWährung.ValueMember = "WKZ"
        cmbFesteWährung.DataSource = KontoüConnect.SqlConnector.GetData("SELECT WKZ FROM Währungen ORDER BY WKZ")

        ' Column fields: "" for a column that is not used (-1), else its number.
        For Each cmb As EvrovanComboBox In {cmbAbsEmpf, cmbBetrag, cmbSoll, cmbHaben, cmbWährung, cmbVZ1, cmbVZ2, cmbVZ3, cmbVZ4, cmbVZ5, cmbVZ6, cmbBuchdatum, cmbVorzeichen}
            ' Each combo gets its own table; with one shared table the combos would share one
            ' position through the binding context and show the same selection.
            Dim spalten As New DataTable
            spalten.Columns.Add("Wert", GetType(Integer))
            spalten.Columns.Add("Text", GetType(String))
            spalten.Rows.Add(-1, "")
            ' Column numbers run 1 to 30; a profile value above 30 has no item to show.
            For i As Integer = 1 To 30
                spalten.Rows.Add(i, CStr(i))
            Next
            cmb.DisplayMember = "Text"
            cmb.ValueMember = "Wert"
            cmb.DataSource = spalten
        Next

        Binden(txtProfilname, "Text", "Profilname")
        Binden(cmbKassenkonten, "SelectedValue", "KassenbuchKontoNr")
        Binden(cmbTrennzeichen, "Text", "Trennzeichen")
        Binden(cmbUmschlusszeichen, "Text", "Umschlusszeichen")
        Binden(chkErsteZeileAnders, "Checked", "ErsteZeileTitel")
        Binden(chkLetzteZeileSummen, "Checked", "LetzteZeileSummen")
        Binden(chkSpaltenstellenFest, "Checked", "SpaltenVonBisStelle")
        Binden(chkFesteWährung, "Checked", "FesteWährung")
        Binden(chkVorzeichenNachNummer, "Checked", "VorzeichenNachNummern")
        Binden(cmbFesteWährung, "SelectedValue", "FesteWährungWKZ")
        Binden(txtFormatDatum, "Text", "FormatDatum")
        Binden(txtFormatBetrag, "Text", "FormatBetrag")
        ' Control and column names are derived from the field: Betrag binds cmbBetrag,
        ' txtBetragVon and txtBetragBis to SpalteBetrag, SpalteBetrag_VonStelle and
        ' SpalteBetrag_BisStelle, while AbsEmpf maps to column AbsenderEmpf and Währung to the
        ' text boxes txtWährVon and txtWährBis.
        For Each feld In {"AbsEmpf", "Betrag", "Soll", "Haben", "Währung", "VZ1", "VZ2", "VZ3", "VZ4", "VZ5", "VZ6", "Buchdatum", "Vorzeichen"}
            Dim spalte As String = If(feld = "AbsEmpf", "AbsenderEmpf", feld)
            Dim txt As String = If(feld = "Währung", "Währ", feld)
            ' Find searches nested controls too; index 0 throws when no control has the built
            ' name, so each derived name must exist on the form.
            Binden(DirectCast(Me.Controls.Find("cmb" & feld, True)(0), Control), "SelectedValue", "Spalte" & spalte)
            Binden(Me.Controls.Find("txt" & txt & "Von", True)(0), "Text", "Spalte" & spalte & "_VonStelle")
            Binden(Me.Controls.Find("txt" & txt & "Bis", True)(0), "Text", "Spalte" & spalte & "_BisStelle")
        Next

        ' The import list's menu: a movement assigned by hand to an invoice, or split.
        grdImport.ContextMenuStrip = New ContextMenuStrip
        grdImport.ContextMenuStrip.Items.Add("Debitor zuordnen", Nothing, AddressOf popUp_DebitorZuordnen_Click)
        grdImport.ContextMenuStrip.Items.Add("Kreditor zuordnen", Nothing, AddressOf popUp_KreditorZuordnen_Click)
        grdImport.ContextMenuStrip.Items.Add("Buchung splitten", Nothing, AddressOf popUp_BuchungSplitten_Click)
    End Sub

    Private Sub Binden(ByVal Feld As Control, ByVal Eigenschaft As String, ByVal Spalte As String)
        ' With OnPropertyChanged each change goes into the profile row at once, not only when the
        ' control is left.
        Feld.DataBindings.Add(Eigenschaft, bs, Spalte, True, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub LoadProfilListe()
        cmbProfile.DisplayMember = "Profilname"
        cmbProfile.ValueMember = "ID"
        cmbProfile.DataSource = KontoüConnect.SqlConnector.GetData("SELECT ID, Profilname FROM KassenbuchProfile ORDER BY Profilname")
    End Sub

    ''' <summary>Loads the profile chosen in cmbProfile with its sign numbers and shows its fields.</summary>
    Private Sub LoadProfil()
        Dim id As Integer = UtilInt.NZ(cmbProfile.SelectedValue)
        ' bs shows this object's DataTable and btnSpeichern_Click saves through the same object,
        ' so both must come from this call.
        m_SqlRe = KontoüConnect.SqlConnector.GetDataEdit("SELECT * FROM KassenbuchProfile WHERE ID=" & id)
        bs.DataSource = m_SqlRe.DataTable
        m_SqlReVorzNummern = KontoüConnect.SqlConnector.GetDataEdit("SELECT ID, ProfilID, Vorzeichen, Nummer FROM KassenbuchProfilVorzeichenNummern WHERE ProfilID=" & id)
        ' New sign-number rows added in the grid get the profile ID without it being entered.
        m_SqlReVorzNummern.DataTable.Columns("ProfilID").DefaultValue = id
        bsVorzNummern.DataSource = m_SqlReVorzNummern.DataTable
        bNavVorzNummern.BindingSource = bsVorzNummern
        ' The grid keeps the columns already defined on it instead of generating one per data
        ' column.
        grdVorzeichenNummern.AutoGenerateColumns = False
        grdVorzeichenNummern.DataSource = m_SqlReVorzNummern.DataTable
        ' Runs after bs is bound, so the check boxes already hold the loaded profile's switches.
        FelderAnzeigen()
    End Sub

    ''' <summary>Shows the fields of fixed positions or of separated columns, and the sign numbers, as the profile is set.</summary>
    Private Sub FelderAnzeigen()
        ' The two groups exclude each other: fixed positions (Von/Bis) or column numbers of a
        ' separated file.
        FelderEinAusBlenden("SpaltenFest", chkSpaltenstellenFest.Checked)
        FelderEinAusBlenden("SpaltenNormal", Not chkSpaltenstellenFest.Checked)
        FelderEinAusBlenden("VorzeichenNachNummern", chkVorzeichenNachNummer.Checked)
    End Sub

    ''' <summary>Writes the Buchen and Skonto ticks of the import list back to its rows.</summary>
    Private Sub Speichern_GrdZuordnung()
        ' Nothing to write when no import list has been loaded yet.
        If m_SqlReZuord Is Nothing OrElse m_SqlReZuord.DataTable Is Nothing Then Exit Sub
        ' Commits a tick still in edit, so its row counts as Modified.
        grdImport.EndEdit()
        For Each row As DataRow In m_SqlReZuord.DataTable.Rows
            ' Only changed rows are written, and only their Buchen and Skonto columns.
            If row.RowState = DataRowState.Modified Then
                Dim upd As New SqlShortUpdate("KassenbuchZuordnungen", "ID=" & UtilInt.NZ(row("ID")))
                upd.AddFeldWithValue("Buchen", UtilBool.NZ(row("Buchen")))
                upd.AddFeldWithValue("Skonto", UtilBool.NZ(row("Skonto")))
                upd.Execute()
            End If
        Next
        ' Marks every row unchanged, so the next call writes only newer edits and an immediate
        ' second call writes nothing.
        m_SqlReZuord.DataTable.AcceptChanges()
    End Sub

    Private Sub btnNeueDatei_Click(sender As Object, e As EventArgs) Handles btnNeueDatei.Click
        DateiAuswählen()
        ' The import tab is shown only when file lines are present after the choice.
        If m_FileZeilen IsNot Nothing Then
            TabControl.SelectedTab = TabImport
            DateiShowImport(True)
        End If
    End Sub

    Private Sub btnDateiVorschau_Click(sender As Object, e As EventArgs) Handles btnDateiVorschau.Click
        DateiShowVorschau()
    End Sub

    Private Sub lblGrdVorschauLeer_Click(sender As Object, e As EventArgs) Handles lblGrdVorschauLeer.Click
        DateiAuswählen()
        DateiShowVorschau()
    End Sub

    Private Sub btnOPZuordnen_Click(sender As Object, e As EventArgs) Handles btnOPZuordnen.Click
        If Not CheckDateiEngelesen() Then Exit Sub
        ' The ticks are stored first, so the database work below sees the grid's current state.
        Speichern_GrdZuordnung()
        KontoüConnect.OffenePostenZuordnen()
        DateiShowImport(False)
    End Sub

    Private Sub btnOPBuchen_Click(sender As Object, e As EventArgs) Handles btnOPBuchen.Click
        If Not CheckDateiEngelesen() Then Exit Sub
        ' Same order as in btnOPZuordnen_Click: ticks first, then the booking.
        Speichern_GrdZuordnung()
        ' The account comes from the current profile, and its FibuKontoNr is handed to the
        ' booking.
        Dim bank As New Bankkonto(GetKontoProfil().KassenbuchKontoNr)
        bank.Nachlesen()
        Dim anzahl As Integer = KontoüConnect.OffenePostenBuchen(bank.FibuKontoNr)
        DateiShowImport(False)
        ' The message shows the count returned by the booking.
        MsgBox("Es wurde(n) " & anzahl & " offene(r) Posten gebucht.", MsgBoxStyle.Information, "Offene Posten buchen")
    End Sub

    Private Sub btnKassenbuchBuchen_Click(sender As Object, e As EventArgs) Handles btnKassenbuchBuchen.Click
        If Not CheckDateiEngelesen() Then Exit Sub
        ' Ticks are stored before the cash-book booking for the same reason.
        Speichern_GrdZuordnung()
        KassenbuchBuchen()
    End Sub

    Private Sub btnAnzeigeZurück_Click(sender As Object, e As EventArgs) Handles btnAnzeigeZurück.Click
        ' The stored column layout is dropped, so the grid takes its default columns again.
        RegistryStr.SaveSetting(RegistrySection.EvrovanDGV, grdImport.EvrovanDGVRegistryKey, "")
        grdImport.LoadOptions()
    End Sub

    Private Sub btnNeu_Click(sender As Object, e As EventArgs) Handles btnNeu.Click
        Dim profil As New KontoProfil
        profil.Profilname = "Neues Profil"
        profil.Anlegen()
        LoadProfilListe()
        ' The new profile is found as the highest ID, which holds only while no other profile is
        ' added in between.
        cmbProfile.SelectedValue = UtilInt.NZ(KontoüConnect.SqlConnector.GetOneValue("SELECT MAX(ID) FROM KassenbuchProfile"))
        LoadProfil()
        TabControl.SelectedTab = TabEinstellungen
    End Sub

    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        If cmbProfile.SelectedValue Is Nothing Then Exit Sub
        If MsgBox("Soll das Profil '" & cmbProfile.Text & "' gelöscht werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Profil löschen") <> MsgBoxResult.Yes Then Exit Sub
        Dim id As Integer = UtilInt.NZ(cmbProfile.SelectedValue)
        ' Sign numbers go first, then the profile they belong to.
        KontoüConnect.SqlConnector.RunSql("DELETE FROM KassenbuchProfilVorzeichenNummern WHERE ProfilID=" & id)
        KontoüConnect.SqlConnector.RunSql("DELETE FROM KassenbuchProfile WHERE ID=" & id)
        LoadProfilListe()
        ' Loads whatever item the reloaded combo now selects, or ID 0 when the list is empty.
        LoadProfil()
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        ' EndEdit pushes pending field edits into the rows before both result sets are saved.
        bs.EndEdit()
        bsVorzNummern.EndEdit()
        m_SqlRe.SaveChanges()
        m_SqlReVorzNummern.SaveChanges()
        ' The selection is kept across the list reload, so a renamed profile stays selected under
        ' its new name.
        Dim id As Object = cmbProfile.SelectedValue
        LoadProfilListe()
        cmbProfile.SelectedValue = id
    End Sub

    Private Sub cmbProfile_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbProfile.SelectionChangeCommitted
        LoadProfil()
    End Sub

    Private Sub KontoüberwKontoBew_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Open ticks are stored before the form goes away.
        Speichern_GrdZuordnung()
        ' Stores 0 when no profile is chosen.
        RegistryInt.SaveSetting(RegistrySection.KontoueberwachungMDI, "KontoProfilAuswahl", UtilInt.NZ(cmbProfile.SelectedValue))
    End Sub

    ''' <summary>
    ''' A settings field entered or changed: the fields follow the switches of the profile, and a
    ''' shown preview is read again with the settings as they stand.
    ''' </summary>
    Private Sub Einstellung_Geaendert(sender As Object, e As EventArgs) Handles _
            chkErsteZeileAnders.Enter, chkFesteWährung.Enter, chkLetzteZeileSummen.Enter, chkSpaltenstellenFest.Enter, chkVorzeichenNachNummer.Enter,
            cmbAbsEmpf.Enter, cmbBetrag.Enter, cmbBuchdatum.Enter, cmbHaben.Enter, cmbKassenkonten.Enter, cmbSoll.Enter, cmbTrennzeichen.Enter,
            cmbTrennzeichen.TextWurdeGeaendert, cmbUmschlusszeichen.Enter, cmbUmschlusszeichen.TextWurdeGeaendert,
            cmbVZ1.Enter, cmbVZ2.Enter, cmbVZ3.Enter, cmbVZ4.Enter, cmbVZ5.Enter, cmbVZ6.Enter, cmbVorzeichen.Enter, cmbWährung.Enter,
            grdVorzeichenNummern.Enter,
            txtAbsEmpfBis.Enter, txtAbsEmpfBis.TextWurdeGeaendert, txtAbsEmpfVon.Enter, txtAbsEmpfVon.TextWurdeGeaendert,
            txtBetragBis.Enter, txtBetragBis.TextWurdeGeaendert, txtBetragVon.Enter, txtBetragVon.TextWurdeGeaendert,
            txtBuchdatumBis.Enter, txtBuchdatumBis.TextWurdeGeaendert, txtBuchdatumVon.Enter, txtBuchdatumVon.TextWurdeGeaendert,
            txtFormatBetrag.Enter, txtFormatBetrag.TextWurdeGeaendert, txtFormatDatum.Enter, txtFormatDatum.TextWurdeGeaendert,
            txtHabenBis.Enter, txtHabenBis.TextWurdeGeaendert, txtHabenVon.Enter, txtHabenVon.TextWurdeGeaendert,
            txtProfilname.Enter, txtProfilname.TextWurdeGeaendert,
            txtSollBis.Enter, txtSollBis.TextWurdeGeaendert, txtSollVon.Enter, txtSollVon.TextWurdeGeaendert,
            txtVZ1Bis.Enter, txtVZ1Bis.TextWurdeGeaendert, txtVZ1Von.Enter, txtVZ1Von.TextWurdeGeaendert,
            txtVZ2Bis.Enter, txtVZ2Bis.TextWurdeGeaendert, txtVZ2Von.Enter, txtVZ2Von.TextWurdeGeaendert,
            txtVZ3Bis.Enter, txtVZ3Bis.TextWurdeGeaendert, txtVZ3Von.Enter, txtVZ3Von.TextWurdeGeaendert,
            txtVZ4Bis.Enter, txtVZ4Bis.TextWurdeGeaendert, txtVZ4Von.Enter, txtVZ4Von.TextWurdeGeaendert,
            txtVZ5Bis.Enter, txtVZ5Bis.TextWurdeGeaendert, txtVZ5Von.Enter, txtVZ5Von.TextWurdeGeaendert,
            txtVZ6Bis.Enter, txtVZ6Bis.TextWurdeGeaendert, txtVZ6Von.Enter, txtVZ6Von.TextWurdeGeaendert,
            txtVorzeichenBis.Enter, txtVorzeichenBis.TextWurdeGeaendert, txtVorzeichenVon.Enter, txtVorzeichenVon.TextWurdeGeaendert,
            txtWährBis.Enter, txtWährBis.TextWurdeGeaendert, txtWährVon.Enter, txtWährVon.TextWurdeGeaendert
        ' Skipped while Init is set, so filling and binding the fields does not trigger redraws or
        ' preview reads.
        If Init Then Exit Sub
        FelderAnzeigen()
        ' The preview is re-read only when the grid already shows one.
        If grdVorschau.DataSource IsNot Nothing Then DateiShowVorschau()
    End Sub

End Class
