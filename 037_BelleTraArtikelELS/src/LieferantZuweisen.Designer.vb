<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LieferantZuweisen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LieferantZuweisen))
        Me.grdLieferanten = New Quatero.Controls.EvrovanDataGridView()
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.cmd_OK = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Abbrechen = New System.Windows.Forms.ToolStripButton()
        Me.txt_LieferantSuchen = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmd_MitVKN = New System.Windows.Forms.ToolStripButton()
        Me.cmd_OhneVKN = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_VKN = New System.Windows.Forms.Label()
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdLieferanten
        '
        Me.grdLieferanten.AllowUserToAddRows = False
        Me.grdLieferanten.AllowUserToDeleteRows = False
        Me.grdLieferanten.AllowUserToResizeRows = False
        Me.grdLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdLieferanten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdLieferanten.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLieferanten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLieferanten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdLieferanten.Location = New System.Drawing.Point(0, 70)
        Me.grdLieferanten.MultiSelect = False
        Me.grdLieferanten.Name = "grdLieferanten"
        Me.grdLieferanten.ReadOnly = True
        Me.grdLieferanten.RowHeadersVisible = False
        Me.grdLieferanten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLieferanten.ShowCellToolTips = False
        Me.grdLieferanten.Size = New System.Drawing.Size(762, 244)
        Me.grdLieferanten.TabIndex = 4
        Me.grdLieferanten.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "AdressID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdLieferanten.EvrovanDGVEditColumns = Nothing
        Me.grdLieferanten.EvrovanDGVRegistryKey = "Frm_ElsFinder_LieferantZuweisung2"
        Me.grdLieferanten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdLieferanten.EvrovanDGVStyle = True
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_OK, Me.cmd_Abbrechen, Me.txt_LieferantSuchen, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.cmd_MitVKN, Me.cmd_OhneVKN})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(762, 42)
        Me.Menue.TabIndex = 13
        '
        'cmd_OK
        '
        Me.cmd_OK.Image = CType(resources.GetObject("cmd_OK.Image"), System.Drawing.Image)
        Me.cmd_OK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_OK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmd_OK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(124, 39)
        Me.cmd_OK.Text = "Zuweisung Speichern"
        Me.cmd_OK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_OK.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.Image = Global.BelleTra.ArtikelELS.My.Resources.Resources.close
        Me.cmd_Abbrechen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_Abbrechen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmd_Abbrechen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
        Me.cmd_Abbrechen.Size = New System.Drawing.Size(128, 39)
        Me.cmd_Abbrechen.Text = "Zuweisung abbrechen"
        Me.cmd_Abbrechen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Abbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_Abbrechen.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'txt_LieferantSuchen
        '
        Me.txt_LieferantSuchen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txt_LieferantSuchen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_LieferantSuchen.Name = "txt_LieferantSuchen"
        Me.txt_LieferantSuchen.Size = New System.Drawing.Size(150, 42)
        Me.txt_LieferantSuchen.ToolTipText = "Durchsucht Suchname, Name1 und Name2. Mit Enter übernehmen Sie den Filter, mit Es" & _
    "cape wird der Filter geleert"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(49, 39)
        Me.ToolStripLabel1.Text = "Suchen:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 42)
        '
        'cmd_MitVKN
        '
        Me.cmd_MitVKN.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmd_MitVKN.Image = Global.BelleTra.ArtikelELS.My.Resources.Resources.add
        Me.cmd_MitVKN.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_MitVKN.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmd_MitVKN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_MitVKN.Name = "cmd_MitVKN"
        Me.cmd_MitVKN.Size = New System.Drawing.Size(140, 39)
        Me.cmd_MitVKN.Text = "Liefer. mit VKN anzeigen"
        Me.cmd_MitVKN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_MitVKN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_MitVKN.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'cmd_OhneVKN
        '
        Me.cmd_OhneVKN.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmd_OhneVKN.Image = CType(resources.GetObject("cmd_OhneVKN.Image"), System.Drawing.Image)
        Me.cmd_OhneVKN.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_OhneVKN.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmd_OhneVKN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_OhneVKN.Name = "cmd_OhneVKN"
        Me.cmd_OhneVKN.Size = New System.Drawing.Size(149, 43)
        Me.cmd_OhneVKN.Text = "Liefer. ohne VKN anzeigen"
        Me.cmd_OhneVKN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_OhneVKN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_OhneVKN.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Ihre Lieferanten"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(451, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Zuzuweisende Verkehrsnummer:"
        '
        'lbl_VKN
        '
        Me.lbl_VKN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_VKN.AutoSize = True
        Me.lbl_VKN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VKN.Location = New System.Drawing.Point(676, 45)
        Me.lbl_VKN.Name = "lbl_VKN"
        Me.lbl_VKN.Size = New System.Drawing.Size(78, 20)
        Me.lbl_VKN.TabIndex = 14
        Me.lbl_VKN.Text = "<<VKN>>"
        '
        'LieferantZuweisen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 314)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_VKN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Menue)
        Me.Controls.Add(Me.grdLieferanten)
        Me.Name = "LieferantZuweisen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lieferanten zuweisen"
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grdLieferanten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents cmd_OK As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_Abbrechen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_MitVKN As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_OhneVKN As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_VKN As System.Windows.Forms.Label
    Friend WithEvents txt_LieferantSuchen As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
