<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupportInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupportInfo))
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.btnSupportInfoSenden = New Quatero.Controls.EvrovanButton
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.lblAktiviert = New Quatero.Controls.evrovanLabel
        Me.txtLastSendDatum = New Quatero.Controls.EvrovanTextBox
        Me.txtAktiviertDatum = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox2.Controls.Add(Me.btnSupportInfoSenden)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(572, 146)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 2
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Senden / aktivieren"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(17, 25)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(531, 63)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = resources.GetString("EvrovanLabel1.Text")
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSupportInfoSenden
        '
        Me.btnSupportInfoSenden.Location = New System.Drawing.Point(20, 91)
        Me.btnSupportInfoSenden.Name = "btnSupportInfoSenden"
        Me.btnSupportInfoSenden.Size = New System.Drawing.Size(145, 39)
        Me.btnSupportInfoSenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSupportInfoSenden.EvrovanClickOnEnter = False
        Me.btnSupportInfoSenden.EvrovanImageKey = Nothing
        Me.btnSupportInfoSenden.TabIndex = 0
        Me.btnSupportInfoSenden.Text = "Supportinfo aktivieren && senden"
        Me.btnSupportInfoSenden.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblAktiviert)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtLastSendDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtAktiviertDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 164)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(572, 229)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 3
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Status"
        '
        'lblAktiviert
        '
        Me.lblAktiviert.Location = New System.Drawing.Point(148, 32)
        Me.lblAktiviert.Name = "lblAktiviert"
        Me.lblAktiviert.Size = New System.Drawing.Size(400, 20)
        Me.lblAktiviert.EvrovanWährungAnzeigen = False
        Me.lblAktiviert.TabIndex = 8
        Me.lblAktiviert.Text = "Aktiviert"
        '
        'txtLastSendDatum
        '
        Me.txtLastSendDatum.Location = New System.Drawing.Point(148, 81)
        Me.txtLastSendDatum.Name = "txtLastSendDatum"
        Me.txtLastSendDatum.ReadOnly = True
        Me.txtLastSendDatum.Size = New System.Drawing.Size(149, 20)
        Me.txtLastSendDatum.EvrovanDataBoundProzentBox = False
        Me.txtLastSendDatum.EvrovanFormatEnabled = False
        Me.txtLastSendDatum.EvrovanFormatString = "#,##0.00"
        Me.txtLastSendDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLastSendDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLastSendDatum.EvrovanOnFocusTextSelected = False
        Me.txtLastSendDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtLastSendDatum.EvrovanProzentText = "0,00000"
        Me.txtLastSendDatum.EvrovanWinContextMenuEnabled = True
        Me.txtLastSendDatum.TabIndex = 7
        '
        'txtAktiviertDatum
        '
        Me.txtAktiviertDatum.Location = New System.Drawing.Point(148, 55)
        Me.txtAktiviertDatum.Name = "txtAktiviertDatum"
        Me.txtAktiviertDatum.ReadOnly = True
        Me.txtAktiviertDatum.Size = New System.Drawing.Size(149, 20)
        Me.txtAktiviertDatum.EvrovanDataBoundProzentBox = False
        Me.txtAktiviertDatum.EvrovanFormatEnabled = False
        Me.txtAktiviertDatum.EvrovanFormatString = "#,##0.00"
        Me.txtAktiviertDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAktiviertDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAktiviertDatum.EvrovanOnFocusTextSelected = False
        Me.txtAktiviertDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtAktiviertDatum.EvrovanProzentText = "0,00000"
        Me.txtAktiviertDatum.EvrovanWinContextMenuEnabled = True
        Me.txtAktiviertDatum.TabIndex = 6
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(20, 84)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(122, 31)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 5
        Me.EvrovanLabel4.Text = "Letztes Übertragungsdatum"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(20, 58)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(122, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 3
        Me.EvrovanLabel3.Text = "Aktivierungsdatum"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(52, 32)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(90, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 0
        Me.EvrovanLabel2.Text = "Aktiviert"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSupportInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 405)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Name = "frmSupportInfo"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Supportinfo"
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnSupportInfoSenden As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtAktiviertDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLastSendDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAktiviert As Quatero.Controls.evrovanLabel
End Class
