<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanDruckengineVorlageAuswahl
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(evrovanDruckengineVorlageAuswahl))
		Me.cmdEdit = New System.Windows.Forms.Button()
		Me.AuswahlVorlage = New Quatero.Controls.evrovanDruckVorlageComboBox(Me.components)
		Me.SuspendLayout()
		'
		'cmdEdit
		'
		Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
		Me.cmdEdit.Location = New System.Drawing.Point(190, -1)
		Me.cmdEdit.Name = "cmdEdit"
		Me.cmdEdit.Size = New System.Drawing.Size(25, 23)
		Me.cmdEdit.TabIndex = 12
		Me.cmdEdit.Text = "..."
		Me.cmdEdit.UseVisualStyleBackColor = True
		'
		'AuswahlVorlage
		'
		Me.AuswahlVorlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AuswahlVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.AuswahlVorlage.FormattingEnabled = True
		Me.AuswahlVorlage.Location = New System.Drawing.Point(0, 0)
		Me.AuswahlVorlage.Name = "AuswahlVorlage"
		Me.AuswahlVorlage.Size = New System.Drawing.Size(190, 21)
		Me.AuswahlVorlage.evrovanDatenpfad = Nothing
		Me.AuswahlVorlage.evrovanFormNummer = 0
		Me.AuswahlVorlage.evrovanLokalerPfad = Nothing
		Me.AuswahlVorlage.evrovanVorlageNr = 1
		Me.AuswahlVorlage.TabIndex = 13
		'
		'evrovanDruckengineVorlageAuswahl
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.BackColor = System.Drawing.Color.Transparent
		Me.Controls.Add(Me.AuswahlVorlage)
		Me.Controls.Add(Me.cmdEdit)
		Me.Name = "evrovanDruckengineVorlageAuswahl"
		Me.Size = New System.Drawing.Size(215, 22)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents AuswahlVorlage As Quatero.Controls.evrovanDruckVorlageComboBox

End Class
