<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lager_Vorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lager_Vorgaben))
        Me.cbxHauptLager = New Quatero.Basis.Vorgaben.VorgabeComboBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.tbxMaxAbweichung = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.chkBeiRefArtBuchen = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.chkDurchEkInStamm = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.chkVerplantMengeBeiRef = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.chkBestelltMengeBeiRef = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.tbxInvDatum = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton
        Me.grpBuchungsprtokoll = New Quatero.Basis.Vorgaben.VorgabeRadGroup
        Me.grdLagerstamm = New Quatero.Controls.EvrovanDataGridView
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnLagerDazu = New Quatero.Controls.EvrovanButton
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.grpBuchungsprtokoll.SuspendLayout()
        CType(Me.grdLagerstamm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbxHauptLager
        '
        Me.cbxHauptLager.FormattingEnabled = True
        Me.cbxHauptLager.Location = New System.Drawing.Point(262, 17)
        Me.cbxHauptLager.Name = "cbxHauptLager"
        Me.cbxHauptLager.Size = New System.Drawing.Size(121, 21)
        Me.cbxHauptLager.TabIndex = 0
        Me.cbxHauptLager.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cbxHauptLager.VorgabeDefaultValue = "1"
        Me.cbxHauptLager.VorgabeInfoText = "Wählen Sie hier Ihr Hauptlager"
        Me.cbxHauptLager.VorgabeKey = "Hauptlager"
        Me.cbxHauptLager.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.cbxHauptLager.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(156, 17)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel1.Size = New System.Drawing.Size(100, 18)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Hauptlager"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxMaxAbweichung
        '
        Me.tbxMaxAbweichung.Location = New System.Drawing.Point(283, 44)
        Me.tbxMaxAbweichung.Name = "tbxMaxAbweichung"
        Me.tbxMaxAbweichung.Size = New System.Drawing.Size(100, 20)
        Me.tbxMaxAbweichung.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxMaxAbweichung.TabIndex = 2
        Me.tbxMaxAbweichung.VorgabeDefaultValue = Nothing
        Me.tbxMaxAbweichung.VorgabeInfoText = Nothing
        Me.tbxMaxAbweichung.VorgabeKey = "Lager_MaxBuchungsAbweichung"
        Me.tbxMaxAbweichung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.tbxMaxAbweichung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(58, 44)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel2.Size = New System.Drawing.Size(219, 18)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "% max. Abweichung beim Buchen in"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBeiRefArtBuchen
        '
        Me.chkBeiRefArtBuchen.Location = New System.Drawing.Point(22, 98)
        Me.chkBeiRefArtBuchen.Name = "chkBeiRefArtBuchen"
        Me.chkBeiRefArtBuchen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBeiRefArtBuchen.Size = New System.Drawing.Size(361, 22)
        Me.chkBeiRefArtBuchen.TabIndex = 6
        Me.chkBeiRefArtBuchen.Text = "Bei referenzierten Artikeln Mengen bei eigenem Händler buchen"
        Me.chkBeiRefArtBuchen.UseVisualStyleBackColor = True
        Me.chkBeiRefArtBuchen.VorgabeDefaultValue = "False"
        Me.chkBeiRefArtBuchen.VorgabeInfoText = "Die Mengen werden nicht beim ausgewählten, sondern beim referenziereten Artikel g" & _
            "ebucht"
        Me.chkBeiRefArtBuchen.VorgabeKey = "Artikel_LagerEigenenHändlerBuchen"
        Me.chkBeiRefArtBuchen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.chkBeiRefArtBuchen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkDurchEkInStamm
        '
        Me.chkDurchEkInStamm.Location = New System.Drawing.Point(40, 126)
        Me.chkDurchEkInStamm.Name = "chkDurchEkInStamm"
        Me.chkDurchEkInStamm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDurchEkInStamm.Size = New System.Drawing.Size(343, 24)
        Me.chkDurchEkInStamm.TabIndex = 7
        Me.chkDurchEkInStamm.Text = "Durchschnittlichen Ek im Artikelstamm eintragen"
        Me.chkDurchEkInStamm.UseVisualStyleBackColor = True
        Me.chkDurchEkInStamm.VorgabeDefaultValue = "False"
        Me.chkDurchEkInStamm.VorgabeInfoText = "Soll der durch die Buchungen errechnete Ek in den Artikelstamm als EK eingetrage" & _
            "n werden"
        Me.chkDurchEkInStamm.VorgabeKey = "Lager_DurchEKInArtikelStamm"
        Me.chkDurchEkInStamm.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.chkDurchEkInStamm.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkVerplantMengeBeiRef
        '
        Me.chkVerplantMengeBeiRef.BackColor = System.Drawing.Color.Red
        Me.chkVerplantMengeBeiRef.Location = New System.Drawing.Point(58, 225)
        Me.chkVerplantMengeBeiRef.Name = "chkVerplantMengeBeiRef"
        Me.chkVerplantMengeBeiRef.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkVerplantMengeBeiRef.Size = New System.Drawing.Size(325, 24)
        Me.chkVerplantMengeBeiRef.TabIndex = 9
        Me.chkVerplantMengeBeiRef.Text = "Verplant-Menge bei referenzierten Artikeln zusammenfassen"
        Me.chkVerplantMengeBeiRef.UseVisualStyleBackColor = False
        Me.chkVerplantMengeBeiRef.Visible = False
        Me.chkVerplantMengeBeiRef.VorgabeDefaultValue = "False"
        Me.chkVerplantMengeBeiRef.VorgabeInfoText = "Die Berechnung der Verplant-Menge bezieht alle referenzierten Artikel ein"
        Me.chkVerplantMengeBeiRef.VorgabeKey = "Lager_VerplantMitRefrenzMengen"
        Me.chkVerplantMengeBeiRef.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.chkVerplantMengeBeiRef.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkBestelltMengeBeiRef
        '
        Me.chkBestelltMengeBeiRef.BackColor = System.Drawing.Color.Red
        Me.chkBestelltMengeBeiRef.Location = New System.Drawing.Point(40, 225)
        Me.chkBestelltMengeBeiRef.Name = "chkBestelltMengeBeiRef"
        Me.chkBestelltMengeBeiRef.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBestelltMengeBeiRef.Size = New System.Drawing.Size(343, 22)
        Me.chkBestelltMengeBeiRef.TabIndex = 10
        Me.chkBestelltMengeBeiRef.Text = "Bestellt-Menge bei referenzierten Artikeln zusammenfassen"
        Me.chkBestelltMengeBeiRef.UseVisualStyleBackColor = False
        Me.chkBestelltMengeBeiRef.Visible = False
        Me.chkBestelltMengeBeiRef.VorgabeDefaultValue = "False"
        Me.chkBestelltMengeBeiRef.VorgabeInfoText = "Die Berechnung der Bestellt-Menge bezieht alle referenzierten Artikel ein"
        Me.chkBestelltMengeBeiRef.VorgabeKey = "Lager_BestelltMitRefrenzMengen"
        Me.chkBestelltMengeBeiRef.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.chkBestelltMengeBeiRef.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox5)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox4)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox3)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkVerplantMengeBeiRef)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkBestelltMengeBeiRef)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkBeiRefArtBuchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxHauptLager)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxMaxAbweichung)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkDurchEkInStamm)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(35, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(468, 255)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 11
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Optionen"
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(40, 182)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(343, 24)
        Me.VorgabeCheckBox4.TabIndex = 13
        Me.VorgabeCheckBox4.Text = "Anzeige: ""Verplant für Projekt"" mit Referenzen "
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Ist diese Option gesetzt, werden bei allen referenzierten Artikeln die Projekte " & _
            "angezeigt"
        Me.VorgabeCheckBox4.VorgabeKey = "VerplantFuerProjekt_MitReferenzen"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(40, 152)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(343, 24)
        Me.VorgabeCheckBox3.TabIndex = 12
        Me.VorgabeCheckBox3.Text = "Verplante Artikel bei Buchung aktualisieren"
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Artikel, die für ein Projekt als verplant gekennzeichnet wurden, werden bei der " & _
            "Lagerbuchung aktualisiert"
        Me.VorgabeCheckBox3.VorgabeKey = "VerplanteArtikelAusbuchen"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(22, 70)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(361, 22)
        Me.VorgabeCheckBox2.TabIndex = 11
        Me.VorgabeCheckBox2.Text = "Lagerwert anzeigen"
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Der gesamte Lagerwert eines Lagers wird errechnet und angezeigt"
        Me.VorgabeCheckBox2.VorgabeKey = "Lager_WertErmittelnFürAnzeige"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LocalMachine
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxInvDatum)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeCheckBox1)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(310, 300)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(193, 77)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 13
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Inventur"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(8, 48)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel3.Size = New System.Drawing.Size(56, 18)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 11
        Me.EvrovanLabel3.Text = "Datum"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxInvDatum
        '
        Me.tbxInvDatum.Location = New System.Drawing.Point(70, 47)
        Me.tbxInvDatum.Name = "tbxInvDatum"
        Me.tbxInvDatum.Size = New System.Drawing.Size(88, 20)
        Me.tbxInvDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxInvDatum.TabIndex = 10
        Me.tbxInvDatum.VorgabeDefaultValue = "01.01.2014"
        Me.tbxInvDatum.VorgabeInfoText = "Wann wurde die letzte Invetur durchgeführt."
        Me.tbxInvDatum.VorgabeKey = "InventurDatum"
        Me.tbxInvDatum.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.tbxInvDatum.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(22, 24)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(136, 21)
        Me.VorgabeCheckBox1.TabIndex = 9
        Me.VorgabeCheckBox1.Text = "Inventurmodus"
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "Artikel_Inventur"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(22, 24)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(81, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "bei Bestand"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(14, 47)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(89, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "kein Protokoll"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(134, 24)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(101, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 4
        Me.EvrovanRadioButton3.TabIndex = 2
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "bei Min-Bestand"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.AutoSize = True
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(144, 47)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(91, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton4.TabIndex = 3
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "jede Buchung"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'grpBuchungsprtokoll
        '
        Me.grpBuchungsprtokoll.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpBuchungsprtokoll.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpBuchungsprtokoll.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpBuchungsprtokoll.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpBuchungsprtokoll.Location = New System.Drawing.Point(35, 300)
        Me.grpBuchungsprtokoll.Name = "grpBuchungsprtokoll"
        Me.grpBuchungsprtokoll.Size = New System.Drawing.Size(269, 77)
        Me.grpBuchungsprtokoll.TabIndex = 14
        Me.grpBuchungsprtokoll.TabStop = False
        Me.grpBuchungsprtokoll.Text = "Buchungsprotokoll"
        Me.grpBuchungsprtokoll.VorgabeDefaultValue = "1"
        Me.grpBuchungsprtokoll.VorgabeInfoText = "Bei welchem Vorgang soll ein Buchungsprotokoll gedruckt werden"
        Me.grpBuchungsprtokoll.VorgabeKey = "Buchungsprotokoll"
        Me.grpBuchungsprtokoll.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.grpBuchungsprtokoll.VorgabeSelectedValue = -1
        Me.grpBuchungsprtokoll.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grdLagerstamm
        '
        Me.grdLagerstamm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLagerstamm.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nummer, Me.Bezeichnung})
        Me.grdLagerstamm.Location = New System.Drawing.Point(35, 383)
        Me.grdLagerstamm.Name = "grdLagerstamm"
        Me.grdLagerstamm.Size = New System.Drawing.Size(470, 190)
        Me.grdLagerstamm.EvrovanDGVColsNotInvisible = Nothing
        Me.grdLagerstamm.EvrovanDGVEditColumns = Nothing
        Me.grdLagerstamm.EvrovanDGVRegistryKey = ""
        Me.grdLagerstamm.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdLagerstamm.TabIndex = 15
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Width = 50
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 200
        '
        'btnLagerDazu
        '
        Me.btnLagerDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLagerDazu.Image = CType(resources.GetObject("btnLagerDazu.Image"), System.Drawing.Image)
        Me.btnLagerDazu.Location = New System.Drawing.Point(35, 579)
        Me.btnLagerDazu.Name = "btnLagerDazu"
        Me.btnLagerDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnLagerDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLagerDazu.EvrovanClickOnEnter = False
        Me.btnLagerDazu.EvrovanImageKey = "Plus"
        Me.btnLagerDazu.TabIndex = 33
        Me.btnLagerDazu.UseVisualStyleBackColor = True
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(40, 212)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(343, 24)
        Me.VorgabeCheckBox5.TabIndex = 14
        Me.VorgabeCheckBox5.Text = "Warnung bei negativem Bestand"
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Ist diese Option gesetzt, warnt Sie das System bei einer Buchung ins Negative"
        Me.VorgabeCheckBox5.VorgabeKey = "LagerBeiMinusMelden"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.CurrentUser
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Lager_Vorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(562, 615)
        Me.Controls.Add(Me.btnLagerDazu)
        Me.Controls.Add(Me.grdLagerstamm)
        Me.Controls.Add(Me.grpBuchungsprtokoll)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "Lager_Vorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -3
        Me.Text = "Vorgaben Lager"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.grpBuchungsprtokoll.ResumeLayout(False)
        Me.grpBuchungsprtokoll.PerformLayout()
        CType(Me.grdLagerstamm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxHauptLager As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxMaxAbweichung As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkBeiRefArtBuchen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkDurchEkInStamm As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkVerplantMengeBeiRef As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkBestelltMengeBeiRef As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpBuchungsprtokoll As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxInvDatum As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents grdLagerstamm As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnLagerDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
