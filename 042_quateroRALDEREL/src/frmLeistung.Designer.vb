<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeistung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLeistung))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdNeueNummer = New Quatero.Controls.EvrovanButton
        Me.btnOK = New Quatero.Controls.EvrovanButton
        Me.btnAbbruch = New Quatero.Controls.EvrovanButton
        Me.cboZyklus = New Quatero.Controls.EvrovanComboBox
        Me.cboAusführung = New Quatero.Controls.EvrovanComboBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.Nummer = New Quatero.Controls.evrovanLabel
        Me.txtLohnminuten = New Quatero.Controls.EvrovanTextBox
        Me.txtBeschr = New Quatero.Controls.EvrovanTextBox
        Me.txtNr = New Quatero.Controls.EvrovanTextBox
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Int32), CType(CType(116, Byte), Int32), CType(CType(230, Byte), Int32))
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdNeueNummer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnOK)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnAbbruch)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboZyklus)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboAusführung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EvrovanLabel4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EvrovanLabel3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EvrovanLabel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EvrovanLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Nummer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtLohnminuten)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBeschr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNr)
        Me.SplitContainer1.Size = New System.Drawing.Size(545, 337)
        Me.SplitContainer1.SplitterDistance = 56
        Me.SplitContainer1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Int32), CType(CType(255, Byte), Int32), CType(CType(128, Byte), Int32))
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(301, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Bearbeiten oder Neuerfassung eines Leistungstextes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Leistungstext"
        '
        'cmdNeueNummer
        '
        Me.cmdNeueNummer.Image = CType(resources.GetObject("cmdNeueNummer.Image"), System.Drawing.Image)
        Me.cmdNeueNummer.Location = New System.Drawing.Point(278, 23)
        Me.cmdNeueNummer.Name = "cmdNeueNummer"
        Me.cmdNeueNummer.Size = New System.Drawing.Size(26, 24)
        Me.cmdNeueNummer.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdNeueNummer.EvrovanClickOnEnter = False
        Me.cmdNeueNummer.EvrovanImageKey = "Stempel"
        Me.cmdNeueNummer.TabIndex = 14
        Me.cmdNeueNummer.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(307, 219)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "Speichern"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbruch
        '
        Me.btnAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbruch.Location = New System.Drawing.Point(418, 219)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbruch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbruch.EvrovanClickOnEnter = False
        Me.btnAbbruch.EvrovanImageKey = Nothing
        Me.btnAbbruch.TabIndex = 12
        Me.btnAbbruch.Text = "Zurück"
        Me.btnAbbruch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbruch.UseVisualStyleBackColor = True
        '
        'cboZyklus
        '
        Me.cboZyklus.FormattingEnabled = True
        Me.cboZyklus.Location = New System.Drawing.Point(128, 132)
        Me.cboZyklus.Name = "cboZyklus"
        Me.cboZyklus.Size = New System.Drawing.Size(176, 21)
        Me.cboZyklus.TabIndex = 11
        '
        'cboAusführung
        '
        Me.cboAusführung.FormattingEnabled = True
        Me.cboAusführung.Items.AddRange(New Object() {"periodisch", "bei Bedarf"})
        Me.cboAusführung.Location = New System.Drawing.Point(129, 106)
        Me.cboAusführung.Name = "cboAusführung"
        Me.cboAusführung.Size = New System.Drawing.Size(176, 21)
        Me.cboAusführung.TabIndex = 10
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(50, 161)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(68, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 9
        Me.EvrovanLabel4.Text = "Lohnminuten"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(80, 135)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 8
        Me.EvrovanLabel3.Text = "Zyklus"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(57, 109)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(61, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 7
        Me.EvrovanLabel2.Text = "Ausführung"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(46, 54)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 6
        Me.EvrovanLabel1.Text = "Beschreibung"
        '
        'Nummer
        '
        Me.Nummer.AutoSize = True
        Me.Nummer.Location = New System.Drawing.Point(72, 26)
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Size = New System.Drawing.Size(46, 13)
        Me.Nummer.EvrovanWährungAnzeigen = False
        Me.Nummer.TabIndex = 5
        Me.Nummer.Text = "Nummer"
        '
        'txtLohnminuten
        '
        Me.txtLohnminuten.Location = New System.Drawing.Point(128, 158)
        Me.txtLohnminuten.Name = "txtLohnminuten"
        Me.txtLohnminuten.Size = New System.Drawing.Size(176, 20)
        Me.txtLohnminuten.EvrovanDataBoundProzentBox = False
        Me.txtLohnminuten.EvrovanFormatEnabled = False
        Me.txtLohnminuten.EvrovanFormatString = "#,##0.00"
        Me.txtLohnminuten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLohnminuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLohnminuten.EvrovanProzentAusgabeAktivieren = False
        Me.txtLohnminuten.EvrovanProzentText = "0,00000"
        Me.txtLohnminuten.TabIndex = 4
        '
        'txtBeschr
        '
        Me.txtBeschr.Location = New System.Drawing.Point(128, 51)
        Me.txtBeschr.Multiline = True
        Me.txtBeschr.Name = "txtBeschr"
        Me.txtBeschr.Size = New System.Drawing.Size(395, 49)
        Me.txtBeschr.EvrovanDataBoundProzentBox = False
        Me.txtBeschr.EvrovanFormatEnabled = False
        Me.txtBeschr.EvrovanFormatString = "#,##0.00"
        Me.txtBeschr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBeschr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschr.EvrovanProzentText = "0,00000"
        Me.txtBeschr.TabIndex = 1
        '
        'txtNr
        '
        Me.txtNr.Location = New System.Drawing.Point(128, 25)
        Me.txtNr.Name = "txtNr"
        Me.txtNr.Size = New System.Drawing.Size(144, 20)
        Me.txtNr.EvrovanDataBoundProzentBox = False
        Me.txtNr.EvrovanFormatEnabled = False
        Me.txtNr.EvrovanFormatString = "#,##0.00"
        Me.txtNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtNr.EvrovanProzentText = "0,00000"
        Me.txtNr.TabIndex = 0
        '
        'frmLeistung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbruch
        Me.ClientSize = New System.Drawing.Size(545, 337)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeistung"
        Me.Text = "quatero RALDEREL - Leistungstext"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents Nummer As Quatero.Controls.evrovanLabel
    Friend WithEvents txtLohnminuten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBeschr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cboAusführung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbruch As Quatero.Controls.EvrovanButton
    Friend WithEvents cboZyklus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmdNeueNummer As Quatero.Controls.EvrovanButton
End Class
