<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfWochenModellFormUEKatAuswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfWochenModellFormUEKatAuswahl))
        Me.gbAuswahl = New Quatero.Controls.EvrovanGroupBox()
        Me.rbÜ6 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbÜ5 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbÜ4 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbÜ3 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbÜ2 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbÜ1 = New Quatero.Controls.EvrovanRadioButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.gbAuswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbAuswahl
        '
        Me.gbAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAuswahl.Controls.Add(Me.rbÜ6)
        Me.gbAuswahl.Controls.Add(Me.rbÜ5)
        Me.gbAuswahl.Controls.Add(Me.rbÜ4)
        Me.gbAuswahl.Controls.Add(Me.rbÜ3)
        Me.gbAuswahl.Controls.Add(Me.rbÜ2)
        Me.gbAuswahl.Controls.Add(Me.rbÜ1)
        Me.gbAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAuswahl.Location = New System.Drawing.Point(12, 12)
        Me.gbAuswahl.Name = "gbAuswahl"
        Me.gbAuswahl.Size = New System.Drawing.Size(322, 162)
        Me.gbAuswahl.EvrovanScalingEnabled = True
        Me.gbAuswahl.TabIndex = 2
        Me.gbAuswahl.TabStop = False
        Me.gbAuswahl.Text = "Überstundenkategorie"
        '
        'rbÜ6
        '
        Me.rbÜ6.AutoSize = True
        Me.rbÜ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ6.Location = New System.Drawing.Point(15, 134)
        Me.rbÜ6.Name = "rbÜ6"
        Me.rbÜ6.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ6.EvrovanRadionButtonValue = 0
        Me.rbÜ6.TabIndex = 5
        Me.rbÜ6.Tag = "5"
        Me.rbÜ6.Text = "Überstundenkategorie 6"
        Me.rbÜ6.UseVisualStyleBackColor = True
        '
        'rbÜ5
        '
        Me.rbÜ5.AutoSize = True
        Me.rbÜ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ5.Location = New System.Drawing.Point(15, 111)
        Me.rbÜ5.Name = "rbÜ5"
        Me.rbÜ5.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ5.EvrovanRadionButtonValue = 0
        Me.rbÜ5.TabIndex = 4
        Me.rbÜ5.Tag = "4"
        Me.rbÜ5.Text = "Überstundenkategorie 5"
        Me.rbÜ5.UseVisualStyleBackColor = True
        '
        'rbÜ4
        '
        Me.rbÜ4.AutoSize = True
        Me.rbÜ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ4.Location = New System.Drawing.Point(15, 88)
        Me.rbÜ4.Name = "rbÜ4"
        Me.rbÜ4.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ4.EvrovanRadionButtonValue = 0
        Me.rbÜ4.TabIndex = 3
        Me.rbÜ4.Tag = "3"
        Me.rbÜ4.Text = "Überstundenkategorie 4"
        Me.rbÜ4.UseVisualStyleBackColor = True
        '
        'rbÜ3
        '
        Me.rbÜ3.AutoSize = True
        Me.rbÜ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ3.Location = New System.Drawing.Point(15, 65)
        Me.rbÜ3.Name = "rbÜ3"
        Me.rbÜ3.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ3.EvrovanRadionButtonValue = 0
        Me.rbÜ3.TabIndex = 2
        Me.rbÜ3.Tag = "2"
        Me.rbÜ3.Text = "Überstundenkategorie 3"
        Me.rbÜ3.UseVisualStyleBackColor = True
        '
        'rbÜ2
        '
        Me.rbÜ2.AutoSize = True
        Me.rbÜ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ2.Location = New System.Drawing.Point(15, 42)
        Me.rbÜ2.Name = "rbÜ2"
        Me.rbÜ2.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ2.EvrovanRadionButtonValue = 0
        Me.rbÜ2.TabIndex = 1
        Me.rbÜ2.Tag = "1"
        Me.rbÜ2.Text = "Überstundenkategorie 2"
        Me.rbÜ2.UseVisualStyleBackColor = True
        '
        'rbÜ1
        '
        Me.rbÜ1.AutoSize = True
        Me.rbÜ1.Checked = True
        Me.rbÜ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbÜ1.Location = New System.Drawing.Point(15, 19)
        Me.rbÜ1.Name = "rbÜ1"
        Me.rbÜ1.Size = New System.Drawing.Size(139, 17)
        Me.rbÜ1.EvrovanRadionButtonValue = 0
        Me.rbÜ1.TabIndex = 0
        Me.rbÜ1.TabStop = True
        Me.rbÜ1.Tag = "0"
        Me.rbÜ1.Text = "Überstundenkategorie 1"
        Me.rbÜ1.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 182)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ZeitErfWochenModellFormUEKatAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(346, 226)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbAuswahl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZeitErfWochenModellFormUEKatAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfWochenModellFormUEKatAuswahl"
        Me.gbAuswahl.ResumeLayout(False)
        Me.gbAuswahl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbAuswahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents rbÜ4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbÜ3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbÜ2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbÜ1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents rbÜ6 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbÜ5 As Quatero.Controls.EvrovanRadioButton
End Class
