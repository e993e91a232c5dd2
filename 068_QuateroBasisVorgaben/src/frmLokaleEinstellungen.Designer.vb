<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLokaleEinstellungen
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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.cmdSelectFile = New System.Windows.Forms.Button()
        Me.ThunderbirdEXE = New System.Windows.Forms.TextBox()
        Me.blnThunderbird = New System.Windows.Forms.RadioButton()
        Me.blnOutlook = New System.Windows.Forms.RadioButton()
        Me.blnMailÜberMAPI = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFernwartungAkt = New System.Windows.Forms.Button()
        Me.txtFernwartungInfo = New System.Windows.Forms.TextBox()
        Me.chkErinnerung = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkTicker = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.blnCombit = New System.Windows.Forms.RadioButton()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanGroupBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.GroupBox1)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkErinnerung)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkTicker)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(516, 462)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Lokale Einstellungen"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.blnCombit)
        Me.EvrovanGroupBox2.Controls.Add(Me.cmdSelectFile)
        Me.EvrovanGroupBox2.Controls.Add(Me.ThunderbirdEXE)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnThunderbird)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnOutlook)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnMailÜberMAPI)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(20, 270)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(479, 167)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 19
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Einstellungen - eMail Client"
        '
        'cmdSelectFile
        '
        Me.cmdSelectFile.Location = New System.Drawing.Point(339, 111)
        Me.cmdSelectFile.Name = "cmdSelectFile"
        Me.cmdSelectFile.Size = New System.Drawing.Size(24, 19)
        Me.cmdSelectFile.TabIndex = 4
        Me.cmdSelectFile.Text = "..."
        Me.cmdSelectFile.UseVisualStyleBackColor = True
        '
        'ThunderbirdEXE
        '
        Me.ThunderbirdEXE.Location = New System.Drawing.Point(33, 111)
        Me.ThunderbirdEXE.Name = "ThunderbirdEXE"
        Me.ThunderbirdEXE.Size = New System.Drawing.Size(304, 20)
        Me.ThunderbirdEXE.TabIndex = 3
        '
        'blnThunderbird
        '
        Me.blnThunderbird.AutoSize = True
        Me.blnThunderbird.Location = New System.Drawing.Point(12, 88)
        Me.blnThunderbird.Name = "blnThunderbird"
        Me.blnThunderbird.Size = New System.Drawing.Size(147, 17)
        Me.blnThunderbird.TabIndex = 2
        Me.blnThunderbird.TabStop = True
        Me.blnThunderbird.Text = "Thunderbird - Direktzugriff"
        Me.blnThunderbird.UseVisualStyleBackColor = True
        '
        'blnOutlook
        '
        Me.blnOutlook.AutoSize = True
        Me.blnOutlook.Location = New System.Drawing.Point(12, 42)
        Me.blnOutlook.Name = "blnOutlook"
        Me.blnOutlook.Size = New System.Drawing.Size(127, 17)
        Me.blnOutlook.TabIndex = 1
        Me.blnOutlook.TabStop = True
        Me.blnOutlook.Text = "Outlook - Direktzugriff"
        Me.blnOutlook.UseVisualStyleBackColor = True
        '
        'blnMailÜberMAPI
        '
        Me.blnMailÜberMAPI.AutoSize = True
        Me.blnMailÜberMAPI.Location = New System.Drawing.Point(12, 19)
        Me.blnMailÜberMAPI.Name = "blnMailÜberMAPI"
        Me.blnMailÜberMAPI.Size = New System.Drawing.Size(177, 17)
        Me.blnMailÜberMAPI.TabIndex = 0
        Me.blnMailÜberMAPI.TabStop = True
        Me.blnMailÜberMAPI.Text = "Versand über MAPI Schnittstelle"
        Me.blnMailÜberMAPI.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnFernwartungAkt)
        Me.GroupBox1.Controls.Add(Me.txtFernwartungInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 126)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fernwartung"
        '
        'btnFernwartungAkt
        '
        Me.btnFernwartungAkt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFernwartungAkt.Location = New System.Drawing.Point(359, 94)
        Me.btnFernwartungAkt.Name = "btnFernwartungAkt"
        Me.btnFernwartungAkt.Size = New System.Drawing.Size(114, 23)
        Me.btnFernwartungAkt.TabIndex = 3
        Me.btnFernwartungAkt.Text = "Aktualisieren"
        Me.btnFernwartungAkt.UseVisualStyleBackColor = True
        '
        'txtFernwartungInfo
        '
        Me.txtFernwartungInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFernwartungInfo.Location = New System.Drawing.Point(6, 19)
        Me.txtFernwartungInfo.Multiline = True
        Me.txtFernwartungInfo.Name = "txtFernwartungInfo"
        Me.txtFernwartungInfo.ReadOnly = True
        Me.txtFernwartungInfo.Size = New System.Drawing.Size(467, 69)
        Me.txtFernwartungInfo.TabIndex = 0
        '
        'chkErinnerung
        '
        Me.chkErinnerung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkErinnerung.Location = New System.Drawing.Point(20, 67)
        Me.chkErinnerung.Name = "chkErinnerung"
        Me.chkErinnerung.Size = New System.Drawing.Size(152, 34)
        Me.chkErinnerung.TabIndex = 1
        Me.chkErinnerung.Text = "Erinnerungen beim Start checken"
        Me.chkErinnerung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkErinnerung.UseVisualStyleBackColor = True
        Me.chkErinnerung.VorgabeDefaultValue = "0"
        Me.chkErinnerung.VorgabeInfoText = "Automatische Erinnerungen aktivieren"
        Me.chkErinnerung.VorgabeKey = "CheckErinnerungen"
        Me.chkErinnerung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Lokal
        Me.chkErinnerung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkTicker
        '
        Me.chkTicker.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTicker.Location = New System.Drawing.Point(20, 39)
        Me.chkTicker.Name = "chkTicker"
        Me.chkTicker.Size = New System.Drawing.Size(152, 22)
        Me.chkTicker.TabIndex = 0
        Me.chkTicker.Text = "Ticker starten"
        Me.chkTicker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTicker.UseVisualStyleBackColor = True
        Me.chkTicker.VorgabeDefaultValue = "0"
        Me.chkTicker.VorgabeInfoText = "Ticker bei Programmstart aktivieren"
        Me.chkTicker.VorgabeKey = "pm_TickerStarten"
        Me.chkTicker.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Lokal
        Me.chkTicker.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'blnCombit
        '
        Me.blnCombit.AutoSize = True
        Me.blnCombit.Location = New System.Drawing.Point(12, 65)
        Me.blnCombit.Name = "blnCombit"
        Me.blnCombit.Size = New System.Drawing.Size(79, 17)
        Me.blnCombit.TabIndex = 5
        Me.blnCombit.TabStop = True
        Me.blnCombit.Text = "Combit Mail"
        Me.blnCombit.UseVisualStyleBackColor = True
        '
        'frmLokaleEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 487)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "frmLokaleEinstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "frmLokaleEinstellungen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkTicker As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkErinnerung As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFernwartungInfo As System.Windows.Forms.TextBox
    Friend WithEvents btnFernwartungAkt As System.Windows.Forms.Button
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents blnThunderbird As System.Windows.Forms.RadioButton
    Friend WithEvents blnOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents blnMailÜberMAPI As System.Windows.Forms.RadioButton
    Friend WithEvents ThunderbirdEXE As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectFile As System.Windows.Forms.Button
    Friend WithEvents blnCombit As System.Windows.Forms.RadioButton
End Class
