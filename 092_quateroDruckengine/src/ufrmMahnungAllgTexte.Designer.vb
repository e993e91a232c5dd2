<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmMahnungAllgTexte
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LVortext = New System.Windows.Forms.GroupBox()
        Me.LSchlußtext = New System.Windows.Forms.GroupBox()
        Me.LAbsender = New System.Windows.Forms.GroupBox()
        Me.AbsenderSichtfenster = New Quatero.Controls.EvrovanTextBox()
        Me.Schlußtext = New evrovanPlatzhalterRTFTextBox()
        Me.Vortext = New evrovanPlatzhalterRTFTextBox()
        Me.LVortext.SuspendLayout()
        Me.LSchlußtext.SuspendLayout()
        Me.LAbsender.SuspendLayout()
        Me.SuspendLayout()
        '
        'LVortext
        '
        Me.LVortext.Controls.Add(Me.Vortext)
        Me.LVortext.Location = New System.Drawing.Point(12, 59)
        Me.LVortext.Name = "LVortext"
        Me.LVortext.Size = New System.Drawing.Size(469, 160)
        Me.LVortext.TabIndex = 4
        Me.LVortext.TabStop = False
        Me.LVortext.Text = "Vortext"
        '
        'LSchlußtext
        '
        Me.LSchlußtext.Controls.Add(Me.Schlußtext)
        Me.LSchlußtext.Location = New System.Drawing.Point(12, 240)
        Me.LSchlußtext.Name = "LSchlußtext"
        Me.LSchlußtext.Size = New System.Drawing.Size(469, 160)
        Me.LSchlußtext.TabIndex = 5
        Me.LSchlußtext.TabStop = False
        Me.LSchlußtext.Text = "Schlußtext"
        '
        'LAbsender
        '
        Me.LAbsender.Controls.Add(Me.AbsenderSichtfenster)
        Me.LAbsender.Location = New System.Drawing.Point(12, 12)
        Me.LAbsender.Name = "LAbsender"
        Me.LAbsender.Size = New System.Drawing.Size(469, 41)
        Me.LAbsender.TabIndex = 5
        Me.LAbsender.TabStop = False
        Me.LAbsender.Text = "Absender Sichtfenster"
        '
        'AbsenderSichtfenster
        '
        Me.AbsenderSichtfenster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AbsenderSichtfenster.Location = New System.Drawing.Point(3, 16)
        Me.AbsenderSichtfenster.Name = "AbsenderSichtfenster"
        Me.AbsenderSichtfenster.Size = New System.Drawing.Size(463, 20)
        Me.AbsenderSichtfenster.EvrovanDataBoundProzentBox = False
        Me.AbsenderSichtfenster.EvrovanFormatEnabled = False
        Me.AbsenderSichtfenster.EvrovanFormatString = "#,##0.00"
        Me.AbsenderSichtfenster.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.AbsenderSichtfenster.EvrovanOnFocusCursorOnTextEnd = False
        Me.AbsenderSichtfenster.TabIndex = 4
        '
        'Schlußtext
        '
        Me.Schlußtext.ASCIIMode = True
        Me.Schlußtext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Schlußtext.DateinamenErzeugung = False
        Me.Schlußtext.DatenProvider = Nothing
        Me.Schlußtext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schlußtext.IntellisenseBox = Nothing
        Me.Schlußtext.Location = New System.Drawing.Point(3, 16)
        Me.Schlußtext.Name = "Schlußtext"
        Me.Schlußtext.ShowIntellisenseBoxOnKeyPress = False
        Me.Schlußtext.Size = New System.Drawing.Size(463, 141)
        Me.Schlußtext.TabIndex = 0
        Me.Schlußtext.Text = ""
        Me.Schlußtext.Variablen = Nothing
        '
        'Vortext
        '
        Me.Vortext.ASCIIMode = True
        Me.Vortext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Vortext.DateinamenErzeugung = False
        Me.Vortext.DatenProvider = Nothing
        Me.Vortext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Vortext.IntellisenseBox = Nothing
        Me.Vortext.Location = New System.Drawing.Point(3, 16)
        Me.Vortext.Name = "Vortext"
        Me.Vortext.ShowIntellisenseBoxOnKeyPress = False
        Me.Vortext.Size = New System.Drawing.Size(463, 141)
        Me.Vortext.TabIndex = 0
        Me.Vortext.Text = ""
        Me.Vortext.Variablen = Nothing
        '
        'ufrmMahnungAllgTexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 418)
        Me.Controls.Add(Me.LAbsender)
        Me.Controls.Add(Me.LSchlußtext)
        Me.Controls.Add(Me.LVortext)
        Me.Name = "ufrmMahnungAllgTexte"
        Me.Text = "ufrmMahnungAllgTexte"
        Me.LVortext.ResumeLayout(False)
        Me.LSchlußtext.ResumeLayout(False)
        Me.LAbsender.ResumeLayout(False)
        Me.LAbsender.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LVortext As System.Windows.Forms.GroupBox
    Friend WithEvents Vortext As quatero.Druckengine.evrovanPlatzhalterRTFTextBox
    Friend WithEvents Schlußtext As quatero.Druckengine.evrovanPlatzhalterRTFTextBox
    Friend WithEvents LSchlußtext As System.Windows.Forms.GroupBox
    Friend WithEvents LAbsender As System.Windows.Forms.GroupBox
    Friend WithEvents AbsenderSichtfenster As Quatero.Controls.EvrovanTextBox
End Class
