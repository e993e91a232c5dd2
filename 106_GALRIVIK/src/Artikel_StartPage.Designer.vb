<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_StartPage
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
        Me.subform_InfoPage = New Quatero.Controls.SubFormHolder
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.subform_Artikel = New Quatero.Controls.SubFormHolder
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'subform_InfoPage
        '
        Me.subform_InfoPage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.subform_InfoPage.Location = New System.Drawing.Point(0, 0)
        Me.subform_InfoPage.Name = "subform_InfoPage"
        Me.subform_InfoPage.Size = New System.Drawing.Size(740, 272)
        Me.subform_InfoPage.SubForm = Nothing
        Me.subform_InfoPage.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.subform_InfoPage.SubFormOhneClose = Nothing
        Me.subform_InfoPage.TabIndex = 0
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.BackColor = System.Drawing.Color.White
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.subform_InfoPage)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.subform_Artikel)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(742, 490)
        Me.EvrovanSplitContainer1.SplitterDistance = 274
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 1
        '
        'subform_Artikel
        '
        Me.subform_Artikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.subform_Artikel.Location = New System.Drawing.Point(0, 0)
        Me.subform_Artikel.Name = "subform_Artikel"
        Me.subform_Artikel.Size = New System.Drawing.Size(740, 213)
        Me.subform_Artikel.SubForm = Nothing
        Me.subform_Artikel.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.subform_Artikel.SubFormOhneClose = Nothing
        Me.subform_Artikel.TabIndex = 1
        '
        'Artikel_StartPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 482)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "Artikel_StartPage"
        Me.Text = "Artikel_StartPage"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents subform_InfoPage As Quatero.Controls.SubFormHolder
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents subform_Artikel As Quatero.Controls.SubFormHolder
End Class
