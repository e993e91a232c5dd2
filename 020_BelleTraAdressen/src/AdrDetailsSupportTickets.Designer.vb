<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsSupportTickets
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsSupportTickets))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_SupportBemerkung = New System.Windows.Forms.TextBox()
        Me.check_Tickets_Wiedereröffnete = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Kurzbeschreibung = New System.Windows.Forms.TextBox()
        Me.check_Tickets_erledigte = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.check_Tickets_angenommene = New System.Windows.Forms.RadioButton()
        Me.check_Tickets_Offene = New System.Windows.Forms.RadioButton()
        Me.check_Tickets_Alle = New System.Windows.Forms.RadioButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.grdTickets = New Quatero.Controls.EvrovanDataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mitarbeiter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Priorität = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Erstellungsdatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LetzteÄnderung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Beschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gelöst = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavTickets = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsTicketsKopf = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsTicketsDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavTickets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTickets.SuspendLayout()
        CType(Me.bsTicketsKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTicketsDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txt_SupportBemerkung)
        Me.GroupBox2.Controls.Add(Me.check_Tickets_Wiedereröffnete)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txt_Kurzbeschreibung)
        Me.GroupBox2.Controls.Add(Me.check_Tickets_erledigte)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.check_Tickets_angenommene)
        Me.GroupBox2.Controls.Add(Me.check_Tickets_Offene)
        Me.GroupBox2.Controls.Add(Me.check_Tickets_Alle)
        Me.GroupBox2.Controls.Add(Me.btnNext)
        Me.GroupBox2.Controls.Add(Me.btnPrev)
        Me.GroupBox2.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox2.Controls.Add(Me.grdTickets)
        Me.GroupBox2.Controls.Add(Me.bNavTickets)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(810, 436)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tickets des Kunden"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 267)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Support Bemerkung"
        '
        'txt_SupportBemerkung
        '
        Me.txt_SupportBemerkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_SupportBemerkung.Location = New System.Drawing.Point(114, 264)
        Me.txt_SupportBemerkung.Multiline = True
        Me.txt_SupportBemerkung.Name = "txt_SupportBemerkung"
        Me.txt_SupportBemerkung.ReadOnly = True
        Me.txt_SupportBemerkung.Size = New System.Drawing.Size(688, 116)
        Me.txt_SupportBemerkung.TabIndex = 50
        '
        'check_Tickets_Wiedereröffnete
        '
        Me.check_Tickets_Wiedereröffnete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Tickets_Wiedereröffnete.AutoSize = True
        Me.check_Tickets_Wiedereröffnete.Location = New System.Drawing.Point(421, 182)
        Me.check_Tickets_Wiedereröffnete.Name = "check_Tickets_Wiedereröffnete"
        Me.check_Tickets_Wiedereröffnete.Size = New System.Drawing.Size(98, 17)
        Me.check_Tickets_Wiedereröffnete.TabIndex = 49
        Me.check_Tickets_Wiedereröffnete.Text = "wiedereröffnete"
        Me.check_Tickets_Wiedereröffnete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 217)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Kurzbeschreibung"
        '
        'txt_Kurzbeschreibung
        '
        Me.txt_Kurzbeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Kurzbeschreibung.Location = New System.Drawing.Point(114, 214)
        Me.txt_Kurzbeschreibung.Multiline = True
        Me.txt_Kurzbeschreibung.Name = "txt_Kurzbeschreibung"
        Me.txt_Kurzbeschreibung.ReadOnly = True
        Me.txt_Kurzbeschreibung.Size = New System.Drawing.Size(688, 44)
        Me.txt_Kurzbeschreibung.TabIndex = 47
        '
        'check_Tickets_erledigte
        '
        Me.check_Tickets_erledigte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Tickets_erledigte.AutoSize = True
        Me.check_Tickets_erledigte.Location = New System.Drawing.Point(350, 182)
        Me.check_Tickets_erledigte.Name = "check_Tickets_erledigte"
        Me.check_Tickets_erledigte.Size = New System.Drawing.Size(65, 17)
        Me.check_Tickets_erledigte.TabIndex = 46
        Me.check_Tickets_erledigte.Text = "erledigte"
        Me.check_Tickets_erledigte.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Zeige:"
        '
        'check_Tickets_angenommene
        '
        Me.check_Tickets_angenommene.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Tickets_angenommene.AutoSize = True
        Me.check_Tickets_angenommene.Location = New System.Drawing.Point(249, 182)
        Me.check_Tickets_angenommene.Name = "check_Tickets_angenommene"
        Me.check_Tickets_angenommene.Size = New System.Drawing.Size(95, 17)
        Me.check_Tickets_angenommene.TabIndex = 44
        Me.check_Tickets_angenommene.Text = "angenommene"
        Me.check_Tickets_angenommene.UseVisualStyleBackColor = True
        '
        'check_Tickets_Offene
        '
        Me.check_Tickets_Offene.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Tickets_Offene.AutoSize = True
        Me.check_Tickets_Offene.Location = New System.Drawing.Point(188, 182)
        Me.check_Tickets_Offene.Name = "check_Tickets_Offene"
        Me.check_Tickets_Offene.Size = New System.Drawing.Size(55, 17)
        Me.check_Tickets_Offene.TabIndex = 43
        Me.check_Tickets_Offene.Text = "offene"
        Me.check_Tickets_Offene.UseVisualStyleBackColor = True
        '
        'check_Tickets_Alle
        '
        Me.check_Tickets_Alle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Tickets_Alle.AutoSize = True
        Me.check_Tickets_Alle.Checked = True
        Me.check_Tickets_Alle.Location = New System.Drawing.Point(131, 182)
        Me.check_Tickets_Alle.Name = "check_Tickets_Alle"
        Me.check_Tickets_Alle.Size = New System.Drawing.Size(41, 17)
        Me.check_Tickets_Alle.TabIndex = 42
        Me.check_Tickets_Alle.TabStop = True
        Me.check_Tickets_Alle.Text = "alle"
        Me.check_Tickets_Alle.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(778, 407)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 30
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(748, 407)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 29
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(663, 407)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = True
        Me.btnEnabledStatus.Visible = False
        '
        'grdTickets
        '
        Me.grdTickets.AllowUserToAddRows = False
        Me.grdTickets.AllowUserToDeleteRows = False
        Me.grdTickets.AllowUserToOrderColumns = True
        Me.grdTickets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTickets.BackgroundColor = System.Drawing.Color.White
        Me.grdTickets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Mitarbeiter, Me.Status, Me.Priorität, Me.Erstellungsdatum, Me.LetzteÄnderung, Me.Typ, Me.Beschreibung, Me.Gelöst, Me.Bemerkung})
        Me.grdTickets.GridColor = System.Drawing.SystemColors.Control
        Me.grdTickets.Location = New System.Drawing.Point(7, 19)
        Me.grdTickets.Name = "grdTickets"
        Me.grdTickets.RowHeadersVisible = False
        Me.grdTickets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTickets.Size = New System.Drawing.Size(795, 152)
        Me.grdTickets.TabIndex = 31
        Me.grdTickets.EvrovanDGVColsNotInvisible = Nothing
        Me.grdTickets.EvrovanDGVEditColumns = Nothing
        Me.grdTickets.EvrovanDGVRegistryKey = "ADR_Details_Tickets_KopfDaten1"
        Me.grdTickets.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "TicketID"
        Me.ID.Name = "ID"
        '
        'Mitarbeiter
        '
        Me.Mitarbeiter.DataPropertyName = "Mitarbeiter"
        Me.Mitarbeiter.HeaderText = "Mitarbeiter"
        Me.Mitarbeiter.Name = "Mitarbeiter"
        '
        'Status
        '
        Me.Status.DataPropertyName = "TicketStatus"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        '
        'Priorität
        '
        Me.Priorität.DataPropertyName = "Prioritaet"
        Me.Priorität.HeaderText = "Priorität"
        Me.Priorität.Name = "Priorität"
        '
        'Erstellungsdatum
        '
        Me.Erstellungsdatum.DataPropertyName = "Erstellungsdatum"
        Me.Erstellungsdatum.HeaderText = "Erstellung"
        Me.Erstellungsdatum.Name = "Erstellungsdatum"
        '
        'LetzteÄnderung
        '
        Me.LetzteÄnderung.DataPropertyName = "LetzteAenderung"
        Me.LetzteÄnderung.HeaderText = "Letzte Änderung"
        Me.LetzteÄnderung.Name = "LetzteÄnderung"
        '
        'Typ
        '
        Me.Typ.DataPropertyName = "Typ"
        Me.Typ.HeaderText = "Typ"
        Me.Typ.Name = "Typ"
        '
        'Beschreibung
        '
        Me.Beschreibung.DataPropertyName = "Beschreibung"
        Me.Beschreibung.HeaderText = "Beschreibung"
        Me.Beschreibung.Name = "Beschreibung"
        '
        'Gelöst
        '
        Me.Gelöst.DataPropertyName = "Geloest"
        Me.Gelöst.HeaderText = "Gelöst"
        Me.Gelöst.Name = "Gelöst"
        Me.Gelöst.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gelöst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "SupportBemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        '
        'bNavTickets
        '
        Me.bNavTickets.AddNewItem = Nothing
        Me.bNavTickets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTickets.AutoSize = False
        Me.bNavTickets.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTickets.CountItemFormat = "{0} Sätze"
        Me.bNavTickets.DeleteItem = Nothing
        Me.bNavTickets.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTickets.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTickets.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavTickets.Location = New System.Drawing.Point(7, 178)
        Me.bNavTickets.MoveFirstItem = Nothing
        Me.bNavTickets.MoveLastItem = Nothing
        Me.bNavTickets.MoveNextItem = Nothing
        Me.bNavTickets.MovePreviousItem = Nothing
        Me.bNavTickets.Name = "bNavTickets"
        Me.bNavTickets.PositionItem = Nothing
        Me.bNavTickets.Size = New System.Drawing.Size(795, 26)
        Me.bNavTickets.TabIndex = 32
        Me.bNavTickets.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'AdrDetailsSupportTickets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(827, 461)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsSupportTickets"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -38
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdTickets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavTickets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTickets.ResumeLayout(False)
        Me.bNavTickets.PerformLayout()
        CType(Me.bsTicketsKopf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTicketsDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsTicketsKopf As System.Windows.Forms.BindingSource
    Friend WithEvents bsTicketsDetails As System.Windows.Forms.BindingSource
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents grdTickets As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavTickets As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents check_Tickets_angenommene As System.Windows.Forms.RadioButton
    Friend WithEvents check_Tickets_Offene As System.Windows.Forms.RadioButton
    Friend WithEvents check_Tickets_Alle As System.Windows.Forms.RadioButton
    Friend WithEvents check_Tickets_erledigte As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Kurzbeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents check_Tickets_Wiedereröffnete As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_SupportBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mitarbeiter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Priorität As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Erstellungsdatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LetzteÄnderung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Beschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gelöst As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
