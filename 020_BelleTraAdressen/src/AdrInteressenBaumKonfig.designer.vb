<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdrInteressenBaumKonfig
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrInteressenBaumKonfig))
        Me.trvInteressen = New System.Windows.Forms.TreeView()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.NavMenü = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.btnPunktDazu = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnUnterPunktDazu = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUmbenennen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.NavMenü, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavMenü.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvInteressen
        '
        Me.trvInteressen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvInteressen.FullRowSelect = True
        Me.trvInteressen.HideSelection = False
        Me.trvInteressen.Location = New System.Drawing.Point(12, 12)
        Me.trvInteressen.Name = "trvInteressen"
        Me.trvInteressen.Size = New System.Drawing.Size(597, 416)
        Me.trvInteressen.TabIndex = 1
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.BackColor = System.Drawing.Color.White
        Me.btnSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeichern.ForeColor = System.Drawing.Color.Black
        Me.btnSpeichern.Location = New System.Drawing.Point(417, 461)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(93, 23)
        Me.btnSpeichern.TabIndex = 2
        Me.btnSpeichern.Text = "Speichern"
        Me.btnSpeichern.TextColor = System.Drawing.Color.Black
        Me.btnSpeichern.UseVisualStyleBackColor = False
        Me.btnSpeichern.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnSpeichern.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnSpeichern.Belletra_BorderRadius = 0
        Me.btnSpeichern.Belletra_BorderSize = 1
        Me.btnSpeichern.Belletra_UseCustomFlatDesign = False
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = Nothing
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Location = New System.Drawing.Point(516, 461)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(93, 23)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 0
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        '
        'NavMenü
        '
        Me.NavMenü.AddNewItem = Nothing
        Me.NavMenü.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavMenü.AutoSize = False
        Me.NavMenü.CountItem = Nothing
        Me.NavMenü.CountItemFormat = "{0} Sätze"
        Me.NavMenü.DeleteItem = Nothing
        Me.NavMenü.Dock = System.Windows.Forms.DockStyle.None
        Me.NavMenü.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.NavMenü.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPunktDazu, Me.btnUnterPunktDazu, Me.BindingNavigatorSeparator2, Me.btnUmbenennen, Me.btnLöschen})
        Me.NavMenü.Location = New System.Drawing.Point(12, 429)
        Me.NavMenü.MoveFirstItem = Nothing
        Me.NavMenü.MoveLastItem = Nothing
        Me.NavMenü.MoveNextItem = Nothing
        Me.NavMenü.MovePreviousItem = Nothing
        Me.NavMenü.Name = "NavMenü"
        Me.NavMenü.PositionItem = Nothing
        Me.NavMenü.Size = New System.Drawing.Size(597, 25)
        Me.NavMenü.TabIndex = 4
        Me.NavMenü.Text = "Terminarten"
        '
        'btnPunktDazu
        '
        Me.btnPunktDazu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPunktDazu.Image = CType(resources.GetObject("btnPunktDazu.Image"), System.Drawing.Image)
        Me.btnPunktDazu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPunktDazu.Name = "btnPunktDazu"
        Me.btnPunktDazu.Size = New System.Drawing.Size(23, 22)
        Me.btnPunktDazu.Text = "Punkt hinzufügen"
        Me.btnPunktDazu.EvrovanImageKey = "Plus"
        '
        'btnUnterPunktDazu
        '
        Me.btnUnterPunktDazu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUnterPunktDazu.Image = CType(resources.GetObject("btnUnterPunktDazu.Image"), System.Drawing.Image)
        Me.btnUnterPunktDazu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUnterPunktDazu.Name = "btnUnterPunktDazu"
        Me.btnUnterPunktDazu.Size = New System.Drawing.Size(23, 22)
        Me.btnUnterPunktDazu.Text = "Unterpunkt hinzufügen"
        Me.btnUnterPunktDazu.EvrovanImageKey = "PlusUntermenu"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnUmbenennen
        '
        Me.btnUmbenennen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnUmbenennen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUmbenennen.Name = "btnUmbenennen"
        Me.btnUmbenennen.Size = New System.Drawing.Size(83, 22)
        Me.btnUmbenennen.Text = "Umbenennen"
        Me.btnUmbenennen.EvrovanImageKey = ""
        '
        'btnLöschen
        '
        Me.btnLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(23, 22)
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.EvrovanImageKey = "Minus"
        '
        'AdrInteressenBaumKonfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(621, 490)
        Me.Controls.Add(Me.NavMenü)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.trvInteressen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrInteressenBaumKonfig"
        Me.Text = "Interessenbaum Konfiguration"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.NavMenü, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavMenü.ResumeLayout(False)
        Me.NavMenü.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents trvInteressen As System.Windows.Forms.TreeView
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents NavMenü As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents btnUnterPunktDazu As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPunktDazu As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnUmbenennen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
