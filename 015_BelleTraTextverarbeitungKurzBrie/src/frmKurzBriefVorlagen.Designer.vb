<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKurzBriefVorlagen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKurzBriefVorlagen))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BS_Vorlagen = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAddVorlage = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BelletraDGVorlage = New Quatero.Controls.EvrovanDataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSort = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAnlegen = New Quatero.Controls.EvrovanButton()
        Me.txtBetreff = New Quatero.Controls.EvrovanTextBox()
        Me.CBSchriftartVorlage = New System.Windows.Forms.CheckBox()
        Me.SFH_Vorlagen = New Quatero.Controls.SubFormHolder()
        Me.txtText = New System.Windows.Forms.Label()
        Me.txtBezeichnung = New System.Windows.Forms.Label()
        Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
        Me.VorlageText = New Quatero.Controls.Evrovan_RichTextBox()
        Me.VorlageBezeichnung = New Quatero.Controls.EvrovanTextBox()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BS_Vorlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelletraDGVorlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.BelletraDGVorlage)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtSort)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.cmdAnlegen)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtBetreff)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.CBSchriftartVorlage)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.SFH_Vorlagen)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtText)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtBezeichnung)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.cmdSpeichern)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.VorlageText)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.VorlageBezeichnung)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(762, 470)
        Me.EvrovanSplitContainer1.SplitterDistance = 252
        Me.EvrovanSplitContainer1.TabIndex = 0
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Nothing
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BS_Vorlagen
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.cmdAddVorlage})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(3, 441)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(246, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 2
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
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
        'cmdAddVorlage
        '
        Me.cmdAddVorlage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddVorlage.Image = CType(resources.GetObject("cmdAddVorlage.Image"), System.Drawing.Image)
        Me.cmdAddVorlage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddVorlage.Name = "cmdAddVorlage"
        Me.cmdAddVorlage.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddVorlage.Text = "Neue Vorlage anlegen"
        Me.cmdAddVorlage.EvrovanImageKey = "Plus"
        '
        'BelletraDGVorlage
        '
        Me.BelletraDGVorlage.AllowUserToAddRows = False
        Me.BelletraDGVorlage.AllowUserToDeleteRows = False
        Me.BelletraDGVorlage.AllowUserToOrderColumns = True
        Me.BelletraDGVorlage.AllowUserToResizeRows = False
        Me.BelletraDGVorlage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraDGVorlage.Location = New System.Drawing.Point(3, 12)
        Me.BelletraDGVorlage.MultiSelect = False
        Me.BelletraDGVorlage.Name = "BelletraDGVorlage"
        Me.BelletraDGVorlage.ReadOnly = True
        Me.BelletraDGVorlage.RowHeadersVisible = False
        Me.BelletraDGVorlage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BelletraDGVorlage.Size = New System.Drawing.Size(246, 426)
        Me.BelletraDGVorlage.TabIndex = 0
        Me.BelletraDGVorlage.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "ID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn1.Width = 30
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "Bezeichnung"
        BelletraDataGridViewDefaultColumn2.Width = 200
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "Vorlagetexte"
        BelletraDataGridViewDefaultColumn3.Visible = False
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "Betreff"
        BelletraDataGridViewDefaultColumn4.Visible = False
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "Sortierung"
        BelletraDataGridViewDefaultColumn5.Width = 50
        Me.BelletraDGVorlage.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.BelletraDGVorlage.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.BelletraDGVorlage.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.BelletraDGVorlage.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.BelletraDGVorlage.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.BelletraDGVorlage.EvrovanDGVEditColumns = Nothing
        Me.BelletraDGVorlage.EvrovanDGVRegistryKey = "KurzBriefVorlagenGrid"
        Me.BelletraDGVorlage.EvrovanDGVSaveOption = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(230, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Sortierung:"
        '
        'txtSort
        '
        Me.txtSort.Location = New System.Drawing.Point(233, 30)
        Me.txtSort.MaxLength = 30
        Me.txtSort.Name = "txtSort"
        Me.txtSort.Size = New System.Drawing.Size(94, 20)
        Me.txtSort.TabIndex = 100
        Me.txtSort.EvrovanDataBoundProzentBox = False
        Me.txtSort.EvrovanFormatEnabled = False
        Me.txtSort.EvrovanFormatString = "#,##0.00"
        Me.txtSort.EvrovanFormatValueTyp = Nothing
        Me.txtSort.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSort.EvrovanOnFocusTextSelected = False
        Me.txtSort.EvrovanProzentAusgabeAktivieren = False
        Me.txtSort.EvrovanProzentText = "0,00000"
        Me.txtSort.EvrovanSetDefaultValue = True
        Me.txtSort.EvrovanWinContextMenuEnabled = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Betreff:"
        '
        'cmdAnlegen
        '
        Me.cmdAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnlegen.BackColor = System.Drawing.Color.White
        Me.cmdAnlegen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAnlegen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAnlegen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAnlegen.ForeColor = System.Drawing.Color.Black
        Me.cmdAnlegen.Image = CType(resources.GetObject("cmdAnlegen.Image"), System.Drawing.Image)
        Me.cmdAnlegen.Location = New System.Drawing.Point(251, 441)
        Me.cmdAnlegen.Name = "cmdAnlegen"
        Me.cmdAnlegen.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmdAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.cmdAnlegen.TabIndex = 1
        Me.cmdAnlegen.TextColor = System.Drawing.Color.Black
        Me.cmdAnlegen.UseVisualStyleBackColor = True
        Me.cmdAnlegen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdAnlegen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdAnlegen.Belletra_BorderRadius = 0
        Me.cmdAnlegen.Belletra_BorderSize = 1
        Me.cmdAnlegen.Belletra_UseCustomFlatDesign = False
        Me.cmdAnlegen.EvrovanButtonSize = Nothing
        Me.cmdAnlegen.EvrovanClickOnEnter = False
        Me.cmdAnlegen.EvrovanImageKey = "Plus"
        Me.cmdAnlegen.Visible = False
        '
        'txtBetreff
        '
        Me.txtBetreff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBetreff.Location = New System.Drawing.Point(13, 71)
        Me.txtBetreff.MaxLength = 100
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(481, 20)
        Me.txtBetreff.TabIndex = 1
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Nothing
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanOnFocusTextSelected = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.EvrovanSetDefaultValue = True
        Me.txtBetreff.EvrovanWinContextMenuEnabled = True
        '
        'CBSchriftartVorlage
        '
        Me.CBSchriftartVorlage.AutoSize = True
        Me.CBSchriftartVorlage.Location = New System.Drawing.Point(371, 33)
        Me.CBSchriftartVorlage.Name = "CBSchriftartVorlage"
        Me.CBSchriftartVorlage.Size = New System.Drawing.Size(107, 17)
        Me.CBSchriftartVorlage.TabIndex = 6
        Me.CBSchriftartVorlage.Text = "Schriftart Vorlage"
        Me.CBSchriftartVorlage.UseVisualStyleBackColor = True
        Me.CBSchriftartVorlage.Visible = False
        '
        'SFH_Vorlagen
        '
        Me.SFH_Vorlagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SFH_Vorlagen.Location = New System.Drawing.Point(13, 117)
        Me.SFH_Vorlagen.Name = "SFH_Vorlagen"
        Me.SFH_Vorlagen.Size = New System.Drawing.Size(481, 321)
        Me.SFH_Vorlagen.SubForm = Nothing
        Me.SFH_Vorlagen.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFH_Vorlagen.SubFormOhneClose = Nothing
        Me.SFH_Vorlagen.TabIndex = 3
        '
        'txtText
        '
        Me.txtText.AutoSize = True
        Me.txtText.Location = New System.Drawing.Point(10, 101)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(76, 13)
        Me.txtText.TabIndex = 4
        Me.txtText.Text = "Vorlagen Text:"
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.AutoSize = True
        Me.txtBezeichnung.Location = New System.Drawing.Point(10, 12)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.txtBezeichnung.TabIndex = 3
        Me.txtBezeichnung.Text = "Bezeichnung:"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpeichern.BackColor = System.Drawing.Color.White
        Me.cmdSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSpeichern.ForeColor = System.Drawing.Color.Black
        Me.cmdSpeichern.Location = New System.Drawing.Point(419, 443)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.cmdSpeichern.TabIndex = 4
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.TextColor = System.Drawing.Color.Black
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        Me.cmdSpeichern.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdSpeichern.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdSpeichern.Belletra_BorderRadius = 3
        Me.cmdSpeichern.Belletra_BorderSize = 1
        Me.cmdSpeichern.Belletra_UseCustomFlatDesign = False
        Me.cmdSpeichern.EvrovanButtonSize = Nothing
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = Nothing
        '
        'VorlageText
        '
        Me.VorlageText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorlageText.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\nouicompat\deflang1031{\fonttbl{\f0\fnil\fcharset0 Mi" &
    "crosoft Sans Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.19041}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.VorlageText.IsRTFText = False
        Me.VorlageText.Location = New System.Drawing.Point(13, 428)
        Me.VorlageText.Name = "VorlageText"
        Me.VorlageText.Size = New System.Drawing.Size(220, 25)
        Me.VorlageText.TabIndex = 99
        Me.VorlageText.TabStop = False
        Me.VorlageText.Text = ""
        Me.VorlageText.TextGeändert = True
        Me.VorlageText.EvrovanSelectionAlignment = Quatero.Controls.Evrovan_RichTextBox.TextAlign.Left
        Me.VorlageText.Visible = False
        '
        'VorlageBezeichnung
        '
        Me.VorlageBezeichnung.Location = New System.Drawing.Point(13, 30)
        Me.VorlageBezeichnung.MaxLength = 30
        Me.VorlageBezeichnung.Name = "VorlageBezeichnung"
        Me.VorlageBezeichnung.Size = New System.Drawing.Size(214, 20)
        Me.VorlageBezeichnung.TabIndex = 0
        Me.VorlageBezeichnung.EvrovanDataBoundProzentBox = False
        Me.VorlageBezeichnung.EvrovanFormatEnabled = False
        Me.VorlageBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.VorlageBezeichnung.EvrovanFormatValueTyp = Nothing
        Me.VorlageBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorlageBezeichnung.EvrovanOnFocusTextSelected = False
        Me.VorlageBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.VorlageBezeichnung.EvrovanProzentText = "0,00000"
        Me.VorlageBezeichnung.EvrovanSetDefaultValue = True
        Me.VorlageBezeichnung.EvrovanWinContextMenuEnabled = True
        '
        'frmKurzBriefVorlagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 470)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "frmKurzBriefVorlagen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -168
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.PerformLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BS_Vorlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelletraDGVorlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents BelletraDGVorlage As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_Vorlagen As BindingSource
    Friend WithEvents VorlageText As Quatero.Controls.Evrovan_RichTextBox
    Friend WithEvents VorlageBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents txtText As Label
    Friend WithEvents txtBezeichnung As Label
    Friend WithEvents SFH_Vorlagen As Quatero.Controls.SubFormHolder
    Friend WithEvents CBSchriftartVorlage As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBetreff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents cmdAddVorlage As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSort As Quatero.Controls.EvrovanTextBox
End Class
