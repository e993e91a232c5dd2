<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanIntelliSenseDropDown
    Inherits System.Windows.Forms.Form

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
        Me.ctlIntelliTabs = New Quatero.Controls.EvrovanIntelliSenseTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ctlIntelliTabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctlIntelliTabs
        '
        Me.ctlIntelliTabs.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.ctlIntelliTabs.Controls.Add(Me.TabPage1)
        Me.ctlIntelliTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlIntelliTabs.ItemSize = New System.Drawing.Size(65, 25)
        Me.ctlIntelliTabs.Location = New System.Drawing.Point(0, 0)
        Me.ctlIntelliTabs.Name = "ctlIntelliTabs"
        Me.ctlIntelliTabs.SelectedIndex = 0
        Me.ctlIntelliTabs.Size = New System.Drawing.Size(370, 229)
        Me.ctlIntelliTabs.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Location = New System.Drawing.Point(0, -2)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.TabPage1.Size = New System.Drawing.Size(370, 202)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'EvrovanIntelliSenseDropDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 229)
        Me.Controls.Add(Me.ctlIntelliTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "EvrovanIntelliSenseDropDown"
        Me.ShowInTaskbar = False
        Me.Text = "EvrovanIntelliSenseDropDown"
        Me.ctlIntelliTabs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctlIntelliTabs As Quatero.Controls.EvrovanIntelliSenseTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class
