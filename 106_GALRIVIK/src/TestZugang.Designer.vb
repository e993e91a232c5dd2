<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestZugang
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestZugang))
        Me.list_info = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'list_info
        '
        Me.list_info.Enabled = False
        Me.list_info.FormattingEnabled = True
        Me.list_info.Location = New System.Drawing.Point(1, 0)
        Me.list_info.Name = "list_info"
        Me.list_info.Size = New System.Drawing.Size(404, 186)
        Me.list_info.TabIndex = 0
        '
        'TestZugang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(405, 186)
        Me.Controls.Add(Me.list_info)
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TestZugang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zugangsdaten Testen"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents list_info As System.Windows.Forms.ListBox

End Class
