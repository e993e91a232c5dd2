<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanOptionenAuswahl
	Inherits System.Windows.Forms.Form

	'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(evrovanOptionenAuswahl))
        Me.LabelAuswahl = New Quatero.Controls.evrovanLabel()
        Me.cmdZurück = New Quatero.Controls.EvrovanButton()
        Me.cmdOK = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'LabelAuswahl
        '
        Me.LabelAuswahl.AutoSize = True
        Me.LabelAuswahl.Location = New System.Drawing.Point(4, 6)
        Me.LabelAuswahl.Name = "LabelAuswahl"
        Me.LabelAuswahl.Size = New System.Drawing.Size(63, 13)
        Me.LabelAuswahl.TabIndex = 0
        Me.LabelAuswahl.Text = "EvrovanLabel1"
        '
        'cmdZurück
        '
        Me.cmdZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZurück.Location = New System.Drawing.Point(173, 87)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(105, 32)
        Me.cmdZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdZurück.EvrovanClickOnEnter = False
        Me.cmdZurück.EvrovanImageKey = ""
        Me.cmdZurück.TabIndex = 2
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(61, 87)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(105, 32)
        Me.cmdOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdOK.EvrovanClickOnEnter = False
        Me.cmdOK.EvrovanImageKey = "OK"
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'evrovanOptionenAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 131)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdZurück)
        Me.Controls.Add(Me.LabelAuswahl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "evrovanOptionenAuswahl"
        Me.Text = "quatero - Optionenauswahl"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAuswahl As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdOK As Quatero.Controls.EvrovanButton
End Class
