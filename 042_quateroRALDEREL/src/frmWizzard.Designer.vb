<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizzard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizzard))
        Me.cmdWeiter = New Quatero.Controls.EvrovanButton()
        Me.SubForm = New Quatero.Controls.SubFormHolder()
        Me.cmdZurück = New Quatero.Controls.EvrovanButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdWeiter
        '
        Me.cmdWeiter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdWeiter.Location = New System.Drawing.Point(432, 10)
        Me.cmdWeiter.Name = "cmdWeiter"
        Me.cmdWeiter.Size = New System.Drawing.Size(105, 32)
        Me.cmdWeiter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdWeiter.EvrovanClickOnEnter = False
        Me.cmdWeiter.EvrovanImageKey = Nothing
        Me.cmdWeiter.TabIndex = 1
        Me.cmdWeiter.Text = "Weiter >>>"
        Me.cmdWeiter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdWeiter.UseVisualStyleBackColor = True
        '
        'SubForm
        '
        Me.SubForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubForm.Location = New System.Drawing.Point(0, 0)
        Me.SubForm.Name = "SubForm"
        Me.SubForm.Size = New System.Drawing.Size(718, 349)
        Me.SubForm.SubForm = Nothing
        Me.SubForm.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubForm.SubFormOhneClose = Nothing
        Me.SubForm.TabIndex = 0
        '
        'cmdZurück
        '
        Me.cmdZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZurück.Location = New System.Drawing.Point(10, 10)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(105, 32)
        Me.cmdZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdZurück.EvrovanClickOnEnter = False
        Me.cmdZurück.EvrovanImageKey = Nothing
        Me.cmdZurück.TabIndex = 0
        Me.cmdZurück.Text = "<<< Zurück"
        Me.cmdZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SubForm)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdWeiter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdZurück)
        Me.SplitContainer1.Size = New System.Drawing.Size(718, 406)
        Me.SplitContainer1.SplitterDistance = 349
        Me.SplitContainer1.TabIndex = 1
        '
        'frmWizzard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 406)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWizzard"
        Me.Text = "quatero - RALDEREL - Excel Export"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdWeiter As Quatero.Controls.EvrovanButton
    Friend WithEvents SubForm As Quatero.Controls.SubFormHolder
    Friend WithEvents cmdZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
