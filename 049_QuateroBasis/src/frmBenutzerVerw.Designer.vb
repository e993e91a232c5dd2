<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBenutzerVerw
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBenutzerVerw))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblMandant = New Quatero.Controls.evrovanLabel()
        Me.cmbMandant = New Quatero.Controls.EvrovanComboBox()
        Me.txtRessourceID = New Quatero.Controls.EvrovanTextBox()
        Me.btnBenutzerSpeichern = New Quatero.Controls.EvrovanButton()
        Me.grpPasswortÄndern = New Quatero.Controls.EvrovanGroupBox()
        Me.btnPwdÄndernAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.lblMeldung = New Quatero.Controls.evrovanLabel()
        Me.btnPasswortÄndernDurchführen = New Quatero.Controls.EvrovanButton()
        Me.txtNeuesPwdBestätigung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.txtNeuesPwd = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.txtAltesPwd = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.bNavBenutzer = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.btnPasswortÄndernStarten = New Quatero.Controls.EvrovanButton()
        Me.txtPasswortAnsicht = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.cmbAngestellter = New Quatero.Controls.EvrovanComboBox()
        Me.txtBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.grdBenutzer = New Quatero.Controls.EvrovanDataGridView()
        Me.lblBerechtigung = New System.Windows.Forms.Label()
        Me.bsBenutzer = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.grpPasswortÄndern.SuspendLayout()
        CType(Me.bNavBenutzer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBenutzer.SuspendLayout()
        CType(Me.grdBenutzer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBenutzer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMandant)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbMandant)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtRessourceID)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnBenutzerSpeichern)
        Me.EvrovanGroupBox1.Controls.Add(Me.grpPasswortÄndern)
        Me.EvrovanGroupBox1.Controls.Add(Me.bNavBenutzer)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnPasswortÄndernStarten)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtPasswortAnsicht)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbAngestellter)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtBezeichnung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdBenutzer)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(589, 404)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Tag = "BenutzerFelder"
        Me.EvrovanGroupBox1.Text = "Programmbenutzer"
        '
        'lblMandant
        '
        Me.lblMandant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMandant.Location = New System.Drawing.Point(265, 90)
        Me.lblMandant.Name = "lblMandant"
        Me.lblMandant.Size = New System.Drawing.Size(83, 18)
        Me.lblMandant.EvrovanWährungAnzeigen = False
        Me.lblMandant.TabIndex = 23
        Me.lblMandant.Tag = "MehrereNummernkreise"
        Me.lblMandant.Text = "Nummernkreis"
        Me.lblMandant.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbMandant
        '
        Me.cmbMandant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMandant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMandant.FormattingEnabled = True
        Me.cmbMandant.Location = New System.Drawing.Point(354, 87)
        Me.cmbMandant.Name = "cmbMandant"
        Me.cmbMandant.Size = New System.Drawing.Size(196, 21)
        Me.cmbMandant.TabIndex = 22
        Me.cmbMandant.Tag = "MehrereNummernkreise"
        '
        'txtRessourceID
        '
        Me.txtRessourceID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRessourceID.BackColor = System.Drawing.Color.Red
        Me.txtRessourceID.Location = New System.Drawing.Point(354, 8)
        Me.txtRessourceID.Name = "txtRessourceID"
        Me.txtRessourceID.Size = New System.Drawing.Size(68, 20)
        Me.txtRessourceID.EvrovanDataBoundProzentBox = False
        Me.txtRessourceID.EvrovanFormatEnabled = False
        Me.txtRessourceID.EvrovanFormatString = "#,##0.00"
        Me.txtRessourceID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRessourceID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRessourceID.EvrovanOnFocusTextSelected = False
        Me.txtRessourceID.EvrovanProzentAusgabeAktivieren = False
        Me.txtRessourceID.EvrovanProzentText = "0,00000"
        Me.txtRessourceID.EvrovanSetDefaultValue = True
        Me.txtRessourceID.EvrovanWinContextMenuEnabled = True
        Me.txtRessourceID.TabIndex = 21
        Me.txtRessourceID.TabStop = False
        Me.txtRessourceID.Visible = False
        '
        'btnBenutzerSpeichern
        '
        Me.btnBenutzerSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBenutzerSpeichern.Location = New System.Drawing.Point(354, 140)
        Me.btnBenutzerSpeichern.Name = "btnBenutzerSpeichern"
        Me.btnBenutzerSpeichern.Size = New System.Drawing.Size(114, 23)
        Me.btnBenutzerSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBenutzerSpeichern.EvrovanClickOnEnter = False
        Me.btnBenutzerSpeichern.EvrovanImageKey = Nothing
        Me.btnBenutzerSpeichern.TabIndex = 4
        Me.btnBenutzerSpeichern.Text = "Benutzer Speichern"
        Me.btnBenutzerSpeichern.UseVisualStyleBackColor = True
        Me.btnBenutzerSpeichern.Visible = False
        '
        'grpPasswortÄndern
        '
        Me.grpPasswortÄndern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPasswortÄndern.Controls.Add(Me.btnPwdÄndernAbbrechen)
        Me.grpPasswortÄndern.Controls.Add(Me.lblMeldung)
        Me.grpPasswortÄndern.Controls.Add(Me.btnPasswortÄndernDurchführen)
        Me.grpPasswortÄndern.Controls.Add(Me.txtNeuesPwdBestätigung)
        Me.grpPasswortÄndern.Controls.Add(Me.EvrovanLabel6)
        Me.grpPasswortÄndern.Controls.Add(Me.txtNeuesPwd)
        Me.grpPasswortÄndern.Controls.Add(Me.EvrovanLabel5)
        Me.grpPasswortÄndern.Controls.Add(Me.txtAltesPwd)
        Me.grpPasswortÄndern.Controls.Add(Me.EvrovanLabel4)
        Me.grpPasswortÄndern.Location = New System.Drawing.Point(282, 166)
        Me.grpPasswortÄndern.Name = "grpPasswortÄndern"
        Me.grpPasswortÄndern.Size = New System.Drawing.Size(268, 155)
        Me.grpPasswortÄndern.EvrovanScalingEnabled = True
        Me.grpPasswortÄndern.TabIndex = 15
        Me.grpPasswortÄndern.TabStop = False
        Me.grpPasswortÄndern.Text = "Passwort ändern"
        Me.grpPasswortÄndern.Visible = False
        '
        'btnPwdÄndernAbbrechen
        '
        Me.btnPwdÄndernAbbrechen.Location = New System.Drawing.Point(6, 122)
        Me.btnPwdÄndernAbbrechen.Name = "btnPwdÄndernAbbrechen"
        Me.btnPwdÄndernAbbrechen.Size = New System.Drawing.Size(79, 23)
        Me.btnPwdÄndernAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPwdÄndernAbbrechen.EvrovanClickOnEnter = False
        Me.btnPwdÄndernAbbrechen.EvrovanImageKey = Nothing
        Me.btnPwdÄndernAbbrechen.TabIndex = 22
        Me.btnPwdÄndernAbbrechen.TabStop = False
        Me.btnPwdÄndernAbbrechen.Text = "Abbrechen"
        Me.btnPwdÄndernAbbrechen.UseVisualStyleBackColor = True
        '
        'lblMeldung
        '
        Me.lblMeldung.ForeColor = System.Drawing.Color.Red
        Me.lblMeldung.Location = New System.Drawing.Point(14, 102)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.Size = New System.Drawing.Size(238, 17)
        Me.lblMeldung.EvrovanWährungAnzeigen = False
        Me.lblMeldung.TabIndex = 21
        Me.lblMeldung.Text = "Meldungstext"
        Me.lblMeldung.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMeldung.Visible = False
        '
        'btnPasswortÄndernDurchführen
        '
        Me.btnPasswortÄndernDurchführen.Location = New System.Drawing.Point(143, 122)
        Me.btnPasswortÄndernDurchführen.Name = "btnPasswortÄndernDurchführen"
        Me.btnPasswortÄndernDurchführen.Size = New System.Drawing.Size(109, 23)
        Me.btnPasswortÄndernDurchführen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPasswortÄndernDurchführen.EvrovanClickOnEnter = False
        Me.btnPasswortÄndernDurchführen.EvrovanImageKey = Nothing
        Me.btnPasswortÄndernDurchführen.TabIndex = 10
        Me.btnPasswortÄndernDurchführen.Text = "Passwort ändern"
        Me.btnPasswortÄndernDurchführen.UseVisualStyleBackColor = True
        '
        'txtNeuesPwdBestätigung
        '
        Me.txtNeuesPwdBestätigung.Location = New System.Drawing.Point(113, 71)
        Me.txtNeuesPwdBestätigung.MaxLength = 15
        Me.txtNeuesPwdBestätigung.Name = "txtNeuesPwdBestätigung"
        Me.txtNeuesPwdBestätigung.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNeuesPwdBestätigung.Size = New System.Drawing.Size(115, 20)
        Me.txtNeuesPwdBestätigung.EvrovanDataBoundProzentBox = False
        Me.txtNeuesPwdBestätigung.EvrovanFormatEnabled = False
        Me.txtNeuesPwdBestätigung.EvrovanFormatString = "#,##0.00"
        Me.txtNeuesPwdBestätigung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNeuesPwdBestätigung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNeuesPwdBestätigung.EvrovanOnFocusTextSelected = False
        Me.txtNeuesPwdBestätigung.EvrovanProzentAusgabeAktivieren = False
        Me.txtNeuesPwdBestätigung.EvrovanProzentText = "0,00000"
        Me.txtNeuesPwdBestätigung.EvrovanSetDefaultValue = True
        Me.txtNeuesPwdBestätigung.EvrovanWinContextMenuEnabled = True
        Me.txtNeuesPwdBestätigung.TabIndex = 9
        Me.txtNeuesPwdBestätigung.UseSystemPasswordChar = True
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(17, 71)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(90, 31)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 18
        Me.EvrovanLabel6.Text = "Neues Passwort Bestätigung"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNeuesPwd
        '
        Me.txtNeuesPwd.Location = New System.Drawing.Point(113, 45)
        Me.txtNeuesPwd.MaxLength = 15
        Me.txtNeuesPwd.Name = "txtNeuesPwd"
        Me.txtNeuesPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNeuesPwd.Size = New System.Drawing.Size(115, 20)
        Me.txtNeuesPwd.EvrovanDataBoundProzentBox = False
        Me.txtNeuesPwd.EvrovanFormatEnabled = False
        Me.txtNeuesPwd.EvrovanFormatString = "#,##0.00"
        Me.txtNeuesPwd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNeuesPwd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNeuesPwd.EvrovanOnFocusTextSelected = False
        Me.txtNeuesPwd.EvrovanProzentAusgabeAktivieren = False
        Me.txtNeuesPwd.EvrovanProzentText = "0,00000"
        Me.txtNeuesPwd.EvrovanSetDefaultValue = True
        Me.txtNeuesPwd.EvrovanWinContextMenuEnabled = True
        Me.txtNeuesPwd.TabIndex = 8
        Me.txtNeuesPwd.UseSystemPasswordChar = True
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(14, 48)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(93, 17)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 16
        Me.EvrovanLabel5.Text = "Neues Passwort"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAltesPwd
        '
        Me.txtAltesPwd.Location = New System.Drawing.Point(113, 19)
        Me.txtAltesPwd.MaxLength = 15
        Me.txtAltesPwd.Name = "txtAltesPwd"
        Me.txtAltesPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAltesPwd.Size = New System.Drawing.Size(115, 20)
        Me.txtAltesPwd.EvrovanDataBoundProzentBox = False
        Me.txtAltesPwd.EvrovanFormatEnabled = False
        Me.txtAltesPwd.EvrovanFormatString = "#,##0.00"
        Me.txtAltesPwd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAltesPwd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAltesPwd.EvrovanOnFocusTextSelected = False
        Me.txtAltesPwd.EvrovanProzentAusgabeAktivieren = False
        Me.txtAltesPwd.EvrovanProzentText = "0,00000"
        Me.txtAltesPwd.EvrovanSetDefaultValue = True
        Me.txtAltesPwd.EvrovanWinContextMenuEnabled = True
        Me.txtAltesPwd.TabIndex = 7
        Me.txtAltesPwd.UseSystemPasswordChar = True
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(14, 22)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(93, 17)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 14
        Me.EvrovanLabel4.Text = "Altes Passwort"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bNavBenutzer
        '
        Me.bNavBenutzer.AddNewItem = Nothing
        Me.bNavBenutzer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBenutzer.AutoSize = False
        Me.bNavBenutzer.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBenutzer.CountItemFormat = "{0} Sätze"
        Me.bNavBenutzer.DeleteItem = Nothing
        Me.bNavBenutzer.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBenutzer.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBenutzer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavBenutzer.Location = New System.Drawing.Point(6, 371)
        Me.bNavBenutzer.MoveFirstItem = Nothing
        Me.bNavBenutzer.MoveLastItem = Nothing
        Me.bNavBenutzer.MoveNextItem = Nothing
        Me.bNavBenutzer.MovePreviousItem = Nothing
        Me.bNavBenutzer.Name = "bNavBenutzer"
        Me.bNavBenutzer.PositionItem = Nothing
        Me.bNavBenutzer.Size = New System.Drawing.Size(235, 25)
        Me.bNavBenutzer.TabIndex = 14
        Me.bNavBenutzer.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel3.Location = New System.Drawing.Point(265, 63)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(83, 18)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 7
        Me.EvrovanLabel3.Text = "Angestellter"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnPasswortÄndernStarten
        '
        Me.btnPasswortÄndernStarten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPasswortÄndernStarten.Location = New System.Drawing.Point(475, 112)
        Me.btnPasswortÄndernStarten.Name = "btnPasswortÄndernStarten"
        Me.btnPasswortÄndernStarten.Size = New System.Drawing.Size(75, 23)
        Me.btnPasswortÄndernStarten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPasswortÄndernStarten.EvrovanClickOnEnter = False
        Me.btnPasswortÄndernStarten.EvrovanImageKey = Nothing
        Me.btnPasswortÄndernStarten.TabIndex = 3
        Me.btnPasswortÄndernStarten.Text = "Ändern"
        Me.btnPasswortÄndernStarten.UseVisualStyleBackColor = True
        '
        'txtPasswortAnsicht
        '
        Me.txtPasswortAnsicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPasswortAnsicht.Location = New System.Drawing.Point(354, 114)
        Me.txtPasswortAnsicht.Name = "txtPasswortAnsicht"
        Me.txtPasswortAnsicht.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswortAnsicht.ReadOnly = True
        Me.txtPasswortAnsicht.Size = New System.Drawing.Size(115, 20)
        Me.txtPasswortAnsicht.EvrovanDataBoundProzentBox = False
        Me.txtPasswortAnsicht.EvrovanFormatEnabled = False
        Me.txtPasswortAnsicht.EvrovanFormatString = "#,##0.00"
        Me.txtPasswortAnsicht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPasswortAnsicht.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPasswortAnsicht.EvrovanOnFocusTextSelected = False
        Me.txtPasswortAnsicht.EvrovanProzentAusgabeAktivieren = False
        Me.txtPasswortAnsicht.EvrovanProzentText = "0,00000"
        Me.txtPasswortAnsicht.EvrovanSetDefaultValue = True
        Me.txtPasswortAnsicht.EvrovanWinContextMenuEnabled = True
        Me.txtPasswortAnsicht.TabIndex = 2
        Me.txtPasswortAnsicht.UseSystemPasswordChar = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.Location = New System.Drawing.Point(279, 117)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(69, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 4
        Me.EvrovanLabel2.Text = "Passwort"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAngestellter
        '
        Me.cmbAngestellter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAngestellter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAngestellter.FormattingEnabled = True
        Me.cmbAngestellter.Location = New System.Drawing.Point(354, 60)
        Me.cmbAngestellter.Name = "cmbAngestellter"
        Me.cmbAngestellter.Size = New System.Drawing.Size(196, 21)
        Me.cmbAngestellter.TabIndex = 1
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBezeichnung.Location = New System.Drawing.Point(354, 34)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(196, 20)
        Me.txtBezeichnung.EvrovanDataBoundProzentBox = False
        Me.txtBezeichnung.EvrovanFormatEnabled = False
        Me.txtBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.txtBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBezeichnung.EvrovanOnFocusTextSelected = False
        Me.txtBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBezeichnung.EvrovanProzentText = "0,00000"
        Me.txtBezeichnung.EvrovanSetDefaultValue = True
        Me.txtBezeichnung.EvrovanWinContextMenuEnabled = True
        Me.txtBezeichnung.TabIndex = 0
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(262, 37)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(86, 17)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Bezeichnung"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdBenutzer
        '
        Me.grdBenutzer.AllowUserToAddRows = False
        Me.grdBenutzer.AllowUserToDeleteRows = False
        Me.grdBenutzer.AllowUserToResizeColumns = False
        Me.grdBenutzer.AllowUserToResizeRows = False
        Me.grdBenutzer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBenutzer.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBenutzer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBenutzer.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBenutzer.Location = New System.Drawing.Point(6, 19)
        Me.grdBenutzer.MultiSelect = False
        Me.grdBenutzer.Name = "grdBenutzer"
        Me.grdBenutzer.RowHeadersVisible = False
        Me.grdBenutzer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBenutzer.ShowCellToolTips = False
        Me.grdBenutzer.Size = New System.Drawing.Size(235, 351)
        Me.grdBenutzer.EvrovanAllowUsersToSortColumns = False
        Me.grdBenutzer.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBenutzer.EvrovanDGVEditColumns = Nothing
        Me.grdBenutzer.EvrovanDGVRegistryKey = ""
        Me.grdBenutzer.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBenutzer.EvrovanDGVShowColumnsMenue = False
        Me.grdBenutzer.EvrovanDGVStyle = True
        Me.grdBenutzer.TabIndex = 0
        Me.grdBenutzer.TabStop = False
        '
        'lblBerechtigung
        '
        Me.lblBerechtigung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBerechtigung.AutoSize = True
        Me.lblBerechtigung.BackColor = System.Drawing.Color.Khaki
        Me.lblBerechtigung.Location = New System.Drawing.Point(166, 2)
        Me.lblBerechtigung.Name = "lblBerechtigung"
        Me.lblBerechtigung.Size = New System.Drawing.Size(264, 13)
        Me.lblBerechtigung.TabIndex = 20
        Me.lblBerechtigung.Text = "Keine Berechtigung für das Bearbeiten von Benutzern!"
        Me.lblBerechtigung.Visible = False
        '
        'frmBenutzerVerw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(613, 428)
        Me.Controls.Add(Me.lblBerechtigung)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(575, 443)
        Me.Name = "frmBenutzerVerw"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Evrovan"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.grpPasswortÄndern.ResumeLayout(False)
        Me.grpPasswortÄndern.PerformLayout()
        CType(Me.bNavBenutzer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBenutzer.ResumeLayout(False)
        Me.bNavBenutzer.PerformLayout()
        CType(Me.grdBenutzer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBenutzer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdBenutzer As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsBenutzer As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPasswortÄndernStarten As Quatero.Controls.EvrovanButton
    Friend WithEvents txtPasswortAnsicht As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbAngestellter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents bNavBenutzer As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grpPasswortÄndern As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnPasswortÄndernDurchführen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtNeuesPwdBestätigung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNeuesPwd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtAltesPwd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblBerechtigung As System.Windows.Forms.Label
    Friend WithEvents lblMeldung As Quatero.Controls.evrovanLabel
    Friend WithEvents btnBenutzerSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents txtRessourceID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnPwdÄndernAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblMandant As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbMandant As Quatero.Controls.EvrovanComboBox
End Class
