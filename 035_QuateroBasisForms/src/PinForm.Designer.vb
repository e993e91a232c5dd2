<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PinForm
    Inherits EvrovanForm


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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PinForm))
        Me.btnPin = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnPin
        '
        Me.btnPin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPin.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPin.Image = CType(resources.GetObject("btnPin.Image"), System.Drawing.Image)
        Me.btnPin.Location = New System.Drawing.Point(268, 0)
        Me.btnPin.Name = "btnPin"
        Me.btnPin.Size = New System.Drawing.Size(23, 22)
        Me.btnPin.TabIndex = 10
        Me.btnPin.TabStop = False
        Me.btnPin.Tag = ""
        Me.btnPin.UseVisualStyleBackColor = True
        Me.btnPin.Visible = False
        '
        'PinForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.btnPin)
        Me.Name = "PinForm"
        Me.Text = "PinForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPin As System.Windows.Forms.Button
End Class
