<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeReihenfolge
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.listObjekte = New System.Windows.Forms.ListBox
        Me.btnRunter = New System.Windows.Forms.Button
        Me.btnHoch = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'listObjekte
        '
        Me.listObjekte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.listObjekte.FormattingEnabled = True
        Me.listObjekte.Location = New System.Drawing.Point(28, 21)
        Me.listObjekte.Name = "listObjekte"
        Me.listObjekte.Size = New System.Drawing.Size(255, 381)
        Me.listObjekte.TabIndex = 0
        '
        'btnRunter
        '
        Me.btnRunter.Image = My.Resources.Resources.PfeilNachUnten
        Me.btnRunter.Location = New System.Drawing.Point(290, 50)
        Me.btnRunter.Name = "btnRunter"
        Me.btnRunter.Size = New System.Drawing.Size(27, 23)
        Me.btnRunter.TabIndex = 2
        Me.btnRunter.UseVisualStyleBackColor = True
        '
        'btnHoch
        '
        Me.btnHoch.Image = My.Resources.Resources.PfeilNachOben
        Me.btnHoch.Location = New System.Drawing.Point(290, 21)
        Me.btnHoch.Name = "btnHoch"
        Me.btnHoch.Size = New System.Drawing.Size(27, 23)
        Me.btnHoch.TabIndex = 1
        Me.btnHoch.UseVisualStyleBackColor = True
        '
        'tpVorgabeReihenfolge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(611, 427)
        Me.Controls.Add(Me.btnRunter)
        Me.Controls.Add(Me.btnHoch)
        Me.Controls.Add(Me.listObjekte)
        Me.Name = "tpVorgabeReihenfolge"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents listObjekte As System.Windows.Forms.ListBox
    Friend WithEvents btnHoch As System.Windows.Forms.Button
    Friend WithEvents btnRunter As System.Windows.Forms.Button
End Class
