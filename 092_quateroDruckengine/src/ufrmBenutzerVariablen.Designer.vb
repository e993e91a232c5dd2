<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmBenutzerVariablen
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
        Me.components = New System.ComponentModel.Container()
        Me.EvrovanBenutzerVarsGridView1 = New evrovanBenutzerVarsGridView(components)
        CType(Me.EvrovanBenutzerVarsGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanBenutzerVarsGridView1
        '
        Me.EvrovanBenutzerVarsGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EvrovanBenutzerVarsGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBenutzerVarsGridView1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanBenutzerVarsGridView1.Name = "EvrovanBenutzerVarsGridView1"
        Me.EvrovanBenutzerVarsGridView1.Size = New System.Drawing.Size(540, 303)
        Me.EvrovanBenutzerVarsGridView1.TabIndex = 0
        '
        'ufrmBenutzerVariablen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 303)
        Me.Controls.Add(Me.EvrovanBenutzerVarsGridView1)
        Me.Name = "ufrmBenutzerVariablen"
        Me.Text = "ufrmBenutzerVariablen"
        CType(Me.EvrovanBenutzerVarsGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents EvrovanBenutzerVarsGridView1 As evrovanBenutzerVarsGridView
End Class
