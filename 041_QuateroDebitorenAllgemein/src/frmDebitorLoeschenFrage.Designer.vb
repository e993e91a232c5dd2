<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitorLoeschenFrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebitorLoeschenFrage))
        Me.cmdLöschen = New Quatero.Controls.EvrovanButton()
        Me.cmdAbbruch = New Quatero.Controls.EvrovanButton()
        Me.InfoText = New System.Windows.Forms.Label()
        Me.InKostenueberwachungLoeschen = New System.Windows.Forms.CheckBox()
        Me.InKundenstatistikLoeschen = New System.Windows.Forms.CheckBox()
        Me.InDebiLoeschen = New System.Windows.Forms.CheckBox()
        Me.FibuGebuchtLabel = New Quatero.Controls.evrovanLabel()
        Me.cmdCancel = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'cmdLöschen
        '
        Me.cmdLöschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLöschen.Location = New System.Drawing.Point(57, 191)
        Me.cmdLöschen.Name = "cmdLöschen"
        Me.cmdLöschen.Size = New System.Drawing.Size(105, 32)
        Me.cmdLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdLöschen.EvrovanClickOnEnter = False
        Me.cmdLöschen.EvrovanImageKey = ""
        Me.cmdLöschen.TabIndex = 11
        Me.cmdLöschen.Text = "Daten Löschen"
        Me.cmdLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLöschen.UseVisualStyleBackColor = True
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAbbruch.Location = New System.Drawing.Point(168, 191)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(105, 32)
        Me.cmdAbbruch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdAbbruch.EvrovanClickOnEnter = False
        Me.cmdAbbruch.EvrovanImageKey = Nothing
        Me.cmdAbbruch.TabIndex = 10
        Me.cmdAbbruch.Text = "Nicht löschen"
        Me.cmdAbbruch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAbbruch.UseVisualStyleBackColor = True
        '
        'InfoText
        '
        Me.InfoText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoText.Location = New System.Drawing.Point(12, 19)
        Me.InfoText.Name = "InfoText"
        Me.InfoText.Size = New System.Drawing.Size(365, 55)
        Me.InfoText.TabIndex = 9
        Me.InfoText.Text = "Die Gutschrift 'ABCD'..."
        '
        'InKostenueberwachungLoeschen
        '
        Me.InKostenueberwachungLoeschen.AutoSize = True
        Me.InKostenueberwachungLoeschen.Enabled = False
        Me.InKostenueberwachungLoeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InKostenueberwachungLoeschen.Location = New System.Drawing.Point(37, 150)
        Me.InKostenueberwachungLoeschen.Name = "InKostenueberwachungLoeschen"
        Me.InKostenueberwachungLoeschen.Size = New System.Drawing.Size(219, 20)
        Me.InKostenueberwachungLoeschen.TabIndex = 8
        Me.InKostenueberwachungLoeschen.Text = "...in Kostenüberwachung löschen"
        Me.InKostenueberwachungLoeschen.UseVisualStyleBackColor = True
        '
        'InKundenstatistikLoeschen
        '
        Me.InKundenstatistikLoeschen.AutoSize = True
        Me.InKundenstatistikLoeschen.Enabled = False
        Me.InKundenstatistikLoeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InKundenstatistikLoeschen.Location = New System.Drawing.Point(37, 115)
        Me.InKundenstatistikLoeschen.Name = "InKundenstatistikLoeschen"
        Me.InKundenstatistikLoeschen.Size = New System.Drawing.Size(192, 20)
        Me.InKundenstatistikLoeschen.TabIndex = 7
        Me.InKundenstatistikLoeschen.Text = "...in Kundenstatistik löschen"
        Me.InKundenstatistikLoeschen.UseVisualStyleBackColor = True
        '
        'InDebiLoeschen
        '
        Me.InDebiLoeschen.AutoSize = True
        Me.InDebiLoeschen.Enabled = False
        Me.InDebiLoeschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InDebiLoeschen.Location = New System.Drawing.Point(37, 77)
        Me.InDebiLoeschen.Name = "InDebiLoeschen"
        Me.InDebiLoeschen.Size = New System.Drawing.Size(157, 20)
        Me.InDebiLoeschen.TabIndex = 6
        Me.InDebiLoeschen.Text = "...in Debitoren löschen"
        Me.InDebiLoeschen.UseVisualStyleBackColor = True
        '
        'FibuGebuchtLabel
        '
        Me.FibuGebuchtLabel.AutoSize = True
        Me.FibuGebuchtLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FibuGebuchtLabel.ForeColor = System.Drawing.Color.Red
        Me.FibuGebuchtLabel.Location = New System.Drawing.Point(64, 97)
        Me.FibuGebuchtLabel.Name = "FibuGebuchtLabel"
        Me.FibuGebuchtLabel.Size = New System.Drawing.Size(369, 15)
        Me.FibuGebuchtLabel.EvrovanWährungAnzeigen = False
        Me.FibuGebuchtLabel.TabIndex = 12
        Me.FibuGebuchtLabel.Text = "Achtung: Vorgang bereits in Fibu übertragen, Zahlungen gebucht"
        Me.FibuGebuchtLabel.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(279, 191)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(105, 32)
        Me.cmdCancel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdCancel.EvrovanClickOnEnter = False
        Me.cmdCancel.EvrovanImageKey = Nothing
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmDebitorLoeschenFrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 239)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.FibuGebuchtLabel)
        Me.Controls.Add(Me.cmdLöschen)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.Controls.Add(Me.InfoText)
        Me.Controls.Add(Me.InKostenueberwachungLoeschen)
        Me.Controls.Add(Me.InKundenstatistikLoeschen)
        Me.Controls.Add(Me.InDebiLoeschen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDebitorLoeschenFrage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vorgang Löschen"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdAbbruch As Quatero.Controls.EvrovanButton
    Friend WithEvents InfoText As System.Windows.Forms.Label
    Friend WithEvents InKostenueberwachungLoeschen As System.Windows.Forms.CheckBox
    Friend WithEvents InKundenstatistikLoeschen As System.Windows.Forms.CheckBox
    Friend WithEvents InDebiLoeschen As System.Windows.Forms.CheckBox
    Friend WithEvents FibuGebuchtLabel As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdCancel As Quatero.Controls.EvrovanButton
End Class
