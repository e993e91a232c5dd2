<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanRTFToolLeiste
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EvrovanRTFToolLeiste))
        Me.cmdAusrücken = New System.Windows.Forms.Button()
        Me.cmdEinrücken = New System.Windows.Forms.Button()
        Me.cmdAufzählen = New System.Windows.Forms.Button()
        Me.cmdVor = New System.Windows.Forms.Button()
        Me.cmdZurück = New System.Windows.Forms.Button()
        Me.cmdRechts = New System.Windows.Forms.Button()
        Me.cmdZentriert = New System.Windows.Forms.Button()
        Me.cmdLinks = New System.Windows.Forms.Button()
        Me.ComboBoxSize = New System.Windows.Forms.ComboBox()
        Me.cmdUnderline = New System.Windows.Forms.Button()
        Me.cmdItalic = New System.Windows.Forms.Button()
        Me.cmdBolt2 = New System.Windows.Forms.Button()
        Me.ComboBoxFont = New System.Windows.Forms.ComboBox()
        Me.ComboBoxColor = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'cmdAusrücken
        '
        Me.cmdAusrücken.Enabled = False
        Me.cmdAusrücken.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAusrücken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAusrücken.Image = CType(resources.GetObject("cmdAusrücken.Image"), System.Drawing.Image)
        Me.cmdAusrücken.Location = New System.Drawing.Point(227, 30)
        Me.cmdAusrücken.Name = "cmdAusrücken"
        Me.cmdAusrücken.Size = New System.Drawing.Size(26, 23)
        Me.cmdAusrücken.TabIndex = 80
        Me.cmdAusrücken.TabStop = False
        Me.cmdAusrücken.UseVisualStyleBackColor = True
        '
        'cmdEinrücken
        '
        Me.cmdEinrücken.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEinrücken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEinrücken.Image = CType(resources.GetObject("cmdEinrücken.Image"), System.Drawing.Image)
        Me.cmdEinrücken.Location = New System.Drawing.Point(195, 30)
        Me.cmdEinrücken.Name = "cmdEinrücken"
        Me.cmdEinrücken.Size = New System.Drawing.Size(26, 23)
        Me.cmdEinrücken.TabIndex = 79
        Me.cmdEinrücken.TabStop = False
        Me.cmdEinrücken.UseVisualStyleBackColor = True
        '
        'cmdAufzählen
        '
        Me.cmdAufzählen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAufzählen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAufzählen.Image = CType(resources.GetObject("cmdAufzählen.Image"), System.Drawing.Image)
        Me.cmdAufzählen.Location = New System.Drawing.Point(259, 30)
        Me.cmdAufzählen.Name = "cmdAufzählen"
        Me.cmdAufzählen.Size = New System.Drawing.Size(26, 23)
        Me.cmdAufzählen.TabIndex = 78
        Me.cmdAufzählen.TabStop = False
        Me.cmdAufzählen.UseVisualStyleBackColor = True
        '
        'cmdVor
        '
        Me.cmdVor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdVor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVor.Image = CType(resources.GetObject("cmdVor.Image"), System.Drawing.Image)
        Me.cmdVor.Location = New System.Drawing.Point(323, 30)
        Me.cmdVor.Name = "cmdVor"
        Me.cmdVor.Size = New System.Drawing.Size(26, 23)
        Me.cmdVor.TabIndex = 81
        Me.cmdVor.TabStop = False
        Me.cmdVor.UseVisualStyleBackColor = True
        '
        'cmdZurück
        '
        Me.cmdZurück.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZurück.Image = CType(resources.GetObject("cmdZurück.Image"), System.Drawing.Image)
        Me.cmdZurück.Location = New System.Drawing.Point(291, 30)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(26, 23)
        Me.cmdZurück.TabIndex = 83
        Me.cmdZurück.TabStop = False
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'cmdRechts
        '
        Me.cmdRechts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRechts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRechts.Image = CType(resources.GetObject("cmdRechts.Image"), System.Drawing.Image)
        Me.cmdRechts.Location = New System.Drawing.Point(163, 30)
        Me.cmdRechts.Name = "cmdRechts"
        Me.cmdRechts.Size = New System.Drawing.Size(26, 23)
        Me.cmdRechts.TabIndex = 82
        Me.cmdRechts.TabStop = False
        Me.cmdRechts.UseVisualStyleBackColor = True
        '
        'cmdZentriert
        '
        Me.cmdZentriert.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdZentriert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZentriert.Image = CType(resources.GetObject("cmdZentriert.Image"), System.Drawing.Image)
        Me.cmdZentriert.Location = New System.Drawing.Point(131, 30)
        Me.cmdZentriert.Name = "cmdZentriert"
        Me.cmdZentriert.Size = New System.Drawing.Size(26, 23)
        Me.cmdZentriert.TabIndex = 77
        Me.cmdZentriert.TabStop = False
        Me.cmdZentriert.UseVisualStyleBackColor = True
        '
        'cmdLinks
        '
        Me.cmdLinks.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLinks.Image = CType(resources.GetObject("cmdLinks.Image"), System.Drawing.Image)
        Me.cmdLinks.Location = New System.Drawing.Point(99, 30)
        Me.cmdLinks.Name = "cmdLinks"
        Me.cmdLinks.Size = New System.Drawing.Size(26, 23)
        Me.cmdLinks.TabIndex = 73
        Me.cmdLinks.TabStop = False
        Me.cmdLinks.UseVisualStyleBackColor = True
        '
        'ComboBoxSize
        '
        Me.ComboBoxSize.AllowDrop = True
        Me.ComboBoxSize.FormattingEnabled = True
        Me.ComboBoxSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ComboBoxSize.Location = New System.Drawing.Point(130, 3)
        Me.ComboBoxSize.Name = "ComboBoxSize"
        Me.ComboBoxSize.Size = New System.Drawing.Size(51, 21)
        Me.ComboBoxSize.TabIndex = 84
        Me.ComboBoxSize.TabStop = False
        '
        'cmdUnderline
        '
        Me.cmdUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUnderline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnderline.Location = New System.Drawing.Point(67, 30)
        Me.cmdUnderline.Name = "cmdUnderline"
        Me.cmdUnderline.Size = New System.Drawing.Size(26, 23)
        Me.cmdUnderline.TabIndex = 72
        Me.cmdUnderline.TabStop = False
        Me.cmdUnderline.Text = "U"
        Me.cmdUnderline.UseVisualStyleBackColor = True
        '
        'cmdItalic
        '
        Me.cmdItalic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItalic.Location = New System.Drawing.Point(35, 30)
        Me.cmdItalic.Name = "cmdItalic"
        Me.cmdItalic.Size = New System.Drawing.Size(26, 23)
        Me.cmdItalic.TabIndex = 71
        Me.cmdItalic.TabStop = False
        Me.cmdItalic.Text = "K"
        Me.cmdItalic.UseVisualStyleBackColor = True
        '
        'cmdBolt2
        '
        Me.cmdBolt2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBolt2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBolt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBolt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBolt2.Location = New System.Drawing.Point(3, 30)
        Me.cmdBolt2.Name = "cmdBolt2"
        Me.cmdBolt2.Size = New System.Drawing.Size(26, 23)
        Me.cmdBolt2.TabIndex = 76
        Me.cmdBolt2.TabStop = False
        Me.cmdBolt2.Text = "F"
        Me.cmdBolt2.UseVisualStyleBackColor = False
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFont.TabIndex = 75
        Me.ComboBoxFont.TabStop = False
        '
        'ComboBoxColor
        '
        Me.ComboBoxColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxColor.FormattingEnabled = True
        Me.ComboBoxColor.Location = New System.Drawing.Point(187, 3)
        Me.ComboBoxColor.Name = "ComboBoxColor"
        Me.ComboBoxColor.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxColor.TabIndex = 74
        Me.ComboBoxColor.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'EvrovanRTFToolLeiste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cmdAusrücken)
        Me.Controls.Add(Me.cmdEinrücken)
        Me.Controls.Add(Me.cmdAufzählen)
        Me.Controls.Add(Me.cmdVor)
        Me.Controls.Add(Me.cmdZurück)
        Me.Controls.Add(Me.cmdRechts)
        Me.Controls.Add(Me.cmdZentriert)
        Me.Controls.Add(Me.cmdLinks)
        Me.Controls.Add(Me.ComboBoxSize)
        Me.Controls.Add(Me.cmdUnderline)
        Me.Controls.Add(Me.cmdItalic)
        Me.Controls.Add(Me.cmdBolt2)
        Me.Controls.Add(Me.ComboBoxFont)
        Me.Controls.Add(Me.ComboBoxColor)
        Me.Name = "EvrovanRTFToolLeiste"
        Me.Size = New System.Drawing.Size(354, 58)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAusrücken As System.Windows.Forms.Button
    Friend WithEvents cmdEinrücken As System.Windows.Forms.Button
    Friend WithEvents cmdAufzählen As System.Windows.Forms.Button
    Friend WithEvents cmdVor As System.Windows.Forms.Button
    Friend WithEvents cmdZurück As System.Windows.Forms.Button
    Friend WithEvents cmdRechts As System.Windows.Forms.Button
    Friend WithEvents cmdZentriert As System.Windows.Forms.Button
    Friend WithEvents cmdLinks As System.Windows.Forms.Button
    Friend WithEvents ComboBoxSize As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUnderline As System.Windows.Forms.Button
    Friend WithEvents cmdItalic As System.Windows.Forms.Button
    Friend WithEvents cmdBolt2 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxColor As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
