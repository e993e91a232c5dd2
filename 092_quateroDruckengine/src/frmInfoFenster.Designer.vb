<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoFenster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfoFenster))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.strInfo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(105, 96)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(113, 33)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Ausgabe abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.UseWaitCursor = True
        '
        'strInfo
        '
        Me.strInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.strInfo.CausesValidation = False
        Me.strInfo.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.strInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strInfo.Location = New System.Drawing.Point(6, 4)
        Me.strInfo.Multiline = True
        Me.strInfo.Name = "strInfo"
        Me.strInfo.ReadOnly = True
        Me.strInfo.Size = New System.Drawing.Size(318, 82)
        Me.strInfo.TabIndex = 1
        Me.strInfo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.strInfo.UseWaitCursor = True
        '
        'frmInfoFenster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 139)
        Me.Controls.Add(Me.strInfo)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInfoFenster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verarbeitungsinfo"
        Me.TopMost = True
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents strInfo As System.Windows.Forms.TextBox
End Class
