<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmMahnungVorSchlusstexte
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.LSchlußtext = New System.Windows.Forms.GroupBox()
        Me.Schlußtext = New Quatero.Druckengine.evrovanPlatzhalterRTFTextBox()
        Me.Vortext = New Quatero.Druckengine.evrovanPlatzhalterRTFTextBox()
        Me.LVortext = New System.Windows.Forms.GroupBox()
        Me.LÜberschrift = New System.Windows.Forms.GroupBox()
        Me.Überschrift = New Quatero.Controls.EvrovanTextBox()
        Me.LSchlußtext.SuspendLayout()
        Me.LVortext.SuspendLayout()
        Me.LÜberschrift.SuspendLayout()
        Me.SuspendLayout()
        '
        'LSchlußtext
        '
        Me.LSchlußtext.Controls.Add(Me.Schlußtext)
        Me.LSchlußtext.Location = New System.Drawing.Point(12, 240)
        Me.LSchlußtext.Name = "LSchlußtext"
        Me.LSchlußtext.Size = New System.Drawing.Size(469, 160)
        Me.LSchlußtext.TabIndex = 7
        Me.LSchlußtext.TabStop = False
        Me.LSchlußtext.Text = "Schlußtext"
        '
        'Schlußtext
        '
        Me.Schlußtext.ASCIIMode = True
        Me.Schlußtext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Schlußtext.DateinamenErzeugung = False
        Me.Schlußtext.DatenProvider = Nothing
        Me.Schlußtext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Schlußtext.Location = New System.Drawing.Point(3, 16)
        Me.Schlußtext.Name = "Schlußtext"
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
        Me.Vortext.Location = New System.Drawing.Point(3, 16)
        Me.Vortext.Name = "Vortext"
        Me.Vortext.Size = New System.Drawing.Size(463, 141)
        Me.Vortext.TabIndex = 0
        Me.Vortext.Text = ""
        Me.Vortext.Variablen = Nothing
        '
        'LVortext
        '
        Me.LVortext.Controls.Add(Me.Vortext)
        Me.LVortext.Location = New System.Drawing.Point(12, 59)
        Me.LVortext.Name = "LVortext"
        Me.LVortext.Size = New System.Drawing.Size(469, 160)
        Me.LVortext.TabIndex = 6
        Me.LVortext.TabStop = False
        Me.LVortext.Text = "Vortext"
        '
        'LÜberschrift
        '
        Me.LÜberschrift.Controls.Add(Me.Überschrift)
        Me.LÜberschrift.Location = New System.Drawing.Point(12, 12)
        Me.LÜberschrift.Name = "LÜberschrift"
        Me.LÜberschrift.Size = New System.Drawing.Size(469, 41)
        Me.LÜberschrift.TabIndex = 7
        Me.LÜberschrift.TabStop = False
        Me.LÜberschrift.Text = "Überschrift"
        '
        'Überschrift
        '
        Me.Überschrift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Überschrift.Location = New System.Drawing.Point(3, 16)
        Me.Überschrift.Name = "Überschrift"
        Me.Überschrift.Size = New System.Drawing.Size(463, 20)
        Me.Überschrift.EvrovanDataBoundProzentBox = False
        Me.Überschrift.EvrovanFormatEnabled = False
        Me.Überschrift.EvrovanFormatString = "#,##0.00"
        Me.Überschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Überschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.Überschrift.TabIndex = 9
        '
        'ufrmMahnungVorSchlusstexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 421)
        Me.Controls.Add(Me.LÜberschrift)
        Me.Controls.Add(Me.LSchlußtext)
        Me.Controls.Add(Me.LVortext)
        Me.Name = "ufrmMahnungVorSchlusstexte"
        Me.Text = "ufrmMahnungVorSchlusstexte"
        Me.LSchlußtext.ResumeLayout(False)
        Me.LVortext.ResumeLayout(False)
        Me.LÜberschrift.ResumeLayout(False)
        Me.LÜberschrift.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LSchlußtext As System.Windows.Forms.GroupBox
    Friend WithEvents Schlußtext As evrovanPlatzhalterRTFTextBox
    Friend WithEvents Vortext As evrovanPlatzhalterRTFTextBox
    Friend WithEvents LVortext As System.Windows.Forms.GroupBox
    Friend WithEvents LÜberschrift As System.Windows.Forms.GroupBox
    Friend WithEvents Überschrift As Quatero.Controls.EvrovanTextBox
End Class
