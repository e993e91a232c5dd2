<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeldungenAktivieren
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
        Me.grdAuswahl = New System.Windows.Forms.DataGridView()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colParentForm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBereich = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMeldung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAusgeschaltetAllePlätze = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colAusgeschaltetLokal = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBtnEinschalten = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colParentForm, Me.colBereich, Me.colMeldung, Me.colAusgeschaltetAllePlätze, Me.colAusgeschaltetLokal, Me.colBtnEinschalten})
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdAuswahl.Location = New System.Drawing.Point(0, 0)
        Me.grdAuswahl.MultiSelect = False
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.Size = New System.Drawing.Size(546, 213)
        Me.grdAuswahl.TabIndex = 17
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(0, 216)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(546, 25)
        Me.bNavAuswahl.TabIndex = 18
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colParentForm
        '
        Me.colParentForm.DataPropertyName = "ParentForm"
        Me.colParentForm.HeaderText = "Formular"
        Me.colParentForm.Name = "colParentForm"
        '
        'colBereich
        '
        Me.colBereich.DataPropertyName = "FormTag"
        Me.colBereich.HeaderText = "Bereich"
        Me.colBereich.Name = "colBereich"
        '
        'colMeldung
        '
        Me.colMeldung.DataPropertyName = "Meldungstext"
        Me.colMeldung.HeaderText = "Meldung"
        Me.colMeldung.Name = "colMeldung"
        '
        'colAusgeschaltetAllePlätze
        '
        Me.colAusgeschaltetAllePlätze.DataPropertyName = "AusgeschaltetAllePlätze"
        Me.colAusgeschaltetAllePlätze.HeaderText = "Ausgeschaltet für alle Plätze"
        Me.colAusgeschaltetAllePlätze.Name = "colAusgeschaltetAllePlätze"
        Me.colAusgeschaltetAllePlätze.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAusgeschaltetAllePlätze.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colAusgeschaltetLokal
        '
        Me.colAusgeschaltetLokal.DataPropertyName = "AusgeschaltetLokal"
        Me.colAusgeschaltetLokal.HeaderText = "Ausgeschaltet lokal"
        Me.colAusgeschaltetLokal.Name = "colAusgeschaltetLokal"
        Me.colAusgeschaltetLokal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAusgeschaltetLokal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colBtnEinschalten
        '
        Me.colBtnEinschalten.HeaderText = ""
        Me.colBtnEinschalten.MinimumWidth = 90
        Me.colBtnEinschalten.Name = "colBtnEinschalten"
        Me.colBtnEinschalten.Text = "Einschalten"
        Me.colBtnEinschalten.UseColumnTextForButtonValue = True
        '
        'frmMeldungenAktivieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(546, 241)
        Me.Controls.Add(Me.grdAuswahl)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Name = "frmMeldungenAktivieren"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colParentForm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBereich As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMeldung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAusgeschaltetAllePlätze As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colAusgeschaltetLokal As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBtnEinschalten As System.Windows.Forms.DataGridViewButtonColumn
End Class
