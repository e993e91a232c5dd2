<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonUnternehmen
    Inherits Basis.Forms.EvrovanForm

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
        Dim EvrovanDataGridViewDefaultColumn14 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn29 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonUnternehmen))
        Me.grdUntern = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSchließen = New Quatero.Controls.EvrovanButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtUNR = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAbrufen = New Quatero.Controls.EvrovanButton()
        CType(Me.grdUntern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdUntern
        '
        Me.grdUntern.AllowUserToAddRows = False
        Me.grdUntern.AllowUserToDeleteRows = False
        Me.grdUntern.AllowUserToResizeRows = False
        Me.grdUntern.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdUntern.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdUntern.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdUntern.Location = New System.Drawing.Point(12, 12)
        Me.grdUntern.Name = "grdUntern"
        Me.grdUntern.RowHeadersVisible = False
        Me.grdUntern.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUntern.ShowCellToolTips = False
        Me.grdUntern.Size = New System.Drawing.Size(719, 309)
        Me.grdUntern.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "AdresseAngelegt"
        EvrovanDataGridViewDefaultColumn14.Width = 94
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Hauptunternehmen"
        EvrovanDataGridViewDefaultColumn15.Width = 104
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "UnternehmensNr"
        EvrovanDataGridViewDefaultColumn16.Width = 94
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "HandwerkerNr"
        EvrovanDataGridViewDefaultColumn17.Width = 94
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn18.Width = 187
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "FesteStornoGründe"
        EvrovanDataGridViewDefaultColumn19.Width = 105
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "VerwendetAlleEPAs"
        EvrovanDataGridViewDefaultColumn20.Width = 106
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "ZahlzielDeaktiv"
        EvrovanDataGridViewDefaultColumn21.Width = 86
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "VorbehaltStatusAktiviert"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "AuftragParkenAktiviert"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "SignaturAktiviert"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "ArchivAktiviert"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "SkontoDeaktiviert"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "RabattDeaktiviert"
        EvrovanDataGridViewDefaultColumn27.Visible = False
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "FPAMitRabattAktiviert"
        EvrovanDataGridViewDefaultColumn28.Visible = False
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "RechnungOhneErledigt"
        EvrovanDataGridViewDefaultColumn29.Visible = False
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdUntern.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdUntern.EvrovanDGVEditColumns = Nothing
        Me.grdUntern.EvrovanDGVRegistryKey = "MareonUnternehmen_grdUntern"
        Me.grdUntern.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdUntern.EvrovanDGVStyle = True
        Me.grdUntern.TabIndex = 0
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchließen.Location = New System.Drawing.Point(629, 337)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(102, 25)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSchließen.EvrovanClickOnEnter = False
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 1
        Me.btnSchließen.Text = "Schließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(58, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Adresse nicht angelegt"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.LightPink
        Me.Label15.Location = New System.Drawing.Point(19, 329)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 12)
        Me.Label15.TabIndex = 11
        '
        'txtUNR
        '
        Me.txtUNR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUNR.Location = New System.Drawing.Point(179, 346)
        Me.txtUNR.Name = "txtUNR"
        Me.txtUNR.ReadOnly = True
        Me.txtUNR.Size = New System.Drawing.Size(179, 20)
        Me.txtUNR.EvrovanDataBoundProzentBox = False
        Me.txtUNR.EvrovanFormatEnabled = False
        Me.txtUNR.EvrovanFormatString = "#,##0.00"
        Me.txtUNR.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUNR.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUNR.EvrovanOnFocusTextSelected = False
        Me.txtUNR.EvrovanProzentAusgabeAktivieren = False
        Me.txtUNR.EvrovanProzentText = "0,00000"
        Me.txtUNR.EvrovanWinContextMenuEnabled = True
        Me.txtUNR.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(9, 349)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Nummer für Adressverwaltung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAbrufen
        '
        Me.btnAbrufen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbrufen.Image = CType(resources.GetObject("btnAbrufen.Image"), System.Drawing.Image)
        Me.btnAbrufen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbrufen.Location = New System.Drawing.Point(469, 337)
        Me.btnAbrufen.Name = "btnAbrufen"
        Me.btnAbrufen.Size = New System.Drawing.Size(154, 25)
        Me.btnAbrufen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbrufen.EvrovanClickOnEnter = False
        Me.btnAbrufen.EvrovanImageKey = "Refresh"
        Me.btnAbrufen.TabIndex = 15
        Me.btnAbrufen.Text = "Unternehmen abholen"
        Me.btnAbrufen.UseVisualStyleBackColor = True
        '
        'MareonUnternehmen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(743, 374)
        Me.Controls.Add(Me.btnAbrufen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUNR)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.grdUntern)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(759, 240)
        Me.Name = "MareonUnternehmen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Basis.FormsCore.EvrovanFormModul.Mareon
        Me.EvrovanFormWindowSaveOption = Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Unternehmen"
        CType(Me.grdUntern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdUntern As Controls.EvrovanDataGridView
    Friend WithEvents btnSchließen As Controls.EvrovanButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtUNR As Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAbrufen As Controls.EvrovanButton
End Class
