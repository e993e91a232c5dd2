<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Datanorm_FirmenListe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grdFirmenliste = New Quatero.Artikel.EvrovanDatanormFirmenGridView()
        CType(Me.grdFirmenliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdFirmenliste
        '
        Me.grdFirmenliste.AllowUserToAddRows = False
        Me.grdFirmenliste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFirmenliste.Location = New System.Drawing.Point(3, 1)
        Me.grdFirmenliste.MultiSelect = False
        Me.grdFirmenliste.Name = "grdFirmenliste"
        Me.grdFirmenliste.Size = New System.Drawing.Size(714, 436)
        Me.grdFirmenliste.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFirmenliste.EvrovanDGVEditColumns = Nothing
        Me.grdFirmenliste.EvrovanDGVEnableFilter = True
        Me.grdFirmenliste.EvrovanDGVRegistryKey = ""
        Me.grdFirmenliste.EvrovanDGVSaveOption = CType(4, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdFirmenliste.TabIndex = 0
        '
        'Datanorm_FirmenListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(721, 442)
        Me.Controls.Add(Me.grdFirmenliste)
        Me.Name = "Datanorm_FirmenListe"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        CType(Me.grdFirmenliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdFirmenliste As EvrovanDatanormFirmenGridView
End Class
