<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelMarkieren
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelMarkieren))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAlleDemarkieren = New Quatero.Controls.EvrovanButton()
        Me.btnStapelDemarkieren = New Quatero.Controls.EvrovanButton()
        Me.btnStapelMarkieren = New Quatero.Controls.EvrovanButton()
        Me.lblAnzahlMarkiert = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnAlleDemarkieren)
        Me.GroupBox1.Controls.Add(Me.btnStapelDemarkieren)
        Me.GroupBox1.Controls.Add(Me.btnStapelMarkieren)
        Me.GroupBox1.Controls.Add(Me.lblAnzahlMarkiert)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(516, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Markieren"
        '
        'btnAlleDemarkieren
        '
        Me.btnAlleDemarkieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlleDemarkieren.BackColor = System.Drawing.Color.White
        Me.btnAlleDemarkieren.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAlleDemarkieren.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAlleDemarkieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlleDemarkieren.ForeColor = System.Drawing.Color.Black
        Me.btnAlleDemarkieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlleDemarkieren.Location = New System.Drawing.Point(399, 19)
        Me.btnAlleDemarkieren.Name = "btnAlleDemarkieren"
        Me.btnAlleDemarkieren.Size = New System.Drawing.Size(111, 32)
        Me.btnAlleDemarkieren.TabIndex = 4
        Me.btnAlleDemarkieren.Text = "Alle demarkieren"
        Me.btnAlleDemarkieren.TextColor = System.Drawing.Color.Black
        Me.btnAlleDemarkieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAlleDemarkieren.UseVisualStyleBackColor = False
        Me.btnAlleDemarkieren.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAlleDemarkieren.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAlleDemarkieren.Belletra_BorderRadius = 0
        Me.btnAlleDemarkieren.Belletra_BorderSize = 1
        Me.btnAlleDemarkieren.Belletra_UseCustomFlatDesign = False
        Me.btnAlleDemarkieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleDemarkieren.EvrovanClickOnEnter = False
        Me.btnAlleDemarkieren.EvrovanImageKey = Nothing
        '
        'btnStapelDemarkieren
        '
        Me.btnStapelDemarkieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStapelDemarkieren.BackColor = System.Drawing.Color.White
        Me.btnStapelDemarkieren.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnStapelDemarkieren.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnStapelDemarkieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStapelDemarkieren.ForeColor = System.Drawing.Color.Black
        Me.btnStapelDemarkieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStapelDemarkieren.Location = New System.Drawing.Point(282, 19)
        Me.btnStapelDemarkieren.Name = "btnStapelDemarkieren"
        Me.btnStapelDemarkieren.Size = New System.Drawing.Size(111, 32)
        Me.btnStapelDemarkieren.TabIndex = 3
        Me.btnStapelDemarkieren.Text = "Stapel demarkieren"
        Me.btnStapelDemarkieren.TextColor = System.Drawing.Color.Black
        Me.btnStapelDemarkieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStapelDemarkieren.UseVisualStyleBackColor = False
        Me.btnStapelDemarkieren.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnStapelDemarkieren.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnStapelDemarkieren.Belletra_BorderRadius = 0
        Me.btnStapelDemarkieren.Belletra_BorderSize = 1
        Me.btnStapelDemarkieren.Belletra_UseCustomFlatDesign = False
        Me.btnStapelDemarkieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStapelDemarkieren.EvrovanClickOnEnter = False
        Me.btnStapelDemarkieren.EvrovanImageKey = Nothing
        '
        'btnStapelMarkieren
        '
        Me.btnStapelMarkieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStapelMarkieren.BackColor = System.Drawing.Color.White
        Me.btnStapelMarkieren.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnStapelMarkieren.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnStapelMarkieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStapelMarkieren.ForeColor = System.Drawing.Color.Black
        Me.btnStapelMarkieren.Image = CType(resources.GetObject("btnStapelMarkieren.Image"), System.Drawing.Image)
        Me.btnStapelMarkieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStapelMarkieren.Location = New System.Drawing.Point(153, 19)
        Me.btnStapelMarkieren.Name = "btnStapelMarkieren"
        Me.btnStapelMarkieren.Size = New System.Drawing.Size(123, 32)
        Me.btnStapelMarkieren.TabIndex = 2
        Me.btnStapelMarkieren.Text = "Stapel markieren"
        Me.btnStapelMarkieren.TextColor = System.Drawing.Color.Black
        Me.btnStapelMarkieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStapelMarkieren.UseVisualStyleBackColor = False
        Me.btnStapelMarkieren.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnStapelMarkieren.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnStapelMarkieren.Belletra_BorderRadius = 0
        Me.btnStapelMarkieren.Belletra_BorderSize = 1
        Me.btnStapelMarkieren.Belletra_UseCustomFlatDesign = False
        Me.btnStapelMarkieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStapelMarkieren.EvrovanClickOnEnter = False
        Me.btnStapelMarkieren.EvrovanImageKey = "Klemmbrett"
        '
        'lblAnzahlMarkiert
        '
        Me.lblAnzahlMarkiert.AutoSize = True
        Me.lblAnzahlMarkiert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlMarkiert.Location = New System.Drawing.Point(125, 30)
        Me.lblAnzahlMarkiert.Name = "lblAnzahlMarkiert"
        Me.lblAnzahlMarkiert.Size = New System.Drawing.Size(14, 13)
        Me.lblAnzahlMarkiert.TabIndex = 1
        Me.lblAnzahlMarkiert.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Momentan markiert:"
        '
        'AdrStapelMarkieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(540, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrStapelMarkieren"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAnzahlMarkiert As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAlleDemarkieren As Quatero.Controls.EvrovanButton
    Friend WithEvents btnStapelDemarkieren As Quatero.Controls.EvrovanButton
    Friend WithEvents btnStapelMarkieren As Quatero.Controls.EvrovanButton
End Class
