Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
''' <summary>
''' Quick-entry dialog. It creates a blank address record on load, binds the fields to it, saves on
''' Speichern and deletes the record on Abbrechen.
''' </summary>
Public Class AdrAnlegenKlein

#Region "Deklarationen"

    ' Die neu angelegte Adresse
    Public Property AuswahlAdresse() As Adresse = Nothing

    ''' <summary>
    ''' Eine Funktion, die aufgerufen wird wenn eine Adresse angelegt wurde.
    ''' </summary>
    ''' <remarks></remarks>
    Private _AdresseAngelegtCallback As DelAdresseAngelegt

    ' Die gewünschte Adressengruppe, für die hier ein Adresse angelegt wird
    Private _Gruppe As AdrGruppe

    ' SqlConnector zur Adresse
    Private _AdrSqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    ' Variable auf TRUE setzen während PLZOrtAuswahl geöffnet ist um zu verhindern dass es mehrmals geöffnet wird
    Private m_IsPLZAuswahlGeöffnet As Boolean

#End Region

#Region "Parametrierbarer Konstruktor"

    ''' <summary>
    ''' Konstruktor, der den Default-AdressGruppe (Kunde) verwendet
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' Creates addresses of group Kunde, without a callback.
        MyClass.New(AdrGruppe.Kunde, Nothing)
    End Sub

    ''' <summary>
    ''' Diese Prozedur ruft die eigentliche AdrAnlegenKlein auf Sie ist für Abwärtskompatibilität
    ''' </summary>
    ''' <remarks></remarks>
    Sub New(ByVal Gruppe As AdrGruppe)
        MyClass.New(Gruppe, Nothing)
    End Sub

    ''' <summary>
    ''' Konstruktor, der eine ausgewählte Gruppe zur Anlage der Adresse und einen Callback erwartet
    ''' </summary>
    ''' <remarks></remarks>
    Sub New(ByVal Gruppe As AdrGruppe, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
        ' This call is required by the designer.
        InitializeComponent()
        _Gruppe = Gruppe
        _AdresseAngelegtCallback = AdresseAngelegtCallback
        EvrovanFormTabWithEnterEnabled = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region "Form laden"

    ''' <summary>
    ''' Alle Daten laden. Neue Adresse anlegen falls AuswahlAdresse nicht gesetzt ist.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AdrAnlegenKlein_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Formular laden
        LoadFormular()

        ' Adressdaten laden
        LoadAdresse()

        Me.Activate()
    End Sub

    ''' <summary>
    ''' Hier fokus setzen wenn Formular angezeigt wird
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AdrAnlegenKlein_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set in Shown because focusing a control in Load has no effect before the form
        ' is visible.
        txtNummer.Focus()
    End Sub

#End Region

#Region "Form ausblenden/verbergen"

    ''' <summary>
    ''' Any close that did not set OK first, such as [X] or Abbrechen, reports Cancel to the caller.
    ''' </summary>
    Private Sub AdrAnlegenKlein_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Wenn Formular nicht explizit geschlossen wird sonder durch [X] dann Änderungen nicht speichern
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

#Region "Lade-Prozeduren"

    ''' <summary>
    ''' The subgroup list has no empty entry, unlike Anrede and Sachbearbeiter. That is why
    ''' txtNummer_Leave checks for a missing SelectedValue.
    ''' </summary>
    Private Sub LoadFormular()
        'Datasource von Untergruppen laden
        cmbUnterGruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT Nummer, Gruppe FROM AdrGruppe")
        cmbUnterGruppe.DisplayMember = "Gruppe"
        cmbUnterGruppe.ValueMember = "Nummer"

        'Datasource von Anreden
        cmbAnrede.DataSource = AdrConnect.SqlConnector.GetData("SELECT '' As Anrede, '' As Briefanrede UNION ALL SELECT Anrede, Briefanrede FROM Anreden")
        ' The leading empty row lets "no salutation" be chosen and lets an empty Anrede value
        ' match an item.
        cmbAnrede.DisplayMember = "Anrede"
        cmbAnrede.ValueMember = "Anrede"

        'Datasource von Sachbearbeiter laden
        cmbSachbearbeiter.DataSource = AdrConnect.SqlConnector.GetData("SELECT '' As Bezeichnung UNION ALL SELECT Bezeichnung FROM pm_Ressourcen WHERE IstProgBenutzer=1")
        ' The leading empty row lets the Bearbeiter stay blank. Only resources marked as program
        ' users are listed.
        cmbSachbearbeiter.DisplayMember = "Bezeichnung"
        cmbSachbearbeiter.ValueMember = "Bezeichnung"

    End Sub

    Private Sub LoadAdresse()

        ' An address passed in through AuswahlAdresse is edited as it is. Only without one is a
        ' blank record created.
        If AuswahlAdresse Is Nothing Then
            If Not AdresseAnlegen() Then
                ' Anlage einer Neuen Adresse nicht erfolgreich
                ' Formular soll geschlossen werden
                Abbrechen()
                ' Needed because AuswahlAdresse is still Nothing here and the query below would
                ' fail.
                Exit Sub
            End If
        End If

        ' SqlStatment ist zum lesen dieser verknüpfen Tabellen notwendig.
        _AdrSqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen WHERE Nummer=" & AuswahlAdresse.Nummer & " AND Gruppe=" & AuswahlAdresse.Gruppe)
        ' These DefaultValues apply only to rows added to the table afterwards, not to the row the
        ' query has already loaded.
        _AdrSqlRe.DataTable.Columns("Gruppe").DefaultValue = AuswahlAdresse.Gruppe
        _AdrSqlRe.DataTable.Columns("Nummer").DefaultValue = AuswahlAdresse.Nummer
        _AdrSqlRe.DataTable.Columns("Bearbeiter").DefaultValue = AuswahlAdresse.GetDefaultBearbeiter
        _AdrSqlRe.DataTable.Columns("Land").DefaultValue = AuswahlAdresse.GetDefaultLand
        _AdrSqlRe.DataTable.Columns("PLZ").DefaultValue = AuswahlAdresse.GetDefaultPLZ
        _AdrSqlRe.DataTable.Columns("Ort").DefaultValue = AuswahlAdresse.GetDefaultOrt
        _AdrSqlRe.DataTable.Columns("FibuKontonummer").DefaultValue = AuswahlAdresse.GetFiBuKontoNrMitOffSet
        ' Bei der Neuanlage der eines Kunden oder Lieferanten Default auf Mahnen setzen
        ' Allgemein Default auf ZahlZuMonatsende und SkontoZuMonatsende setzen
        _AdrSqlRe.DataTable.Columns("Mahnen").DefaultValue = True
        _AdrSqlRe.DataTable.Columns("ZahlzielZuMonatsende").DefaultValue = False
        _AdrSqlRe.DataTable.Columns("Regie_ZahlzielZuMonatsende").DefaultValue = False
        _AdrSqlRe.DataTable.Columns("SkontozielZuMonatsende").DefaultValue = False
        _AdrSqlRe.DataTable.Columns("Regie_SkontozielZuMonatsende").DefaultValue = False

        'DatenSource für Datenbidning
        bsAdr.DataSource = _AdrSqlRe.DataTable

        ' The bindings are added only once, because binding the same control property a second
        ' time throws an ArgumentException.
        If Not Me.txtNummer.DataBindings.Count > 0 Then
            ' Datenbindung durchführen
            Me.txtNummer.DataBindings.Add("Text", bsAdr, "Nummer")
            Me.cmbUnterGruppe.DataBindings.Add("SelectedValue", bsAdr, "UnterGruppe")
            Me.txtSuchName.DataBindings.Add("Text", bsAdr, "Suchname")
            Me.cmbAnrede.DataBindings.Add("Text", bsAdr, "Anrede")
            Me.txtName1.DataBindings.Add("Text", bsAdr, "Name1")
            Me.txtName2.DataBindings.Add("Text", bsAdr, "Name2")
            Me.txtName3.DataBindings.Add("Text", bsAdr, "Name3")
            Me.txtzuHd.DataBindings.Add("Text", bsAdr, "zuHänden")
            Me.txtStraße.DataBindings.Add("Text", bsAdr, "Straße")
            Me.txtLand.DataBindings.Add("Text", bsAdr, "Land")
            Me.txtPLZ.DataBindings.Add("Text", bsAdr, "PLZ")
            Me.txtOrt.DataBindings.Add("Text", bsAdr, "Ort")
            Me.txtTelefon.DataBindings.Add("Text", bsAdr, "Telefon")
            Me.txtFax.DataBindings.Add("Text", bsAdr, "Fax")
            Me.txtMobil.DataBindings.Add("Text", bsAdr, "Handy")
            Me.txtEmail.DataBindings.Add("Text", bsAdr, "eMail")
            Me.cmbSachbearbeiter.DataBindings.Add("Text", bsAdr, "Bearbeiter")
        End If

    End Sub

#End Region

#Region "User-Control-Events"

#Region "Nummer"

    ''' <summary>
    ''' Once left, the number field stays disabled. Nothing in this form enables it again, so the
    ''' number can be changed only before the first Leave.
    ''' </summary>
    Private Sub txtNummer_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNummer.Leave
        ' Focus von Nummer wegnehmen, aber ohne das das Event Leave noch mal ausgelöst wird
        txtNummer.Enabled = False

        ' The list is opened only when no subgroup has been chosen yet and the combo is not
        ' already focused.
        If cmbUnterGruppe.SelectedValue Is Nothing AndAlso Not cmbUnterGruppe.Focused Then
            cmbUnterGruppe.DroppedDown = True
            cmbUnterGruppe.Focus()
        End If
    End Sub

    Private Sub txtNummer_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNummer.TextDurchEingabeGeaendert
        ' Input that is not above 0 and below Integer.MaxValue, or a declined prompt, restores the
        ' number of AuswahlAdresse.
        If UtilInt.NZ(txtNummer.Text) < Integer.MaxValue AndAlso UtilInt.NZ(txtNummer.Text) > 0 AndAlso _
            EvrovanMsgBox.Show("Nummer wirklich ändern?",
                     EvrovanMsgBoxStyle.ButtonYesNo Or
                     EvrovanMsgBoxStyle.PictureInformation, _
                       "Nummer ändern", _
                       "Nicht ändern", _
                       "Adressen", _
                       "Nummer ändern", _
                       "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
            NummerÄnderung()
        Else
            'Wert zurücksetzen
            txtNummer.Text = AuswahlAdresse.Nummer
        End If
    End Sub

#End Region

#Region "Unter-Gruppe, Suchname, Anrede"

    Private Sub cmbUnterGruppe_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnterGruppe.SelectionChangeCommitted
        txtSuchName.Focus()
    End Sub

    Private Sub txtSuchName_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuchName.TextDurchEingabeGeaendert
        ' Prüfen ob Suchname eingegeben ist
        CheckSuchName()
    End Sub

    Private Sub txtSuchName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuchName.Leave
        cmbAnrede.Focus()
    End Sub

    Private Sub cmbAnrede_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnrede.GotFocus
        ' Name 1 is filled from the search name only when it is still empty, so text the user
        ' typed is never overwritten.
        If UtilString.IsStringLeer(txtName1.Text) Then
            txtName1.Text = Adresse.NameDrehen(txtSuchName.Text, False)
        End If
    End Sub

#End Region

#Region "Namen"

    Private Sub btnName1Wechsel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnName1Wechsel.Click
        ' An empty Name 1 first takes the search name, so that NameDrehen always has something to
        ' work on.
        If UtilString.IsStringLeer(txtName1.Text) Then
            txtName1.Text = txtSuchName.Text
        End If
        txtName1.Text = Adresse.NameDrehen(txtName1.Text, True)
    End Sub

#End Region

#Region "Kontaktdaten"

    Private Sub txtTelefon_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelefon.Leave
        ' Fax automatisch eintragen, wenn keins angegeben ist
        If UtilString.IsStringLeer(txtFax.Text) AndAlso Not UtilString.IsStringLeer(txtTelefon.Text) Then
            Try
                Dim NewFax As String = UtilString.NZ(txtTelefon.Text)
                Dim Position As Integer = -1

                ' Nach erstem Zeichen suchen das kein Zahlzeichen ist
                If NewFax.IndexOf("/") > 0 Then
                    Position = NewFax.IndexOf("/")
                ElseIf NewFax.IndexOf("-") > 0 Then
                    Position = NewFax.IndexOf("-")
                ElseIf NewFax.IndexOf(" ") > 0 Then
                    Position = NewFax.IndexOf(" ")
                End If

                ' With no separator after the first character, Position stays -1 and Substring(0,
                ' 0) writes an empty fax. Otherwise the separator is kept, e.g. "0891/12345" gives
                ' "0891/".
                NewFax = NewFax.Substring(0, Position + 1)
                txtFax.Text = NewFax
            Catch ex As System.Exception
                Debug.Print(ex.Message)
            End Try
        End If

    End Sub

#End Region

#Region "Button-Click-Events"

#Region "Speichern"

    ''' <summary>
    ''' Adressdaten speichern
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        ' Prüfen ob Suchname eingegeben wurde
        ' Wenn Suchname leer, nach dem ersetzen des ersten Wortes da, Speichern nicht möglich
        If CheckSuchName() = False Then Exit Sub

        ' Adressdaten übernehmen
        bsAdr.EndEdit()
        ' EndEdit must come first so that values still pending in the controls reach the DataTable
        ' before saving.
        _AdrSqlRe.SaveChanges()

        '"Bearbeiter" Speichern
        RegistryStr.SaveSetting(RegistrySection.Einstellungen, "Bearbeiter", UtilString.NZ(UtilControlsCore.GetProperty(bsAdr, "Bearbeiter")))

        ' The caller gets the saved address here. Abbrechen passes Nothing instead.
        If _AdresseAngelegtCallback IsNot Nothing Then _AdresseAngelegtCallback(AuswahlAdresse)

        ' Set before Close so that FormClosing keeps OK instead of turning it into Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Abbrechen()
    End Sub

#Region "Abbrechen"

    Private Sub Abbrechen()
        ' Removes the record that AnlegenLeerSatz stored on load. A positive number means such a
        ' record exists.
        If AuswahlAdresse IsNot Nothing AndAlso AuswahlAdresse.Nummer > 0 Then AuswahlAdresse.Löschen(False)

        If _AdresseAngelegtCallback IsNot Nothing Then _AdresseAngelegtCallback(Nothing)

        Me.Close()
    End Sub

#End Region

#End Region

#End Region

#Region "Neue Adresse anlegen"

    Private Function AdresseAnlegen() As Boolean
        Dim Adr As New Adresse
        Adr.Gruppe = _Gruppe
        If Adr.AnlegenLeerSatz(True) Then
            ' AuswahlAdresse is set only on success. On failure it stays Nothing and LoadAdresse
            ' closes the form.
            AuswahlAdresse = Adr
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "Eingabe prüfen"

    ''' <summary>
    ''' Called both while typing and on save. Clearing the search name therefore raises the message
    ''' at once.
    ''' </summary>
    Private Function CheckSuchName() As Boolean
        If UtilString.IsStringLeer(txtSuchName.Text) Then
            EvrovanMsgBox.Show("Sie müssen einen Suchname angeben.", _
                            EvrovanMsgBoxStyle.ButtonOKOnly Or _
                            EvrovanMsgBoxStyle.PictureInformation, _
                            "Hinweis")
            ' Cursor positionieren
            txtSuchName.Focus()
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "Nummer ändern"

    Private Sub NummerÄnderung()
        'Prüfem ob Nummer richtig
        Dim Nummer As Integer = UtilInt.NZ(txtNummer.Text)
        ' Zero, negative or non-numeric input is rejected and the old number restored.
        If Nummer <= 0 Then
            MsgBox("Keine gültige Nummer!", MsgBoxStyle.Exclamation, "Hinweis")
            txtNummer.Text = AuswahlAdresse.Nummer
            Exit Sub
        End If

        'Prüfen ob Adresse schon Existiert
        If Adresse.Exists(Nummer, AuswahlAdresse.Gruppe) Then
            ' Adresse existiert und muss angepaßt werden
            Nummer = AuswahlAdresse.GetFreieNummerSuchen(Nummer)
            ' The number found by the search is shown but is not written to the registry. Only a
            ' number that was free as typed is stored there.
            txtNummer.Text = UtilString.NZ(Nummer)

            ' Rechecked because the number returned by the search may still be taken. In that case
            ' the old number is restored.
            If Adresse.Exists(Nummer, AuswahlAdresse.Gruppe) Then
                'Wenn Adresse vorhanden ist
                MsgBox("Die Nummer " & Nummer & " existiert bereits!", MsgBoxStyle.Exclamation, "Hinweis")
                txtNummer.Text = AuswahlAdresse.Nummer
                Exit Sub
            End If

        Else
            ' Nummer in der Registry speichern
            RegistryInt.SaveSetting(RegistrySection.Einstellungen, "Nummer" & AuswahlAdresse.Gruppe, Nummer)
        End If

        ' Nummer weiterdrehen
        AuswahlAdresse.Nummer = Nummer

    End Sub

#End Region

#Region "PLZ Ort Auswahl"

    Private Sub PLZAuswählen()
        ' Guard against a second selection dialog while one is open, for example from the button
        ' and from PLZ input at the same time.
        If m_IsPLZAuswahlGeöffnet Then Exit Sub

        ' Variable auf True setzen damit nicht unnötigerweise OrtPLZForm auchgerufen wird
        m_IsPLZAuswahlGeöffnet = True

        ' PLZ-Ort-Auswahl öffnen
        Dim frmPLZOrt As AdrPLZOrt
        ' An empty PLZ opens the selection without a preset.
        If UtilString.IsStringLeer(txtPLZ.Text) Then
            frmPLZOrt = New AdrPLZOrt()
        Else
            frmPLZOrt = New AdrPLZOrt(txtPLZ.Text)
        End If

        If frmPLZOrt.ShowDialog = Windows.Forms.DialogResult.OK Then
            If frmPLZOrt.AuswahlOrtschaft IsNot Nothing Then
                txtPLZ.Text = frmPLZOrt.AuswahlOrtschaft.PLZ
                txtOrt.Text = frmPLZOrt.AuswahlOrtschaft.Ort
                ' The dialling code is filled in only when the phone field is empty.
                If UtilString.IsStringLeer(txtTelefon.Text) Then txtTelefon.Text = frmPLZOrt.AuswahlOrtschaft.Vorwahl
            End If
        End If

        ' Variable auf False setzen damit PLZOrtAuswahl wieder aufgerufen werden kann
        m_IsPLZAuswahlGeöffnet = False
    End Sub

    Private Sub txtPLZ_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPLZ.TextDurchEingabeGeaendert
        If UtilString.IsStringLeer(txtPLZ.Text) Then Exit Sub

        ' Prüfen ob Ort vorhanden ist
        Dim AdrPlz As AdressePLZ = New AdressePLZ(txtPLZ.Text)
        AdrPlz.Nachlesen()

        ' No town is known for this PLZ, so the selection dialog is shown.
        If UtilString.IsStringLeer(AdrPlz.Ort) Then
            ' Auswahlfenster anzeigen
            PLZAuswählen()
        Else
            ' Ort eintragen, weil automatische vervollständigung aus tblAdressPLZOrt und tblOrtschaft
            txtOrt.Text = AdrPlz.Ort
            If UtilString.IsStringLeer(txtTelefon.Text) Then txtTelefon.Text = AdrPlz.Vorwahl
        End If
    End Sub

    Private Sub txtOrt_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrt.TextDurchEingabeGeaendert
        ' Both PLZ and Ort are needed before the pair can be checked.
        If UtilString.IsStringLeer(txtPLZ.Text) OrElse UtilString.IsStringLeer(txtOrt.Text) Then Exit Sub

        ' Prüfen ob PLZ Ort vorhanden sind
        AdressenPLZProvider.AdressenPLZErweiternChecken(txtPLZ.Text, txtOrt.Text)
    End Sub

    Private Sub btnPLZOrtAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLZOrtAuswahl.Click
        PLZAuswählen()
    End Sub

#End Region

End Class
