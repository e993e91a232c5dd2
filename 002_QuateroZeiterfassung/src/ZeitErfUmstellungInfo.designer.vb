<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfUmstellungInfo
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
    'Das Bearbeiten ist mit dem Code-Editor nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfUmstellungInfo))
        Me.lblBackground = New System.Windows.Forms.Label
        Me.grbMeldung = New System.Windows.Forms.GroupBox
        Me.llblPDF = New System.Windows.Forms.LinkLabel
        Me.lblTexte = New System.Windows.Forms.Label
        Me.lblÜberschrift = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdBuchen = New Quatero.Controls.EvrovanButton
        Me.btnModulUmstellung = New Quatero.Controls.EvrovanButton
        Me.grbMeldung.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBackground
        '
        Me.lblBackground.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBackground.BackColor = System.Drawing.Color.White
        Me.lblBackground.Location = New System.Drawing.Point(6, 16)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(528, 480)
        Me.lblBackground.TabIndex = 1
        '
        'grbMeldung
        '
        Me.grbMeldung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbMeldung.Controls.Add(Me.llblPDF)
        Me.grbMeldung.Controls.Add(Me.lblTexte)
        Me.grbMeldung.Controls.Add(Me.lblÜberschrift)
        Me.grbMeldung.Controls.Add(Me.PictureBox1)
        Me.grbMeldung.Controls.Add(Me.lblBackground)
        Me.grbMeldung.Location = New System.Drawing.Point(12, 12)
        Me.grbMeldung.Name = "grbMeldung"
        Me.grbMeldung.Size = New System.Drawing.Size(540, 499)
        Me.grbMeldung.TabIndex = 2
        Me.grbMeldung.TabStop = False
        Me.grbMeldung.Text = "Meldung"
        '
        'llblPDF
        '
        Me.llblPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llblPDF.AutoSize = True
        Me.llblPDF.BackColor = System.Drawing.Color.White
        Me.llblPDF.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblPDF.Location = New System.Drawing.Point(14, 458)
        Me.llblPDF.Name = "llblPDF"
        Me.llblPDF.Size = New System.Drawing.Size(259, 26)
        Me.llblPDF.TabIndex = 3
        Me.llblPDF.TabStop = True
        Me.llblPDF.Text = "Anleitung: Modulumstellung"
        '
        'lblTexte
        '
        Me.lblTexte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTexte.BackColor = System.Drawing.Color.White
        Me.lblTexte.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexte.Location = New System.Drawing.Point(15, 185)
        Me.lblTexte.Name = "lblTexte"
        Me.lblTexte.Size = New System.Drawing.Size(519, 273)
        Me.lblTexte.TabIndex = 3
        Me.lblTexte.Text = resources.GetString("lblTexte.Text")
        '
        'lblÜberschrift
        '
        Me.lblÜberschrift.AutoSize = True
        Me.lblÜberschrift.BackColor = System.Drawing.Color.White
        Me.lblÜberschrift.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblÜberschrift.Location = New System.Drawing.Point(14, 144)
        Me.lblÜberschrift.Name = "lblÜberschrift"
        Me.lblÜberschrift.Size = New System.Drawing.Size(331, 29)
        Me.lblÜberschrift.TabIndex = 2
        Me.lblÜberschrift.Text = "Modulumstellung Zeiterfassung"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.ErrorImage = My.Resources.Resources.quatero_infodienst
        Me.PictureBox1.Image = My.Resources.Resources.quatero_infodienst
        Me.PictureBox1.InitialImage = My.Resources.Resources.quatero_infodienst
        Me.PictureBox1.Location = New System.Drawing.Point(19, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(303, 110)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmdBuchen
        '
        Me.cmdBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuchen.Location = New System.Drawing.Point(447, 517)
        Me.cmdBuchen.Name = "cmdBuchen"
        Me.cmdBuchen.Size = New System.Drawing.Size(105, 32)
        Me.cmdBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdBuchen.EvrovanClickOnEnter = False
        Me.cmdBuchen.EvrovanImageKey = Nothing
        Me.cmdBuchen.TabIndex = 1
        Me.cmdBuchen.Text = "&OK"
        Me.cmdBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBuchen.UseVisualStyleBackColor = True
        '
        'btnModulUmstellung
        '
        Me.btnModulUmstellung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModulUmstellung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModulUmstellung.Location = New System.Drawing.Point(336, 517)
        Me.btnModulUmstellung.Name = "btnModulUmstellung"
        Me.btnModulUmstellung.Size = New System.Drawing.Size(105, 32)
        Me.btnModulUmstellung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnModulUmstellung.EvrovanClickOnEnter = False
        Me.btnModulUmstellung.EvrovanImageKey = Nothing
        Me.btnModulUmstellung.TabIndex = 0
        Me.btnModulUmstellung.Text = "&Umstellung"
        Me.btnModulUmstellung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnModulUmstellung.UseVisualStyleBackColor = True
        '
        'ZeitErfUmstellungInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 561)
        Me.Controls.Add(Me.btnModulUmstellung)
        Me.Controls.Add(Me.cmdBuchen)
        Me.Controls.Add(Me.grbMeldung)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 600)
        Me.Name = "ZeitErfUmstellungInfo"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -145
        Me.Text = "Information zur Zeiterfassung"
        Me.grbMeldung.ResumeLayout(False)
        Me.grbMeldung.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBackground As System.Windows.Forms.Label
    Friend WithEvents grbMeldung As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnModulUmstellung As Quatero.Controls.EvrovanButton
    Friend WithEvents lblTexte As System.Windows.Forms.Label
    Friend WithEvents lblÜberschrift As System.Windows.Forms.Label
    Friend WithEvents llblPDF As System.Windows.Forms.LinkLabel
End Class
