<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Historie
    Inherits Basis.Forms.EvrovanForm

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_Historie))
        Me.grdWarenkorb = New Quatero.Controls.EvrovanDataGridView
        Me.bNavWarenkorb = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.drpSortierung_WEB = New Quatero.Controls.EvrovanComboBox
        Me.btnSortWEB = New Quatero.Controls.EvrovanButton
        Me.BSWaren = New System.Windows.Forms.BindingSource(Me.components)
        Me.col_WEB_Status = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.col_WEB_LetzteÄnderung = New Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer
        Me.col_WEB_AnlageDatum = New Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer
        Me.col_Web_GeräteNummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Monteur_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Arbeit_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Arbeit_Straße = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Arbeit_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Arbeit_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_Arbeit_Handy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_AuftragGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_xmlGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_WEB_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWarenkorb.SuspendLayout()
        CType(Me.BSWaren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdWarenkorb
        '
        Me.grdWarenkorb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWarenkorb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_WEB_Status, Me.col_WEB_LetzteÄnderung, Me.col_WEB_AnlageDatum, Me.col_Web_GeräteNummer, Me.col_WEB_Vorgang, Me.col_WEB_Monteur_Name, Me.col_WEB_Bezeichnung, Me.col_WEB_Arbeit_Name, Me.col_WEB_Arbeit_Straße, Me.col_WEB_Arbeit_Ort, Me.col_WEB_Arbeit_Telefon, Me.col_WEB_Arbeit_Handy, Me.col_WEB_AuftragGUID, Me.col_WEB_xmlGUID, Me.col_WEB_ID})
        Me.grdWarenkorb.Location = New System.Drawing.Point(3, 31)
        Me.grdWarenkorb.Name = "grdWarenkorb"
        Me.grdWarenkorb.RowTemplate.Height = 24
        Me.grdWarenkorb.Size = New System.Drawing.Size(741, 290)
        Me.grdWarenkorb.EvrovanDGVColsNotInvisible = Nothing
        Me.grdWarenkorb.EvrovanDGVEditColumns = Nothing
        Me.grdWarenkorb.EvrovanDGVRegistryKey = "EvrovanForm_grdWarenkorb_Historie"
        Me.grdWarenkorb.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdWarenkorb.TabIndex = 13
        '
        'bNavWarenkorb
        '
        Me.bNavWarenkorb.AddNewItem = Nothing
        Me.bNavWarenkorb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWarenkorb.AutoSize = False
        Me.bNavWarenkorb.CountItem = Me.ToolStripLabel1
        Me.bNavWarenkorb.CountItemFormat = "{0} Sätze"
        Me.bNavWarenkorb.DeleteItem = Nothing
        Me.bNavWarenkorb.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWarenkorb.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWarenkorb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavWarenkorb.Location = New System.Drawing.Point(3, 324)
        Me.bNavWarenkorb.MoveFirstItem = Nothing
        Me.bNavWarenkorb.MoveLastItem = Nothing
        Me.bNavWarenkorb.MoveNextItem = Nothing
        Me.bNavWarenkorb.MovePreviousItem = Nothing
        Me.bNavWarenkorb.Name = "bNavWarenkorb"
        Me.bNavWarenkorb.PositionItem = Nothing
        Me.bNavWarenkorb.Size = New System.Drawing.Size(741, 28)
        Me.bNavWarenkorb.TabIndex = 26
        Me.bNavWarenkorb.Text = "Aufträge Web"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'drpSortierung_WEB
        '
        Me.drpSortierung_WEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpSortierung_WEB.FormattingEnabled = True
        Me.drpSortierung_WEB.Location = New System.Drawing.Point(3, 4)
        Me.drpSortierung_WEB.Name = "drpSortierung_WEB"
        Me.drpSortierung_WEB.Size = New System.Drawing.Size(307, 21)
        Me.drpSortierung_WEB.TabIndex = 29
        '
        'btnSortWEB
        '
        Me.btnSortWEB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSortWEB.Image = CType(resources.GetObject("btnSortWEB.Image"), System.Drawing.Image)
        Me.btnSortWEB.Location = New System.Drawing.Point(316, 1)
        Me.btnSortWEB.Name = "btnSortWEB"
        Me.btnSortWEB.Size = New System.Drawing.Size(26, 24)
        Me.btnSortWEB.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSortWEB.EvrovanClickOnEnter = False
        Me.btnSortWEB.EvrovanImageKey = "PfeilNachUnten"
        Me.btnSortWEB.TabIndex = 30
        Me.btnSortWEB.UseVisualStyleBackColor = True
        '
        'col_WEB_Status
        '
        Me.col_WEB_Status.DataPropertyName = "Status"
        Me.col_WEB_Status.HeaderText = "Status"
        Me.col_WEB_Status.Name = "col_WEB_Status"
        Me.col_WEB_Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'col_WEB_LetzteÄnderung
        '
        Me.col_WEB_LetzteÄnderung.DataPropertyName = "Geändert"
        Me.col_WEB_LetzteÄnderung.HeaderText = "Änderung"
        Me.col_WEB_LetzteÄnderung.Name = "col_WEB_LetzteÄnderung"
        '
        'col_WEB_AnlageDatum
        '
        Me.col_WEB_AnlageDatum.DataPropertyName = "Angelegt"
        Me.col_WEB_AnlageDatum.HeaderText = "Anlage"
        Me.col_WEB_AnlageDatum.Name = "col_WEB_AnlageDatum"
        '
        'col_Web_GeräteNummer
        '
        Me.col_Web_GeräteNummer.DataPropertyName = "Gerätenummer"
        Me.col_Web_GeräteNummer.HeaderText = "Mobiles Gerät"
        Me.col_Web_GeräteNummer.Name = "col_Web_GeräteNummer"
        Me.col_Web_GeräteNummer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_Web_GeräteNummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_WEB_Vorgang
        '
        Me.col_WEB_Vorgang.DataPropertyName = "Vorgang"
        Me.col_WEB_Vorgang.HeaderText = "Vorgang"
        Me.col_WEB_Vorgang.Name = "col_WEB_Vorgang"
        '
        'col_WEB_Monteur_Name
        '
        Me.col_WEB_Monteur_Name.DataPropertyName = "Monteur_Name"
        Me.col_WEB_Monteur_Name.HeaderText = "Monteur"
        Me.col_WEB_Monteur_Name.Name = "col_WEB_Monteur_Name"
        Me.col_WEB_Monteur_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_WEB_Monteur_Name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_WEB_Bezeichnung
        '
        Me.col_WEB_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_WEB_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_WEB_Bezeichnung.Name = "col_WEB_Bezeichnung"
        '
        'col_WEB_Arbeit_Name
        '
        Me.col_WEB_Arbeit_Name.DataPropertyName = "Arbeit_Name"
        Me.col_WEB_Arbeit_Name.HeaderText = "Arbeit_Name"
        Me.col_WEB_Arbeit_Name.Name = "col_WEB_Arbeit_Name"
        '
        'col_WEB_Arbeit_Straße
        '
        Me.col_WEB_Arbeit_Straße.DataPropertyName = "Arbeit_Straße"
        Me.col_WEB_Arbeit_Straße.HeaderText = "Arbeit_Straße"
        Me.col_WEB_Arbeit_Straße.Name = "col_WEB_Arbeit_Straße"
        '
        'col_WEB_Arbeit_Ort
        '
        Me.col_WEB_Arbeit_Ort.DataPropertyName = "Arbeit_Ort"
        Me.col_WEB_Arbeit_Ort.HeaderText = "Arbeit_Ort"
        Me.col_WEB_Arbeit_Ort.Name = "col_WEB_Arbeit_Ort"
        '
        'col_WEB_Arbeit_Telefon
        '
        Me.col_WEB_Arbeit_Telefon.DataPropertyName = "Arbeit_Telefon"
        Me.col_WEB_Arbeit_Telefon.HeaderText = "Arbeit_Telefon"
        Me.col_WEB_Arbeit_Telefon.Name = "col_WEB_Arbeit_Telefon"
        '
        'col_WEB_Arbeit_Handy
        '
        Me.col_WEB_Arbeit_Handy.DataPropertyName = "Arbeit_Handy"
        Me.col_WEB_Arbeit_Handy.HeaderText = "Arbeit_Handy"
        Me.col_WEB_Arbeit_Handy.Name = "col_WEB_Arbeit_Handy"
        '
        'col_WEB_AuftragGUID
        '
        Me.col_WEB_AuftragGUID.DataPropertyName = "AuftragsGUID"
        Me.col_WEB_AuftragGUID.HeaderText = "AuftragGUID"
        Me.col_WEB_AuftragGUID.Name = "col_WEB_AuftragGUID"
        Me.col_WEB_AuftragGUID.Visible = False
        '
        'col_WEB_xmlGUID
        '
        Me.col_WEB_xmlGUID.DataPropertyName = "xmlGUID"
        Me.col_WEB_xmlGUID.HeaderText = "xmlGUID"
        Me.col_WEB_xmlGUID.Name = "col_WEB_xmlGUID"
        Me.col_WEB_xmlGUID.Visible = False
        '
        'col_WEB_ID
        '
        Me.col_WEB_ID.DataPropertyName = "ID"
        Me.col_WEB_ID.HeaderText = "ID"
        Me.col_WEB_ID.Name = "col_WEB_ID"
        Me.col_WEB_ID.Visible = False
        '
        'Warenkorb_Historie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(748, 361)
        Me.Controls.Add(Me.btnSortWEB)
        Me.Controls.Add(Me.drpSortierung_WEB)
        Me.Controls.Add(Me.bNavWarenkorb)
        Me.Controls.Add(Me.grdWarenkorb)
        Me.Name = "Warenkorb_Historie"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWarenkorb.ResumeLayout(False)
        Me.bNavWarenkorb.PerformLayout()
        CType(Me.BSWaren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdWarenkorb As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavWarenkorb As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSWaren As System.Windows.Forms.BindingSource
    Friend WithEvents btnSortWEB As Quatero.Controls.EvrovanButton
    Friend WithEvents drpSortierung_WEB As Quatero.Controls.EvrovanComboBox
    Friend WithEvents col_WEB_Status As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents col_WEB_LetzteÄnderung As Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents col_WEB_AnlageDatum As Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents col_Web_GeräteNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Vorgang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Monteur_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Straße As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Handy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_AuftragGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_xmlGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_ID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
