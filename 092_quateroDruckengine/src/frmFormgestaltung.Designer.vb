<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormgestaltung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormgestaltung))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllgemeineBenutzerdefinierteVariablenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeitereDruckeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardtexteBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstallierteDruckerErmittelnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.AuswahlTree = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SubForm = New Quatero.Controls.SubFormHolder()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ProgressBarKopieren = New System.Windows.Forms.ProgressBar()
        Me.cmdEnde = New Quatero.Controls.EvrovanButton()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(904, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllgemeineBenutzerdefinierteVariablenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'AllgemeineBenutzerdefinierteVariablenToolStripMenuItem
        '
        Me.AllgemeineBenutzerdefinierteVariablenToolStripMenuItem.Name = "AllgemeineBenutzerdefinierteVariablenToolStripMenuItem"
        Me.AllgemeineBenutzerdefinierteVariablenToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.AllgemeineBenutzerdefinierteVariablenToolStripMenuItem.Text = "allgemeine benutzerdefinierte Variablen"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.Checked = True
        Me.ExtrasToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WeitereDruckeinstellungenToolStripMenuItem, Me.StandardtexteBearbeitenToolStripMenuItem, Me.InstallierteDruckerErmittelnToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        '
        'WeitereDruckeinstellungenToolStripMenuItem
        '
        Me.WeitereDruckeinstellungenToolStripMenuItem.Name = "WeitereDruckeinstellungenToolStripMenuItem"
        Me.WeitereDruckeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.WeitereDruckeinstellungenToolStripMenuItem.Text = "weitere Druckeinstellungen"
        '
        'StandardtexteBearbeitenToolStripMenuItem
        '
        Me.StandardtexteBearbeitenToolStripMenuItem.Name = "StandardtexteBearbeitenToolStripMenuItem"
        Me.StandardtexteBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.StandardtexteBearbeitenToolStripMenuItem.Text = "Standardtexte bearbeiten"
        '
        'InstallierteDruckerErmittelnToolStripMenuItem
        '
        Me.InstallierteDruckerErmittelnToolStripMenuItem.Name = "InstallierteDruckerErmittelnToolStripMenuItem"
        Me.InstallierteDruckerErmittelnToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InstallierteDruckerErmittelnToolStripMenuItem.Text = "installierte Drucker ermitteln"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.IsSplitterFixed = True
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.AuswahlTree)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.SplitContainer1)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(904, 475)
        Me.EvrovanSplitContainer1.SplitterDistance = 288
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "frmFormgestaltung_Splitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.TabIndex = 1
        '
        'AuswahlTree
        '
        Me.AuswahlTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AuswahlTree.ImageIndex = 0
        Me.AuswahlTree.ImageList = Me.ImageList1
        Me.AuswahlTree.Location = New System.Drawing.Point(0, 0)
        Me.AuswahlTree.Name = "AuswahlTree"
        Me.AuswahlTree.SelectedImageIndex = 0
        Me.AuswahlTree.Size = New System.Drawing.Size(288, 475)
        Me.AuswahlTree.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "OrdnerZu")
        Me.ImageList1.Images.SetKeyName(1, "OrdnerAuf")
        Me.ImageList1.Images.SetKeyName(2, "Art2")
        Me.ImageList1.Images.SetKeyName(3, "Art3")
        Me.ImageList1.Images.SetKeyName(4, "Art4")
        Me.ImageList1.Images.SetKeyName(5, "Art5")
        Me.ImageList1.Images.SetKeyName(6, "Art6")
        Me.ImageList1.Images.SetKeyName(7, "Art7")
        Me.ImageList1.Images.SetKeyName(8, "Art8")
        Me.ImageList1.Images.SetKeyName(9, "Art13")
        Me.ImageList1.Images.SetKeyName(10, "Art9")
        Me.ImageList1.Images.SetKeyName(11, "Art9_Inaktiv")
        Me.ImageList1.Images.SetKeyName(12, "Art10")
        Me.ImageList1.Images.SetKeyName(13, "Art11")
        Me.ImageList1.Images.SetKeyName(14, "Art12")
        Me.ImageList1.Images.SetKeyName(15, "Art12_Inaktiv")
        Me.ImageList1.Images.SetKeyName(16, "Exportieren")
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.SubForm)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(612, 475)
        Me.SplitContainer1.SplitterDistance = 430
        Me.SplitContainer1.TabIndex = 0
        '
        'SubForm
        '
        Me.SubForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubForm.Location = New System.Drawing.Point(0, 0)
        Me.SubForm.Name = "SubForm"
        Me.SubForm.Size = New System.Drawing.Size(612, 430)
        Me.SubForm.SubForm = Nothing
        Me.SubForm.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubForm.SubFormOhneClose = Nothing
        Me.SubForm.TabIndex = 0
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.ProgressBarKopieren)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmdEnde)
        Me.SplitContainer2.Size = New System.Drawing.Size(612, 41)
        Me.SplitContainer2.SplitterDistance = 487
        Me.SplitContainer2.TabIndex = 0
        '
        'ProgressBarKopieren
        '
        Me.ProgressBarKopieren.Location = New System.Drawing.Point(4, 20)
        Me.ProgressBarKopieren.Name = "ProgressBarKopieren"
        Me.ProgressBarKopieren.Size = New System.Drawing.Size(480, 17)
        Me.ProgressBarKopieren.TabIndex = 0
        Me.ProgressBarKopieren.Visible = False
        '
        'cmdEnde
        '
        Me.cmdEnde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEnde.Location = New System.Drawing.Point(13, 6)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(105, 32)
        Me.cmdEnde.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdEnde.EvrovanClickOnEnter = False
        Me.cmdEnde.EvrovanImageKey = ""
        Me.cmdEnde.TabIndex = 0
        Me.cmdEnde.Text = "Beenden"
        Me.cmdEnde.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEnde.UseVisualStyleBackColor = True
        '
        'frmFormgestaltung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 499)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmFormgestaltung"
        Me.Text = "quatero - Druckausgabe Einstellungen"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllgemeineBenutzerdefinierteVariablenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeitereDruckeinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardtexteBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents AuswahlTree As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdEnde As Quatero.Controls.EvrovanButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SubForm As Quatero.Controls.SubFormHolder
    Friend WithEvents InstallierteDruckerErmittelnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarKopieren As System.Windows.Forms.ProgressBar

End Class
