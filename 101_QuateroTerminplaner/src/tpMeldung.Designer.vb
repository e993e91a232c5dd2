Imports Quatero.Basis.Forms
Imports Quatero.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpMeldung
    Inherits EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpMeldung))
        Me.cmbErinnerung = New System.Windows.Forms.ComboBox()
        Me.txtMeldung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSachbearbeiter = New System.Windows.Forms.ComboBox()
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnGelesen = New System.Windows.Forms.ToolStripButton()
        Me.btnErneut = New System.Windows.Forms.ToolStripSplitButton()
        Me.In5MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In10MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In15MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In30MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InEinerStundeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In12StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In24StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.btnKalender = New System.Windows.Forms.ToolStripButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtpZeitpunkt = New Quatero.Controls.EvrovanDateTimePicker()
        Me.In4StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In2StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In6StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menue.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbErinnerung
        '
        Me.cmbErinnerung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErinnerung.FormattingEnabled = True
        Me.cmbErinnerung.Location = New System.Drawing.Point(123, 132)
        Me.cmbErinnerung.Name = "cmbErinnerung"
        Me.cmbErinnerung.Size = New System.Drawing.Size(179, 21)
        Me.cmbErinnerung.TabIndex = 6
        '
        'txtMeldung
        '
        Me.txtMeldung.Location = New System.Drawing.Point(123, 159)
        Me.txtMeldung.Multiline = True
        Me.txtMeldung.Name = "txtMeldung"
        Me.txtMeldung.Size = New System.Drawing.Size(393, 94)
        Me.txtMeldung.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(69, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Meldung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Zeitabstand"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Zeitpunkt"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Erinnerung für"
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(123, 79)
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(179, 21)
        Me.cmbSachbearbeiter.TabIndex = 13
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGelesen, Me.btnErneut, Me.btnSpeichern, Me.ToolStripSeparator1, Me.btnBearbeiten, Me.btnKalender})
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(580, 56)
        Me.Menue.TabIndex = 14
        '
        'btnGelesen
        '
        Me.btnGelesen.Image = My.Resources.Resources.OK
        Me.btnGelesen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGelesen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGelesen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGelesen.Name = "btnGelesen"
        Me.btnGelesen.Size = New System.Drawing.Size(121, 53)
        Me.btnGelesen.Text = "Nicht mehr anzeigen"
        Me.btnGelesen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGelesen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnErneut
        '
        Me.btnErneut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.In5MinutenToolStripMenuItem, Me.In10MinutenToolStripMenuItem, Me.In15MinutenToolStripMenuItem, Me.In30MinutenToolStripMenuItem, Me.InEinerStundeToolStripMenuItem, Me.In2StundenToolStripMenuItem, Me.In4StundenToolStripMenuItem, Me.In6StundenToolStripMenuItem, Me.In12StundenToolStripMenuItem, Me.In24StundenToolStripMenuItem})
        Me.btnErneut.Image = CType(resources.GetObject("btnErneut.Image"), System.Drawing.Image)
        Me.btnErneut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnErneut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnErneut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnErneut.Name = "btnErneut"
        Me.btnErneut.Size = New System.Drawing.Size(104, 53)
        Me.btnErneut.Text = "Erneut erinnern"
        Me.btnErneut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnErneut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'In5MinutenToolStripMenuItem
        '
        Me.In5MinutenToolStripMenuItem.Name = "In5MinutenToolStripMenuItem"
        Me.In5MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In5MinutenToolStripMenuItem.Text = "In 5 Minuten"
        '
        'In10MinutenToolStripMenuItem
        '
        Me.In10MinutenToolStripMenuItem.Name = "In10MinutenToolStripMenuItem"
        Me.In10MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In10MinutenToolStripMenuItem.Text = "In 10 Minuten"
        '
        'In15MinutenToolStripMenuItem
        '
        Me.In15MinutenToolStripMenuItem.Name = "In15MinutenToolStripMenuItem"
        Me.In15MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In15MinutenToolStripMenuItem.Text = "In 15 Minuten"
        '
        'In30MinutenToolStripMenuItem
        '
        Me.In30MinutenToolStripMenuItem.Name = "In30MinutenToolStripMenuItem"
        Me.In30MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In30MinutenToolStripMenuItem.Text = "In halber Stunde"
        '
        'InEinerStundeToolStripMenuItem
        '
        Me.InEinerStundeToolStripMenuItem.Name = "InEinerStundeToolStripMenuItem"
        Me.InEinerStundeToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InEinerStundeToolStripMenuItem.Text = "In einer Stunde"
        '
        'In12StundenToolStripMenuItem
        '
        Me.In12StundenToolStripMenuItem.Name = "In12StundenToolStripMenuItem"
        Me.In12StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In12StundenToolStripMenuItem.Text = "In 12 Stunden"
        '
        'In24StundenToolStripMenuItem
        '
        Me.In24StundenToolStripMenuItem.Name = "In24StundenToolStripMenuItem"
        Me.In24StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In24StundenToolStripMenuItem.Text = "In 24 Stunden"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Image = My.Resources.Resources.Save
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSpeichern.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(129, 53)
        Me.btnSpeichern.Text = "Speichern && schließen"
        Me.btnSpeichern.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 56)
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Image = My.Resources.Resources.Bearbeiten
        Me.btnBearbeiten.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBearbeiten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(108, 53)
        Me.btnBearbeiten.Text = "Termin Bearbeiten"
        Me.btnBearbeiten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnKalender
        '
        Me.btnKalender.Image = My.Resources.Resources.Kalender
        Me.btnKalender.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnKalender.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnKalender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnKalender.Name = "btnKalender"
        Me.btnKalender.Size = New System.Drawing.Size(107, 51)
        Me.btnKalender.Text = "Kalender anzeigen"
        Me.btnKalender.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKalender.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dtpZeitpunkt
        '
        Me.dtpZeitpunkt.CalendarMonthBackground = System.Drawing.SystemColors.Control
        Me.dtpZeitpunkt.CustomFormat = "ddd, dd.MM.yyyy HH:mm"
        Me.dtpZeitpunkt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZeitpunkt.Location = New System.Drawing.Point(123, 106)
        Me.dtpZeitpunkt.Name = "dtpZeitpunkt"
        Me.dtpZeitpunkt.Size = New System.Drawing.Size(179, 20)
        Me.dtpZeitpunkt.TabIndex = 15
        Me.dtpZeitpunkt.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpZeitpunkt.ValueChangedCallback = Nothing
        '
        'In4StundenToolStripMenuItem
        '
        Me.In4StundenToolStripMenuItem.Name = "In4StundenToolStripMenuItem"
        Me.In4StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In4StundenToolStripMenuItem.Text = "In 4 Stunden"
        '
        'In2StundenToolStripMenuItem
        '
        Me.In2StundenToolStripMenuItem.Name = "In2StundenToolStripMenuItem"
        Me.In2StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In2StundenToolStripMenuItem.Text = "In 2 Stunden"
        '
        'In6StundenToolStripMenuItem
        '
        Me.In6StundenToolStripMenuItem.Name = "In6StundenToolStripMenuItem"
        Me.In6StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In6StundenToolStripMenuItem.Text = "In 6 Stunden"
        '
        'tpMeldung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(580, 273)
        Me.Controls.Add(Me.dtpZeitpunkt)
        Me.Controls.Add(Me.Menue)
        Me.Controls.Add(Me.cmbSachbearbeiter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMeldung)
        Me.Controls.Add(Me.cmbErinnerung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "tpMeldung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Termin Erinnerung"
        Me.TopMost = True
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbErinnerung As System.Windows.Forms.ComboBox
    Friend WithEvents txtMeldung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSachbearbeiter As System.Windows.Forms.ComboBox
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKalender As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGelesen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents dtpZeitpunkt As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents btnErneut As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents In5MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In10MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In15MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In30MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InEinerStundeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In12StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In24StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In2StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In4StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In6StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
