<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBuchungenFilterVonBis
    Inherits Basis.Forms.EvrovanForm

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
        Me.lblVon = New Quatero.Controls.evrovanLabel()
        Me.cdeVon = New Quatero.Controls.ctlDatumEingabe()
        Me.cdeBis = New Quatero.Controls.ctlDatumEingabe()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.btnOk = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'lblVon
        '
        Me.lblVon.Location = New System.Drawing.Point(12, 34)
        Me.lblVon.Name = "lblVon"
        Me.lblVon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVon.Size = New System.Drawing.Size(47, 16)
        Me.lblVon.EvrovanWährungAnzeigen = False
        Me.lblVon.TabIndex = 0
        Me.lblVon.Text = "Von"
        '
        'cdeVon
        '
        Me.cdeVon.Location = New System.Drawing.Point(65, 31)
        Me.cdeVon.Name = "cdeVon"
        Me.cdeVon.Size = New System.Drawing.Size(79, 20)
        Me.cdeVon.EvrovanDatumEingabe = True
        Me.cdeVon.EvrovanUhrzeitEingabe = False
        Me.cdeVon.TabIndex = 4
        '
        'cdeBis
        '
        Me.cdeBis.Location = New System.Drawing.Point(203, 31)
        Me.cdeBis.Name = "cdeBis"
        Me.cdeBis.Size = New System.Drawing.Size(79, 20)
        Me.cdeBis.EvrovanDatumEingabe = True
        Me.cdeBis.EvrovanUhrzeitEingabe = False
        Me.cdeBis.TabIndex = 6
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(150, 34)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel1.Size = New System.Drawing.Size(47, 16)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 5
        Me.EvrovanLabel1.Text = "Bis"
        '
        'btnOk
        '
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(39, 66)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(105, 32)
        Me.btnOk.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOk.EvrovanClickOnEnter = False
        Me.btnOk.EvrovanImageKey = Nothing
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(177, 66)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 8
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'ZeitErfBuchungenFilterVonBis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(324, 123)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cdeBis)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.cdeVon)
        Me.Controls.Add(Me.lblVon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZeitErfBuchungenFilterVonBis"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Von - Bis Filter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVon As Controls.evrovanLabel
    Friend WithEvents cdeVon As Controls.ctlDatumEingabe
    Friend WithEvents cdeBis As Controls.ctlDatumEingabe
    Friend WithEvents EvrovanLabel1 As Controls.evrovanLabel
    Friend WithEvents btnOk As Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Controls.EvrovanButton
End Class
