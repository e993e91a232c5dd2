<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfModulUmstellung
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnUmstellen = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.TCEreignisse = New System.Windows.Forms.TabPage()
        Me.txtEreignisse = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.TCEreignisse.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(449, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dieser Wizard stellt die Zeiterfassung um und konvertiert die alten Arbeitszeitmo" & _
            "delle in das neue Format."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.btnUmstellen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 85)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Funktionalität"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(9, 58)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(291, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Ihr Programm ist aktuell auf die alte Zeiterfassung eingestellt!"
        '
        'btnUmstellen
        '
        Me.btnUmstellen.Location = New System.Drawing.Point(12, 19)
        Me.btnUmstellen.Name = "btnUmstellen"
        Me.btnUmstellen.Size = New System.Drawing.Size(179, 23)
        Me.btnUmstellen.TabIndex = 0
        Me.btnUmstellen.Text = "Zeiterfassung neu umstellen"
        Me.btnUmstellen.UseVisualStyleBackColor = True
        '
        'TC
        '
        Me.TC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC.Controls.Add(Me.TCEreignisse)
        Me.TC.Location = New System.Drawing.Point(12, 138)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(449, 254)
        Me.TC.TabIndex = 2
        '
        'TCEreignisse
        '
        Me.TCEreignisse.Controls.Add(Me.txtEreignisse)
        Me.TCEreignisse.Location = New System.Drawing.Point(4, 22)
        Me.TCEreignisse.Name = "TCEreignisse"
        Me.TCEreignisse.Padding = New System.Windows.Forms.Padding(3)
        Me.TCEreignisse.Size = New System.Drawing.Size(441, 228)
        Me.TCEreignisse.TabIndex = 0
        Me.TCEreignisse.Text = "Ereignisse"
        Me.TCEreignisse.UseVisualStyleBackColor = True
        '
        'txtEreignisse
        '
        Me.txtEreignisse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEreignisse.Location = New System.Drawing.Point(6, 6)
        Me.txtEreignisse.Multiline = True
        Me.txtEreignisse.Name = "txtEreignisse"
        Me.txtEreignisse.Size = New System.Drawing.Size(429, 216)
        Me.txtEreignisse.TabIndex = 0
        '
        'ZeitErfModulUmstellung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 404)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ZeitErfModulUmstellung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Zeiterfassung
        Me.Text = "ZeitErfModulUmstellung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.TCEreignisse.ResumeLayout(False)
        Me.TCEreignisse.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnUmstellen As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents TCEreignisse As System.Windows.Forms.TabPage
    Friend WithEvents txtEreignisse As System.Windows.Forms.TextBox
End Class
