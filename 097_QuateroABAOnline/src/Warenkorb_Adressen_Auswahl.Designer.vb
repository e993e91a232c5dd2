<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Adressen_Auswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_Adressen_Auswahl))
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnÜbernehmen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormHolderEingrenzung.BackColor = System.Drawing.Color.Transparent
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(2, 3)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(646, 430)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 72
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(543, 439)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        Me.btnAbbrechen.TabIndex = 73
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnÜbernehmen.Location = New System.Drawing.Point(432, 439)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(105, 32)
        Me.btnÜbernehmen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnÜbernehmen.EvrovanClickOnEnter = False
        Me.btnÜbernehmen.EvrovanImageKey = "OK"
        Me.btnÜbernehmen.TabIndex = 74
        Me.btnÜbernehmen.Text = "Übernehmen"
        Me.btnÜbernehmen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnÜbernehmen.UseVisualStyleBackColor = True
        '
        'Warenkorb_Adressen_Auswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 474)
        Me.Controls.Add(Me.btnÜbernehmen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.FormHolderEingrenzung)
        Me.Name = "Warenkorb_Adressen_Auswahl"
        Me.Text = "Warenkorb_Adressen_Auswahl"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnÜbernehmen As Quatero.Controls.EvrovanButton
End Class
