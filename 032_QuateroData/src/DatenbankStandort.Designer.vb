<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatenbankStandort
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatenbankStandort))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.txtADODatenbankVerbindung = New Quatero.Controls.EvrovanTextBox()
        Me.txtProgrammPfad = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.txtDatenpfad = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtDatenbankVerbindung = New Quatero.Controls.EvrovanTextBox()
        Me.txtProgrammVersion = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtDatenbankVersion = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.btnInitialisieren = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.GroupBox1.Controls.Add(Me.txtADODatenbankVerbindung)
        Me.GroupBox1.Controls.Add(Me.txtProgrammPfad)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.GroupBox1.Controls.Add(Me.txtDatenpfad)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.txtDatenbankVerbindung)
        Me.GroupBox1.Controls.Add(Me.txtProgrammVersion)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.txtDatenbankVersion)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.btnInitialisieren)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(564, 190)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eigenschaften"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(31, 192)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(75, 67)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 12
        Me.EvrovanLabel6.Text = "ADO Datenbank- verbindung"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EvrovanLabel6.Visible = False
        '
        'txtADODatenbankVerbindung
        '
        Me.txtADODatenbankVerbindung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtADODatenbankVerbindung.Location = New System.Drawing.Point(112, 189)
        Me.txtADODatenbankVerbindung.Multiline = True
        Me.txtADODatenbankVerbindung.Name = "txtADODatenbankVerbindung"
        Me.txtADODatenbankVerbindung.ReadOnly = True
        Me.txtADODatenbankVerbindung.Size = New System.Drawing.Size(432, 0)
        Me.txtADODatenbankVerbindung.EvrovanDataBoundProzentBox = False
        Me.txtADODatenbankVerbindung.EvrovanFormatEnabled = False
        Me.txtADODatenbankVerbindung.EvrovanFormatString = "#,##0.00"
        Me.txtADODatenbankVerbindung.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtADODatenbankVerbindung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtADODatenbankVerbindung.EvrovanOnFocusTextSelected = False
        Me.txtADODatenbankVerbindung.EvrovanProzentAusgabeAktivieren = False
        Me.txtADODatenbankVerbindung.EvrovanProzentText = "0,00000"
        Me.txtADODatenbankVerbindung.EvrovanWinContextMenuEnabled = True
        Me.txtADODatenbankVerbindung.TabIndex = 11
        Me.txtADODatenbankVerbindung.TabStop = False
        Me.txtADODatenbankVerbindung.Visible = False
        '
        'txtProgrammPfad
        '
        Me.txtProgrammPfad.Location = New System.Drawing.Point(112, 25)
        Me.txtProgrammPfad.Name = "txtProgrammPfad"
        Me.txtProgrammPfad.ReadOnly = True
        Me.txtProgrammPfad.Size = New System.Drawing.Size(319, 20)
        Me.txtProgrammPfad.EvrovanDataBoundProzentBox = False
        Me.txtProgrammPfad.EvrovanFormatEnabled = False
        Me.txtProgrammPfad.EvrovanFormatString = "#,##0.00"
        Me.txtProgrammPfad.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtProgrammPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProgrammPfad.EvrovanOnFocusTextSelected = False
        Me.txtProgrammPfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtProgrammPfad.EvrovanProzentText = "0,00000"
        Me.txtProgrammPfad.EvrovanWinContextMenuEnabled = True
        Me.txtProgrammPfad.TabIndex = 0
        Me.txtProgrammPfad.TabStop = False
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(15, 28)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(91, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 10
        Me.EvrovanLabel5.Text = "Programmpfad"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(31, 106)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(75, 67)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 9
        Me.EvrovanLabel4.Text = "Datenbank- verbindung"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDatenpfad
        '
        Me.txtDatenpfad.Location = New System.Drawing.Point(112, 77)
        Me.txtDatenpfad.Name = "txtDatenpfad"
        Me.txtDatenpfad.ReadOnly = True
        Me.txtDatenpfad.Size = New System.Drawing.Size(319, 20)
        Me.txtDatenpfad.EvrovanDataBoundProzentBox = False
        Me.txtDatenpfad.EvrovanFormatEnabled = False
        Me.txtDatenpfad.EvrovanFormatString = "#,##0.00"
        Me.txtDatenpfad.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtDatenpfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDatenpfad.EvrovanOnFocusTextSelected = False
        Me.txtDatenpfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtDatenpfad.EvrovanProzentText = "0,00000"
        Me.txtDatenpfad.EvrovanWinContextMenuEnabled = True
        Me.txtDatenpfad.TabIndex = 3
        Me.txtDatenpfad.TabStop = False
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(49, 80)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(57, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 7
        Me.EvrovanLabel3.Text = "Datenpfad"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDatenbankVerbindung
        '
        Me.txtDatenbankVerbindung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatenbankVerbindung.Location = New System.Drawing.Point(112, 103)
        Me.txtDatenbankVerbindung.Multiline = True
        Me.txtDatenbankVerbindung.Name = "txtDatenbankVerbindung"
        Me.txtDatenbankVerbindung.ReadOnly = True
        Me.txtDatenbankVerbindung.Size = New System.Drawing.Size(432, 63)
        Me.txtDatenbankVerbindung.EvrovanDataBoundProzentBox = False
        Me.txtDatenbankVerbindung.EvrovanFormatEnabled = False
        Me.txtDatenbankVerbindung.EvrovanFormatString = "#,##0.00"
        Me.txtDatenbankVerbindung.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtDatenbankVerbindung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDatenbankVerbindung.EvrovanOnFocusTextSelected = False
        Me.txtDatenbankVerbindung.EvrovanProzentAusgabeAktivieren = False
        Me.txtDatenbankVerbindung.EvrovanProzentText = "0,00000"
        Me.txtDatenbankVerbindung.EvrovanWinContextMenuEnabled = True
        Me.txtDatenbankVerbindung.TabIndex = 4
        Me.txtDatenbankVerbindung.TabStop = False
        '
        'txtProgrammVersion
        '
        Me.txtProgrammVersion.Location = New System.Drawing.Point(331, 51)
        Me.txtProgrammVersion.Name = "txtProgrammVersion"
        Me.txtProgrammVersion.ReadOnly = True
        Me.txtProgrammVersion.Size = New System.Drawing.Size(100, 20)
        Me.txtProgrammVersion.EvrovanDataBoundProzentBox = False
        Me.txtProgrammVersion.EvrovanFormatEnabled = False
        Me.txtProgrammVersion.EvrovanFormatString = "#,##0.00"
        Me.txtProgrammVersion.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtProgrammVersion.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProgrammVersion.EvrovanOnFocusTextSelected = False
        Me.txtProgrammVersion.EvrovanProzentAusgabeAktivieren = False
        Me.txtProgrammVersion.EvrovanProzentText = "0,00000"
        Me.txtProgrammVersion.EvrovanWinContextMenuEnabled = True
        Me.txtProgrammVersion.TabIndex = 2
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(237, 54)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(88, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 4
        Me.EvrovanLabel2.Text = "Programmversion"
        '
        'txtDatenbankVersion
        '
        Me.txtDatenbankVersion.Location = New System.Drawing.Point(112, 51)
        Me.txtDatenbankVersion.Name = "txtDatenbankVersion"
        Me.txtDatenbankVersion.ReadOnly = True
        Me.txtDatenbankVersion.Size = New System.Drawing.Size(100, 20)
        Me.txtDatenbankVersion.EvrovanDataBoundProzentBox = False
        Me.txtDatenbankVersion.EvrovanFormatEnabled = False
        Me.txtDatenbankVersion.EvrovanFormatString = "#,##0.00"
        Me.txtDatenbankVersion.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtDatenbankVersion.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDatenbankVersion.EvrovanOnFocusTextSelected = False
        Me.txtDatenbankVersion.EvrovanProzentAusgabeAktivieren = False
        Me.txtDatenbankVersion.EvrovanProzentText = "0,00000"
        Me.txtDatenbankVersion.EvrovanWinContextMenuEnabled = True
        Me.txtDatenbankVersion.TabIndex = 1
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 54)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(100, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Datenbankversion"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnInitialisieren
        '
        Me.btnInitialisieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInitialisieren.Image = CType(resources.GetObject("btnInitialisieren.Image"), System.Drawing.Image)
        Me.btnInitialisieren.Location = New System.Drawing.Point(439, 51)
        Me.btnInitialisieren.Name = "btnInitialisieren"
        Me.btnInitialisieren.Size = New System.Drawing.Size(105, 46)
        Me.btnInitialisieren.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.btnInitialisieren.EvrovanClickOnEnter = False
        Me.btnInitialisieren.EvrovanImageKey = "Datenbank"
        Me.btnInitialisieren.TabIndex = 7
        Me.btnInitialisieren.TabStop = False
        Me.btnInitialisieren.Tag = "Datenbank aktualisieren"
        Me.btnInitialisieren.Text = "Datenbank aktualisieren"
        Me.btnInitialisieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInitialisieren.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(471, 202)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 23)
        Me.btnAbbrechen.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(360, 202)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 23)
        Me.btnOK.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 5
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'DatenbankStandort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 237)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(605, 275)
        Me.Name = "DatenbankStandort"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Datenbanken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInitialisieren As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtDatenpfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtDatenbankVerbindung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtProgrammVersion As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtDatenbankVersion As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents txtProgrammPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtADODatenbankVerbindung As Quatero.Controls.EvrovanTextBox
End Class
