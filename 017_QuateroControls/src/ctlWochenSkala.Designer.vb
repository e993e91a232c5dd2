Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWochenSkala
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnMontag = New System.Windows.Forms.Button()
        Me.btnDienstag = New System.Windows.Forms.Button()
        Me.btnMittwoch = New System.Windows.Forms.Button()
        Me.btnDonnerstag = New System.Windows.Forms.Button()
        Me.btnFreitag = New System.Windows.Forms.Button()
        Me.btnSamstag = New System.Windows.Forms.Button()
        Me.btnSonntag = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnMontag
        '
        Me.btnMontag.Location = New System.Drawing.Point(0, 0)
        Me.btnMontag.Name = "btnMontag"
        Me.btnMontag.Size = New System.Drawing.Size(113, 23)
        Me.btnMontag.TabIndex = 0
        Me.btnMontag.Text = "Montag"
        Me.btnMontag.UseVisualStyleBackColor = True
        '
        'btnDienstag
        '
        Me.btnDienstag.Location = New System.Drawing.Point(110, 0)
        Me.btnDienstag.Name = "btnDienstag"
        Me.btnDienstag.Size = New System.Drawing.Size(113, 23)
        Me.btnDienstag.TabIndex = 1
        Me.btnDienstag.Text = "Dienstag"
        Me.btnDienstag.UseVisualStyleBackColor = True
        '
        'btnMittwoch
        '
        Me.btnMittwoch.Location = New System.Drawing.Point(220, 0)
        Me.btnMittwoch.Name = "btnMittwoch"
        Me.btnMittwoch.Size = New System.Drawing.Size(113, 23)
        Me.btnMittwoch.TabIndex = 2
        Me.btnMittwoch.Text = "Mittwoch"
        Me.btnMittwoch.UseVisualStyleBackColor = True
        '
        'btnDonnerstag
        '
        Me.btnDonnerstag.Location = New System.Drawing.Point(328, 0)
        Me.btnDonnerstag.Name = "btnDonnerstag"
        Me.btnDonnerstag.Size = New System.Drawing.Size(113, 23)
        Me.btnDonnerstag.TabIndex = 3
        Me.btnDonnerstag.Text = "Donnerstag"
        Me.btnDonnerstag.UseVisualStyleBackColor = True
        '
        'btnFreitag
        '
        Me.btnFreitag.Location = New System.Drawing.Point(436, 0)
        Me.btnFreitag.Name = "btnFreitag"
        Me.btnFreitag.Size = New System.Drawing.Size(113, 23)
        Me.btnFreitag.TabIndex = 4
        Me.btnFreitag.Text = "Freitag"
        Me.btnFreitag.UseVisualStyleBackColor = True
        '
        'btnSamstag
        '
        Me.btnSamstag.Location = New System.Drawing.Point(540, 0)
        Me.btnSamstag.Name = "btnSamstag"
        Me.btnSamstag.Size = New System.Drawing.Size(113, 23)
        Me.btnSamstag.TabIndex = 5
        Me.btnSamstag.Text = "Samstag"
        Me.btnSamstag.UseVisualStyleBackColor = True
        '
        'btnSonntag
        '
        Me.btnSonntag.Location = New System.Drawing.Point(648, 0)
        Me.btnSonntag.Name = "btnSonntag"
        Me.btnSonntag.Size = New System.Drawing.Size(113, 23)
        Me.btnSonntag.TabIndex = 6
        Me.btnSonntag.Text = "Sonntag"
        Me.btnSonntag.UseVisualStyleBackColor = True
        '
        'ctlWochenSkala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSonntag)
        Me.Controls.Add(Me.btnSamstag)
        Me.Controls.Add(Me.btnFreitag)
        Me.Controls.Add(Me.btnDonnerstag)
        Me.Controls.Add(Me.btnMittwoch)
        Me.Controls.Add(Me.btnDienstag)
        Me.Controls.Add(Me.btnMontag)
        Me.Name = "ctlWochenSkala"
        Me.Size = New System.Drawing.Size(762, 24)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMontag As System.Windows.Forms.Button
    Friend WithEvents btnDienstag As System.Windows.Forms.Button
    Friend WithEvents btnMittwoch As System.Windows.Forms.Button
    Friend WithEvents btnDonnerstag As System.Windows.Forms.Button
    Friend WithEvents btnFreitag As System.Windows.Forms.Button
    Friend WithEvents btnSamstag As System.Windows.Forms.Button
    Friend WithEvents btnSonntag As System.Windows.Forms.Button

End Class
