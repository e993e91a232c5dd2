<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRALDERELProgEinstellungen
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRALDERELProgEinstellungen))
        Me.cmdOK = New Quatero.Controls.EvrovanButton()
        Me.objBS = New System.Windows.Forms.BindingSource(Me.components)
        Me.Standard = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.BauelementAnzeige = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.ExportVariantenDGV = New quatero.RALDEREL.evrovanRALDERELGridView()
        Me.SortID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kapitel = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Baugruppe = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BauelementLeistung = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.objBS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.ExportVariantenDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(153, 15)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(105, 32)
        Me.cmdOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdOK.EvrovanClickOnEnter = False
        Me.cmdOK.EvrovanImageKey = "OK"
        Me.cmdOK.TabIndex = 17
        Me.cmdOK.Text = "Zurück"
        Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Standard
        '
        Me.Standard.DataPropertyName = "Standard"
        Me.Standard.HeaderText = "Standard"
        Me.Standard.Name = "Standard"
        Me.Standard.Width = 60
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExportVariantenDGV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(847, 252)
        Me.SplitContainer1.SplitterDistance = 188
        Me.SplitContainer1.TabIndex = 23
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.EvrovanGroupBox1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmdOK)
        Me.SplitContainer2.Size = New System.Drawing.Size(847, 60)
        Me.SplitContainer2.SplitterDistance = 574
        Me.SplitContainer2.TabIndex = 18
        '
        'BauelementAnzeige
        '
        Me.BauelementAnzeige.DisplayMember = "Bez"
        Me.BauelementAnzeige.FormattingEnabled = True
        Me.BauelementAnzeige.Location = New System.Drawing.Point(6, 19)
        Me.BauelementAnzeige.Name = "BauelementAnzeige"
        Me.BauelementAnzeige.Size = New System.Drawing.Size(374, 21)
        Me.BauelementAnzeige.TabIndex = 0
        Me.BauelementAnzeige.ValueMember = "ID"
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.BauelementAnzeige)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(385, 48)
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Anzeigeeinstellungen"
        '
        'ExportVariantenDGV
        '
        Me.ExportVariantenDGV.AllowDrop = True
        Me.ExportVariantenDGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SortID, Me.Bezeichnung, Me.Kapitel, Me.Baugruppe, Me.BauelementLeistung})
        Me.ExportVariantenDGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportVariantenDGV.Location = New System.Drawing.Point(0, 0)
        Me.ExportVariantenDGV.Name = "ExportVariantenDGV"
        Me.ExportVariantenDGV.Size = New System.Drawing.Size(847, 188)
        Me.ExportVariantenDGV.evrovanAllowRowMove = True
        Me.ExportVariantenDGV.EvrovanAllowUsersToSortColumns = False
        Me.ExportVariantenDGV.EvrovanDGVColsNotInvisible = Nothing
        Me.ExportVariantenDGV.EvrovanDGVEditColumns = Nothing
        Me.ExportVariantenDGV.EvrovanDGVRegistryKey = ""
        Me.ExportVariantenDGV.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.ExportVariantenDGV.EvrovanDGVShowColumnsMenue = False
        Me.ExportVariantenDGV.EvrovanDGVStyle = True
        Me.ExportVariantenDGV.evrovanFormatSortColumn = "000"
        Me.ExportVariantenDGV.evrovanSortColumn = "SortID"
        Me.ExportVariantenDGV.TabIndex = 0
        Me.ExportVariantenDGV.TeilNodes = Nothing
        '
        'SortID
        '
        Me.SortID.DataPropertyName = "SortID"
        Me.SortID.HeaderText = "SortID"
        Me.SortID.Name = "SortID"
        Me.SortID.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 200
        '
        'Kapitel
        '
        Me.Kapitel.DataPropertyName = "KapitelExportArt"
        Me.Kapitel.DisplayStyleForCurrentCellOnly = True
        Me.Kapitel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Kapitel.HeaderText = "Kapitel"
        Me.Kapitel.Name = "Kapitel"
        Me.Kapitel.Width = 150
        '
        'Baugruppe
        '
        Me.Baugruppe.DataPropertyName = "BaugruppeExportArt"
        Me.Baugruppe.DisplayStyleForCurrentCellOnly = True
        Me.Baugruppe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Baugruppe.HeaderText = "Baugruppe"
        Me.Baugruppe.Name = "Baugruppe"
        Me.Baugruppe.Width = 150
        '
        'BauelementLeistung
        '
        Me.BauelementLeistung.DataPropertyName = "BauelementLeistungExportArt"
        Me.BauelementLeistung.DisplayStyleForCurrentCellOnly = True
        Me.BauelementLeistung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BauelementLeistung.HeaderText = "Bauelement+Leistung"
        Me.BauelementLeistung.Name = "BauelementLeistung"
        Me.BauelementLeistung.Width = 300
        '
        'frmRALDERELProgEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 252)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRALDERELProgEinstellungen"
        Me.Text = "quatero - RALDEREL Converter - Optionen"
        CType(Me.objBS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.ExportVariantenDGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As Quatero.Controls.EvrovanButton
    Friend WithEvents objBS As System.Windows.Forms.BindingSource
    Friend WithEvents Standard As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ExportVariantenDGV As evrovanRALDERELGridView
    Friend WithEvents SortID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kapitel As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Baugruppe As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BauelementLeistung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents BauelementAnzeige As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
End Class
