<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmFormSchachteinstellungen
    Inherits System.Windows.Forms.Form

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
        Me.SchachteinstellungTableLayoutPanel1 = New SchachteinstellungTableLayoutPanel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LabelFolgeseiten = New Quatero.Controls.evrovanLabel()
        Me.LabelErsteSeite = New Quatero.Controls.evrovanLabel()
        Me.LabelExemplar = New Quatero.Controls.evrovanLabel()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SchachteinstellungTableLayoutPanel1
        '
        Me.SchachteinstellungTableLayoutPanel1.ColumnCount = 1
        Me.SchachteinstellungTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SchachteinstellungTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchachteinstellungTableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SchachteinstellungTableLayoutPanel1.Name = "SchachteinstellungTableLayoutPanel1"
        Me.SchachteinstellungTableLayoutPanel1.RowCount = 1
        Me.SchachteinstellungTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 227.0!))
        Me.SchachteinstellungTableLayoutPanel1.Size = New System.Drawing.Size(652, 198)
        Me.SchachteinstellungTableLayoutPanel1.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelFolgeseiten)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelErsteSeite)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelExemplar)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SchachteinstellungTableLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(652, 227)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 1
        '
        'LabelFolgeseiten
        '
        Me.LabelFolgeseiten.AutoSize = True
        Me.LabelFolgeseiten.Location = New System.Drawing.Point(389, 7)
        Me.LabelFolgeseiten.Name = "LabelFolgeseiten"
        Me.LabelFolgeseiten.Size = New System.Drawing.Size(172, 13)
        Me.LabelFolgeseiten.TabIndex = 16
        Me.LabelFolgeseiten.Text = "Drucker / Schacht (weitere Seiten)"
        '
        'LabelErsteSeite
        '
        Me.LabelErsteSeite.AutoSize = True
        Me.LabelErsteSeite.Location = New System.Drawing.Point(154, 7)
        Me.LabelErsteSeite.Name = "LabelErsteSeite"
        Me.LabelErsteSeite.Size = New System.Drawing.Size(141, 13)
        Me.LabelErsteSeite.TabIndex = 15
        Me.LabelErsteSeite.Text = "Drucker / Schacht (1. Seite)"
        '
        'LabelExemplar
        '
        Me.LabelExemplar.AutoSize = True
        Me.LabelExemplar.Location = New System.Drawing.Point(92, 7)
        Me.LabelExemplar.Name = "LabelExemplar"
        Me.LabelExemplar.Size = New System.Drawing.Size(50, 13)
        Me.LabelExemplar.TabIndex = 14
        Me.LabelExemplar.Text = "Exemplar"
        '
        'ufrmFormSchachteinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 227)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ufrmFormSchachteinstellungen"
        Me.Text = "ufrmFormSchachteinstellungen"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SchachteinstellungTableLayoutPanel1 As SchachteinstellungTableLayoutPanel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelFolgeseiten As Quatero.Controls.evrovanLabel
    Friend WithEvents LabelErsteSeite As Quatero.Controls.evrovanLabel
    Friend WithEvents LabelExemplar As Quatero.Controls.evrovanLabel
End Class
