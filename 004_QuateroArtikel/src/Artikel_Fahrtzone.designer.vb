<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Fahrtzone
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Fahrtzone))
        Me.HauptContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.lblFahrtzone = New System.Windows.Forms.Label()
        Me.FahrtzonePlus = New Quatero.Controls.EvrovanButton()
        Me.grdFahrtzone = New Quatero.Controls.EvrovanDataGridView()
        Me.FahrtzonePlus_a = New Quatero.Controls.EvrovanButton()
        Me.ArtikelMinus = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ArtikelPlus = New Quatero.Controls.EvrovanButton()
        Me.grdFahrtElemente = New Quatero.Controls.EvrovanDataGridView()
        Me.ArtikelPlus_a = New Quatero.Controls.EvrovanButton()
        Me.BS_FahrtZone = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HauptContainer.Panel1.SuspendLayout()
        Me.HauptContainer.Panel2.SuspendLayout()
        Me.HauptContainer.SuspendLayout()
        CType(Me.grdFahrtzone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFahrtElemente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_FahrtZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HauptContainer
        '
        Me.HauptContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HauptContainer.Location = New System.Drawing.Point(0, 0)
        Me.HauptContainer.Name = "HauptContainer"
        '
        'HauptContainer.Panel1
        '
        Me.HauptContainer.Panel1.Controls.Add(Me.lblFahrtzone)
        Me.HauptContainer.Panel1.Controls.Add(Me.FahrtzonePlus)
        Me.HauptContainer.Panel1.Controls.Add(Me.grdFahrtzone)
        Me.HauptContainer.Panel1.Controls.Add(Me.FahrtzonePlus_a)
        '
        'HauptContainer.Panel2
        '
        Me.HauptContainer.Panel2.Controls.Add(Me.ArtikelMinus)
        Me.HauptContainer.Panel2.Controls.Add(Me.Label1)
        Me.HauptContainer.Panel2.Controls.Add(Me.ArtikelPlus)
        Me.HauptContainer.Panel2.Controls.Add(Me.grdFahrtElemente)
        Me.HauptContainer.Panel2.Controls.Add(Me.ArtikelPlus_a)
        Me.HauptContainer.Size = New System.Drawing.Size(583, 459)
        Me.HauptContainer.SplitterDistance = 212
        Me.HauptContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.HauptContainer.EvrovanSCPanel2MinSize = 25
        Me.HauptContainer.EvrovanSCSplitterRegistryKey = "ArtikelFahrtzone_Splitter"
        Me.HauptContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.HauptContainer.TabIndex = 0
        '
        'lblFahrtzone
        '
        Me.lblFahrtzone.AutoSize = True
        Me.lblFahrtzone.Location = New System.Drawing.Point(12, 14)
        Me.lblFahrtzone.Name = "lblFahrtzone"
        Me.lblFahrtzone.Size = New System.Drawing.Size(60, 13)
        Me.lblFahrtzone.TabIndex = 3
        Me.lblFahrtzone.Text = "Fahrtzonen"
        '
        'FahrtzonePlus
        '
        Me.FahrtzonePlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FahrtzonePlus.Image = CType(resources.GetObject("FahrtzonePlus.Image"), System.Drawing.Image)
        Me.FahrtzonePlus.Location = New System.Drawing.Point(15, 430)
        Me.FahrtzonePlus.Name = "FahrtzonePlus"
        Me.FahrtzonePlus.Size = New System.Drawing.Size(26, 24)
        Me.FahrtzonePlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.FahrtzonePlus.EvrovanClickOnEnter = False
        Me.FahrtzonePlus.EvrovanImageKey = "Plus"
        Me.FahrtzonePlus.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.FahrtzonePlus, "Neue Fahrtzone anlegen")
        Me.FahrtzonePlus.UseVisualStyleBackColor = True
        '
        'grdFahrtzone
        '
        Me.grdFahrtzone.AllowUserToDeleteRows = False
        Me.grdFahrtzone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFahrtzone.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdFahrtzone.Location = New System.Drawing.Point(12, 30)
        Me.grdFahrtzone.MultiSelect = False
        Me.grdFahrtzone.Name = "grdFahrtzone"
        Me.grdFahrtzone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFahrtzone.Size = New System.Drawing.Size(189, 394)
        Me.grdFahrtzone.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFahrtzone.EvrovanDGVEditColumns = Nothing
        Me.grdFahrtzone.EvrovanDGVRegistryKey = ""
        Me.grdFahrtzone.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFahrtzone.TabIndex = 0
        '
        'FahrtzonePlus_a
        '
        Me.FahrtzonePlus_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FahrtzonePlus_a.Location = New System.Drawing.Point(14, 430)
        Me.FahrtzonePlus_a.Name = "FahrtzonePlus_a"
        Me.FahrtzonePlus_a.Size = New System.Drawing.Size(26, 24)
        Me.FahrtzonePlus_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.FahrtzonePlus_a.EvrovanClickOnEnter = False
        Me.FahrtzonePlus_a.EvrovanImageKey = ""
        Me.FahrtzonePlus_a.TabIndex = 4
        Me.FahrtzonePlus_a.Text = "&a"
        Me.FahrtzonePlus_a.UseVisualStyleBackColor = True
        '
        'ArtikelMinus
        '
        Me.ArtikelMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelMinus.Image = CType(resources.GetObject("ArtikelMinus.Image"), System.Drawing.Image)
        Me.ArtikelMinus.Location = New System.Drawing.Point(35, 430)
        Me.ArtikelMinus.Name = "ArtikelMinus"
        Me.ArtikelMinus.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelMinus.EvrovanClickOnEnter = False
        Me.ArtikelMinus.EvrovanImageKey = "Minus"
        Me.ArtikelMinus.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ArtikelMinus, "Artikel aus List löschen")
        Me.ArtikelMinus.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Artikel"
        '
        'ArtikelPlus
        '
        Me.ArtikelPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelPlus.Image = CType(resources.GetObject("ArtikelPlus.Image"), System.Drawing.Image)
        Me.ArtikelPlus.Location = New System.Drawing.Point(3, 430)
        Me.ArtikelPlus.Name = "ArtikelPlus"
        Me.ArtikelPlus.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelPlus.EvrovanClickOnEnter = False
        Me.ArtikelPlus.EvrovanImageKey = "Plus"
        Me.ArtikelPlus.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ArtikelPlus, "Neuen Artikel anlegen")
        Me.ArtikelPlus.UseVisualStyleBackColor = True
        '
        'grdFahrtElemente
        '
        Me.grdFahrtElemente.AllowUserToDeleteRows = False
        Me.grdFahrtElemente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFahrtElemente.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdFahrtElemente.Location = New System.Drawing.Point(3, 30)
        Me.grdFahrtElemente.MultiSelect = False
        Me.grdFahrtElemente.Name = "grdFahrtElemente"
        Me.grdFahrtElemente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFahrtElemente.Size = New System.Drawing.Size(361, 394)
        Me.grdFahrtElemente.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFahrtElemente.EvrovanDGVEditColumns = Nothing
        Me.grdFahrtElemente.EvrovanDGVRegistryKey = ""
        Me.grdFahrtElemente.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFahrtElemente.TabIndex = 1
        '
        'ArtikelPlus_a
        '
        Me.ArtikelPlus_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelPlus_a.Location = New System.Drawing.Point(3, 430)
        Me.ArtikelPlus_a.Name = "ArtikelPlus_a"
        Me.ArtikelPlus_a.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelPlus_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelPlus_a.EvrovanClickOnEnter = False
        Me.ArtikelPlus_a.EvrovanImageKey = ""
        Me.ArtikelPlus_a.TabIndex = 5
        Me.ArtikelPlus_a.Text = "&a"
        Me.ArtikelPlus_a.UseVisualStyleBackColor = True
        '
        'Artikel_Fahrtzone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(583, 459)
        Me.Controls.Add(Me.HauptContainer)
        Me.Name = "Artikel_Fahrtzone"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -28
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.HauptContainer.Panel1.ResumeLayout(False)
        Me.HauptContainer.Panel1.PerformLayout()
        Me.HauptContainer.Panel2.ResumeLayout(False)
        Me.HauptContainer.Panel2.PerformLayout()
        Me.HauptContainer.ResumeLayout(False)
        CType(Me.grdFahrtzone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFahrtElemente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_FahrtZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HauptContainer As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdFahrtzone As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents FahrtzonePlus As Quatero.Controls.EvrovanButton
    Friend WithEvents ArtikelPlus As Quatero.Controls.EvrovanButton
    Friend WithEvents grdFahrtElemente As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_FahrtZone As System.Windows.Forms.BindingSource
    Friend WithEvents lblFahrtzone As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ArtikelMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents FahrtzonePlus_a As Quatero.Controls.EvrovanButton
    Friend WithEvents ArtikelPlus_a As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
