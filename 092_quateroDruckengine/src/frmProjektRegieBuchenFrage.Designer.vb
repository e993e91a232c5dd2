<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjektRegieBuchenFrage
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjektRegieBuchenFrage))
    Me.blnBucheProjektverwaltung = New System.Windows.Forms.CheckBox()
    Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
    Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
    Me.ExterneBemerkung = New Quatero.Controls.EvrovanTextBox()
    Me.DebiBemerkung = New Quatero.Controls.EvrovanTextBox()
    Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.strTextDebitorenBuchen = New Quatero.Controls.evrovanLabel()
    Me.CheckBox2 = New System.Windows.Forms.CheckBox()
    Me.blnBucheDebitoren = New System.Windows.Forms.CheckBox()
    Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
    Me.KundenBemerkung = New Quatero.Controls.EvrovanTextBox()
    Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
    Me.KundenBuchen = New System.Windows.Forms.CheckBox()
    Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
    Me.InfoTextABRech = New Quatero.Controls.evrovanLabel()
    Me.SchlußrechOhneABBuchen = New System.Windows.Forms.CheckBox()
    Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.cmdCancel = New Quatero.Controls.EvrovanButton()
    Me.cmdBuchen = New Quatero.Controls.EvrovanButton()
    Me.EvrovanGroupBox1.SuspendLayout()
    Me.EvrovanGroupBox2.SuspendLayout()
    Me.EvrovanGroupBox3.SuspendLayout()
    Me.EvrovanGroupBox4.SuspendLayout()
    Me.SuspendLayout()
    '
    'blnBucheProjektverwaltung
    '
    Me.blnBucheProjektverwaltung.AutoSize = True
    Me.blnBucheProjektverwaltung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.blnBucheProjektverwaltung.Location = New System.Drawing.Point(147, 19)
    Me.blnBucheProjektverwaltung.Name = "blnBucheProjektverwaltung"
    Me.blnBucheProjektverwaltung.Size = New System.Drawing.Size(233, 17)
    Me.blnBucheProjektverwaltung.TabIndex = 0
    Me.blnBucheProjektverwaltung.Text = "Werte in die Projektverwaltung übernehmen"
    Me.blnBucheProjektverwaltung.UseVisualStyleBackColor = True
    '
    'EvrovanGroupBox1
    '
    Me.EvrovanGroupBox1.Controls.Add(Me.blnBucheProjektverwaltung)
    Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 25)
    Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
    Me.EvrovanGroupBox1.Size = New System.Drawing.Size(421, 45)
    Me.EvrovanGroupBox1.TabIndex = 1
    Me.EvrovanGroupBox1.TabStop = False
    Me.EvrovanGroupBox1.Text = "Projektverwaltung"
    '
    'EvrovanGroupBox2
    '
    Me.EvrovanGroupBox2.Controls.Add(Me.ExterneBemerkung)
    Me.EvrovanGroupBox2.Controls.Add(Me.DebiBemerkung)
    Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel2)
    Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
    Me.EvrovanGroupBox2.Controls.Add(Me.strTextDebitorenBuchen)
    Me.EvrovanGroupBox2.Controls.Add(Me.CheckBox2)
    Me.EvrovanGroupBox2.Controls.Add(Me.blnBucheDebitoren)
    Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 92)
    Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
    Me.EvrovanGroupBox2.Size = New System.Drawing.Size(421, 136)
    Me.EvrovanGroupBox2.TabIndex = 2
    Me.EvrovanGroupBox2.TabStop = False
    Me.EvrovanGroupBox2.Text = "Debitoren"
    '
    'ExterneBemerkung
    '
    Me.ExterneBemerkung.Location = New System.Drawing.Point(131, 100)
    Me.ExterneBemerkung.Name = "ExterneBemerkung"
    Me.ExterneBemerkung.Size = New System.Drawing.Size(284, 20)
    Me.ExterneBemerkung.EvrovanDataBoundProzentBox = False
    Me.ExterneBemerkung.EvrovanFormatEnabled = False
    Me.ExterneBemerkung.EvrovanFormatString = "#,##0.00"
    Me.ExterneBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.ExterneBemerkung.EvrovanOnFocusCursorOnTextEnd = False
    Me.ExterneBemerkung.EvrovanProzentAusgabeAktivieren = False
    Me.ExterneBemerkung.EvrovanProzentText = "0,00000"
    Me.ExterneBemerkung.TabIndex = 6
    '
    'DebiBemerkung
    '
    Me.DebiBemerkung.Location = New System.Drawing.Point(131, 76)
    Me.DebiBemerkung.Name = "DebiBemerkung"
    Me.DebiBemerkung.Size = New System.Drawing.Size(284, 20)
    Me.DebiBemerkung.EvrovanDataBoundProzentBox = False
    Me.DebiBemerkung.EvrovanFormatEnabled = False
    Me.DebiBemerkung.EvrovanFormatString = "#,##0.00"
    Me.DebiBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.DebiBemerkung.EvrovanOnFocusCursorOnTextEnd = False
    Me.DebiBemerkung.EvrovanProzentAusgabeAktivieren = False
    Me.DebiBemerkung.EvrovanProzentText = "0,00000"
    Me.DebiBemerkung.TabIndex = 5
    '
    'EvrovanLabel2
    '
    Me.EvrovanLabel2.AutoSize = True
    Me.EvrovanLabel2.Location = New System.Drawing.Point(25, 103)
    Me.EvrovanLabel2.Name = "EvrovanLabel2"
    Me.EvrovanLabel2.Size = New System.Drawing.Size(100, 13)
    Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel2.TabIndex = 4
    Me.EvrovanLabel2.Text = "Externe Bemerkung"
    Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(64, 79)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(61, 13)
    Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel1.TabIndex = 3
    Me.EvrovanLabel1.Text = "Bemerkung"
    Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'strTextDebitorenBuchen
    '
    Me.strTextDebitorenBuchen.Location = New System.Drawing.Point(86, 24)
    Me.strTextDebitorenBuchen.Name = "strTextDebitorenBuchen"
    Me.strTextDebitorenBuchen.Size = New System.Drawing.Size(276, 29)
    Me.strTextDebitorenBuchen.EvrovanWährungAnzeigen = False
    Me.strTextDebitorenBuchen.TabIndex = 2
    Me.strTextDebitorenBuchen.Text = "Bankeinzug" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sadfsdfWWWq"
    Me.strTextDebitorenBuchen.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'CheckBox2
    '
    Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.CheckBox2.Location = New System.Drawing.Point(52, 56)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(328, 17)
    Me.CheckBox2.TabIndex = 1
    Me.CheckBox2.Text = "Bankeinzug"
    Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.CheckBox2.UseVisualStyleBackColor = True
    '
    'blnBucheDebitoren
    '
    Me.blnBucheDebitoren.AutoSize = True
    Me.blnBucheDebitoren.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.blnBucheDebitoren.Location = New System.Drawing.Point(365, 25)
    Me.blnBucheDebitoren.Name = "blnBucheDebitoren"
    Me.blnBucheDebitoren.Size = New System.Drawing.Size(15, 14)
    Me.blnBucheDebitoren.TabIndex = 0
    Me.blnBucheDebitoren.UseVisualStyleBackColor = True
    '
    'EvrovanGroupBox3
    '
    Me.EvrovanGroupBox3.Controls.Add(Me.KundenBemerkung)
    Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel4)
    Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel5)
    Me.EvrovanGroupBox3.Controls.Add(Me.KundenBuchen)
    Me.EvrovanGroupBox3.Location = New System.Drawing.Point(12, 243)
    Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
    Me.EvrovanGroupBox3.Size = New System.Drawing.Size(421, 85)
    Me.EvrovanGroupBox3.TabIndex = 7
    Me.EvrovanGroupBox3.TabStop = False
    Me.EvrovanGroupBox3.Text = "Kundenstatistik"
    '
    'KundenBemerkung
    '
    Me.KundenBemerkung.Location = New System.Drawing.Point(131, 55)
    Me.KundenBemerkung.Name = "KundenBemerkung"
    Me.KundenBemerkung.Size = New System.Drawing.Size(284, 20)
    Me.KundenBemerkung.EvrovanDataBoundProzentBox = False
    Me.KundenBemerkung.EvrovanFormatEnabled = False
    Me.KundenBemerkung.EvrovanFormatString = "#,##0.00"
    Me.KundenBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.KundenBemerkung.EvrovanOnFocusCursorOnTextEnd = False
    Me.KundenBemerkung.EvrovanProzentAusgabeAktivieren = False
    Me.KundenBemerkung.EvrovanProzentText = "0,00000"
    Me.KundenBemerkung.TabIndex = 5
    '
    'EvrovanLabel4
    '
    Me.EvrovanLabel4.AutoSize = True
    Me.EvrovanLabel4.Location = New System.Drawing.Point(64, 58)
    Me.EvrovanLabel4.Name = "EvrovanLabel4"
    Me.EvrovanLabel4.Size = New System.Drawing.Size(61, 13)
    Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel4.TabIndex = 3
    Me.EvrovanLabel4.Text = "Bemerkung"
    Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'EvrovanLabel5
    '
    Me.EvrovanLabel5.Location = New System.Drawing.Point(86, 24)
    Me.EvrovanLabel5.Name = "EvrovanLabel5"
    Me.EvrovanLabel5.Size = New System.Drawing.Size(276, 26)
    Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel5.TabIndex = 2
    Me.EvrovanLabel5.Text = "Bankeinzug" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sadf"
    Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'KundenBuchen
    '
    Me.KundenBuchen.AutoSize = True
    Me.KundenBuchen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.KundenBuchen.Location = New System.Drawing.Point(365, 27)
    Me.KundenBuchen.Name = "KundenBuchen"
    Me.KundenBuchen.Size = New System.Drawing.Size(15, 14)
    Me.KundenBuchen.TabIndex = 0
    Me.KundenBuchen.UseVisualStyleBackColor = True
    '
    'EvrovanGroupBox4
    '
    Me.EvrovanGroupBox4.Controls.Add(Me.InfoTextABRech)
    Me.EvrovanGroupBox4.Controls.Add(Me.SchlußrechOhneABBuchen)
    Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel6)
    Me.EvrovanGroupBox4.Controls.Add(Me.CheckBox1)
    Me.EvrovanGroupBox4.Location = New System.Drawing.Point(12, 334)
    Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
    Me.EvrovanGroupBox4.Size = New System.Drawing.Size(421, 85)
    Me.EvrovanGroupBox4.TabIndex = 8
    Me.EvrovanGroupBox4.TabStop = False
    Me.EvrovanGroupBox4.Text = "Kostenüberwachung"
    '
    'InfoTextABRech
    '
    Me.InfoTextABRech.Location = New System.Drawing.Point(6, 53)
    Me.InfoTextABRech.Name = "InfoTextABRech"
    Me.InfoTextABRech.Size = New System.Drawing.Size(356, 15)
    Me.InfoTextABRech.EvrovanWährungAnzeigen = False
    Me.InfoTextABRech.TabIndex = 4
    Me.InfoTextABRech.Text = "Rechnungsbetrag 1.234,23 vor Abzug von AB-Rechnungen buchen"
    Me.InfoTextABRech.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'SchlußrechOhneABBuchen
    '
    Me.SchlußrechOhneABBuchen.AutoSize = True
    Me.SchlußrechOhneABBuchen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.SchlußrechOhneABBuchen.Location = New System.Drawing.Point(365, 54)
    Me.SchlußrechOhneABBuchen.Name = "SchlußrechOhneABBuchen"
    Me.SchlußrechOhneABBuchen.Size = New System.Drawing.Size(15, 14)
    Me.SchlußrechOhneABBuchen.TabIndex = 3
    Me.SchlußrechOhneABBuchen.UseVisualStyleBackColor = True
    '
    'EvrovanLabel6
    '
    Me.EvrovanLabel6.Location = New System.Drawing.Point(9, 26)
    Me.EvrovanLabel6.Name = "EvrovanLabel6"
    Me.EvrovanLabel6.Size = New System.Drawing.Size(353, 15)
    Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel6.TabIndex = 2
    Me.EvrovanLabel6.Text = "Rechnung in Kostenüberwachung als Abschlagszahlung buchen"
    Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.CheckBox1.Location = New System.Drawing.Point(365, 27)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox1.TabIndex = 0
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCancel.Location = New System.Drawing.Point(328, 437)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(105, 32)
    Me.cmdCancel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdCancel.EvrovanClickOnEnter = False
    Me.cmdCancel.EvrovanImageKey = Nothing
    Me.cmdCancel.TabIndex = 9
    Me.cmdCancel.Text = "Nicht Buchen"
    Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'cmdBuchen
    '
    Me.cmdBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdBuchen.Location = New System.Drawing.Point(217, 437)
    Me.cmdBuchen.Name = "cmdBuchen"
    Me.cmdBuchen.Size = New System.Drawing.Size(105, 32)
    Me.cmdBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdBuchen.EvrovanClickOnEnter = False
    Me.cmdBuchen.EvrovanImageKey = Nothing
    Me.cmdBuchen.TabIndex = 10
    Me.cmdBuchen.Text = "Buchen"
    Me.cmdBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdBuchen.UseVisualStyleBackColor = True
    '
    'frmProjektRegieBuchenFrage
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(447, 482)
    Me.Controls.Add(Me.cmdBuchen)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.EvrovanGroupBox4)
    Me.Controls.Add(Me.EvrovanGroupBox3)
    Me.Controls.Add(Me.EvrovanGroupBox2)
    Me.Controls.Add(Me.EvrovanGroupBox1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmProjektRegieBuchenFrage"
    Me.Text = "Buchungen vornehmen"
    Me.EvrovanGroupBox1.ResumeLayout(False)
    Me.EvrovanGroupBox1.PerformLayout()
    Me.EvrovanGroupBox2.ResumeLayout(False)
    Me.EvrovanGroupBox2.PerformLayout()
    Me.EvrovanGroupBox3.ResumeLayout(False)
    Me.EvrovanGroupBox3.PerformLayout()
    Me.EvrovanGroupBox4.ResumeLayout(False)
    Me.EvrovanGroupBox4.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents blnBucheProjektverwaltung As System.Windows.Forms.CheckBox
  Friend WithEvents EvrovanGroupBox1 As Controls.EvrovanGroupBox
  Friend WithEvents EvrovanGroupBox2 As Controls.EvrovanGroupBox
  Friend WithEvents ExterneBemerkung As Controls.EvrovanTextBox
  Friend WithEvents DebiBemerkung As Controls.EvrovanTextBox
  Friend WithEvents EvrovanLabel2 As Controls.evrovanLabel
  Friend WithEvents EvrovanLabel1 As Controls.evrovanLabel
  Friend WithEvents strTextDebitorenBuchen As Controls.evrovanLabel
  Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
  Friend WithEvents blnBucheDebitoren As System.Windows.Forms.CheckBox
  Friend WithEvents EvrovanGroupBox3 As Controls.EvrovanGroupBox
  Friend WithEvents KundenBemerkung As Controls.EvrovanTextBox
  Friend WithEvents EvrovanLabel4 As Controls.evrovanLabel
  Friend WithEvents EvrovanLabel5 As Controls.evrovanLabel
  Friend WithEvents KundenBuchen As System.Windows.Forms.CheckBox
  Friend WithEvents EvrovanGroupBox4 As Controls.EvrovanGroupBox
  Friend WithEvents InfoTextABRech As Controls.evrovanLabel
  Friend WithEvents SchlußrechOhneABBuchen As System.Windows.Forms.CheckBox
  Friend WithEvents EvrovanLabel6 As Controls.evrovanLabel
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
  Friend WithEvents cmdCancel As Controls.EvrovanButton

  Friend WithEvents cmdBuchen As Controls.EvrovanButton
End Class
