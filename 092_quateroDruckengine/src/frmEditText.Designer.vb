<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditText
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditText))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanRTFToolLeiste1 = New Quatero.Controls.EvrovanRTFToolLeiste()
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.TextBox = New quatero.Druckengine.evrovanPlatzhalterRTFTextBox()
        Me.Variablen = New quatero.Druckengine.clsVariablenTreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.IsSplitterFixed = True
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanRTFToolLeiste1)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer2)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(740, 515)
        Me.EvrovanSplitContainer1.SplitterDistance = 74
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'EvrovanRTFToolLeiste1
        '
        Me.EvrovanRTFToolLeiste1.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanRTFToolLeiste1.Location = New System.Drawing.Point(3, 4)
        Me.EvrovanRTFToolLeiste1.Name = "EvrovanRTFToolLeiste1"
        Me.EvrovanRTFToolLeiste1.propVerändert = False
        Me.EvrovanRTFToolLeiste1.Size = New System.Drawing.Size(392, 57)
        Me.EvrovanRTFToolLeiste1.EvrovanRichTextBox = Nothing
        Me.EvrovanRTFToolLeiste1.TabIndex = 0
        Me.EvrovanRTFToolLeiste1.YouMustSave = False
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.TextBox)
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.Variablen)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(740, 437)
        Me.EvrovanSplitContainer2.SplitterDistance = 517
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer2.TabIndex = 0
        '
        'TextBox
        '
        Me.TextBox.DateinamenErzeugung = False
        Me.TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox.EnableAutoDragDrop = True
        Me.TextBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = New System.Drawing.Point(0, 0)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.Size(517, 437)
        Me.TextBox.TabIndex = 1
        Me.TextBox.Text = ""
        Me.TextBox.Variablen = Nothing
        '
        'Variablen
        '
        Me.Variablen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Variablen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Variablen.ImageIndex = 0
        Me.Variablen.ImageList = Me.ImageList1
        Me.Variablen.Location = New System.Drawing.Point(0, 0)
        Me.Variablen.Name = "Variablen"
        Me.Variablen.SelectedImageIndex = 0
        Me.Variablen.Size = New System.Drawing.Size(219, 437)
        Me.Variablen.TabIndex = 0
        Me.Variablen.VariablenFürDateinameerzeugung = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "OrdnerAuf")
        Me.ImageList1.Images.SetKeyName(1, "OrdnerZu")
        Me.ImageList1.Images.SetKeyName(2, "Texte")
        '
        'frmEditText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 515)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditText"
        Me.Text = "quatero - Texteditor"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Variablen As quatero.Druckengine.clsVariablenTreeView
    Friend WithEvents TextBox As quatero.Druckengine.evrovanPlatzhalterRTFTextBox
    Friend WithEvents IntellisenseListBox As New IntellisenseListBox
    Friend WithEvents EvrovanRTFToolLeiste1 As Quatero.Controls.EvrovanRTFToolLeiste

End Class
