<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BaseAnzeigeControl
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.PlusMinus = New System.Windows.Forms.Label()
        Me.InfoBezeichnung = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PlusMinus
        '
        Me.PlusMinus.AutoSize = True
        Me.PlusMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlusMinus.Location = New System.Drawing.Point(3, 2)
        Me.PlusMinus.Name = "PlusMinus"
        Me.PlusMinus.Size = New System.Drawing.Size(11, 13)
        Me.PlusMinus.TabIndex = 11
        Me.PlusMinus.Text = "-"
        '
        'InfoBezeichnung
        '
        Me.InfoBezeichnung.AutoSize = True
        Me.InfoBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoBezeichnung.Location = New System.Drawing.Point(14, 3)
        Me.InfoBezeichnung.Name = "InfoBezeichnung"
        Me.InfoBezeichnung.Size = New System.Drawing.Size(40, 13)
        Me.InfoBezeichnung.TabIndex = 10
        Me.InfoBezeichnung.Text = "AddIn"
        '
        'BaseAnzeigeControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PlusMinus)
        Me.Controls.Add(Me.InfoBezeichnung)
        Me.Name = "BaseAnzeigeControl"
        Me.Size = New System.Drawing.Size(320, 20)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents PlusMinus As System.Windows.Forms.Label
    Public WithEvents InfoBezeichnung As System.Windows.Forms.Label

End Class
