' A form that settles a site address, and optionally a separate invoice address, before a
' shopping-cart order goes on. The user can pick a site address from a combo box or a search
' dialog, or create a new address record from the typed fields. Each choice is loaded as an
' Adresse, copied into the matching AdressenTyp member and then shown in the text boxes. The form
' cannot close until a site address number is set, plus an invoice address number when the invoice
' section is shown. If that section stays hidden, "Weiter" copies the site address into the
' invoice address before closing.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.WebService.TelbeNia
Imports System.Windows.Forms


Public Class Warenkorb_AdressePrüfen
    'privat Variable
    Private Property m_clsAdressen As WarenkorbXML.AdressenTyp
    ''' <summary>
    ''' Holds the invoice address; it is filled from the invoice search or, when the invoice section
    ''' is hidden, copied from m_clsAdressen on "Weiter".
    ''' </summary>
    Private Property m_clsRechAdressen As WarenkorbXML.AdressenTyp
    ''' <summary>
    ''' Address rows loaded by LoadComboBaustelle; shared by the combo's data source, its
    ''' auto-complete list and its drop-down grid.
    ''' </summary>
    Private m_KundeDataTable As DataTable

    ''' <summary>
    ''' Besetzen des Kundenauswahlbox
    ''' </summary>
    Private Sub cbxBaustelleAdr_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cbxBaustelleAdr.EvrovanDataGridViewJustInTimeComboCtl_Load

        ' Before LoadComboBaustelle has filled the table there is nothing to bind, so the grid is
        ' left as it is.
        If m_KundeDataTable Is Nothing Then Exit Sub
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_KundeDataTable)
        ' The SuchName column is as wide as the combo box itself; the other three widths are the
        ' fixed amounts added in LoadComboBaustelle.
        JITDataGridView.Columns("SuchName").Width = cbxBaustelleAdr.Width
        JITDataGridView.Columns("SuchName").HeaderText = "Suchname"
        JITDataGridView.Columns("Nummer").Width = 65
        JITDataGridView.Columns("Ort").Width = 80
        JITDataGridView.Columns("Strasse").Width = 110

    End Sub

    ''' <summary>
    ''' Comboboxen füllen
    ''' </summary>
    Private Sub LoadComboBaustelle()

        ' Only rows of group 1 or with no group and a non-empty SuchName are listed; DISTINCT
        ' removes rows that are equal in all four columns.
        Dim SqlStmt As String = _
        " SELECT DISTINCT SuchName, Nummer, Ort, Strasse" & _
        " FROM Adressen  " & _
        " WHERE ([Adressen].[Gruppe] = 1 OR [Adressen].[Gruppe] IS NULL) AND LEN(SuchName) > 0" & _
        " ORDER BY SuchName  "


        m_KundeDataTable = SqlConnect.GetData(SqlStmt)

        cbxBaustelleAdr.EvrovanJITDataTable = m_KundeDataTable
        ' The drop-down is as wide as the four grid columns plus 25: for a combo 200 wide that is
        ' 200 + 65 + 80 + 110 + 25 = 480.
        cbxBaustelleAdr.DropDownWidth = CInt(cbxBaustelleAdr.Width + 65 + 80 + 110 + 25)
        cbxBaustelleAdr.DisplayMember = "SuchName"
        ' Nummer is the value read back as EvrovanJITSelectedValue and used as the address number.
        cbxBaustelleAdr.ValueMember = "Nummer"

        ' Suggestions come from the SuchName values loaded on the next lines rather than from any
        ' system list.
        cbxBaustelleAdr.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbxBaustelleAdr.AutoCompleteSource = AutoCompleteSource.CustomSource

        cbxBaustelleAdr.LoadAutoCompleteCustomSource(m_KundeDataTable, "SuchName")

    End Sub

    ''' <summary>
    ''' übernehme der Adresdaten in die Durchreichvariable
    ''' </summary>
    Private Sub clsAdressen_Besetzen(ByVal WebAdressenTarget As WarenkorbXML.AdressenTyp, ByVal WebAdressenSOURCE As WarenkorbXML.AdressenTyp)

        ' Copies one AdressenTyp into another field by field; NZ replaces missing values, while
        ' Telefonnummer is copied as it stands.
        WebAdressenTarget.AdressNr = UtilInt.NZ(WebAdressenSOURCE.AdressNr)
        WebAdressenTarget.Anrede = UtilString.NZ(WebAdressenSOURCE.Anrede)
        WebAdressenTarget.Name1 = UtilString.NZ(WebAdressenSOURCE.Name1)
        WebAdressenTarget.Name2 = UtilString.NZ(WebAdressenSOURCE.Name2)
        WebAdressenTarget.Name3 = UtilString.NZ(WebAdressenSOURCE.Name3)
        WebAdressenTarget.Strasse = UtilString.NZ(WebAdressenSOURCE.Strasse)
        WebAdressenTarget.Land = UtilString.NZ(WebAdressenSOURCE.Land)
        WebAdressenTarget.PLZ = UtilString.NZ(WebAdressenSOURCE.PLZ)
        WebAdressenTarget.Ort = UtilString.NZ(WebAdressenSOURCE.Ort)
        WebAdressenTarget.Suchname = UtilString.NZ(WebAdressenSOURCE.Suchname)
        WebAdressenTarget.Telefonnummer = WebAdressenSOURCE.Telefonnummer
        WebAdressenTarget.eMail = UtilString.NZ(WebAdressenSOURCE.eMail)
        WebAdressenTarget.Mobil = UtilString.NZ(WebAdressenSOURCE.Mobil)
        WebAdressenTarget.Fax = UtilString.NZ(WebAdressenSOURCE.Fax)

    End Sub

    ''' <summary>
    ''' übernehme der Adresdaten in die Durchreichvariable von der DB
    ''' </summary>
    Private Sub clsAdressen_Besetzen(ByVal WebAdressen As WarenkorbXML.AdressenTyp, ByVal Adr As Adresse)

        ' Maps the database fields onto the cart type: Telefon goes to Telefonnummer and Handy to
        ' Mobil.
        WebAdressen.AdressNr = UtilInt.NZ(Adr.Nummer)
        WebAdressen.Anrede = UtilString.NZ(Adr.Anrede)
        WebAdressen.Name1 = UtilString.NZ(Adr.Name1)
        WebAdressen.Name2 = UtilString.NZ(Adr.Name2)
        WebAdressen.Name3 = UtilString.NZ(Adr.Name3)
        WebAdressen.Strasse = UtilString.NZ(Adr.Strasse)
        WebAdressen.Land = UtilString.NZ(Adr.Land)
        WebAdressen.PLZ = UtilString.NZ(Adr.PLZ)
        WebAdressen.Ort = UtilString.NZ(Adr.Ort)
        WebAdressen.Suchname = UtilString.NZ(Adr.SuchName)
        WebAdressen.Telefonnummer = Adr.Telefon
        WebAdressen.eMail = UtilString.NZ(Adr.eMail)
        WebAdressen.Mobil = UtilString.NZ(Adr.Handy)
        WebAdressen.Fax = UtilString.NZ(Adr.Fax)

    End Sub

    ''' <summary>
    ''' daten aus der Variable in die Felder einfügen // Rechnung
    ''' </summary>
    Private Sub Felder_Rechnung_InFormBesetzen()

        ' Shows the invoice address only; each value is cut to the field length used elsewhere,
        ' e.g. Land to 3 and PLZ to 6 characters.
        tbxKundenNummer.Text = UtilInt.NZ(m_clsRechAdressen.AdressNr)
        tbxAnrede.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Anrede), 30)
        tbxName1.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Name1), 40)
        tbxName2.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Name2), 40)
        tbxName3.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Name3), 40)
        tbxStraße.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Strasse), 40)
        tbxLand.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Land), 3)
        tbxPLZ.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.PLZ), 6)
        tbxOrt.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Ort), 40)
        tbxSuchname.Text = UtilString.Left(UtilString.NZ(m_clsRechAdressen.Suchname), 30)

    End Sub


    ''' <summary>
    ''' daten aus der Variable in die Felder einfügen
    ''' </summary>
    Private Sub FelderInFormBesetzen()

        tbxKundennummer_B.Text = UtilInt.NZ(m_clsAdressen.AdressNr)
        tbxAnrede_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Anrede), 30)
        tbxName1_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Name1), 40)
        tbxName2_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Name2), 40)
        tbxName3_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Name3), 40)
        tbxStraße_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Strasse), 40)
        tbxLand_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Land), 3)
        tbxPLZ_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.PLZ), 6)
        tbxOrt_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Ort), 40)
        tbxTelefon_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Telefonnummer), 80)
        tbxHandy_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Mobil), 80)
        tbxFax_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Fax), 80)
        tbxEmail_B.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.eMail), 80)

        ' The search name goes into the combo text rather than a text box, so the combo shows the
        ' current site address.
        cbxBaustelleAdr.Text = UtilString.Left(UtilString.NZ(m_clsAdressen.Suchname), 30)


    End Sub

    ''' <summary>
    ''' Adreseauswahl oder anlegen
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadComboBaustelle()
        ' With no address objects to work on, this constructor only fills the combo, shows the
        ' hint and puts the focus on the combo.
        EvrovanMsgBox.Show("Es wurden keine Adressdaten gefunden - ordnen Sie dem Auftrag bitte einen Kunden zu, oder füllen Sie die Felder aus und klicken auf das 'Plus' um eine neue Adresse anzulegen", CType(30000, EvrovanMsgBoxStyle))

        cbxBaustelleAdr.Focus()
    End Sub

    ''' <summary>
    ''' Identifizieren der Variable mit den Adressdaten
    ''' </summary>
    Public Sub New(ByRef clsWarenKorbAdresse_B As WarenkorbXML.AdressenTyp, ByRef clsWarenKorbAdresse_Rechnung As WarenkorbXML.AdressenTyp)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_clsAdressen = clsWarenKorbAdresse_B
        ' Any number passed in is cleared, so the close check and the creation check both depend
        ' on what the user picks or creates in this form.
        m_clsAdressen.AdressNr = 0

        m_clsRechAdressen = clsWarenKorbAdresse_Rechnung
        m_clsRechAdressen.AdressNr = 0

        'Combobox füllen
        LoadComboBaustelle()

        ' Whatever the passed-in objects already hold (name, street and so on) is shown, even
        ' though their numbers were just cleared.
        FelderInFormBesetzen()
        Felder_Rechnung_InFormBesetzen()

        ' The invoice section starts hidden and unchecked, so by default the site address is also
        ' used as invoice address.
        chkRgAdrAnzeigen.Checked = False
        grpRechnungsAdresse.Visible = False
    End Sub

    ''' <summary>
    ''' anlegen der Adresse direkt in die DB
    ''' </summary>
    Private Sub AdresseAnlegen()
        Dim Addr As Adresse
        Dim Suchname As String

        ' A new record is only created while no site address number is set; after a selection or a
        ' creation this branch refuses.
        If Not UtilInt.NumLeer(m_clsAdressen.AdressNr) Then
            EvrovanMsgBox.Show("Es wurde ein Kunde zugeordnet - anlegen nicht möglich")
        Else

            ' The combo text serves as the new search name, and an input box asks for one only if
            ' it is empty; an empty answer cancels the creation.
            Suchname = UtilString.NZ(cbxBaustelleAdr.Text)
            If UtilString.IsStringLeer(Suchname) Then
                Suchname = EvrovanEingabeBox.Show("Neuer Suchname:", "Adresse anlegen", "")
            End If

            If Not UtilString.IsStringLeer(Suchname) Then
                Addr = New Adresse
                ' The new record gets the site address group, then AnlegenLeerSatz runs before
                ' Nummer is read, so the number shown on the next line comes after that call.
                Addr.Gruppe = AdrGruppe.Baustelle
                Addr.AnlegenLeerSatz(True)
                tbxKundennummer_B.Text = Addr.Nummer
                Addr.Anrede = UtilString.Left(UtilString.NZ(tbxAnrede_B.Text), 30)
                Addr.Name1 = UtilString.Left(UtilString.NZ(tbxName1_B.Text), 40)
                Addr.Name2 = UtilString.Left(UtilString.NZ(tbxName2_B.Text), 40)
                Addr.Name3 = UtilString.Left(UtilString.NZ(tbxName3_B.Text), 40)
                Addr.Strasse = UtilString.Left(UtilString.NZ(tbxStraße_B.Text), 40)
                Addr.Ort = UtilString.Left(UtilString.NZ(tbxOrt_B.Text), 40)
                Addr.PLZ = UtilString.Left(UtilString.NZ(tbxPLZ_B.Text), 6)
                ' Exactly "Deutschland" or "Deu" become "D"; any other entry is cut to 3
                ' characters, e.g. "Österreich" becomes "Öst".
                If UtilString.NZ(tbxLand_B.Text) = "Deutschland" Or UtilString.NZ(tbxLand_B.Text) = "Deu" Then
                    Addr.Land = "D"
                Else
                    Addr.Land = UtilString.Left(UtilString.NZ(tbxLand_B.Text), 3)
                End If
                Addr.SuchName = UtilString.Left(Suchname, 30)
                Addr.Telefon = UtilString.Left(UtilString.NZ(tbxTelefon_B.Text), 80)
                Addr.Handy = UtilString.Left(UtilString.NZ(tbxHandy_B.Text), 80)
                Addr.Fax = UtilString.Left(UtilString.NZ(tbxFax_B.Text), 80)
                Addr.eMail = UtilString.Left(UtilString.NZ(tbxEmail_B.Text), 80)
                Addr.Speichern()

                ' Copying the saved record sets m_clsAdressen.AdressNr, which lets AdresseIstOk
                ' pass and blocks a second creation.
                clsAdressen_Besetzen(m_clsAdressen, Addr)

                ' The combo is reloaded so the new address is in its list before it is selected by
                ' its search name.
                LoadComboBaustelle()
                cbxBaustelleAdr.EvrovanJITSelectedText = Suchname
                tbxAnrede_B.Focus()
            Else
                EvrovanMsgBox.Show("Anlegen abgebrochen")
            End If
        End If

    End Sub

    Private Sub btnPlusAdr_Baustelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlusAdr_Baustelle.Click
        ' Calls FelderEnabledSetzen with True for the site fields before the creation runs; the
        ' site search calls it with False.
        FelderEnabledSetzen("ADR_Baustelle", True)
        AdresseAnlegen()
    End Sub

    ''' <summary>
    ''' Elemente suchen
    ''' </summary>
    Private Sub cbxBaustelleAdr_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxBaustelleAdr.TextWurdeGeaendert

        Dim Addr As Adresse

        ' Fields are refreshed only when the typed text matches a listed row with a number; other
        ' text leaves the current address unchanged.
        If Not UtilInt.NumLeer(cbxBaustelleAdr.EvrovanJITSelectedValue) Then

            Addr = New Adresse(CInt(cbxBaustelleAdr.EvrovanJITSelectedValue), AdrGruppe.Baustelle)

            ' The combo row has only four columns, so the full record is read back before it is
            ' copied and shown.
            Addr.Nachlesen()
            clsAdressen_Besetzen(m_clsAdressen, Addr)
            FelderInFormBesetzen()
        End If

    End Sub

    ''' <summary>
    ''' Prüfung des Form
    ''' </summary>
    Private Function AdresseIstOk() As Boolean
        ' A site address number is always required; the invoice number is required only while the
        ' invoice section is shown.
        If UtilInt.NumLeer(m_clsAdressen.AdressNr) Then
            EvrovanMsgBox.Show("Es wurde noch keine Bausstellenadresse gewählt oder neu angelegt - beenden nicht möglich", CType(30000, EvrovanMsgBoxStyle))
            Return False
        ElseIf chkRgAdrAnzeigen.Checked = True AndAlso UtilInt.NumLeer(m_clsRechAdressen.AdressNr) Then
            EvrovanMsgBox.Show("Es wurde noch keine Rechnungsadresse gewählt - beenden nicht möglich", CType(30000, EvrovanMsgBoxStyle))
            Return False
        End If
        Return True
    End Function

    Private Sub btnWeiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click

        If AdresseIstOk() Then
            If chkRgAdrAnzeigen.Checked = False Then
                ' With the section hidden, the invoice address becomes a copy of the site address,
                ' including its number.
                clsAdressen_Besetzen(m_clsRechAdressen, m_clsAdressen)
            End If

            ' Close raises FormClosing, which runs AdresseIstOk again; it passes here, so the form
            ' closes.
            Me.Close()
        End If

    End Sub

    Private Sub Warenkorb_AdressePrüfen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close request that raises FormClosing, including the window's close box, is
        ' cancelled while the check fails.
        e.Cancel = Not AdresseIstOk()
    End Sub

    Private Sub btnAdresseSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseSuchen.Click

        ' The search dialog is modal; AuswahlAdresse is Nothing when nothing was chosen, and then
        ' the form is left unchanged.
        Dim AdrSuche As New AdrSuche(AdrGruppe.Baustelle)
        AdrSuche.ShowDialog()

        Dim Adr As Adresse = AdrSuche.AuswahlAdresse

        If Not Adr Is Nothing Then
            FelderEnabledSetzen("ADR_Baustelle", False)

            clsAdressen_Besetzen(m_clsAdressen, Adr)
            FelderInFormBesetzen()
        End If
    End Sub

    Private Sub chkRgAdrAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRgAdrAnzeigen.Click
        ' Showing the section makes an invoice address number mandatory in AdresseIstOk and stops
        ' the copy on "Weiter".
        grpRechnungsAdresse.Visible = chkRgAdrAnzeigen.Checked
    End Sub

    Private Sub btnAdresseSuchen_R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseSuchen_R.Click
        ' The invoice search uses the same site address group as the site search.
        Dim AdrSuche As New AdrSuche(AdrGruppe.Baustelle)
        AdrSuche.ShowDialog()

        Dim Adr As Adresse = AdrSuche.AuswahlAdresse

        If Not Adr Is Nothing Then
            ' Only the invoice fields are refreshed; the site address stays as it was.
            clsAdressen_Besetzen(m_clsRechAdressen, Adr)
            Felder_Rechnung_InFormBesetzen()
        End If
    End Sub
End Class
