<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfArbeitszeiten
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SubFormHolder = New Quatero.Controls.SubFormHolder()
        Me.SuspendLayout()
        '
        'SubFormHolder
        '
        Me.SubFormHolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder.Location = New System.Drawing.Point(0, 0)
        Me.SubFormHolder.Name = "SubFormHolder"
        Me.SubFormHolder.Size = New System.Drawing.Size(900, 526)
        Me.SubFormHolder.SubForm = Nothing
        Me.SubFormHolder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder.SubFormOhneClose = Nothing
        Me.SubFormHolder.TabIndex = 0
        Me.SubFormHolder.Tag = "ZeitErfKonfArbeitszeiten"
        '
        'ZeitErfKonfArbeitszeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 526)
        Me.Controls.Add(Me.SubFormHolder)
        Me.Name = "ZeitErfKonfArbeitszeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfKonfArbeitszeiten"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SubFormHolder As Quatero.Controls.SubFormHolder
End Class
