' Edits which intro text, closing text, payment condition and two print templates belong to the
' current address, with every combo bound to the main form's binding source bsAdr. On load the
' combos are filled from lookup tables, then ShowAdresse turns blank text numbers into NULL in the
' database, binds the combos and fills the read-only preview boxes. A preview reloads whenever its
' combo commits a selection or loses focus. Edits go back to the main form through
' SetDataChangesToMain when the form closes, or when the same address is shown again while the
' main form is editing or creating.
Option Explicit On
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports BelleTra.Adressen.Allgemein

Public Class AdrDetailsTexte
    Inherits EvrovanForm
    Implements IAdrDetailForm

    ''' <summary>
    ''' Address currently shown; ShowAdresse replaces it only when given a non-Nothing address.
    ''' </summary>
    Private m_Adresse As Adresse
    ''' <summary>
    ''' Owner of the shared binding source bsAdr, the view status and the detail tree used for
    ''' navigation and the popup menu.
    ''' </summary>
    Private m_MainForm As AdrMain
    ''' <summary>
    ''' Set only when ShowAdresse finds the text bindings already present.
    ''' </summary>
    Private m_sqlRe As SqlConnectResult
    Private m_BankAuswahlFormClosed As Boolean = True

    Public Sub New(nAdresse As Adresse, nMainForm As AdrMain)
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()
        MyBase.EvrovanFormAutoBackColorEnabled = False

        MyBase.EvrovanFormControlsEnabledSetzen = True
        ' The three preview boxes and both navigation buttons are placed in the base form's
        ' ControlsDoNotEnabledSetzen list.
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtVortextVorschau)
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSchlusstextVorschau)
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtZahltextVorschau)
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        MyBase.EvrovanFormMouseDownEnabled = True
        ' Routes mouse-down on the form to Form_MouseDown, which handles only the right button.
        MyBase.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
        MyBase.BackColor = Color.Transparent
        MyBase.EvrovanFormTabWithEnterExcludeControls.Add(btnNext)
        MyBase.EvrovanFormTabWithEnterExcludeControls.Add(btnPrev)

        ' Add any initialization after the InitializeComponent() call.
        m_Adresse = nAdresse
        m_MainForm = nMainForm
    End Sub

    Private Sub AdrDetailsKonto_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub AdrDetailsKonto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SetDataChangesToMain()
    End Sub

    'Daten Fuellen

    Private Sub LoadFormular()

        ' The unioned first row with a Null number and empty text lets the user choose no
        ' template; the list is then bound to FormVorlage01 of the current address row.
        cmbDruckvorlage01.DataSource = AdrConnect.SqlConnector.GetData("SELECT Null as FormularNr, '' as FormularText UNION " &
                                                                "SELECT [Auftrag_Formular_Vorlagen].[FormularNr], " &
                                                                "[Auftrag_Formular_Vorlagen].[FormularText] " &
                                                                "FROM [Auftrag_Formular_Vorlagen]", False)
        cmbDruckvorlage01.DisplayMember = "FormularText"
        cmbDruckvorlage01.ValueMember = "FormularNr"
        cmbDruckvorlage01.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "FormVorlage01")

        ' Same list as the first template combo, bound to FormVorlage02 instead.
        cmbDruckvorlage02.DataSource = AdrConnect.SqlConnector.GetData("SELECT Null as FormularNr, '' as FormularText UNION " &
                                                                "SELECT [Auftrag_Formular_Vorlagen].[FormularNr], " &
                                                                "[Auftrag_Formular_Vorlagen].[FormularText] " &
                                                                "FROM [Auftrag_Formular_Vorlagen]", False)
        cmbDruckvorlage02.DisplayMember = "FormularText"
        cmbDruckvorlage02.ValueMember = "FormularNr"
        cmbDruckvorlage02.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "FormVorlage02")

        'Vortext
        cmbmcVortext.MehrspaltigeComboBoxSetzen("SELECT VorSchlussText.Nummer as Nummer, VorSchlussText.Bezeichnung, VorSchlussText.Kennung, VorSchlussText.Text FROM VorSchlussText WHERE VorSchlussText.Kennung=11",
                                           2, New String() {"Nummer", "Bezeichnung"}, "90;300", False)
        'Schusstext
        cmbmcSchlusstext.MehrspaltigeComboBoxSetzen("SELECT VorSchlussText.Nummer as Nummer, VorSchlussText.Bezeichnung, VorSchlussText.Kennung, VorSchlussText.Text FROM VorSchlussText WHERE VorSchlussText.Kennung=21",
                                         2, New String() {"Nummer", "Bezeichnung"}, "90;300", False)
        'Zahlbedingung
        cmbmcZahltext.MehrspaltigeComboBoxSetzen("SELECT VorSchlussText.Nummer as Nummer, VorSchlussText.Bezeichnung, VorSchlussText.Kennung, VorSchlussText.Text FROM VorSchlussText WHERE VorSchlussText.Kennung=31",
                                         2, New String() {"Nummer", "Bezeichnung"}, "90;300", False)
    End Sub

    ''' <summary>
    ''' Used by Load; passing Nothing keeps the address given to the constructor.
    ''' </summary>
    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        If m_Adresse IsNot Nothing Then
            If nAdresse IsNot Nothing Then
                ' Pending edits are committed first only when the main form is editing or creating
                ' and the new address has the same Nummer as the one shown, e.g. Nummer 500 shown
                ' again while editing.
                If (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten OrElse _
                    m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) AndAlso _
                    nAdresse.Nummer = m_Adresse.Nummer Then
                    SetDataChangesToMain()
                End If
            End If
        End If
        ' With Nothing, m_Adresse must already be set, because the updates below read its Nummer
        ' and Gruppe.
        If nAdresse IsNot Nothing Then
            m_Adresse = nAdresse
        End If

        ' A VorTextNr stored as five spaces for this Nummer and Gruppe becomes NULL; rows with any
        ' other value are left alone.
        SQLConnect.RunSql("UPDATE Adressen " _
                            & "SET VorTextNr = NULL " _
                            & "WHERE Nummer = " & m_Adresse.Nummer & " AND " &
                            "Gruppe = " & m_Adresse.Gruppe & " AND " &
                            "VorTextNr = '     '", True, True, 30)

        ' Same five-space cleanup for the closing text number.
        SQLConnect.RunSql("UPDATE Adressen " _
                            & "SET SchlussTextNr= NULL " _
                            & "WHERE Nummer = " & m_Adresse.Nummer & " AND " &
                            "Gruppe = " & m_Adresse.Gruppe & " AND " &
                            "SchlussTextNr = '     '", True, True, 30)

        ' Same five-space cleanup for the payment condition number.
        SQLConnect.RunSql("UPDATE Adressen " _
                            & "SET ZahlBedingNr = NULL " _
                            & "WHERE Nummer = " & m_Adresse.Nummer & " AND " &
                            "Gruppe = " & m_Adresse.Gruppe & " AND " &
                            "ZahlBedingNr = '     '", True, True, 30)

        ' Bindings are added only once, tested through the closing text combo; binding the same
        ' property twice would make WinForms throw. Both SelectedText and Text of each combo go to
        ' the same column.
        If m_MainForm.bsAdr.DataSource IsNot Nothing AndAlso cmbmcSchlusstext.DataBindings.Count <= 0 Then
            cmbmcVortext.DataBindings.Add("SelectedText", m_MainForm.bsAdr, "VorTextNr")
            cmbmcVortext.DataBindings.Add("Text", m_MainForm.bsAdr, "VorTextNr")

            cmbmcSchlusstext.DataBindings.Add("SelectedText", m_MainForm.bsAdr, "SchlussTextNr")
            cmbmcSchlusstext.DataBindings.Add("Text", m_MainForm.bsAdr, "SchlussTextNr")

            cmbmcZahltext.DataBindings.Add("SelectedText", m_MainForm.bsAdr, "ZahlBedingNr")
            cmbmcZahltext.DataBindings.Add("Text", m_MainForm.bsAdr, "ZahlBedingNr")
        Else
            ' When the bindings already exist, the text result held by the main form is taken over
            ' instead.
            m_sqlRe = m_MainForm.AdrSQLReTexte
        End If


        ' Previews are loaded after binding so they show the texts of the current row.
        LoadVortext()
        LoadSchlusstext()
        LoadZahltext()

        SetControlStatus()

        cmbmcVortext.Focus()
    End Sub


    Private Sub Form_MouseDown(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button = Windows.Forms.MouseButtons.Right) AndAlso
            (m_MainForm IsNot Nothing) AndAlso (m_MainForm.AdrBaum IsNot Nothing) Then
            ' A right click opens the detail tree's popup menu for this form, if main form and
            ' tree exist.
            m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
        End If
    End Sub

    Private Sub cmbmcVortext_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbmcVortext.SelectionChangeCommitted
        LoadVortext()
    End Sub

    Private Sub LoadVortext()
        ' Reads Text from VorSchlussText with Kennung 11, the filter the combo list also uses. An
        ' empty combo value becomes "-9999", and single quotes are doubled, so a typed A'1
        ' searches Nummer='A''1'.
        txtVortextVorschau.Text = AdrConnect.SqlConnector.DLookUp("Text", "VorSchlussText", "Kennung=11 AND Nummer='" & Replace(CStr(UtilString.NZ(cmbmcVortext.Text, "-9999")), "'", "''") & "'")
    End Sub

    Private Sub cmbmcSchlusstext_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbmcSchlusstext.SelectionChangeCommitted
        LoadSchlusstext()
    End Sub

    Private Sub LoadSchlusstext()
        ' Same lookup for the closing text, Kennung 21.
        txtSchlusstextVorschau.Text = AdrConnect.SqlConnector.DLookUp("Text", "VorSchlussText", "Kennung=21 AND Nummer='" & Replace(CStr(UtilString.NZ(cmbmcSchlusstext.Text, "-9999")), "'", "''") & "'")
    End Sub

    Private Sub cmbmcZahltext_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbmcZahltext.SelectionChangeCommitted
        LoadZahltext()
    End Sub

    Private Sub LoadZahltext()
        ' Same lookup for the payment condition, Kennung 31.
        txtZahltextVorschau.Text = AdrConnect.SqlConnector.DLookUp("Text", "VorSchlussText", "Kennung=31 AND Nummer='" & Replace(CStr(UtilString.NZ(cmbmcZahltext.Text, "-9999")), "'", "''") & "'")
    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        ' EndEdit writes pending control values into the current bsAdr row before the main form
        ' receives the address.
        m_MainForm.bsAdr.EndEdit()
        m_MainForm.AdrCurrentAdresse = m_Adresse
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel

    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs)
        SetControlStatus()
    End Sub

    Private Sub SetControlStatus()
        ' btnNext shows or hides with the Enabled state of btnEnabledStatus, btnPrev with its own
        ' Enabled state.
        btnNext.Visible = btnEnabledStatus.Enabled
        btnPrev.Visible = btnPrev.Enabled
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If (m_MainForm IsNot Nothing) AndAlso (m_MainForm.AdrBaum IsNot Nothing) Then
            ' Moves the detail tree to the GrossesAdressFeld page.
            m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.GrossesAdressFeld)
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If (m_MainForm IsNot Nothing) AndAlso (m_MainForm.AdrBaum IsNot Nothing) Then
            ' Moves the detail tree to the UnterAdressen page.
            m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.UnterAdressen)
        End If
    End Sub
    ''' <summary>
    ''' Reads or replaces the shown address directly, without the commit or reload that ShowAdresse
    ''' performs.
    ''' </summary>
    Public Property Adresse As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe

    ''' <summary>
    ''' Leaving the combo also reloads the preview, which covers a number typed in instead of picked
    ''' from the list.
    ''' </summary>
    Private Sub cmbmcVortext_Leave(sender As Object, e As EventArgs) Handles cmbmcVortext.Leave
        LoadVortext()
    End Sub

    Private Sub cmbmcZahltext_Leave(sender As Object, e As EventArgs) Handles cmbmcZahltext.Leave
        LoadZahltext()
    End Sub

    Private Sub cmbmcSchlusstext_Leave(sender As Object, e As EventArgs) Handles cmbmcSchlusstext.Leave
        LoadSchlusstext()
    End Sub
End Class
