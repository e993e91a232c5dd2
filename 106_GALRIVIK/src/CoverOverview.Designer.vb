<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoverOverview
    Inherits LightForm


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
        Me.flow_Overview = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_Ueberschrift = New System.Windows.Forms.Label()
        Me.pic_Detail = New System.Windows.Forms.PictureBox()
        Me.cmd_forward = New System.Windows.Forms.Button()
        Me.cmd_back = New System.Windows.Forms.Button()
        Me.pic_slide = New System.Windows.Forms.PictureBox()
        CType(Me.pic_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_slide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flow_Overview
        '
        Me.flow_Overview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flow_Overview.AutoScroll = True
        Me.flow_Overview.Location = New System.Drawing.Point(25, 425)
        Me.flow_Overview.Name = "flow_Overview"
        Me.flow_Overview.Size = New System.Drawing.Size(748, 172)
        Me.flow_Overview.TabIndex = 3
        Me.flow_Overview.WrapContents = False
        '
        'lbl_Ueberschrift
        '
        Me.lbl_Ueberschrift.AutoSize = True
        Me.lbl_Ueberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ueberschrift.Location = New System.Drawing.Point(3, 6)
        Me.lbl_Ueberschrift.Name = "lbl_Ueberschrift"
        Me.lbl_Ueberschrift.Size = New System.Drawing.Size(100, 20)
        Me.lbl_Ueberschrift.TabIndex = 4
        Me.lbl_Ueberschrift.Text = "Bildübersicht"
        '
        'pic_Detail
        '
        Me.pic_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Detail.Location = New System.Drawing.Point(1, 26)
        Me.pic_Detail.Name = "pic_Detail"
        Me.pic_Detail.Size = New System.Drawing.Size(798, 397)
        Me.pic_Detail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Detail.TabIndex = 5
        Me.pic_Detail.TabStop = False
        '
        'cmd_forward
        '
        Me.cmd_forward.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_forward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_forward.ForeColor = System.Drawing.Color.Black
        Me.cmd_forward.Image = Global.GALRIVIK.My.Resources.Resources.ausblenden
        Me.cmd_forward.Location = New System.Drawing.Point(772, 425)
        Me.cmd_forward.Name = "cmd_forward"
        Me.cmd_forward.Size = New System.Drawing.Size(24, 172)
        Me.cmd_forward.TabIndex = 0
        Me.cmd_forward.UseVisualStyleBackColor = True
        '
        'cmd_back
        '
        Me.cmd_back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_back.Image = Global.GALRIVIK.My.Resources.Resources.einblenden
        Me.cmd_back.Location = New System.Drawing.Point(2, 425)
        Me.cmd_back.Name = "cmd_back"
        Me.cmd_back.Size = New System.Drawing.Size(24, 172)
        Me.cmd_back.TabIndex = 0
        Me.cmd_back.UseVisualStyleBackColor = True
        '
        'pic_slide
        '
        Me.pic_slide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_slide.Location = New System.Drawing.Point(1, 26)
        Me.pic_slide.Name = "pic_slide"
        Me.pic_slide.Size = New System.Drawing.Size(798, 397)
        Me.pic_slide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_slide.TabIndex = 6
        Me.pic_slide.TabStop = False
        Me.pic_slide.Visible = False
        '
        'CoverOverview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.pic_slide)
        Me.Controls.Add(Me.cmd_back)
        Me.Controls.Add(Me.cmd_forward)
        Me.Controls.Add(Me.flow_Overview)
        Me.Controls.Add(Me.lbl_Ueberschrift)
        Me.Controls.Add(Me.pic_Detail)
        Me.Name = "CoverOverview"
        Me.Text = "CoverOverview"
        Me.Controls.SetChildIndex(Me.pic_Detail, 0)
        Me.Controls.SetChildIndex(Me.lbl_Ueberschrift, 0)
        Me.Controls.SetChildIndex(Me.flow_Overview, 0)
        Me.Controls.SetChildIndex(Me.cmd_forward, 0)
        Me.Controls.SetChildIndex(Me.cmd_back, 0)
        Me.Controls.SetChildIndex(Me.pic_slide, 0)
        CType(Me.pic_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_slide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flow_Overview As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_Ueberschrift As System.Windows.Forms.Label
    Friend WithEvents pic_Detail As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_forward As System.Windows.Forms.Button
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents pic_slide As System.Windows.Forms.PictureBox
End Class
