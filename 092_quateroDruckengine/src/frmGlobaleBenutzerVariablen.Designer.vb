<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlobaleBenutzerVariablen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGlobaleBenutzerVariablen))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanBenutzerVarsGridView1 = New evrovanBenutzerVarsGridView(Me.components)
        Me.cmdZurück = New Quatero.Controls.EvrovanButton()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.EvrovanBenutzerVarsGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanBenutzerVarsGridView1)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.cmdZurück)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(549, 361)
        Me.EvrovanSplitContainer1.SplitterDistance = 307
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'EvrovanBenutzerVarsGridView1
        '
        Me.EvrovanBenutzerVarsGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EvrovanBenutzerVarsGridView1.DatenProvider = Nothing
        Me.EvrovanBenutzerVarsGridView1.Dirty = False
        Me.EvrovanBenutzerVarsGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBenutzerVarsGridView1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanBenutzerVarsGridView1.Name = "EvrovanBenutzerVarsGridView1"
        Me.EvrovanBenutzerVarsGridView1.Size = New System.Drawing.Size(549, 307)
        Me.EvrovanBenutzerVarsGridView1.TabIndex = 0
        '
        'cmdZurück
        '
        Me.cmdZurück.Image = CType(resources.GetObject("cmdZurück.Image"), System.Drawing.Image)
        Me.cmdZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZurück.Location = New System.Drawing.Point(432, 12)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(105, 32)
        Me.cmdZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdZurück.EvrovanClickOnEnter = False
        Me.cmdZurück.EvrovanImageKey = "OK"
        Me.cmdZurück.TabIndex = 0
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'frmGlobaleBenutzerVariablen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 361)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGlobaleBenutzerVariablen"
        Me.Text = "allgemeine benutzerdefinierte Variablen"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.EvrovanBenutzerVarsGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanBenutzerVarsGridView1 As evrovanBenutzerVarsGridView
    Friend WithEvents cmdZurück As Quatero.Controls.EvrovanButton
End Class
