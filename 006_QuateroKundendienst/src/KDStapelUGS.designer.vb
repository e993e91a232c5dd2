<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelUGS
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnUGSErzeugen = New Quatero.Controls.EvrovanButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnUGSErzeugen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UGS"
        '
        'btnUGSErzeugen
        '
        Me.btnUGSErzeugen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUGSErzeugen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUGSErzeugen.Location = New System.Drawing.Point(415, 19)
        Me.btnUGSErzeugen.Name = "btnUGSErzeugen"
        Me.btnUGSErzeugen.Size = New System.Drawing.Size(101, 32)
        Me.btnUGSErzeugen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnUGSErzeugen.EvrovanClickOnEnter = False
        Me.btnUGSErzeugen.EvrovanImageKey = ""
        Me.btnUGSErzeugen.TabIndex = 7
        Me.btnUGSErzeugen.Text = "UGS erzeugen"
        Me.btnUGSErzeugen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUGSErzeugen.UseVisualStyleBackColor = True
        '
        'KDStapelUGS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelUGS"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUGSErzeugen As Quatero.Controls.EvrovanButton
End Class
