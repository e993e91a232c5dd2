Partial Class Progress
    Inherits LightForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Progress))
        Me.progress_Download = New System.Windows.Forms.ProgressBar()
        Me.lbl_Ueberschrift = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_InfoText = New System.Windows.Forms.Label()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.lblSizeProcess = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'progress_Download
        '
        Me.progress_Download.Location = New System.Drawing.Point(15, 35)
        Me.progress_Download.Name = "progress_Download"
        Me.progress_Download.Size = New System.Drawing.Size(272, 23)
        Me.progress_Download.TabIndex = 0
        '
        'lbl_Ueberschrift
        '
        Me.lbl_Ueberschrift.AutoSize = True
        Me.lbl_Ueberschrift.BackColor = System.Drawing.Color.White
        Me.lbl_Ueberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ueberschrift.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Ueberschrift.Name = "lbl_Ueberschrift"
        Me.lbl_Ueberschrift.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Ueberschrift.Size = New System.Drawing.Size(76, 16)
        Me.lbl_Ueberschrift.TabIndex = 1
        Me.lbl_Ueberschrift.Text = "Bitte warten"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Info:"
        '
        'lbl_InfoText
        '
        Me.lbl_InfoText.AutoSize = True
        Me.lbl_InfoText.BackColor = System.Drawing.Color.White
        Me.lbl_InfoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_InfoText.Location = New System.Drawing.Point(12, 97)
        Me.lbl_InfoText.Name = "lbl_InfoText"
        Me.lbl_InfoText.Size = New System.Drawing.Size(18, 16)
        Me.lbl_InfoText.TabIndex = 3
        Me.lbl_InfoText.Text = """"""
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.Location = New System.Drawing.Point(0, 120)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(307, 21)
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.Text = "Download abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'lblSizeProcess
        '
        Me.lblSizeProcess.BackColor = System.Drawing.Color.White
        Me.lblSizeProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSizeProcess.Location = New System.Drawing.Point(12, 61)
        Me.lblSizeProcess.Name = "lblSizeProcess"
        Me.lblSizeProcess.Size = New System.Drawing.Size(275, 20)
        Me.lblSizeProcess.TabIndex = 7
        Me.lblSizeProcess.Text = "Geladen / Gesamt"
        Me.lblSizeProcess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(307, 141)
        Me.Controls.Add(Me.lblSizeProcess)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.lbl_InfoText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Ueberschrift)
        Me.Controls.Add(Me.progress_Download)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Progress"
        Me.Text = "Download"
        Me.BELLETRA_ExitVisible = False
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.progress_Download, 0)
        Me.Controls.SetChildIndex(Me.lbl_Ueberschrift, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.lbl_InfoText, 0)
        Me.Controls.SetChildIndex(Me.btnAbbrechen, 0)
        Me.Controls.SetChildIndex(Me.lblSizeProcess, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents progress_Download As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_Ueberschrift As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_InfoText As System.Windows.Forms.Label
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents lblSizeProcess As System.Windows.Forms.Label

End Class
