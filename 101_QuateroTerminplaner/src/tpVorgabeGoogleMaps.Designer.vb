<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeGoogleMaps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpVorgabeGoogleMaps))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterNavigationTermine = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtNavigationTermine = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.btnStandardTermine = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnPlatzhalterTooltipTermine = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtTooltipTermine = New Quatero.Controls.EvrovanTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterNavigationParkplatz = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.txtNavigationParkplatz = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.btnStandardParkplatz = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.btnPlatzhalterTooltipParkplatz = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.txtTooltipParkplatz = New Quatero.Controls.EvrovanTextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterNavigationFälligkeiten = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.txtNavigationFälligkeiten = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.btnStandardFälligkeiten = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.btnPlatzhalterTooltipFälligkeiten = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.txtTooltipFälligkeiten = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(923, 435)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(915, 409)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Termine"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterNavigationTermine)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.txtNavigationTermine)
        Me.GroupBox1.Controls.Add(Me.btnStandardTermine)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterTooltipTermine)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtTooltipTermine)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(903, 397)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Google Maps - Textaufbau"
        '
        'btnPlatzhalterNavigationTermine
        '
        Me.btnPlatzhalterNavigationTermine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterNavigationTermine.Location = New System.Drawing.Point(788, 28)
        Me.btnPlatzhalterNavigationTermine.Name = "btnPlatzhalterNavigationTermine"
        Me.btnPlatzhalterNavigationTermine.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterNavigationTermine.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterNavigationTermine.EvrovanClickOnEnter = False
        Me.btnPlatzhalterNavigationTermine.EvrovanImageKey = Nothing
        Me.btnPlatzhalterNavigationTermine.TabIndex = 26
        Me.btnPlatzhalterNavigationTermine.Tag = ""
        Me.btnPlatzhalterNavigationTermine.Text = "Platzhalter..."
        Me.btnPlatzhalterNavigationTermine.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(9, 34)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 23
        Me.EvrovanLabel3.Tag = ""
        Me.EvrovanLabel3.Text = "Navigation"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNavigationTermine
        '
        Me.txtNavigationTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNavigationTermine.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNavigationTermine.Location = New System.Drawing.Point(91, 30)
        Me.txtNavigationTermine.MaxLength = 200
        Me.txtNavigationTermine.Multiline = True
        Me.txtNavigationTermine.Name = "txtNavigationTermine"
        Me.txtNavigationTermine.Size = New System.Drawing.Size(691, 40)
        Me.txtNavigationTermine.EvrovanDataBoundProzentBox = False
        Me.txtNavigationTermine.EvrovanFormatEnabled = False
        Me.txtNavigationTermine.EvrovanFormatString = "#,##0.00"
        Me.txtNavigationTermine.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNavigationTermine.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNavigationTermine.EvrovanOnFocusTextSelected = False
        Me.txtNavigationTermine.EvrovanProzentAusgabeAktivieren = False
        Me.txtNavigationTermine.EvrovanProzentText = "0,00000"
        Me.txtNavigationTermine.EvrovanSetDefaultValue = True
        Me.txtNavigationTermine.EvrovanWinContextMenuEnabled = True
        Me.txtNavigationTermine.TabIndex = 22
        Me.txtNavigationTermine.Tag = ""
        Me.txtNavigationTermine.VorgabeDefaultValue = ""
        Me.txtNavigationTermine.VorgabeInfoText = Nothing
        Me.txtNavigationTermine.VorgabeKey = "tpGoogleMapsTermineNavigationText"
        Me.txtNavigationTermine.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mitarbeiter_Daten
        Me.txtNavigationTermine.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnStandardTermine
        '
        Me.btnStandardTermine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandardTermine.Location = New System.Drawing.Point(788, 343)
        Me.btnStandardTermine.Name = "btnStandardTermine"
        Me.btnStandardTermine.Size = New System.Drawing.Size(96, 23)
        Me.btnStandardTermine.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandardTermine.EvrovanClickOnEnter = False
        Me.btnStandardTermine.EvrovanImageKey = Nothing
        Me.btnStandardTermine.TabIndex = 21
        Me.btnStandardTermine.Tag = ""
        Me.btnStandardTermine.Text = "Standard"
        Me.btnStandardTermine.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(88, 369)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(154, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 19
        Me.EvrovanLabel2.Tag = "GoogleText"
        Me.EvrovanLabel2.Text = "Info: Tooltip max 600 Zeichen. "
        '
        'btnPlatzhalterTooltipTermine
        '
        Me.btnPlatzhalterTooltipTermine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterTooltipTermine.Location = New System.Drawing.Point(788, 76)
        Me.btnPlatzhalterTooltipTermine.Name = "btnPlatzhalterTooltipTermine"
        Me.btnPlatzhalterTooltipTermine.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterTooltipTermine.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTooltipTermine.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTooltipTermine.EvrovanImageKey = Nothing
        Me.btnPlatzhalterTooltipTermine.TabIndex = 18
        Me.btnPlatzhalterTooltipTermine.Tag = ""
        Me.btnPlatzhalterTooltipTermine.Text = "Platzhalter..."
        Me.btnPlatzhalterTooltipTermine.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(20, 80)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(65, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Tag = ""
        Me.EvrovanLabel1.Text = "Tooltip"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTooltipTermine
        '
        Me.txtTooltipTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTooltipTermine.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTooltipTermine.Location = New System.Drawing.Point(91, 76)
        Me.txtTooltipTermine.MaxLength = 600
        Me.txtTooltipTermine.Multiline = True
        Me.txtTooltipTermine.Name = "txtTooltipTermine"
        Me.txtTooltipTermine.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTooltipTermine.Size = New System.Drawing.Size(691, 290)
        Me.txtTooltipTermine.EvrovanDataBoundProzentBox = False
        Me.txtTooltipTermine.EvrovanFormatEnabled = False
        Me.txtTooltipTermine.EvrovanFormatString = "#,##0.00"
        Me.txtTooltipTermine.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTooltipTermine.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTooltipTermine.EvrovanOnFocusTextSelected = False
        Me.txtTooltipTermine.EvrovanProzentAusgabeAktivieren = False
        Me.txtTooltipTermine.EvrovanProzentText = "0,00000"
        Me.txtTooltipTermine.EvrovanSetDefaultValue = True
        Me.txtTooltipTermine.EvrovanWinContextMenuEnabled = True
        Me.txtTooltipTermine.TabIndex = 0
        Me.txtTooltipTermine.Tag = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(915, 409)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parkplatz"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnPlatzhalterNavigationParkplatz)
        Me.GroupBox2.Controls.Add(Me.EvrovanLabel5)
        Me.GroupBox2.Controls.Add(Me.txtNavigationParkplatz)
        Me.GroupBox2.Controls.Add(Me.btnStandardParkplatz)
        Me.GroupBox2.Controls.Add(Me.EvrovanLabel6)
        Me.GroupBox2.Controls.Add(Me.btnPlatzhalterTooltipParkplatz)
        Me.GroupBox2.Controls.Add(Me.EvrovanLabel7)
        Me.GroupBox2.Controls.Add(Me.txtTooltipParkplatz)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(903, 397)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Google Maps - Textaufbau"
        '
        'btnPlatzhalterNavigationParkplatz
        '
        Me.btnPlatzhalterNavigationParkplatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterNavigationParkplatz.Location = New System.Drawing.Point(788, 28)
        Me.btnPlatzhalterNavigationParkplatz.Name = "btnPlatzhalterNavigationParkplatz"
        Me.btnPlatzhalterNavigationParkplatz.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterNavigationParkplatz.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterNavigationParkplatz.EvrovanClickOnEnter = False
        Me.btnPlatzhalterNavigationParkplatz.EvrovanImageKey = Nothing
        Me.btnPlatzhalterNavigationParkplatz.TabIndex = 26
        Me.btnPlatzhalterNavigationParkplatz.Tag = ""
        Me.btnPlatzhalterNavigationParkplatz.Text = "Platzhalter..."
        Me.btnPlatzhalterNavigationParkplatz.UseVisualStyleBackColor = True
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(9, 34)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 23
        Me.EvrovanLabel5.Tag = ""
        Me.EvrovanLabel5.Text = "Navigation"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNavigationParkplatz
        '
        Me.txtNavigationParkplatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNavigationParkplatz.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNavigationParkplatz.Location = New System.Drawing.Point(91, 30)
        Me.txtNavigationParkplatz.MaxLength = 200
        Me.txtNavigationParkplatz.Multiline = True
        Me.txtNavigationParkplatz.Name = "txtNavigationParkplatz"
        Me.txtNavigationParkplatz.Size = New System.Drawing.Size(691, 40)
        Me.txtNavigationParkplatz.EvrovanDataBoundProzentBox = False
        Me.txtNavigationParkplatz.EvrovanFormatEnabled = False
        Me.txtNavigationParkplatz.EvrovanFormatString = "#,##0.00"
        Me.txtNavigationParkplatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNavigationParkplatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNavigationParkplatz.EvrovanOnFocusTextSelected = False
        Me.txtNavigationParkplatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtNavigationParkplatz.EvrovanProzentText = "0,00000"
        Me.txtNavigationParkplatz.EvrovanSetDefaultValue = True
        Me.txtNavigationParkplatz.EvrovanWinContextMenuEnabled = True
        Me.txtNavigationParkplatz.TabIndex = 22
        Me.txtNavigationParkplatz.Tag = ""
        Me.txtNavigationParkplatz.VorgabeDefaultValue = ""
        Me.txtNavigationParkplatz.VorgabeInfoText = Nothing
        Me.txtNavigationParkplatz.VorgabeKey = "tpGoogleMapsParkplatzNavigationText"
        Me.txtNavigationParkplatz.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mitarbeiter_Daten
        Me.txtNavigationParkplatz.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnStandardParkplatz
        '
        Me.btnStandardParkplatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandardParkplatz.Location = New System.Drawing.Point(788, 343)
        Me.btnStandardParkplatz.Name = "btnStandardParkplatz"
        Me.btnStandardParkplatz.Size = New System.Drawing.Size(96, 23)
        Me.btnStandardParkplatz.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandardParkplatz.EvrovanClickOnEnter = False
        Me.btnStandardParkplatz.EvrovanImageKey = Nothing
        Me.btnStandardParkplatz.TabIndex = 21
        Me.btnStandardParkplatz.Tag = ""
        Me.btnStandardParkplatz.Text = "Standard"
        Me.btnStandardParkplatz.UseVisualStyleBackColor = True
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(88, 369)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(154, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 19
        Me.EvrovanLabel6.Tag = "GoogleText"
        Me.EvrovanLabel6.Text = "Info: Tooltip max 600 Zeichen. "
        '
        'btnPlatzhalterTooltipParkplatz
        '
        Me.btnPlatzhalterTooltipParkplatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterTooltipParkplatz.Location = New System.Drawing.Point(788, 76)
        Me.btnPlatzhalterTooltipParkplatz.Name = "btnPlatzhalterTooltipParkplatz"
        Me.btnPlatzhalterTooltipParkplatz.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterTooltipParkplatz.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTooltipParkplatz.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTooltipParkplatz.EvrovanImageKey = Nothing
        Me.btnPlatzhalterTooltipParkplatz.TabIndex = 18
        Me.btnPlatzhalterTooltipParkplatz.Tag = ""
        Me.btnPlatzhalterTooltipParkplatz.Text = "Platzhalter..."
        Me.btnPlatzhalterTooltipParkplatz.UseVisualStyleBackColor = True
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(20, 80)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(65, 23)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 1
        Me.EvrovanLabel7.Tag = ""
        Me.EvrovanLabel7.Text = "Tooltip"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTooltipParkplatz
        '
        Me.txtTooltipParkplatz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTooltipParkplatz.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTooltipParkplatz.Location = New System.Drawing.Point(91, 76)
        Me.txtTooltipParkplatz.MaxLength = 600
        Me.txtTooltipParkplatz.Multiline = True
        Me.txtTooltipParkplatz.Name = "txtTooltipParkplatz"
        Me.txtTooltipParkplatz.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTooltipParkplatz.Size = New System.Drawing.Size(691, 290)
        Me.txtTooltipParkplatz.EvrovanDataBoundProzentBox = False
        Me.txtTooltipParkplatz.EvrovanFormatEnabled = False
        Me.txtTooltipParkplatz.EvrovanFormatString = "#,##0.00"
        Me.txtTooltipParkplatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTooltipParkplatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTooltipParkplatz.EvrovanOnFocusTextSelected = False
        Me.txtTooltipParkplatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtTooltipParkplatz.EvrovanProzentText = "0,00000"
        Me.txtTooltipParkplatz.EvrovanSetDefaultValue = True
        Me.txtTooltipParkplatz.EvrovanWinContextMenuEnabled = True
        Me.txtTooltipParkplatz.TabIndex = 0
        Me.txtTooltipParkplatz.Tag = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(915, 409)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fälligkeiten"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnPlatzhalterNavigationFälligkeiten)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel8)
        Me.GroupBox3.Controls.Add(Me.txtNavigationFälligkeiten)
        Me.GroupBox3.Controls.Add(Me.btnStandardFälligkeiten)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel9)
        Me.GroupBox3.Controls.Add(Me.btnPlatzhalterTooltipFälligkeiten)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel10)
        Me.GroupBox3.Controls.Add(Me.txtTooltipFälligkeiten)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(903, 397)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Google Maps - Textaufbau"
        '
        'btnPlatzhalterNavigationFälligkeiten
        '
        Me.btnPlatzhalterNavigationFälligkeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterNavigationFälligkeiten.Location = New System.Drawing.Point(788, 28)
        Me.btnPlatzhalterNavigationFälligkeiten.Name = "btnPlatzhalterNavigationFälligkeiten"
        Me.btnPlatzhalterNavigationFälligkeiten.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterNavigationFälligkeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterNavigationFälligkeiten.EvrovanClickOnEnter = False
        Me.btnPlatzhalterNavigationFälligkeiten.EvrovanImageKey = Nothing
        Me.btnPlatzhalterNavigationFälligkeiten.TabIndex = 26
        Me.btnPlatzhalterNavigationFälligkeiten.Tag = ""
        Me.btnPlatzhalterNavigationFälligkeiten.Text = "Platzhalter..."
        Me.btnPlatzhalterNavigationFälligkeiten.UseVisualStyleBackColor = True
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Location = New System.Drawing.Point(9, 34)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 23
        Me.EvrovanLabel8.Tag = ""
        Me.EvrovanLabel8.Text = "Navigation"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNavigationFälligkeiten
        '
        Me.txtNavigationFälligkeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNavigationFälligkeiten.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNavigationFälligkeiten.Location = New System.Drawing.Point(91, 30)
        Me.txtNavigationFälligkeiten.MaxLength = 200
        Me.txtNavigationFälligkeiten.Multiline = True
        Me.txtNavigationFälligkeiten.Name = "txtNavigationFälligkeiten"
        Me.txtNavigationFälligkeiten.Size = New System.Drawing.Size(691, 40)
        Me.txtNavigationFälligkeiten.EvrovanDataBoundProzentBox = False
        Me.txtNavigationFälligkeiten.EvrovanFormatEnabled = False
        Me.txtNavigationFälligkeiten.EvrovanFormatString = "#,##0.00"
        Me.txtNavigationFälligkeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNavigationFälligkeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNavigationFälligkeiten.EvrovanOnFocusTextSelected = False
        Me.txtNavigationFälligkeiten.EvrovanProzentAusgabeAktivieren = False
        Me.txtNavigationFälligkeiten.EvrovanProzentText = "0,00000"
        Me.txtNavigationFälligkeiten.EvrovanSetDefaultValue = True
        Me.txtNavigationFälligkeiten.EvrovanWinContextMenuEnabled = True
        Me.txtNavigationFälligkeiten.TabIndex = 22
        Me.txtNavigationFälligkeiten.Tag = ""
        Me.txtNavigationFälligkeiten.VorgabeDefaultValue = ""
        Me.txtNavigationFälligkeiten.VorgabeInfoText = Nothing
        Me.txtNavigationFälligkeiten.VorgabeKey = "tpGoogleMapsFälligkeitenNavigationText"
        Me.txtNavigationFälligkeiten.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mitarbeiter_Daten
        Me.txtNavigationFälligkeiten.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnStandardFälligkeiten
        '
        Me.btnStandardFälligkeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandardFälligkeiten.Location = New System.Drawing.Point(788, 343)
        Me.btnStandardFälligkeiten.Name = "btnStandardFälligkeiten"
        Me.btnStandardFälligkeiten.Size = New System.Drawing.Size(96, 23)
        Me.btnStandardFälligkeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandardFälligkeiten.EvrovanClickOnEnter = False
        Me.btnStandardFälligkeiten.EvrovanImageKey = Nothing
        Me.btnStandardFälligkeiten.TabIndex = 21
        Me.btnStandardFälligkeiten.Tag = ""
        Me.btnStandardFälligkeiten.Text = "Standard"
        Me.btnStandardFälligkeiten.UseVisualStyleBackColor = True
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(88, 369)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(154, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 19
        Me.EvrovanLabel9.Tag = "GoogleText"
        Me.EvrovanLabel9.Text = "Info: Tooltip max 600 Zeichen. "
        '
        'btnPlatzhalterTooltipFälligkeiten
        '
        Me.btnPlatzhalterTooltipFälligkeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterTooltipFälligkeiten.Location = New System.Drawing.Point(788, 76)
        Me.btnPlatzhalterTooltipFälligkeiten.Name = "btnPlatzhalterTooltipFälligkeiten"
        Me.btnPlatzhalterTooltipFälligkeiten.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterTooltipFälligkeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTooltipFälligkeiten.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTooltipFälligkeiten.EvrovanImageKey = Nothing
        Me.btnPlatzhalterTooltipFälligkeiten.TabIndex = 18
        Me.btnPlatzhalterTooltipFälligkeiten.Tag = ""
        Me.btnPlatzhalterTooltipFälligkeiten.Text = "Platzhalter..."
        Me.btnPlatzhalterTooltipFälligkeiten.UseVisualStyleBackColor = True
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Location = New System.Drawing.Point(20, 80)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(65, 23)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 1
        Me.EvrovanLabel10.Tag = ""
        Me.EvrovanLabel10.Text = "Tooltip"
        Me.EvrovanLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTooltipFälligkeiten
        '
        Me.txtTooltipFälligkeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTooltipFälligkeiten.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTooltipFälligkeiten.Location = New System.Drawing.Point(91, 76)
        Me.txtTooltipFälligkeiten.MaxLength = 600
        Me.txtTooltipFälligkeiten.Multiline = True
        Me.txtTooltipFälligkeiten.Name = "txtTooltipFälligkeiten"
        Me.txtTooltipFälligkeiten.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTooltipFälligkeiten.Size = New System.Drawing.Size(691, 290)
        Me.txtTooltipFälligkeiten.EvrovanDataBoundProzentBox = False
        Me.txtTooltipFälligkeiten.EvrovanFormatEnabled = False
        Me.txtTooltipFälligkeiten.EvrovanFormatString = "#,##0.00"
        Me.txtTooltipFälligkeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTooltipFälligkeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTooltipFälligkeiten.EvrovanOnFocusTextSelected = False
        Me.txtTooltipFälligkeiten.EvrovanProzentAusgabeAktivieren = False
        Me.txtTooltipFälligkeiten.EvrovanProzentText = "0,00000"
        Me.txtTooltipFälligkeiten.EvrovanSetDefaultValue = True
        Me.txtTooltipFälligkeiten.EvrovanWinContextMenuEnabled = True
        Me.txtTooltipFälligkeiten.TabIndex = 0
        Me.txtTooltipFälligkeiten.Tag = ""
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(38, 13)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(384, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 20
        Me.EvrovanLabel4.Tag = "GoogleText"
        Me.EvrovanLabel4.Text = "Definieren Sie hier Ihren eigenen Textaufbau für die Übergabe an Google Maps."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 59
        Me.PictureBox2.TabStop = False
        '
        'tpVorgabeGoogleMaps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(947, 487)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.EvrovanLabel4)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "tpVorgabeGoogleMaps"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlatzhalterNavigationTermine As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNavigationTermine As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents btnStandardTermine As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterTooltipTermine As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTooltipTermine As Quatero.Controls.EvrovanTextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlatzhalterNavigationParkplatz As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNavigationParkplatz As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents btnStandardParkplatz As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterTooltipParkplatz As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTooltipParkplatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlatzhalterNavigationFälligkeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNavigationFälligkeiten As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents btnStandardFälligkeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterTooltipFälligkeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTooltipFälligkeiten As Quatero.Controls.EvrovanTextBox
End Class
