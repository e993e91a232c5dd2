<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanPositionVearbeitungAuswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EvrovanPositionVearbeitungAuswahl))
        Me.OK = New Quatero.Controls.EvrovanButton()
        Me.Zurück = New Quatero.Controls.EvrovanButton()
        Me.UFrmKennung = New Quatero.Controls.EvrovanPositionVerarbeitungKennungEingabe()
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(43, 317)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(118, 36)
        Me.OK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.OK.EvrovanClickOnEnter = False
        Me.OK.EvrovanImageKey = Nothing
        Me.OK.TabIndex = 7
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Zurück
        '
        Me.Zurück.Location = New System.Drawing.Point(167, 317)
        Me.Zurück.Name = "Zurück"
        Me.Zurück.Size = New System.Drawing.Size(118, 36)
        Me.Zurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Zurück.EvrovanClickOnEnter = False
        Me.Zurück.EvrovanImageKey = Nothing
        Me.Zurück.TabIndex = 6
        Me.Zurück.Text = "Zurück"
        Me.Zurück.UseVisualStyleBackColor = True
        '
        'UFrmKennung
        '
        Me.UFrmKennung.Kennung = 0
        Me.UFrmKennung.Location = New System.Drawing.Point(8, 11)
        Me.UFrmKennung.Name = "UFrmKennung"
        Me.UFrmKennung.Size = New System.Drawing.Size(300, 300)
        Me.UFrmKennung.TabIndex = 8
        Me.UFrmKennung.Zeilentyp = 0
        '
        'EvrovanPositionVearbeitungAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 365)
        Me.Controls.Add(Me.UFrmKennung)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Zurück)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EvrovanPositionVearbeitungAuswahl"
        Me.Text = "Verarbeitungsmerkmale festlegen"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Zurück As Quatero.Controls.EvrovanButton
    Friend WithEvents OK As Quatero.Controls.EvrovanButton
    Friend WithEvents UFrmKennung As Quatero.Controls.EvrovanPositionVerarbeitungKennungEingabe
End Class
