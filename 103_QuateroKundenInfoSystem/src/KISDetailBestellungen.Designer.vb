<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailBestellungen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailBestellungen))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bsBestellungen = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnBestellungAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblReklamationsquote = New System.Windows.Forms.Label()
        Me.txtReklamationsquoteAktJahr = New Quatero.Controls.EvrovanTextBox()
        Me.txtReklamationsquoteGesamt = New Quatero.Controls.EvrovanTextBox()
        Me.lblReklamationen = New System.Windows.Forms.Label()
        Me.txtReklamationenAktJahr = New Quatero.Controls.EvrovanTextBox()
        Me.txtReklamationenGesamt = New Quatero.Controls.EvrovanTextBox()
        Me.lblPreisanfragen = New System.Windows.Forms.Label()
        Me.txtPreisanfragenAktJahr = New Quatero.Controls.EvrovanTextBox()
        Me.txtPreisanfragenGesamt = New Quatero.Controls.EvrovanTextBox()
        Me.lblBestellungen = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBestellungenAktJahr = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBestellungenGesamt = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.bNavBestellungen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdBestellungen = New Quatero.Controls.EvrovanDataGridView()
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.bsBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBestellungen.SuspendLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBestellungAnzeigen
        '
        Me.btnBestellungAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBestellungAnzeigen.Image = CType(resources.GetObject("btnBestellungAnzeigen.Image"), System.Drawing.Image)
        Me.btnBestellungAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBestellungAnzeigen.Location = New System.Drawing.Point(9, 570)
        Me.btnBestellungAnzeigen.Name = "btnBestellungAnzeigen"
        Me.btnBestellungAnzeigen.Size = New System.Drawing.Size(145, 32)
        Me.btnBestellungAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBestellungAnzeigen.EvrovanClickOnEnter = False
        Me.btnBestellungAnzeigen.EvrovanImageKey = "Bestellwesen"
        Me.btnBestellungAnzeigen.TabIndex = 81
        Me.btnBestellungAnzeigen.Text = "Bestellung anzeigen"
        Me.btnBestellungAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBestellungAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblReklamationsquote)
        Me.GroupBox1.Controls.Add(Me.txtReklamationsquoteAktJahr)
        Me.GroupBox1.Controls.Add(Me.txtReklamationsquoteGesamt)
        Me.GroupBox1.Controls.Add(Me.lblReklamationen)
        Me.GroupBox1.Controls.Add(Me.txtReklamationenAktJahr)
        Me.GroupBox1.Controls.Add(Me.txtReklamationenGesamt)
        Me.GroupBox1.Controls.Add(Me.lblPreisanfragen)
        Me.GroupBox1.Controls.Add(Me.txtPreisanfragenAktJahr)
        Me.GroupBox1.Controls.Add(Me.txtPreisanfragenGesamt)
        Me.GroupBox1.Controls.Add(Me.lblBestellungen)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtBestellungenAktJahr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBestellungenGesamt)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(893, 106)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Summen"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(572, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "%"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(572, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "%"
        '
        'lblReklamationsquote
        '
        Me.lblReklamationsquote.Location = New System.Drawing.Point(457, 10)
        Me.lblReklamationsquote.Name = "lblReklamationsquote"
        Me.lblReklamationsquote.Size = New System.Drawing.Size(127, 23)
        Me.lblReklamationsquote.TabIndex = 61
        Me.lblReklamationsquote.Text = "Reklamationsquote"
        Me.lblReklamationsquote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtReklamationsquoteAktJahr
        '
        Me.txtReklamationsquoteAktJahr.Location = New System.Drawing.Point(457, 68)
        Me.txtReklamationsquoteAktJahr.MaxLength = 250
        Me.txtReklamationsquoteAktJahr.Name = "txtReklamationsquoteAktJahr"
        Me.txtReklamationsquoteAktJahr.ReadOnly = True
        Me.txtReklamationsquoteAktJahr.Size = New System.Drawing.Size(109, 20)
        Me.txtReklamationsquoteAktJahr.EvrovanDataBoundProzentBox = False
        Me.txtReklamationsquoteAktJahr.EvrovanFormatEnabled = True
        Me.txtReklamationsquoteAktJahr.EvrovanFormatString = "#,##0.00"
        Me.txtReklamationsquoteAktJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtReklamationsquoteAktJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtReklamationsquoteAktJahr.EvrovanOnFocusTextSelected = False
        Me.txtReklamationsquoteAktJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtReklamationsquoteAktJahr.EvrovanProzentText = "0,00000"
        Me.txtReklamationsquoteAktJahr.EvrovanSetDefaultValue = True
        Me.txtReklamationsquoteAktJahr.EvrovanWinContextMenuEnabled = True
        Me.txtReklamationsquoteAktJahr.TabIndex = 60
        Me.txtReklamationsquoteAktJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReklamationsquoteGesamt
        '
        Me.txtReklamationsquoteGesamt.Location = New System.Drawing.Point(457, 42)
        Me.txtReklamationsquoteGesamt.MaxLength = 250
        Me.txtReklamationsquoteGesamt.Name = "txtReklamationsquoteGesamt"
        Me.txtReklamationsquoteGesamt.ReadOnly = True
        Me.txtReklamationsquoteGesamt.Size = New System.Drawing.Size(109, 20)
        Me.txtReklamationsquoteGesamt.EvrovanDataBoundProzentBox = False
        Me.txtReklamationsquoteGesamt.EvrovanFormatEnabled = True
        Me.txtReklamationsquoteGesamt.EvrovanFormatString = "#,##0.00"
        Me.txtReklamationsquoteGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtReklamationsquoteGesamt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtReklamationsquoteGesamt.EvrovanOnFocusTextSelected = False
        Me.txtReklamationsquoteGesamt.EvrovanProzentAusgabeAktivieren = False
        Me.txtReklamationsquoteGesamt.EvrovanProzentText = "0,00000"
        Me.txtReklamationsquoteGesamt.EvrovanSetDefaultValue = True
        Me.txtReklamationsquoteGesamt.EvrovanWinContextMenuEnabled = True
        Me.txtReklamationsquoteGesamt.TabIndex = 59
        Me.txtReklamationsquoteGesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReklamationen
        '
        Me.lblReklamationen.Location = New System.Drawing.Point(342, 10)
        Me.lblReklamationen.Name = "lblReklamationen"
        Me.lblReklamationen.Size = New System.Drawing.Size(109, 23)
        Me.lblReklamationen.TabIndex = 58
        Me.lblReklamationen.Text = "Reklamationen"
        Me.lblReklamationen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtReklamationenAktJahr
        '
        Me.txtReklamationenAktJahr.Location = New System.Drawing.Point(342, 68)
        Me.txtReklamationenAktJahr.MaxLength = 250
        Me.txtReklamationenAktJahr.Name = "txtReklamationenAktJahr"
        Me.txtReklamationenAktJahr.ReadOnly = True
        Me.txtReklamationenAktJahr.Size = New System.Drawing.Size(109, 20)
        Me.txtReklamationenAktJahr.EvrovanDataBoundProzentBox = False
        Me.txtReklamationenAktJahr.EvrovanFormatEnabled = True
        Me.txtReklamationenAktJahr.EvrovanFormatString = "#,##0.00"
        Me.txtReklamationenAktJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtReklamationenAktJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtReklamationenAktJahr.EvrovanOnFocusTextSelected = False
        Me.txtReklamationenAktJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtReklamationenAktJahr.EvrovanProzentText = "0,00000"
        Me.txtReklamationenAktJahr.EvrovanSetDefaultValue = True
        Me.txtReklamationenAktJahr.EvrovanWinContextMenuEnabled = True
        Me.txtReklamationenAktJahr.TabIndex = 57
        Me.txtReklamationenAktJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReklamationenGesamt
        '
        Me.txtReklamationenGesamt.Location = New System.Drawing.Point(342, 42)
        Me.txtReklamationenGesamt.MaxLength = 250
        Me.txtReklamationenGesamt.Name = "txtReklamationenGesamt"
        Me.txtReklamationenGesamt.ReadOnly = True
        Me.txtReklamationenGesamt.Size = New System.Drawing.Size(109, 20)
        Me.txtReklamationenGesamt.EvrovanDataBoundProzentBox = False
        Me.txtReklamationenGesamt.EvrovanFormatEnabled = True
        Me.txtReklamationenGesamt.EvrovanFormatString = "#,##0.00"
        Me.txtReklamationenGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtReklamationenGesamt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtReklamationenGesamt.EvrovanOnFocusTextSelected = False
        Me.txtReklamationenGesamt.EvrovanProzentAusgabeAktivieren = False
        Me.txtReklamationenGesamt.EvrovanProzentText = "0,00000"
        Me.txtReklamationenGesamt.EvrovanSetDefaultValue = True
        Me.txtReklamationenGesamt.EvrovanWinContextMenuEnabled = True
        Me.txtReklamationenGesamt.TabIndex = 56
        Me.txtReklamationenGesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPreisanfragen
        '
        Me.lblPreisanfragen.Location = New System.Drawing.Point(227, 10)
        Me.lblPreisanfragen.Name = "lblPreisanfragen"
        Me.lblPreisanfragen.Size = New System.Drawing.Size(109, 23)
        Me.lblPreisanfragen.TabIndex = 55
        Me.lblPreisanfragen.Text = "Preisanfragen"
        Me.lblPreisanfragen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtPreisanfragenAktJahr
        '
        Me.txtPreisanfragenAktJahr.Location = New System.Drawing.Point(227, 68)
        Me.txtPreisanfragenAktJahr.MaxLength = 250
        Me.txtPreisanfragenAktJahr.Name = "txtPreisanfragenAktJahr"
        Me.txtPreisanfragenAktJahr.ReadOnly = True
        Me.txtPreisanfragenAktJahr.Size = New System.Drawing.Size(109, 20)
        Me.txtPreisanfragenAktJahr.EvrovanDataBoundProzentBox = False
        Me.txtPreisanfragenAktJahr.EvrovanFormatEnabled = True
        Me.txtPreisanfragenAktJahr.EvrovanFormatString = "#,##0.00"
        Me.txtPreisanfragenAktJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPreisanfragenAktJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPreisanfragenAktJahr.EvrovanOnFocusTextSelected = False
        Me.txtPreisanfragenAktJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtPreisanfragenAktJahr.EvrovanProzentText = "0,00000"
        Me.txtPreisanfragenAktJahr.EvrovanSetDefaultValue = True
        Me.txtPreisanfragenAktJahr.EvrovanWinContextMenuEnabled = True
        Me.txtPreisanfragenAktJahr.TabIndex = 54
        Me.txtPreisanfragenAktJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPreisanfragenGesamt
        '
        Me.txtPreisanfragenGesamt.Location = New System.Drawing.Point(227, 42)
        Me.txtPreisanfragenGesamt.MaxLength = 250
        Me.txtPreisanfragenGesamt.Name = "txtPreisanfragenGesamt"
        Me.txtPreisanfragenGesamt.ReadOnly = True
        Me.txtPreisanfragenGesamt.Size = New System.Drawing.Size(109, 20)
        Me.txtPreisanfragenGesamt.EvrovanDataBoundProzentBox = False
        Me.txtPreisanfragenGesamt.EvrovanFormatEnabled = True
        Me.txtPreisanfragenGesamt.EvrovanFormatString = "#,##0.00"
        Me.txtPreisanfragenGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPreisanfragenGesamt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPreisanfragenGesamt.EvrovanOnFocusTextSelected = False
        Me.txtPreisanfragenGesamt.EvrovanProzentAusgabeAktivieren = False
        Me.txtPreisanfragenGesamt.EvrovanProzentText = "0,00000"
        Me.txtPreisanfragenGesamt.EvrovanSetDefaultValue = True
        Me.txtPreisanfragenGesamt.EvrovanWinContextMenuEnabled = True
        Me.txtPreisanfragenGesamt.TabIndex = 53
        Me.txtPreisanfragenGesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBestellungen
        '
        Me.lblBestellungen.Location = New System.Drawing.Point(112, 10)
        Me.lblBestellungen.Name = "lblBestellungen"
        Me.lblBestellungen.Size = New System.Drawing.Size(109, 23)
        Me.lblBestellungen.TabIndex = 52
        Me.lblBestellungen.Text = "Bestellungen"
        Me.lblBestellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Aktuelles Jahr"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBestellungenAktJahr
        '
        Me.txtBestellungenAktJahr.Location = New System.Drawing.Point(112, 68)
        Me.txtBestellungenAktJahr.MaxLength = 250
        Me.txtBestellungenAktJahr.Name = "txtBestellungenAktJahr"
        Me.txtBestellungenAktJahr.ReadOnly = True
        Me.txtBestellungenAktJahr.Size = New System.Drawing.Size(109, 20)
        Me.txtBestellungenAktJahr.EvrovanDataBoundProzentBox = False
        Me.txtBestellungenAktJahr.EvrovanFormatEnabled = True
        Me.txtBestellungenAktJahr.EvrovanFormatString = "#,##0.00"
        Me.txtBestellungenAktJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBestellungenAktJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBestellungenAktJahr.EvrovanOnFocusTextSelected = False
        Me.txtBestellungenAktJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellungenAktJahr.EvrovanProzentText = "0,00000"
        Me.txtBestellungenAktJahr.EvrovanSetDefaultValue = True
        Me.txtBestellungenAktJahr.EvrovanWinContextMenuEnabled = True
        Me.txtBestellungenAktJahr.TabIndex = 50
        Me.txtBestellungenAktJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Gesamt"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBestellungenGesamt
        '
        Me.txtBestellungenGesamt.Location = New System.Drawing.Point(112, 42)
        Me.txtBestellungenGesamt.MaxLength = 250
        Me.txtBestellungenGesamt.Name = "txtBestellungenGesamt"
        Me.txtBestellungenGesamt.ReadOnly = True
        Me.txtBestellungenGesamt.Size = New System.Drawing.Size(109, 20)
        Me.txtBestellungenGesamt.EvrovanDataBoundProzentBox = False
        Me.txtBestellungenGesamt.EvrovanFormatEnabled = True
        Me.txtBestellungenGesamt.EvrovanFormatString = "#,##0.00"
        Me.txtBestellungenGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBestellungenGesamt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBestellungenGesamt.EvrovanOnFocusTextSelected = False
        Me.txtBestellungenGesamt.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellungenGesamt.EvrovanProzentText = "0,00000"
        Me.txtBestellungenGesamt.EvrovanSetDefaultValue = True
        Me.txtBestellungenGesamt.EvrovanWinContextMenuEnabled = True
        Me.txtBestellungenGesamt.TabIndex = 46
        Me.txtBestellungenGesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.bNavBestellungen)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdBestellungen)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 148)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(893, 416)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 83
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Bestellungen"
        '
        'bNavBestellungen
        '
        Me.bNavBestellungen.AddNewItem = Nothing
        Me.bNavBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBestellungen.AutoSize = False
        Me.bNavBestellungen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBestellungen.CountItemFormat = "{0} Sätze"
        Me.bNavBestellungen.DeleteItem = Nothing
        Me.bNavBestellungen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBestellungen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBestellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavBestellungen.Location = New System.Drawing.Point(9, 383)
        Me.bNavBestellungen.MoveFirstItem = Nothing
        Me.bNavBestellungen.MoveLastItem = Nothing
        Me.bNavBestellungen.MoveNextItem = Nothing
        Me.bNavBestellungen.MovePreviousItem = Nothing
        Me.bNavBestellungen.Name = "bNavBestellungen"
        Me.bNavBestellungen.PositionItem = Nothing
        Me.bNavBestellungen.Size = New System.Drawing.Size(878, 25)
        Me.bNavBestellungen.TabIndex = 6
        Me.bNavBestellungen.Text = "Terminarten"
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
        'grdBestellungen
        '
        Me.grdBestellungen.AllowUserToAddRows = False
        Me.grdBestellungen.AllowUserToDeleteRows = False
        Me.grdBestellungen.AllowUserToOrderColumns = True
        Me.grdBestellungen.AllowUserToResizeRows = False
        Me.grdBestellungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBestellungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBestellungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBestellungen.Location = New System.Drawing.Point(9, 19)
        Me.grdBestellungen.MultiSelect = False
        Me.grdBestellungen.Name = "grdBestellungen"
        Me.grdBestellungen.RowHeadersVisible = False
        Me.grdBestellungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBestellungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen.ShowCellToolTips = False
        Me.grdBestellungen.Size = New System.Drawing.Size(878, 363)
        Me.grdBestellungen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "BestellDatum"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Status"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Datenherkunft"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "KommissionsNr"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "BestellArt"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "BestellBetrag"
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBestellungen.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen.EvrovanDGVEnableFilter = True
        Me.grdBestellungen.EvrovanDGVRegistryKey = "KISDetailBestellungen_grdBestellungen"
        Me.grdBestellungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBestellungen.EvrovanDGVStyle = True
        Me.grdBestellungen.TabIndex = 3
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitKisten_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(913, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Bestellungen"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailBestellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 614)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnBestellungAnzeigen)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailBestellungen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Bestellungen"
        CType(Me.bsBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBestellungen.ResumeLayout(False)
        Me.bNavBestellungen.PerformLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents bsBestellungen As System.Windows.Forms.BindingSource
    Friend WithEvents btnBestellungAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBestellungenAktJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBestellungenGesamt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bNavBestellungen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdBestellungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lblBestellungen As System.Windows.Forms.Label
    Friend WithEvents lblReklamationsquote As System.Windows.Forms.Label
    Friend WithEvents txtReklamationsquoteAktJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtReklamationsquoteGesamt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblReklamationen As System.Windows.Forms.Label
    Friend WithEvents txtReklamationenAktJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtReklamationenGesamt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPreisanfragen As System.Windows.Forms.Label
    Friend WithEvents txtPreisanfragenAktJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPreisanfragenGesamt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
