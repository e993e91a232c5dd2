<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfSollIstMain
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
        Me.SFHAuswahl = New Quatero.Controls.SubFormHolder()
        Me.SFHgebZeiten = New Quatero.Controls.SubFormHolder()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SFHSollIst = New Quatero.Controls.SubFormHolder()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'SFHAuswahl
        '
        Me.SFHAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.SFHAuswahl.Dock = System.Windows.Forms.DockStyle.Top
        Me.SFHAuswahl.Location = New System.Drawing.Point(0, 0)
        Me.SFHAuswahl.Name = "SFHAuswahl"
        Me.SFHAuswahl.Size = New System.Drawing.Size(1014, 100)
        Me.SFHAuswahl.SubForm = Nothing
        Me.SFHAuswahl.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHAuswahl.SubFormOhneClose = Nothing
        Me.SFHAuswahl.TabIndex = 0
        '
        'SFHgebZeiten
        '
        Me.SFHgebZeiten.BackColor = System.Drawing.Color.Transparent
        Me.SFHgebZeiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SFHgebZeiten.Location = New System.Drawing.Point(0, 0)
        Me.SFHgebZeiten.Name = "SFHgebZeiten"
        Me.SFHgebZeiten.Size = New System.Drawing.Size(760, 431)
        Me.SFHgebZeiten.SubForm = Nothing
        Me.SFHgebZeiten.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHgebZeiten.SubFormOhneClose = Nothing
        Me.SFHgebZeiten.TabIndex = 0
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Location = New System.Drawing.Point(0, 100)
        Me.SplitContainer.Name = "SplitContainer"
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.SFHSollIst)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SFHgebZeiten)
        Me.SplitContainer.Size = New System.Drawing.Size(1014, 431)
        Me.SplitContainer.SplitterDistance = 250
        Me.SplitContainer.TabIndex = 1
        '
        'SFHSollIst
        '
        Me.SFHSollIst.BackColor = System.Drawing.Color.Transparent
        Me.SFHSollIst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SFHSollIst.Location = New System.Drawing.Point(0, 0)
        Me.SFHSollIst.Name = "SFHSollIst"
        Me.SFHSollIst.Size = New System.Drawing.Size(250, 431)
        Me.SFHSollIst.SubForm = Nothing
        Me.SFHSollIst.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHSollIst.SubFormOhneClose = Nothing
        Me.SFHSollIst.TabIndex = 1
        '
        'ZeitErfSollIstMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1014, 531)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.SFHAuswahl)
        Me.Name = "ZeitErfSollIstMain"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfSollIst
        Me.Text = "ZeitErfSollIstMain"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SFHAuswahl As Quatero.Controls.SubFormHolder
    Friend WithEvents SFHgebZeiten As Quatero.Controls.SubFormHolder
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SFHSollIst As Quatero.Controls.SubFormHolder
End Class
