<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBanken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBanken))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnBankenAnzeigen = New Quatero.Controls.EvrovanButton
        Me.btnFile = New Quatero.Controls.EvrovanButton
        Me.picRot = New System.Windows.Forms.PictureBox
        Me.picGrün = New System.Windows.Forms.PictureBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.txtBankdatei = New Quatero.Controls.EvrovanTextBox
        Me.btnImportieren = New Quatero.Controls.EvrovanButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnReorgMitÜberschreiben = New Quatero.Controls.EvrovanButton
        Me.btnReorg = New Quatero.Controls.EvrovanButton
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1.SuspendLayout()
        CType(Me.picRot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGrün, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnBankenAnzeigen)
        Me.GroupBox1.Controls.Add(Me.btnFile)
        Me.GroupBox1.Controls.Add(Me.picRot)
        Me.GroupBox1.Controls.Add(Me.picGrün)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtBankdatei)
        Me.GroupBox1.Controls.Add(Me.btnImportieren)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(653, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bankimport"
        '
        'btnBankenAnzeigen
        '
        Me.btnBankenAnzeigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBankenAnzeigen.Location = New System.Drawing.Point(16, 44)
        Me.btnBankenAnzeigen.Name = "btnBankenAnzeigen"
        Me.btnBankenAnzeigen.Size = New System.Drawing.Size(624, 23)
        Me.btnBankenAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBankenAnzeigen.EvrovanClickOnEnter = False
        Me.btnBankenAnzeigen.EvrovanImageKey = Nothing
        Me.btnBankenAnzeigen.TabIndex = 6
        Me.btnBankenAnzeigen.Text = "Banken anzeigen..."
        Me.btnBankenAnzeigen.UseVisualStyleBackColor = True
        '
        'btnFile
        '
        Me.btnFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFile.Location = New System.Drawing.Point(462, 15)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(31, 23)
        Me.btnFile.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFile.EvrovanClickOnEnter = False
        Me.btnFile.EvrovanImageKey = Nothing
        Me.btnFile.TabIndex = 5
        Me.btnFile.Text = "..."
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'picRot
        '
        Me.picRot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRot.Image = CType(resources.GetObject("picRot.Image"), System.Drawing.Image)
        Me.picRot.Location = New System.Drawing.Point(499, 18)
        Me.picRot.Name = "picRot"
        Me.picRot.Size = New System.Drawing.Size(16, 16)
        Me.picRot.TabIndex = 4
        Me.picRot.TabStop = False
        Me.picRot.Visible = False
        '
        'picGrün
        '
        Me.picGrün.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picGrün.Image = CType(resources.GetObject("picGrün.Image"), System.Drawing.Image)
        Me.picGrün.Location = New System.Drawing.Point(499, 18)
        Me.picGrün.Name = "picGrün"
        Me.picGrün.Size = New System.Drawing.Size(16, 16)
        Me.picGrün.TabIndex = 3
        Me.picGrün.TabStop = False
        Me.picGrün.Visible = False
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(13, 21)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(55, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Bankdatei"
        '
        'txtBankdatei
        '
        Me.txtBankdatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBankdatei.Location = New System.Drawing.Point(74, 18)
        Me.txtBankdatei.Name = "txtBankdatei"
        Me.txtBankdatei.Size = New System.Drawing.Size(382, 20)
        Me.txtBankdatei.EvrovanDataBoundProzentBox = False
        Me.txtBankdatei.EvrovanFormatEnabled = False
        Me.txtBankdatei.EvrovanFormatString = "#,##0.00"
        Me.txtBankdatei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankdatei.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankdatei.EvrovanOnFocusTextSelected = False
        Me.txtBankdatei.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankdatei.EvrovanProzentText = "0,00000"
        Me.txtBankdatei.EvrovanWinContextMenuEnabled = True
        Me.txtBankdatei.TabIndex = 1
        '
        'btnImportieren
        '
        Me.btnImportieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportieren.Location = New System.Drawing.Point(517, 15)
        Me.btnImportieren.Name = "btnImportieren"
        Me.btnImportieren.Size = New System.Drawing.Size(123, 23)
        Me.btnImportieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnImportieren.EvrovanClickOnEnter = False
        Me.btnImportieren.EvrovanImageKey = Nothing
        Me.btnImportieren.TabIndex = 0
        Me.btnImportieren.Text = "Importieren"
        Me.btnImportieren.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox3.Controls.Add(Me.txtLog)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(653, 374)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Adressen Reorganisieren"
        '
        'btnReorgMitÜberschreiben
        '
        Me.btnReorgMitÜberschreiben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReorgMitÜberschreiben.Location = New System.Drawing.Point(317, 3)
        Me.btnReorgMitÜberschreiben.Name = "btnReorgMitÜberschreiben"
        Me.btnReorgMitÜberschreiben.Size = New System.Drawing.Size(308, 23)
        Me.btnReorgMitÜberschreiben.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnReorgMitÜberschreiben.EvrovanClickOnEnter = False
        Me.btnReorgMitÜberschreiben.EvrovanImageKey = Nothing
        Me.btnReorgMitÜberschreiben.TabIndex = 8
        Me.btnReorgMitÜberschreiben.Text = "IBAN BIC berechnen && überschreiben!"
        Me.btnReorgMitÜberschreiben.UseVisualStyleBackColor = True
        '
        'btnReorg
        '
        Me.btnReorg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReorg.Location = New System.Drawing.Point(3, 3)
        Me.btnReorg.Name = "btnReorg"
        Me.btnReorg.Size = New System.Drawing.Size(308, 23)
        Me.btnReorg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnReorg.EvrovanClickOnEnter = False
        Me.btnReorg.EvrovanImageKey = Nothing
        Me.btnReorg.TabIndex = 7
        Me.btnReorg.Text = "IBAN BIC berechnen"
        Me.btnReorg.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLog.Location = New System.Drawing.Point(16, 51)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(624, 308)
        Me.txtLog.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnReorg, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnReorgMitÜberschreiben, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(14, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(628, 35)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'frmBanken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 486)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmBanken"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "frmBanken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picRot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGrün, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtBankdatei As Quatero.Controls.EvrovanTextBox
    Friend WithEvents picRot As System.Windows.Forms.PictureBox
    Friend WithEvents picGrün As System.Windows.Forms.PictureBox
    Friend WithEvents btnFile As Quatero.Controls.EvrovanButton
    Friend WithEvents btnImportieren As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBankenAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents btnReorg As Quatero.Controls.EvrovanButton
    Friend WithEvents btnReorgMitÜberschreiben As Quatero.Controls.EvrovanButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
