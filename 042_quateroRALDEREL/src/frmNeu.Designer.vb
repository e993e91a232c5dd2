<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNeu))
        Me.GroupLeistungsdaten = New System.Windows.Forms.GroupBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.Lohnminuten = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.Zyklus = New System.Windows.Forms.ComboBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.Ausführung = New System.Windows.Forms.ComboBox()
        Me.cmdNeueLeistungID = New Quatero.Controls.EvrovanButton()
        Me.LeistungName = New Quatero.Controls.EvrovanTextBox()
        Me.LeistungID = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.BauelementName = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.BauelementID = New Quatero.Controls.EvrovanTextBox()
        Me.BaugruppeName = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.BaugruppeID = New Quatero.Controls.EvrovanTextBox()
        Me.KapitelName = New Quatero.Controls.EvrovanTextBox()
        Me.cmdNeueID = New Quatero.Controls.EvrovanButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbruch = New Quatero.Controls.EvrovanButton()
        Me.LKapitelID = New Quatero.Controls.evrovanLabel()
        Me.KapitelID = New Quatero.Controls.EvrovanTextBox()
        Me.GroupLeistungsdaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupLeistungsdaten
        '
        Me.GroupLeistungsdaten.Controls.Add(Me.EvrovanLabel1)
        Me.GroupLeistungsdaten.Controls.Add(Me.Lohnminuten)
        Me.GroupLeistungsdaten.Controls.Add(Me.EvrovanLabel6)
        Me.GroupLeistungsdaten.Controls.Add(Me.Zyklus)
        Me.GroupLeistungsdaten.Controls.Add(Me.EvrovanLabel5)
        Me.GroupLeistungsdaten.Controls.Add(Me.Ausführung)
        Me.GroupLeistungsdaten.Controls.Add(Me.cmdNeueLeistungID)
        Me.GroupLeistungsdaten.Controls.Add(Me.LeistungName)
        Me.GroupLeistungsdaten.Controls.Add(Me.LeistungID)
        Me.GroupLeistungsdaten.Controls.Add(Me.EvrovanLabel4)
        Me.GroupLeistungsdaten.Location = New System.Drawing.Point(11, 105)
        Me.GroupLeistungsdaten.Name = "GroupLeistungsdaten"
        Me.GroupLeistungsdaten.Size = New System.Drawing.Size(436, 130)
        Me.GroupLeistungsdaten.TabIndex = 40
        Me.GroupLeistungsdaten.TabStop = False
        Me.GroupLeistungsdaten.Text = "Leistungsdaten"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 102)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(93, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 31
        Me.EvrovanLabel1.Text = "Grundlohnminuten"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lohnminuten
        '
        Me.Lohnminuten.Location = New System.Drawing.Point(103, 99)
        Me.Lohnminuten.Name = "Lohnminuten"
        Me.Lohnminuten.Size = New System.Drawing.Size(39, 20)
        Me.Lohnminuten.EvrovanDataBoundProzentBox = False
        Me.Lohnminuten.EvrovanFormatEnabled = False
        Me.Lohnminuten.EvrovanFormatString = "#,##0.00"
        Me.Lohnminuten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Lohnminuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.Lohnminuten.EvrovanProzentAusgabeAktivieren = False
        Me.Lohnminuten.EvrovanProzentText = "0,00000"
        Me.Lohnminuten.TabIndex = 30
        Me.Lohnminuten.Text = "0"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(63, 75)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 29
        Me.EvrovanLabel6.Text = "Zyklus"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Zyklus
        '
        Me.Zyklus.FormattingEnabled = True
        Me.Zyklus.Location = New System.Drawing.Point(103, 72)
        Me.Zyklus.Name = "Zyklus"
        Me.Zyklus.Size = New System.Drawing.Size(324, 21)
        Me.Zyklus.TabIndex = 28
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(40, 48)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(61, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 27
        Me.EvrovanLabel5.Text = "Ausführung"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ausführung
        '
        Me.Ausführung.FormattingEnabled = True
        Me.Ausführung.Location = New System.Drawing.Point(103, 45)
        Me.Ausführung.Name = "Ausführung"
        Me.Ausführung.Size = New System.Drawing.Size(324, 21)
        Me.Ausführung.TabIndex = 26
        '
        'cmdNeueLeistungID
        '
        Me.cmdNeueLeistungID.Image = CType(resources.GetObject("cmdNeueLeistungID.Image"), System.Drawing.Image)
        Me.cmdNeueLeistungID.Location = New System.Drawing.Point(143, 17)
        Me.cmdNeueLeistungID.Name = "cmdNeueLeistungID"
        Me.cmdNeueLeistungID.Size = New System.Drawing.Size(26, 24)
        Me.cmdNeueLeistungID.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdNeueLeistungID.EvrovanClickOnEnter = False
        Me.cmdNeueLeistungID.EvrovanImageKey = "Stempel"
        Me.cmdNeueLeistungID.TabIndex = 25
        Me.cmdNeueLeistungID.UseVisualStyleBackColor = True
        '
        'LeistungName
        '
        Me.LeistungName.Location = New System.Drawing.Point(170, 19)
        Me.LeistungName.Name = "LeistungName"
        Me.LeistungName.Size = New System.Drawing.Size(257, 20)
        Me.LeistungName.EvrovanDataBoundProzentBox = False
        Me.LeistungName.EvrovanFormatEnabled = False
        Me.LeistungName.EvrovanFormatString = "#,##0.00"
        Me.LeistungName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LeistungName.EvrovanOnFocusCursorOnTextEnd = False
        Me.LeistungName.EvrovanProzentAusgabeAktivieren = False
        Me.LeistungName.EvrovanProzentText = "0,00000"
        Me.LeistungName.TabIndex = 24
        '
        'LeistungID
        '
        Me.LeistungID.Location = New System.Drawing.Point(103, 19)
        Me.LeistungID.Name = "LeistungID"
        Me.LeistungID.Size = New System.Drawing.Size(39, 20)
        Me.LeistungID.EvrovanDataBoundProzentBox = False
        Me.LeistungID.EvrovanFormatEnabled = False
        Me.LeistungID.EvrovanFormatString = "#,##0.00"
        Me.LeistungID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LeistungID.EvrovanOnFocusCursorOnTextEnd = False
        Me.LeistungID.EvrovanProzentAusgabeAktivieren = False
        Me.LeistungID.EvrovanProzentText = "0,00000"
        Me.LeistungID.TabIndex = 22
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(53, 22)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 23
        Me.EvrovanLabel4.Text = "Nummer"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BauelementName
        '
        Me.BauelementName.Location = New System.Drawing.Point(141, 64)
        Me.BauelementName.Name = "BauelementName"
        Me.BauelementName.Size = New System.Drawing.Size(306, 20)
        Me.BauelementName.EvrovanDataBoundProzentBox = False
        Me.BauelementName.EvrovanFormatEnabled = False
        Me.BauelementName.EvrovanFormatString = "#,##0.00"
        Me.BauelementName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.BauelementName.EvrovanOnFocusCursorOnTextEnd = False
        Me.BauelementName.EvrovanProzentAusgabeAktivieren = False
        Me.BauelementName.EvrovanProzentText = "0,00000"
        Me.BauelementName.TabIndex = 39
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(8, 67)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(63, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 38
        Me.EvrovanLabel3.Text = "Bauelement"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BauelementID
        '
        Me.BauelementID.Location = New System.Drawing.Point(74, 64)
        Me.BauelementID.Name = "BauelementID"
        Me.BauelementID.Size = New System.Drawing.Size(39, 20)
        Me.BauelementID.EvrovanDataBoundProzentBox = False
        Me.BauelementID.EvrovanFormatEnabled = False
        Me.BauelementID.EvrovanFormatString = "#,##0.00"
        Me.BauelementID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.BauelementID.EvrovanOnFocusCursorOnTextEnd = False
        Me.BauelementID.EvrovanProzentAusgabeAktivieren = False
        Me.BauelementID.EvrovanProzentText = "0,00000"
        Me.BauelementID.TabIndex = 37
        '
        'BaugruppeName
        '
        Me.BaugruppeName.Location = New System.Drawing.Point(141, 38)
        Me.BaugruppeName.Name = "BaugruppeName"
        Me.BaugruppeName.Size = New System.Drawing.Size(306, 20)
        Me.BaugruppeName.EvrovanDataBoundProzentBox = False
        Me.BaugruppeName.EvrovanFormatEnabled = False
        Me.BaugruppeName.EvrovanFormatString = "#,##0.00"
        Me.BaugruppeName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.BaugruppeName.EvrovanOnFocusCursorOnTextEnd = False
        Me.BaugruppeName.EvrovanProzentAusgabeAktivieren = False
        Me.BaugruppeName.EvrovanProzentText = "0,00000"
        Me.BaugruppeName.TabIndex = 36
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 41)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(59, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 35
        Me.EvrovanLabel2.Text = "Baugruppe"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BaugruppeID
        '
        Me.BaugruppeID.Location = New System.Drawing.Point(74, 38)
        Me.BaugruppeID.Name = "BaugruppeID"
        Me.BaugruppeID.Size = New System.Drawing.Size(39, 20)
        Me.BaugruppeID.EvrovanDataBoundProzentBox = False
        Me.BaugruppeID.EvrovanFormatEnabled = False
        Me.BaugruppeID.EvrovanFormatString = "#,##0.00"
        Me.BaugruppeID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.BaugruppeID.EvrovanOnFocusCursorOnTextEnd = False
        Me.BaugruppeID.EvrovanProzentAusgabeAktivieren = False
        Me.BaugruppeID.EvrovanProzentText = "0,00000"
        Me.BaugruppeID.TabIndex = 34
        '
        'KapitelName
        '
        Me.KapitelName.Location = New System.Drawing.Point(141, 12)
        Me.KapitelName.Name = "KapitelName"
        Me.KapitelName.Size = New System.Drawing.Size(306, 20)
        Me.KapitelName.EvrovanDataBoundProzentBox = False
        Me.KapitelName.EvrovanFormatEnabled = False
        Me.KapitelName.EvrovanFormatString = "#,##0.00"
        Me.KapitelName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KapitelName.EvrovanOnFocusCursorOnTextEnd = False
        Me.KapitelName.EvrovanProzentAusgabeAktivieren = False
        Me.KapitelName.EvrovanProzentText = "0,00000"
        Me.KapitelName.TabIndex = 33
        '
        'cmdNeueID
        '
        Me.cmdNeueID.Image = CType(resources.GetObject("cmdNeueID.Image"), System.Drawing.Image)
        Me.cmdNeueID.Location = New System.Drawing.Point(114, 10)
        Me.cmdNeueID.Name = "cmdNeueID"
        Me.cmdNeueID.Size = New System.Drawing.Size(26, 24)
        Me.cmdNeueID.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdNeueID.EvrovanClickOnEnter = False
        Me.cmdNeueID.EvrovanImageKey = "Stempel"
        Me.cmdNeueID.TabIndex = 32
        Me.cmdNeueID.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(231, 241)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "Speichern"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbruch
        '
        Me.btnAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbruch.Location = New System.Drawing.Point(342, 241)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbruch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnAbbruch.EvrovanClickOnEnter = False
        Me.btnAbbruch.EvrovanImageKey = Nothing
        Me.btnAbbruch.TabIndex = 30
        Me.btnAbbruch.Text = "Zurück"
        Me.btnAbbruch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbruch.UseVisualStyleBackColor = True
        '
        'LKapitelID
        '
        Me.LKapitelID.AutoSize = True
        Me.LKapitelID.Location = New System.Drawing.Point(32, 15)
        Me.LKapitelID.Name = "LKapitelID"
        Me.LKapitelID.Size = New System.Drawing.Size(39, 13)
        Me.LKapitelID.EvrovanWährungAnzeigen = False
        Me.LKapitelID.TabIndex = 29
        Me.LKapitelID.Text = "Kapitel"
        Me.LKapitelID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KapitelID
        '
        Me.KapitelID.Location = New System.Drawing.Point(74, 12)
        Me.KapitelID.Name = "KapitelID"
        Me.KapitelID.Size = New System.Drawing.Size(39, 20)
        Me.KapitelID.EvrovanDataBoundProzentBox = False
        Me.KapitelID.EvrovanFormatEnabled = False
        Me.KapitelID.EvrovanFormatString = "#,##0.00"
        Me.KapitelID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KapitelID.EvrovanOnFocusCursorOnTextEnd = False
        Me.KapitelID.EvrovanProzentAusgabeAktivieren = False
        Me.KapitelID.EvrovanProzentText = "0,00000"
        Me.KapitelID.TabIndex = 28
        '
        'frmNeu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 285)
        Me.Controls.Add(Me.GroupLeistungsdaten)
        Me.Controls.Add(Me.BauelementName)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.BauelementID)
        Me.Controls.Add(Me.BaugruppeName)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.BaugruppeID)
        Me.Controls.Add(Me.KapitelName)
        Me.Controls.Add(Me.cmdNeueID)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.LKapitelID)
        Me.Controls.Add(Me.KapitelID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNeu"
        Me.Text = "Bearbeiten"
        Me.GroupLeistungsdaten.ResumeLayout(False)
        Me.GroupLeistungsdaten.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupLeistungsdaten As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents Lohnminuten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents Zyklus As System.Windows.Forms.ComboBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents Ausführung As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNeueLeistungID As Quatero.Controls.EvrovanButton
    Friend WithEvents LeistungName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents LeistungID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents BauelementName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents BauelementID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BaugruppeName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents BaugruppeID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents KapitelName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdNeueID As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbruch As Quatero.Controls.EvrovanButton
    Friend WithEvents LKapitelID As Quatero.Controls.evrovanLabel
    Friend WithEvents KapitelID As Quatero.Controls.EvrovanTextBox
End Class
