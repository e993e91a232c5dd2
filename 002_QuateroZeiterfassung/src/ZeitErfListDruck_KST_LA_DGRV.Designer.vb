<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfListDruck_KST_LA_DGRV
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.SFH_KST_LA = New Quatero.Controls.SubFormHolder()
        Me.SFH_Mitarbeiter = New Quatero.Controls.SubFormHolder()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SFH_KST_LA
        '
        Me.SFH_KST_LA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SFH_KST_LA.Location = New System.Drawing.Point(3, 3)
        Me.SFH_KST_LA.Name = "SFH_KST_LA"
        Me.SFH_KST_LA.Size = New System.Drawing.Size(388, 440)
        Me.SFH_KST_LA.SubForm = Nothing
        Me.SFH_KST_LA.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFH_KST_LA.SubFormOhneClose = Nothing
        Me.SFH_KST_LA.TabIndex = 0
        '
        'SFH_Mitarbeiter
        '
        Me.SFH_Mitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SFH_Mitarbeiter.Location = New System.Drawing.Point(397, 3)
        Me.SFH_Mitarbeiter.Name = "SFH_Mitarbeiter"
        Me.SFH_Mitarbeiter.Size = New System.Drawing.Size(388, 440)
        Me.SFH_Mitarbeiter.SubForm = Nothing
        Me.SFH_Mitarbeiter.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFH_Mitarbeiter.SubFormOhneClose = Nothing
        Me.SFH_Mitarbeiter.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SFH_Mitarbeiter, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SFH_KST_LA, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(788, 446)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'ZeitErfListDruck_KST_LA_DGRV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(788, 446)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.Name = "ZeitErfListDruck_KST_LA_DGRV"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfListDruck_KST_LA_DGRV"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SFH_KST_LA As Quatero.Controls.SubFormHolder
    Friend WithEvents SFH_Mitarbeiter As Quatero.Controls.SubFormHolder
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
