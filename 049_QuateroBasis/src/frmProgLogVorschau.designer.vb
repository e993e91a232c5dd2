<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgLogVorschau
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgLogVorschau))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.cmbPrioritätAuswahl = New Quatero.Controls.EvrovanComboBox()
        Me.btnSuche = New Quatero.Controls.EvrovanButton()
        Me.txtBeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.cmbBenutzerAuswahl = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.cmbModulAuswahl = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.bNavVorschau = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdVorschau = New Quatero.Controls.EvrovanDataGridView()
        Me.bsVorschau = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorschau.SuspendLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbPrioritätAuswahl)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnSuche)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtBeschreibung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbBenutzerAuswahl)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbModulAuswahl)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(635, 94)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Auswahl"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(326, 54)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(66, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 8
        Me.EvrovanLabel4.Text = "Priorität"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbPrioritätAuswahl
        '
        Me.cmbPrioritätAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrioritätAuswahl.FormattingEnabled = True
        Me.cmbPrioritätAuswahl.Location = New System.Drawing.Point(398, 51)
        Me.cmbPrioritätAuswahl.Name = "cmbPrioritätAuswahl"
        Me.cmbPrioritätAuswahl.Size = New System.Drawing.Size(217, 21)
        Me.cmbPrioritätAuswahl.TabIndex = 7
        '
        'btnSuche
        '
        Me.btnSuche.Image = CType(resources.GetObject("btnSuche.Image"), System.Drawing.Image)
        Me.btnSuche.Location = New System.Drawing.Point(294, 47)
        Me.btnSuche.Name = "btnSuche"
        Me.btnSuche.Size = New System.Drawing.Size(26, 24)
        Me.btnSuche.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuche.EvrovanClickOnEnter = False
        Me.btnSuche.EvrovanImageKey = "Suchen"
        Me.btnSuche.TabIndex = 6
        Me.btnSuche.UseVisualStyleBackColor = True
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Location = New System.Drawing.Point(93, 51)
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(200, 20)
        Me.txtBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtBeschreibung.EvrovanFormatEnabled = False
        Me.txtBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschreibung.TabIndex = 5
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(6, 54)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(81, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 4
        Me.EvrovanLabel3.Text = "Beschreibung"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(310, 22)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(82, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "Benutzer"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBenutzerAuswahl
        '
        Me.cmbBenutzerAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBenutzerAuswahl.FormattingEnabled = True
        Me.cmbBenutzerAuswahl.Location = New System.Drawing.Point(398, 19)
        Me.cmbBenutzerAuswahl.Name = "cmbBenutzerAuswahl"
        Me.cmbBenutzerAuswahl.Size = New System.Drawing.Size(217, 21)
        Me.cmbBenutzerAuswahl.TabIndex = 2
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(34, 22)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(53, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Modul"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbModulAuswahl
        '
        Me.cmbModulAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModulAuswahl.FormattingEnabled = True
        Me.cmbModulAuswahl.Location = New System.Drawing.Point(93, 19)
        Me.cmbModulAuswahl.Name = "cmbModulAuswahl"
        Me.cmbModulAuswahl.Size = New System.Drawing.Size(200, 21)
        Me.cmbModulAuswahl.TabIndex = 0
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.bNavVorschau)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdVorschau)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 112)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(635, 236)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 1
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Vorschau"
        '
        'bNavVorschau
        '
        Me.bNavVorschau.AddNewItem = Nothing
        Me.bNavVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorschau.AutoSize = False
        Me.bNavVorschau.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVorschau.CountItemFormat = "{0} Sätze"
        Me.bNavVorschau.DeleteItem = Nothing
        Me.bNavVorschau.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorschau.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorschau.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavVorschau.Location = New System.Drawing.Point(6, 201)
        Me.bNavVorschau.MoveFirstItem = Nothing
        Me.bNavVorschau.MoveLastItem = Nothing
        Me.bNavVorschau.MoveNextItem = Nothing
        Me.bNavVorschau.MovePreviousItem = Nothing
        Me.bNavVorschau.Name = "bNavVorschau"
        Me.bNavVorschau.PositionItem = Nothing
        Me.bNavVorschau.Size = New System.Drawing.Size(623, 25)
        Me.bNavVorschau.TabIndex = 15
        Me.bNavVorschau.Text = "Terminarten"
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
        'grdVorschau
        '
        Me.grdVorschau.AllowUserToAddRows = False
        Me.grdVorschau.AllowUserToDeleteRows = False
        Me.grdVorschau.AllowUserToResizeRows = False
        Me.grdVorschau.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorschau.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVorschau.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorschau.Location = New System.Drawing.Point(6, 19)
        Me.grdVorschau.Name = "grdVorschau"
        Me.grdVorschau.RowHeadersVisible = False
        Me.grdVorschau.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorschau.ShowCellToolTips = False
        Me.grdVorschau.Size = New System.Drawing.Size(623, 179)
        Me.grdVorschau.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorschau.EvrovanDGVEditColumns = Nothing
        Me.grdVorschau.EvrovanDGVRegistryKey = ""
        Me.grdVorschau.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdVorschau.EvrovanDGVStyle = True
        Me.grdVorschau.TabIndex = 0
        '
        'frmProgLogVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 360)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.MinimumSize = New System.Drawing.Size(675, 398)
        Me.Name = "frmProgLogVorschau"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Programmlog"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.bNavVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorschau.ResumeLayout(False)
        Me.bNavVorschau.PerformLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdVorschau As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavVorschau As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbBenutzerAuswahl As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbModulAuswahl As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnSuche As Quatero.Controls.EvrovanButton
    Friend WithEvents bsVorschau As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbPrioritätAuswahl As Quatero.Controls.EvrovanComboBox
End Class
