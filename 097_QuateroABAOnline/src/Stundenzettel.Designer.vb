Imports System.ComponentModel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.RegieDaten
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stundenzettel
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stundenzettel))
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.BisDatum = New System.Windows.Forms.DateTimePicker()
        Me.VonDatum = New System.Windows.Forms.DateTimePicker()
        Me.bezDatum = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.chkAlleMonteure = New System.Windows.Forms.CheckBox()
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.cbxMonteur = New Quatero.Controls.EvrovanComboBox()
        Me.lblMonteur = New Quatero.Controls.evrovanLabel()
        Me.btnExcel = New Quatero.Controls.EvrovanButton()
        Me.btn_Drucken = New Quatero.Controls.EvrovanButton()
        Me.btn_Vorschau = New Quatero.Controls.EvrovanButton()
        Me.grdStunden = New Quatero.Controls.EvrovanDataGridView()
        Me.StundenSummen = New Quatero.Controls.DataGridViewFooter()
        Me.btnPerMail = New Quatero.Controls.EvrovanButton()
        Me.bNavStunden = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdStunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavStunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavStunden.SuspendLayout()
        Me.SuspendLayout()
        '
        'BisDatum
        '
        Me.BisDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.BisDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BisDatum.Location = New System.Drawing.Point(179, 44)
        Me.BisDatum.Name = "BisDatum"
        Me.BisDatum.Size = New System.Drawing.Size(115, 20)
        Me.BisDatum.TabIndex = 65
        Me.BisDatum.Value = New Date(2015, 6, 8, 0, 0, 0, 0)
        '
        'VonDatum
        '
        Me.VonDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.VonDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonDatum.Location = New System.Drawing.Point(45, 44)
        Me.VonDatum.Name = "VonDatum"
        Me.VonDatum.Size = New System.Drawing.Size(119, 20)
        Me.VonDatum.TabIndex = 64
        Me.VonDatum.Value = New Date(2015, 6, 8, 0, 0, 0, 0)
        '
        'bezDatum
        '
        Me.bezDatum.AutoSize = True
        Me.bezDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bezDatum.Location = New System.Drawing.Point(13, 49)
        Me.bezDatum.Name = "bezDatum"
        Me.bezDatum.Size = New System.Drawing.Size(26, 13)
        Me.bezDatum.TabIndex = 63
        Me.bezDatum.Text = "Von"
        Me.bezDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.btnSuchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkAlleMonteure)
        Me.EvrovanGroupBox1.Controls.Add(Me.Zeitraum)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.BisDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.bezDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.VonDatum)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(649, 73)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 66
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Eingrenzung"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(300, 14)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 71
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'chkAlleMonteure
        '
        Me.chkAlleMonteure.AutoSize = True
        Me.chkAlleMonteure.Location = New System.Drawing.Point(405, 21)
        Me.chkAlleMonteure.Name = "chkAlleMonteure"
        Me.chkAlleMonteure.Size = New System.Drawing.Size(91, 17)
        Me.chkAlleMonteure.TabIndex = 70
        Me.chkAlleMonteure.Text = "Alle Monteure"
        Me.chkAlleMonteure.UseVisualStyleBackColor = True
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Letzte Woche", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(45, 17)
        Me.Zeitraum.Name = "Zeitraum"
        Me.Zeitraum.Size = New System.Drawing.Size(249, 21)
        Me.Zeitraum.TabIndex = 69
        '
        'cbxMonteur
        '
        Me.cbxMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxMonteur.FormattingEnabled = True
        Me.cbxMonteur.Location = New System.Drawing.Point(405, 43)
        Me.cbxMonteur.Name = "cbxMonteur"
        Me.cbxMonteur.Size = New System.Drawing.Size(212, 21)
        Me.cbxMonteur.TabIndex = 68
        Me.cbxMonteur.Tag = ""
        '
        'lblMonteur
        '
        Me.lblMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMonteur.Location = New System.Drawing.Point(327, 42)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(72, 20)
        Me.lblMonteur.EvrovanWährungAnzeigen = False
        Me.lblMonteur.TabIndex = 67
        Me.lblMonteur.Text = "Monteur"
        Me.lblMonteur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(12, 473)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 32)
        Me.btnExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExcel.EvrovanClickOnEnter = False
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.TabIndex = 69
        Me.btnExcel.Text = "Export"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btn_Drucken
        '
        Me.btn_Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Drucken.Image = CType(resources.GetObject("btn_Drucken.Image"), System.Drawing.Image)
        Me.btn_Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Drucken.Location = New System.Drawing.Point(918, 473)
        Me.btn_Drucken.Name = "btn_Drucken"
        Me.btn_Drucken.Size = New System.Drawing.Size(105, 32)
        Me.btn_Drucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btn_Drucken.EvrovanClickOnEnter = False
        Me.btn_Drucken.EvrovanImageKey = "Drucken"
        Me.btn_Drucken.TabIndex = 67
        Me.btn_Drucken.Text = "&Drucken"
        Me.btn_Drucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Drucken.UseVisualStyleBackColor = True
        '
        'btn_Vorschau
        '
        Me.btn_Vorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Vorschau.Image = CType(resources.GetObject("btn_Vorschau.Image"), System.Drawing.Image)
        Me.btn_Vorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Vorschau.Location = New System.Drawing.Point(812, 473)
        Me.btn_Vorschau.Name = "btn_Vorschau"
        Me.btn_Vorschau.Size = New System.Drawing.Size(105, 32)
        Me.btn_Vorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btn_Vorschau.EvrovanClickOnEnter = False
        Me.btn_Vorschau.EvrovanImageKey = "Vorschau"
        Me.btn_Vorschau.TabIndex = 68
        Me.btn_Vorschau.Text = "&Vorschau"
        Me.btn_Vorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Vorschau.UseVisualStyleBackColor = True
        '
        'grdStunden
        '
        Me.grdStunden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStunden.Location = New System.Drawing.Point(12, 99)
        Me.grdStunden.MultiSelect = False
        Me.grdStunden.Name = "grdStunden"
        Me.grdStunden.RowHeadersWidth = 44
        Me.grdStunden.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdStunden.Size = New System.Drawing.Size(1011, 304)
        Me.grdStunden.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "Monteurname"
        DataGridViewDefaultColumn1.Width = 150
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "Von"
        DataGridViewDefaultColumn3.DisplayIndex = 0
        DataGridViewDefaultColumn3.Name = "Bis"
        DataGridViewDefaultColumn4.DisplayIndex = 0
        DataGridViewDefaultColumn4.Name = "Dauer"
        DataGridViewDefaultColumn4.Width = 60
        DataGridViewDefaultColumn5.DisplayIndex = 0
        DataGridViewDefaultColumn5.Name = "Dauer_Stunden"
        DataGridViewDefaultColumn6.DisplayIndex = 0
        DataGridViewDefaultColumn6.Name = "Bemerkung"
        DataGridViewDefaultColumn6.Width = 150
        DataGridViewDefaultColumn7.DisplayIndex = 0
        DataGridViewDefaultColumn7.Name = "AuszuführendeArbeiten"
        DataGridViewDefaultColumn7.Width = 200
        DataGridViewDefaultColumn8.DisplayIndex = 0
        DataGridViewDefaultColumn8.Name = "DurchgeführteArbeiten"
        DataGridViewDefaultColumn8.Width = 200
        DataGridViewDefaultColumn9.DisplayIndex = 0
        DataGridViewDefaultColumn9.Name = "B_Kundennummer"
        DataGridViewDefaultColumn9.Visible = False
        DataGridViewDefaultColumn9.Width = 10
        DataGridViewDefaultColumn10.DisplayIndex = 0
        DataGridViewDefaultColumn10.Name = "B_Suchname"
        DataGridViewDefaultColumn10.Width = 150
        DataGridViewDefaultColumn11.DisplayIndex = 0
        DataGridViewDefaultColumn11.Name = "B_Strasse"
        DataGridViewDefaultColumn11.Width = 150
        DataGridViewDefaultColumn12.DisplayIndex = 0
        DataGridViewDefaultColumn12.Name = "B_Ort"
        DataGridViewDefaultColumn12.Width = 150
        DataGridViewDefaultColumn13.DisplayIndex = 0
        DataGridViewDefaultColumn13.Name = "MitarbeiterEmail"
        DataGridViewDefaultColumn13.Visible = False
        DataGridViewDefaultColumn14.DisplayIndex = 0
        DataGridViewDefaultColumn14.Name = "Vorgang"
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn3)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn4)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn5)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn6)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn7)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn8)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn9)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn10)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn11)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn12)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn13)
        Me.grdStunden.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn14)
        Me.grdStunden.EvrovanDGVEditColumns = Nothing
        Me.grdStunden.EvrovanDGVRegistryKey = "WEB_StundenZettel"
        Me.grdStunden.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdStunden.EvrovanDGVStyle = True
        Me.grdStunden.TabIndex = 71
        '
        'StundenSummen
        '
        Me.StundenSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StundenSummen.BackColor = System.Drawing.Color.Transparent
        Me.StundenSummen.Location = New System.Drawing.Point(12, 403)
        Me.StundenSummen.Name = "StundenSummen"
        Me.StundenSummen.ReferedDataGridView = Me.grdStunden
        Me.StundenSummen.Size = New System.Drawing.Size(1011, 25)
        Me.StundenSummen.SummenLabelText = "Summe"
        Me.StundenSummen.SummenLabelVisible = True
        Me.StundenSummen.SummenLabelWidht = 44
        Me.StundenSummen.TabIndex = 72
        '
        'btnPerMail
        '
        Me.btnPerMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPerMail.Image = CType(resources.GetObject("btnPerMail.Image"), System.Drawing.Image)
        Me.btnPerMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPerMail.Location = New System.Drawing.Point(681, 473)
        Me.btnPerMail.Name = "btnPerMail"
        Me.btnPerMail.Size = New System.Drawing.Size(105, 32)
        Me.btnPerMail.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnPerMail.EvrovanClickOnEnter = False
        Me.btnPerMail.EvrovanImageKey = "Outlook"
        Me.btnPerMail.TabIndex = 73
        Me.btnPerMail.Text = "PDF / Email"
        Me.btnPerMail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPerMail.UseVisualStyleBackColor = True
        '
        'bNavStunden
        '
        Me.bNavStunden.AddNewItem = Nothing
        Me.bNavStunden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavStunden.AutoSize = False
        Me.bNavStunden.CountItem = Me.BindingNavigatorCountItem
        Me.bNavStunden.CountItemFormat = "{0} Sätze"
        Me.bNavStunden.DeleteItem = Nothing
        Me.bNavStunden.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavStunden.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavStunden.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavStunden.Location = New System.Drawing.Point(12, 430)
        Me.bNavStunden.MoveFirstItem = Nothing
        Me.bNavStunden.MoveLastItem = Nothing
        Me.bNavStunden.MoveNextItem = Nothing
        Me.bNavStunden.MovePreviousItem = Nothing
        Me.bNavStunden.Name = "bNavStunden"
        Me.bNavStunden.PositionItem = Nothing
        Me.bNavStunden.Size = New System.Drawing.Size(1011, 28)
        Me.bNavStunden.TabIndex = 74
        Me.bNavStunden.Text = "Aufträge lokal"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'Stundenzettel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1031, 517)
        Me.Controls.Add(Me.bNavStunden)
        Me.Controls.Add(Me.btnPerMail)
        Me.Controls.Add(Me.StundenSummen)
        Me.Controls.Add(Me.grdStunden)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btn_Drucken)
        Me.Controls.Add(Me.btn_Vorschau)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "Stundenzettel"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -101
        Me.Text = "Online Stunden Monteure"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.grdStunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavStunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavStunden.ResumeLayout(False)
        Me.bNavStunden.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BisDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents VonDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents bezDatum As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkAlleMonteure As System.Windows.Forms.CheckBox
    Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents cbxMonteur As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblMonteur As Quatero.Controls.evrovanLabel
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanButton
    Friend WithEvents btn_Drucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btn_Vorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents grdStunden As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents StundenSummen As Quatero.Controls.DataGridViewFooter
    Friend WithEvents btnPerMail As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents bNavStunden As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
