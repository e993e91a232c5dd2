<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupportInfoFrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SupportInfoFrage))
        Me.btnJa = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.btnMorgenFragen = New Quatero.Controls.EvrovanButton()
        Me.btnNein = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'btnJa
        '
        Me.btnJa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnJa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJa.Location = New System.Drawing.Point(56, 80)
        Me.btnJa.Name = "btnJa"
        Me.btnJa.Size = New System.Drawing.Size(105, 32)
        Me.btnJa.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnJa.EvrovanClickOnEnter = False
        Me.btnJa.EvrovanImageKey = Nothing
        Me.btnJa.TabIndex = 0
        Me.btnJa.Text = "Ja gerne"
        Me.btnJa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnJa.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(17, 9)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(418, 67)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = resources.GetString("EvrovanLabel1.Text")
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMorgenFragen
        '
        Me.btnMorgenFragen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMorgenFragen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnMorgenFragen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMorgenFragen.Location = New System.Drawing.Point(167, 80)
        Me.btnMorgenFragen.Name = "btnMorgenFragen"
        Me.btnMorgenFragen.Size = New System.Drawing.Size(105, 32)
        Me.btnMorgenFragen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMorgenFragen.EvrovanClickOnEnter = False
        Me.btnMorgenFragen.EvrovanImageKey = Nothing
        Me.btnMorgenFragen.TabIndex = 2
        Me.btnMorgenFragen.Text = "Morgen fragen"
        Me.btnMorgenFragen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMorgenFragen.UseVisualStyleBackColor = True
        '
        'btnNein
        '
        Me.btnNein.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNein.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNein.Location = New System.Drawing.Point(278, 80)
        Me.btnNein.Name = "btnNein"
        Me.btnNein.Size = New System.Drawing.Size(105, 32)
        Me.btnNein.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNein.EvrovanClickOnEnter = False
        Me.btnNein.EvrovanImageKey = Nothing
        Me.btnNein.TabIndex = 3
        Me.btnNein.Text = "Jetzt nicht"
        Me.btnNein.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNein.UseVisualStyleBackColor = True
        '
        'SupportInfoFrage
        '
        Me.AcceptButton = Me.btnJa
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnMorgenFragen
        Me.ClientSize = New System.Drawing.Size(447, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNein)
        Me.Controls.Add(Me.btnMorgenFragen)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.btnJa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SupportInfoFrage"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Bestätigung"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnJa As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnMorgenFragen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNein As Quatero.Controls.EvrovanButton
End Class
