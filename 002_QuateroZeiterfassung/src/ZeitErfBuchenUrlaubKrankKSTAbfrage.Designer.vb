<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBuchenUrlaubKrankKSTAbfrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBuchenUrlaubKrankKSTAbfrage))
        Me.gbAuswahl = New Quatero.Controls.EvrovanGroupBox()
        Me.rbStunden = New Quatero.Controls.EvrovanRadioButton()
        Me.rbhalbNachm = New Quatero.Controls.EvrovanRadioButton()
        Me.rbHalbVorm = New Quatero.Controls.EvrovanRadioButton()
        Me.rbGanzTag = New Quatero.Controls.EvrovanRadioButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.gbAuswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbAuswahl
        '
        Me.gbAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbAuswahl.Controls.Add(Me.rbStunden)
        Me.gbAuswahl.Controls.Add(Me.rbhalbNachm)
        Me.gbAuswahl.Controls.Add(Me.rbHalbVorm)
        Me.gbAuswahl.Controls.Add(Me.rbGanzTag)
        Me.gbAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAuswahl.Location = New System.Drawing.Point(12, 12)
        Me.gbAuswahl.Name = "gbAuswahl"
        Me.gbAuswahl.Size = New System.Drawing.Size(256, 122)
        Me.gbAuswahl.EvrovanScalingEnabled = True
        Me.gbAuswahl.TabIndex = 1
        Me.gbAuswahl.TabStop = False
        '
        'rbStunden
        '
        Me.rbStunden.AutoSize = True
        Me.rbStunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbStunden.Location = New System.Drawing.Point(15, 88)
        Me.rbStunden.Name = "rbStunden"
        Me.rbStunden.Size = New System.Drawing.Size(93, 17)
        Me.rbStunden.EvrovanRadionButtonValue = 0
        Me.rbStunden.TabIndex = 3
        Me.rbStunden.Tag = "3"
        Me.rbStunden.Text = "... als Stunden"
        Me.rbStunden.UseVisualStyleBackColor = True
        '
        'rbhalbNachm
        '
        Me.rbhalbNachm.AutoSize = True
        Me.rbhalbNachm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbhalbNachm.Location = New System.Drawing.Point(15, 65)
        Me.rbhalbNachm.Name = "rbhalbNachm"
        Me.rbhalbNachm.Size = New System.Drawing.Size(172, 17)
        Me.rbhalbNachm.EvrovanRadionButtonValue = 0
        Me.rbhalbNachm.TabIndex = 2
        Me.rbhalbNachm.Tag = "2"
        Me.rbhalbNachm.Text = "... als halber Tag (Nachmittags)"
        Me.rbhalbNachm.UseVisualStyleBackColor = True
        '
        'rbHalbVorm
        '
        Me.rbHalbVorm.AutoSize = True
        Me.rbHalbVorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbHalbVorm.Location = New System.Drawing.Point(15, 42)
        Me.rbHalbVorm.Name = "rbHalbVorm"
        Me.rbHalbVorm.Size = New System.Drawing.Size(162, 17)
        Me.rbHalbVorm.EvrovanRadionButtonValue = 0
        Me.rbHalbVorm.TabIndex = 1
        Me.rbHalbVorm.Tag = "1"
        Me.rbHalbVorm.Text = "... als halber Tag (Vormittags)"
        Me.rbHalbVorm.UseVisualStyleBackColor = True
        '
        'rbGanzTag
        '
        Me.rbGanzTag.AutoSize = True
        Me.rbGanzTag.Checked = True
        Me.rbGanzTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGanzTag.Location = New System.Drawing.Point(15, 19)
        Me.rbGanzTag.Name = "rbGanzTag"
        Me.rbGanzTag.Size = New System.Drawing.Size(107, 17)
        Me.rbGanzTag.EvrovanRadionButtonValue = 0
        Me.rbGanzTag.TabIndex = 0
        Me.rbGanzTag.TabStop = True
        Me.rbGanzTag.Tag = "0"
        Me.rbGanzTag.Text = "... als ganzer Tag"
        Me.rbGanzTag.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ZeitErfBuchenUrlaubKrankKSTAbfrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 184)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbAuswahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZeitErfBuchenUrlaubKrankKSTAbfrage"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Kostenstelle"
        Me.gbAuswahl.ResumeLayout(False)
        Me.gbAuswahl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbAuswahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents rbStunden As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbhalbNachm As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbHalbVorm As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbGanzTag As Quatero.Controls.EvrovanRadioButton
End Class
