<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonStornierungsgrund
    Inherits Quatero.Basis.Forms.evrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStornierungsgrund = New Quatero.Controls.evrovanLabel()
        Me.cmbStornoGrund = New Quatero.Controls.EvrovanComboBox()
        Me.txtStornoGrund = New Quatero.Controls.EvrovanTextBox()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.txtParkNotiz = New Quatero.Controls.EvrovanTextBox()
        Me.SuspendLayout()
        '
        'lblStornierungsgrund
        '
        Me.lblStornierungsgrund.AutoSize = True
        Me.lblStornierungsgrund.Location = New System.Drawing.Point(12, 12)
        Me.lblStornierungsgrund.Name = "lblStornierungsgrund"
        Me.lblStornierungsgrund.Size = New System.Drawing.Size(93, 13)
        Me.lblStornierungsgrund.EvrovanWährungAnzeigen = False
        Me.lblStornierungsgrund.TabIndex = 0
        Me.lblStornierungsgrund.Text = "Stornierungsgrund"
        '
        'cmbStornoGrund
        '
        Me.cmbStornoGrund.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStornoGrund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStornoGrund.FormattingEnabled = True
        Me.cmbStornoGrund.Location = New System.Drawing.Point(15, 28)
        Me.cmbStornoGrund.Name = "cmbStornoGrund"
        Me.cmbStornoGrund.Size = New System.Drawing.Size(365, 21)
        Me.cmbStornoGrund.TabIndex = 1
        '
        'txtStornoGrund
        '
        Me.txtStornoGrund.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStornoGrund.Location = New System.Drawing.Point(15, 28)
        Me.txtStornoGrund.MaxLength = 350
        Me.txtStornoGrund.Multiline = True
        Me.txtStornoGrund.Name = "txtStornoGrund"
        Me.txtStornoGrund.Size = New System.Drawing.Size(365, 40)
        Me.txtStornoGrund.EvrovanDataBoundProzentBox = False
        Me.txtStornoGrund.EvrovanFormatEnabled = False
        Me.txtStornoGrund.EvrovanFormatString = "#,##0.00"
        Me.txtStornoGrund.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStornoGrund.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStornoGrund.EvrovanOnFocusTextSelected = False
        Me.txtStornoGrund.EvrovanProzentAusgabeAktivieren = False
        Me.txtStornoGrund.EvrovanProzentText = "0,00000"
        Me.txtStornoGrund.EvrovanWinContextMenuEnabled = True
        Me.txtStornoGrund.TabIndex = 2
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(15, 89)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(90, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(290, 89)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Senden"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtParkNotiz
        '
        Me.txtParkNotiz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParkNotiz.Location = New System.Drawing.Point(14, 55)
        Me.txtParkNotiz.MaxLength = 2000
        Me.txtParkNotiz.Multiline = True
        Me.txtParkNotiz.Name = "txtParkNotiz"
        Me.txtParkNotiz.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtParkNotiz.Size = New System.Drawing.Size(365, 27)
        Me.txtParkNotiz.EvrovanDataBoundProzentBox = False
        Me.txtParkNotiz.EvrovanFormatEnabled = False
        Me.txtParkNotiz.EvrovanFormatString = "#,##0.00"
        Me.txtParkNotiz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtParkNotiz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtParkNotiz.EvrovanOnFocusTextSelected = False
        Me.txtParkNotiz.EvrovanProzentAusgabeAktivieren = False
        Me.txtParkNotiz.EvrovanProzentText = "0,00000"
        Me.txtParkNotiz.EvrovanWinContextMenuEnabled = True
        Me.txtParkNotiz.TabIndex = 5
        Me.txtParkNotiz.Visible = False
        '
        'MareonStornierungsgrund
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(392, 124)
        Me.Controls.Add(Me.txtParkNotiz)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.txtStornoGrund)
        Me.Controls.Add(Me.cmbStornoGrund)
        Me.Controls.Add(Me.lblStornierungsgrund)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MareonStornierungsgrund"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Stornierungsgrund"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStornierungsgrund As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbStornoGrund As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtStornoGrund As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents txtParkNotiz As Quatero.Controls.EvrovanTextBox
End Class
