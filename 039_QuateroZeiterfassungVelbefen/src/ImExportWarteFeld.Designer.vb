<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImExportWarteFeld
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
		Me.lblmsg = New System.Windows.Forms.Label()
		Me.pbPictureBox = New System.Windows.Forms.PictureBox()
		CType(Me.pbPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblmsg
		'
		Me.lblmsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblmsg.BackColor = System.Drawing.Color.Transparent
		Me.lblmsg.Location = New System.Drawing.Point(12, 55)
		Me.lblmsg.Name = "lblmsg"
		Me.lblmsg.Size = New System.Drawing.Size(427, 146)
		Me.lblmsg.TabIndex = 1
		Me.lblmsg.Text = "Bitte warten ..."
		Me.lblmsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pbPictureBox
		'
		Me.pbPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbPictureBox.BackColor = System.Drawing.Color.Transparent
		Me.pbPictureBox.Image = My.Resources.Resources.Evrovan_Load
		Me.pbPictureBox.Location = New System.Drawing.Point(182, 204)
		Me.pbPictureBox.Name = "pbPictureBox"
		Me.pbPictureBox.Size = New System.Drawing.Size(266, 69)
		Me.pbPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.pbPictureBox.TabIndex = 0
		Me.pbPictureBox.TabStop = False
		'
		'ImExportWarteFeld
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Transparent
		Me.BackgroundImage = My.Resources.Resources.EvrovanStartScreenMLogoOben
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(451, 275)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblmsg)
		Me.Controls.Add(Me.pbPictureBox)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ImExportWarteFeld"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.EvrovanFormAutoBackColorEnabled = False
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 15
		Me.Text = ""
		CType(Me.pbPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pbPictureBox As PictureBox
	Friend WithEvents lblmsg As Label
End Class
