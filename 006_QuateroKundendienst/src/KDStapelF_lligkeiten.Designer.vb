<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelFälligkeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelFälligkeiten))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnWartungRechnungBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.btnFälligkeitenBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnWartungRechnungBearbeiten)
        Me.GroupBox1.Controls.Add(Me.btnFälligkeitenBearbeiten)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fälligkeiten"
        '
        'btnWartungRechnungBearbeiten
        '
        Me.btnWartungRechnungBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWartungRechnungBearbeiten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWartungRechnungBearbeiten.Location = New System.Drawing.Point(284, 57)
        Me.btnWartungRechnungBearbeiten.Name = "btnWartungRechnungBearbeiten"
        Me.btnWartungRechnungBearbeiten.Size = New System.Drawing.Size(232, 32)
        Me.btnWartungRechnungBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnWartungRechnungBearbeiten.EvrovanClickOnEnter = False
        Me.btnWartungRechnungBearbeiten.EvrovanImageKey = ""
        Me.btnWartungRechnungBearbeiten.TabIndex = 8
        Me.btnWartungRechnungBearbeiten.Text = "Wartung/Rechnung bearbeiten..."
        Me.btnWartungRechnungBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnWartungRechnungBearbeiten.UseVisualStyleBackColor = True
        '
        'btnFälligkeitenBearbeiten
        '
        Me.btnFälligkeitenBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFälligkeitenBearbeiten.Image = CType(resources.GetObject("btnFälligkeitenBearbeiten.Image"), System.Drawing.Image)
        Me.btnFälligkeitenBearbeiten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFälligkeitenBearbeiten.Location = New System.Drawing.Point(284, 19)
        Me.btnFälligkeitenBearbeiten.Name = "btnFälligkeitenBearbeiten"
        Me.btnFälligkeitenBearbeiten.Size = New System.Drawing.Size(232, 32)
        Me.btnFälligkeitenBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFälligkeitenBearbeiten.EvrovanClickOnEnter = False
        Me.btnFälligkeitenBearbeiten.EvrovanImageKey = "Datentransfer"
        Me.btnFälligkeitenBearbeiten.TabIndex = 7
        Me.btnFälligkeitenBearbeiten.Text = "Fälligkeiten bearbeiten/hochsetzen..."
        Me.btnFälligkeitenBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFälligkeitenBearbeiten.UseVisualStyleBackColor = True
        '
        'KDStapelFälligkeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelFälligkeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFälligkeitenBearbeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents btnWartungRechnungBearbeiten As Quatero.Controls.EvrovanButton
End Class
