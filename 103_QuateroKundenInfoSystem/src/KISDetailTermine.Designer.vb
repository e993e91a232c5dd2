Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailTermine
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
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumnStyle12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailTermine))
        Dim EvrovanDataGridViewDefaultColumnStyle1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumnStyle32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.grpTermin = New Quatero.Controls.EvrovanGroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.grdArbeitsmittel = New Quatero.Controls.EvrovanDataGridView
        Me.btnTerminAnzeigen = New Quatero.Controls.EvrovanButton
        Me.txtBeschreibung = New Quatero.Controls.EvrovanTextBox
        Me.txtArbeitsstelle = New Quatero.Controls.EvrovanTextBox
        Me.txtAdrRechnung = New Quatero.Controls.EvrovanTextBox
        Me.lblMonteur = New System.Windows.Forms.Label
        Me.lblKommentar = New System.Windows.Forms.Label
        Me.lblBaustelle = New System.Windows.Forms.Label
        Me.lblRechnung = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.grdTermine = New Quatero.Controls.EvrovanDataGridView
        Me.bNavTermine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.bsTermine = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel
        Me.grpTermin.SuspendLayout()
        CType(Me.grdArbeitsmittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTermine.SuspendLayout()
        CType(Me.bsTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpTermin
        '
        Me.grpTermin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTermin.Controls.Add(Me.Label4)
        Me.grpTermin.Controls.Add(Me.grdArbeitsmittel)
        Me.grpTermin.Controls.Add(Me.btnTerminAnzeigen)
        Me.grpTermin.Controls.Add(Me.txtBeschreibung)
        Me.grpTermin.Controls.Add(Me.txtArbeitsstelle)
        Me.grpTermin.Controls.Add(Me.txtAdrRechnung)
        Me.grpTermin.Controls.Add(Me.lblMonteur)
        Me.grpTermin.Controls.Add(Me.lblKommentar)
        Me.grpTermin.Controls.Add(Me.lblBaustelle)
        Me.grpTermin.Controls.Add(Me.lblRechnung)
        Me.grpTermin.Controls.Add(Me.Label3)
        Me.grpTermin.Controls.Add(Me.Label1)
        Me.grpTermin.Controls.Add(Me.Label2)
        Me.grpTermin.Location = New System.Drawing.Point(4, 389)
        Me.grpTermin.Name = "grpTermin"
        Me.grpTermin.Size = New System.Drawing.Size(726, 173)
        Me.grpTermin.EvrovanScalingEnabled = True
        Me.grpTermin.TabIndex = 1
        Me.grpTermin.TabStop = False
        Me.grpTermin.Text = "Vorgang"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(497, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 13)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Personal / Arbeitsmittel"
        '
        'grdArbeitsmittel
        '
        Me.grdArbeitsmittel.AllowUserToAddRows = False
        Me.grdArbeitsmittel.AllowUserToDeleteRows = False
        Me.grdArbeitsmittel.AllowUserToOrderColumns = True
        Me.grdArbeitsmittel.AllowUserToResizeRows = False
        Me.grdArbeitsmittel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArbeitsmittel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdArbeitsmittel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArbeitsmittel.Location = New System.Drawing.Point(496, 34)
        Me.grdArbeitsmittel.MultiSelect = False
        Me.grdArbeitsmittel.Name = "grdArbeitsmittel"
        Me.grdArbeitsmittel.RowHeadersVisible = False
        Me.grdArbeitsmittel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArbeitsmittel.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.grdArbeitsmittel.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdArbeitsmittel.ShowCellToolTips = False
        Me.grdArbeitsmittel.Size = New System.Drawing.Size(224, 118)
        Me.grdArbeitsmittel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumnStyle12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle12.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumnStyle12.Width = 200
        EvrovanDataGridViewDefaultColumnStyle13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle13.Name = "Typ"
        EvrovanDataGridViewDefaultColumnStyle14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle14.Name = "PersonalNr"
        EvrovanDataGridViewDefaultColumnStyle14.Visible = False
        EvrovanDataGridViewDefaultColumnStyle14.Width = 80
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle12)
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle13)
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle14)
        Me.grdArbeitsmittel.EvrovanDGVEditColumns = Nothing
        Me.grdArbeitsmittel.EvrovanDGVRegistryKey = "KISDetailTermine_grdArbeitsmittel"
        Me.grdArbeitsmittel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArbeitsmittel.EvrovanDGVStyle = True
        Me.grdArbeitsmittel.TabIndex = 81
        '
        'btnTerminAnzeigen
        '
        Me.btnTerminAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTerminAnzeigen.Image = CType(resources.GetObject("btnTerminAnzeigen.Image"), System.Drawing.Image)
        Me.btnTerminAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTerminAnzeigen.Location = New System.Drawing.Point(117, 120)
        Me.btnTerminAnzeigen.Name = "btnTerminAnzeigen"
        Me.btnTerminAnzeigen.Size = New System.Drawing.Size(127, 32)
        Me.btnTerminAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTerminAnzeigen.EvrovanClickOnEnter = False
        Me.btnTerminAnzeigen.EvrovanImageKey = "Terminplaner"
        Me.btnTerminAnzeigen.TabIndex = 80
        Me.btnTerminAnzeigen.Text = "Termin anzeigen"
        Me.btnTerminAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTerminAnzeigen.UseVisualStyleBackColor = True
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Location = New System.Drawing.Point(117, 71)
        Me.txtBeschreibung.MaxLength = 2147483646
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.ReadOnly = True
        Me.txtBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBeschreibung.Size = New System.Drawing.Size(374, 42)
        Me.txtBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtBeschreibung.EvrovanFormatEnabled = False
        Me.txtBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBeschreibung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtBeschreibung.EvrovanSetDefaultValue = True
        Me.txtBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschreibung.TabIndex = 78
        Me.txtBeschreibung.TabStop = False
        '
        'txtArbeitsstelle
        '
        Me.txtArbeitsstelle.Location = New System.Drawing.Point(117, 45)
        Me.txtArbeitsstelle.MaxLength = 2147483646
        Me.txtArbeitsstelle.Name = "txtArbeitsstelle"
        Me.txtArbeitsstelle.ReadOnly = True
        Me.txtArbeitsstelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbeitsstelle.Size = New System.Drawing.Size(374, 20)
        Me.txtArbeitsstelle.EvrovanDataBoundProzentBox = False
        Me.txtArbeitsstelle.EvrovanFormatEnabled = False
        Me.txtArbeitsstelle.EvrovanFormatString = "#,##0.00"
        Me.txtArbeitsstelle.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtArbeitsstelle.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbeitsstelle.EvrovanOnFocusTextSelected = False
        Me.txtArbeitsstelle.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbeitsstelle.EvrovanProzentText = "0,00000"
        Me.txtArbeitsstelle.EvrovanSetDefaultValue = True
        Me.txtArbeitsstelle.EvrovanWinContextMenuEnabled = True
        Me.txtArbeitsstelle.TabIndex = 77
        Me.txtArbeitsstelle.TabStop = False
        '
        'txtAdrRechnung
        '
        Me.txtAdrRechnung.Location = New System.Drawing.Point(117, 19)
        Me.txtAdrRechnung.MaxLength = 2147483646
        Me.txtAdrRechnung.Name = "txtAdrRechnung"
        Me.txtAdrRechnung.ReadOnly = True
        Me.txtAdrRechnung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdrRechnung.Size = New System.Drawing.Size(374, 20)
        Me.txtAdrRechnung.EvrovanDataBoundProzentBox = False
        Me.txtAdrRechnung.EvrovanFormatEnabled = False
        Me.txtAdrRechnung.EvrovanFormatString = "#,##0.00"
        Me.txtAdrRechnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrRechnung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtAdrRechnung.EvrovanOnFocusTextSelected = False
        Me.txtAdrRechnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrRechnung.EvrovanProzentText = "0,00000"
        Me.txtAdrRechnung.EvrovanSetDefaultValue = True
        Me.txtAdrRechnung.EvrovanWinContextMenuEnabled = True
        Me.txtAdrRechnung.TabIndex = 76
        Me.txtAdrRechnung.TabStop = False
        '
        'lblMonteur
        '
        Me.lblMonteur.Location = New System.Drawing.Point(155, 100)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(374, 13)
        Me.lblMonteur.TabIndex = 50
        '
        'lblKommentar
        '
        Me.lblKommentar.Location = New System.Drawing.Point(117, 74)
        Me.lblKommentar.Name = "lblKommentar"
        Me.lblKommentar.Size = New System.Drawing.Size(374, 13)
        Me.lblKommentar.TabIndex = 49
        '
        'lblBaustelle
        '
        Me.lblBaustelle.Location = New System.Drawing.Point(117, 48)
        Me.lblBaustelle.Name = "lblBaustelle"
        Me.lblBaustelle.Size = New System.Drawing.Size(374, 13)
        Me.lblBaustelle.TabIndex = 48
        '
        'lblRechnung
        '
        Me.lblRechnung.Location = New System.Drawing.Point(117, 22)
        Me.lblRechnung.Name = "lblRechnung"
        Me.lblRechnung.Size = New System.Drawing.Size(374, 13)
        Me.lblRechnung.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Beschreibung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Arbeitsstelle"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Rechnung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdTermine
        '
        Me.grdTermine.AllowUserToAddRows = False
        Me.grdTermine.AllowUserToDeleteRows = False
        Me.grdTermine.AllowUserToOrderColumns = True
        Me.grdTermine.AllowUserToResizeRows = False
        Me.grdTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTermine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTermine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdTermine.Location = New System.Drawing.Point(4, 36)
        Me.grdTermine.MultiSelect = False
        Me.grdTermine.Name = "grdTermine"
        Me.grdTermine.RowHeadersVisible = False
        Me.grdTermine.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdTermine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTermine.ShowCellToolTips = False
        Me.grdTermine.Size = New System.Drawing.Size(726, 324)
        Me.grdTermine.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumnStyle1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle1.Name = "ProjektID"
        EvrovanDataGridViewDefaultColumnStyle1.Visible = False
        EvrovanDataGridViewDefaultColumnStyle2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle2.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumnStyle2.Visible = False
        EvrovanDataGridViewDefaultColumnStyle3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle3.Name = "KdNr"
        EvrovanDataGridViewDefaultColumnStyle3.Visible = False
        EvrovanDataGridViewDefaultColumnStyle4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle4.Name = "Beginn"
        EvrovanDataGridViewDefaultColumnStyle5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle5.Name = "Ende"
        EvrovanDataGridViewDefaultColumnStyle6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle6.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumnStyle6.Width = 150
        EvrovanDataGridViewDefaultColumnStyle7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle7.Name = "Terminart"
        EvrovanDataGridViewDefaultColumnStyle8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle8.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumnStyle9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle9.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumnStyle10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle10.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumnStyle11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle11.Name = "AbStelle_KdNr"
        EvrovanDataGridViewDefaultColumnStyle11.Visible = False
        EvrovanDataGridViewDefaultColumnStyle15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle15.Name = "AbStelle_KdSuchname"
        EvrovanDataGridViewDefaultColumnStyle15.Visible = False
        EvrovanDataGridViewDefaultColumnStyle16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle16.Name = "AbStelle_KdName1"
        EvrovanDataGridViewDefaultColumnStyle16.Visible = False
        EvrovanDataGridViewDefaultColumnStyle17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle17.Name = "AbStelle_KdName2"
        EvrovanDataGridViewDefaultColumnStyle17.Visible = False
        EvrovanDataGridViewDefaultColumnStyle18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle18.Name = "AbStelle_KdStrasse"
        EvrovanDataGridViewDefaultColumnStyle18.Visible = False
        EvrovanDataGridViewDefaultColumnStyle19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle19.Name = "AbStelle_KdPLZ"
        EvrovanDataGridViewDefaultColumnStyle19.Visible = False
        EvrovanDataGridViewDefaultColumnStyle20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle20.Name = "AbStelle_KdOrt"
        EvrovanDataGridViewDefaultColumnStyle20.Visible = False
        EvrovanDataGridViewDefaultColumnStyle21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle21.Name = "AbStelle_KdTelefon"
        EvrovanDataGridViewDefaultColumnStyle21.Visible = False
        EvrovanDataGridViewDefaultColumnStyle22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle22.Name = "AbStelle_KdMobil"
        EvrovanDataGridViewDefaultColumnStyle22.Visible = False
        EvrovanDataGridViewDefaultColumnStyle23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle23.Name = "Rech_KdNr"
        EvrovanDataGridViewDefaultColumnStyle23.Visible = False
        EvrovanDataGridViewDefaultColumnStyle24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle24.Name = "Rech_KdSuchname"
        EvrovanDataGridViewDefaultColumnStyle24.Visible = False
        EvrovanDataGridViewDefaultColumnStyle25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle25.Name = "Rech_KdName1"
        EvrovanDataGridViewDefaultColumnStyle25.Visible = False
        EvrovanDataGridViewDefaultColumnStyle26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle26.Name = "Rech_KdName2"
        EvrovanDataGridViewDefaultColumnStyle26.Visible = False
        EvrovanDataGridViewDefaultColumnStyle27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle27.Name = "Rech_KdName3"
        EvrovanDataGridViewDefaultColumnStyle27.Visible = False
        EvrovanDataGridViewDefaultColumnStyle28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle28.Name = "Rech_KdStrasse"
        EvrovanDataGridViewDefaultColumnStyle28.Visible = False
        EvrovanDataGridViewDefaultColumnStyle29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle29.Name = "Rech_KdPLZ"
        EvrovanDataGridViewDefaultColumnStyle29.Visible = False
        EvrovanDataGridViewDefaultColumnStyle30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle30.Name = "Rech_KdOrt"
        EvrovanDataGridViewDefaultColumnStyle30.Visible = False
        EvrovanDataGridViewDefaultColumnStyle31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle31.Name = "Rech_KdTelefon"
        EvrovanDataGridViewDefaultColumnStyle31.Visible = False
        EvrovanDataGridViewDefaultColumnStyle32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumnStyle32.Name = "Rech_KdMobil"
        EvrovanDataGridViewDefaultColumnStyle32.Visible = False
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle1)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle2)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle3)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle4)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle5)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle6)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle7)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle8)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle9)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle10)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle11)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle15)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle16)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle17)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle18)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle19)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle20)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle21)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle22)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle23)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle24)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle25)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle26)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle27)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle28)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle29)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle30)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle31)
        Me.grdTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumnStyle32)
        Me.grdTermine.EvrovanDGVEditColumns = Nothing
        Me.grdTermine.EvrovanDGVEnableFilter = True
        Me.grdTermine.EvrovanDGVRegistryKey = "KISDetailTermine_grdTermine"
        Me.grdTermine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdTermine.EvrovanDGVStyle = True
        Me.grdTermine.TabIndex = 2
        '
        'bNavTermine
        '
        Me.bNavTermine.AddNewItem = Nothing
        Me.bNavTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTermine.AutoSize = False
        Me.bNavTermine.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTermine.CountItemFormat = "{0} Sätze"
        Me.bNavTermine.DeleteItem = Nothing
        Me.bNavTermine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTermine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTermine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavTermine.Location = New System.Drawing.Point(4, 361)
        Me.bNavTermine.MoveFirstItem = Nothing
        Me.bNavTermine.MoveLastItem = Nothing
        Me.bNavTermine.MoveNextItem = Nothing
        Me.bNavTermine.MovePreviousItem = Nothing
        Me.bNavTermine.Name = "bNavTermine"
        Me.bNavTermine.PositionItem = Nothing
        Me.bNavTermine.Size = New System.Drawing.Size(726, 25)
        Me.bNavTermine.TabIndex = 5
        Me.bNavTermine.Text = "Terminarten"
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
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Kalender_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(741, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Termine"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailTermine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 574)
        Me.Controls.Add(Me.bNavTermine)
        Me.Controls.Add(Me.grdTermine)
        Me.Controls.Add(Me.grpTermin)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailTermine"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = CType(2400, Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs)
        Me.Text = "Vorgänge"
        Me.grpTermin.ResumeLayout(False)
        Me.grpTermin.PerformLayout()
        CType(Me.grdArbeitsmittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavTermine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTermine.ResumeLayout(False)
        Me.bNavTermine.PerformLayout()
        CType(Me.bsTermine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents grpTermin As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdTermine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavTermine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsTermine As System.Windows.Forms.BindingSource
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRechnung As System.Windows.Forms.Label
    Friend WithEvents lblBaustelle As System.Windows.Forms.Label
    Friend WithEvents lblKommentar As System.Windows.Forms.Label
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents txtBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbeitsstelle As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrRechnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnTerminAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents grdArbeitsmittel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
