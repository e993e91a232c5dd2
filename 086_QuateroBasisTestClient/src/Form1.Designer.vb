<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    Me.Button1 = New System.Windows.Forms.Button()
    Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.Button4 = New System.Windows.Forms.Button()
    Me.btnVorgabewerte = New Quatero.Controls.EvrovanButton()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.Button5 = New System.Windows.Forms.Button()
    Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
    Me.TextBox2 = New System.Windows.Forms.TextBox()
    Me.EvrovanTextBox5 = New Quatero.Controls.EvrovanTextBox()
    Me.TextBox3 = New System.Windows.Forms.TextBox()
    Me.TextBox4 = New System.Windows.Forms.TextBox()
    Me.TextBox5 = New System.Windows.Forms.TextBox()
    Me.TextBox6 = New System.Windows.Forms.TextBox()
    Me.txtAusgabeTest = New System.Windows.Forms.TextBox()
    Me.btnSqlShortUpdate = New System.Windows.Forms.Button()
    Me.btnForm2 = New System.Windows.Forms.Button()
    Me.Button6 = New System.Windows.Forms.Button()
    Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
    Me.Button7 = New System.Windows.Forms.Button()
    Me.Vondatum = New System.Windows.Forms.TextBox()
    Me.AufDatum = New System.Windows.Forms.TextBox()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.lblLokalerPfad = New Quatero.Controls.evrovanLabel()
    Me.lblDatenPfad = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
    Me.btnDatumAuswahl = New System.Windows.Forms.Button()
    Me.btnForm3 = New System.Windows.Forms.Button()
    Me.TextBox7 = New System.Windows.Forms.TextBox()
    Me.tbxNeueNummer = New System.Windows.Forms.TextBox()
    Me.btnNeueNummer = New System.Windows.Forms.Button()
    Me.Button9 = New System.Windows.Forms.Button()
    Me.btnProgLog = New System.Windows.Forms.Button()
    Me.btnTestLocks = New System.Windows.Forms.Button()
    Me.btnVorgabwerteWordvorlagen = New Quatero.Controls.EvrovanButton()
    Me.btnVorgabwerteVorgaben = New Quatero.Controls.EvrovanButton()
    Me.Button10 = New System.Windows.Forms.Button()
    Me.Button8 = New System.Windows.Forms.Button()
    Me.btnExcelTest = New System.Windows.Forms.Button()
    CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
    Me.EvrovanSplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Button1
    '
    Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button1.Location = New System.Drawing.Point(246, 518)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 23)
    Me.Button1.TabIndex = 9
    Me.Button1.TabStop = False
    Me.Button1.Text = "Button1"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'SubFormHolder1
    '
    Me.SubFormHolder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SubFormHolder1.Location = New System.Drawing.Point(12, 12)
    Me.SubFormHolder1.Name = "SubFormHolder1"
    Me.SubFormHolder1.Size = New System.Drawing.Size(781, 366)
    Me.SubFormHolder1.SubForm = Nothing
    Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
    Me.SubFormHolder1.SubFormOhneClose = Nothing
    Me.SubFormHolder1.TabIndex = 4
    '
    'Button2
    '
    Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button2.Location = New System.Drawing.Point(405, 571)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(75, 23)
    Me.Button2.TabIndex = 10
    Me.Button2.TabStop = False
    Me.Button2.Text = "Button2"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button3.Location = New System.Drawing.Point(408, 518)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(75, 23)
    Me.Button3.TabIndex = 11
    Me.Button3.TabStop = False
    Me.Button3.Text = "Button3"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'Button4
    '
    Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button4.Location = New System.Drawing.Point(489, 518)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(75, 23)
    Me.Button4.TabIndex = 11
    Me.Button4.TabStop = False
    Me.Button4.Text = "Button4"
    Me.Button4.UseVisualStyleBackColor = True
    '
    'btnVorgabewerte
    '
    Me.btnVorgabewerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnVorgabewerte.Location = New System.Drawing.Point(668, 714)
    Me.btnVorgabewerte.Name = "btnVorgabewerte"
    Me.btnVorgabewerte.Size = New System.Drawing.Size(136, 54)
    Me.btnVorgabewerte.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnVorgabewerte.EvrovanClickOnEnter = False
    Me.btnVorgabewerte.EvrovanImageKey = Nothing
    Me.btnVorgabewerte.TabIndex = 5
    Me.btnVorgabewerte.TabStop = False
    Me.btnVorgabewerte.Text = "Vorgabewerte"
    Me.btnVorgabewerte.UseVisualStyleBackColor = True
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(369, 126)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(100, 20)
    Me.TextBox1.TabIndex = 6
    Me.TextBox1.TabStop = False
    '
    'Button5
    '
    Me.Button5.Location = New System.Drawing.Point(475, 111)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(75, 23)
    Me.Button5.TabIndex = 0
    Me.Button5.TabStop = False
    Me.Button5.Text = "Button5"
    Me.Button5.UseVisualStyleBackColor = True
    '
    'MonthCalendar1
    '
    Me.MonthCalendar1.Location = New System.Drawing.Point(609, 444)
    Me.MonthCalendar1.Name = "MonthCalendar1"
    Me.MonthCalendar1.TabIndex = 8
    Me.MonthCalendar1.TabStop = False
    '
    'TextBox2
    '
    Me.TextBox2.ForeColor = System.Drawing.Color.Red
    Me.TextBox2.Location = New System.Drawing.Point(497, 61)
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(100, 20)
    Me.TextBox2.TabIndex = 13
    Me.TextBox2.TabStop = False
    Me.TextBox2.Text = "jjj"
    '
    'EvrovanTextBox5
    '
    Me.EvrovanTextBox5.ForeColor = System.Drawing.Color.Lime
    Me.EvrovanTextBox5.Location = New System.Drawing.Point(497, 88)
    Me.EvrovanTextBox5.Name = "EvrovanTextBox5"
    Me.EvrovanTextBox5.Size = New System.Drawing.Size(100, 20)
    Me.EvrovanTextBox5.EvrovanDataBoundProzentBox = False
    Me.EvrovanTextBox5.EvrovanFormatEnabled = False
    Me.EvrovanTextBox5.EvrovanFormatString = "#,##0.00"
    Me.EvrovanTextBox5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.EvrovanTextBox5.EvrovanOnFocusCursorOnTextEnd = False
    Me.EvrovanTextBox5.EvrovanOnFocusTextSelected = False
    Me.EvrovanTextBox5.EvrovanProzentAusgabeAktivieren = False
    Me.EvrovanTextBox5.EvrovanProzentText = "0,00000"
    Me.EvrovanTextBox5.EvrovanSetDefaultValue = True
    Me.EvrovanTextBox5.EvrovanWinContextMenuEnabled = True
    Me.EvrovanTextBox5.TabIndex = 14
    Me.EvrovanTextBox5.TabStop = False
    Me.EvrovanTextBox5.Text = "lol"
    '
    'TextBox3
    '
    Me.TextBox3.Location = New System.Drawing.Point(3, 60)
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(100, 20)
    Me.TextBox3.TabIndex = 15
    Me.TextBox3.TabStop = False
    '
    'TextBox4
    '
    Me.TextBox4.Location = New System.Drawing.Point(3, 87)
    Me.TextBox4.Name = "TextBox4"
    Me.TextBox4.Size = New System.Drawing.Size(100, 20)
    Me.TextBox4.TabIndex = 16
    Me.TextBox4.TabStop = False
    '
    'TextBox5
    '
    Me.TextBox5.Location = New System.Drawing.Point(3, 114)
    Me.TextBox5.Name = "TextBox5"
    Me.TextBox5.Size = New System.Drawing.Size(100, 20)
    Me.TextBox5.TabIndex = 17
    Me.TextBox5.TabStop = False
    '
    'TextBox6
    '
    Me.TextBox6.Location = New System.Drawing.Point(3, 141)
    Me.TextBox6.Name = "TextBox6"
    Me.TextBox6.Size = New System.Drawing.Size(100, 20)
    Me.TextBox6.TabIndex = 18
    Me.TextBox6.TabStop = False
    '
    'txtAusgabeTest
    '
    Me.txtAusgabeTest.Location = New System.Drawing.Point(109, 20)
    Me.txtAusgabeTest.Multiline = True
    Me.txtAusgabeTest.Name = "txtAusgabeTest"
    Me.txtAusgabeTest.Size = New System.Drawing.Size(513, 76)
    Me.txtAusgabeTest.TabIndex = 19
    Me.txtAusgabeTest.TabStop = False
    '
    'btnSqlShortUpdate
    '
    Me.btnSqlShortUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnSqlShortUpdate.Location = New System.Drawing.Point(53, 517)
    Me.btnSqlShortUpdate.Name = "btnSqlShortUpdate"
    Me.btnSqlShortUpdate.Size = New System.Drawing.Size(178, 23)
    Me.btnSqlShortUpdate.TabIndex = 21
    Me.btnSqlShortUpdate.TabStop = False
    Me.btnSqlShortUpdate.Text = "SqlShortUpdate testen"
    Me.btnSqlShortUpdate.UseVisualStyleBackColor = True
    '
    'btnForm2
    '
    Me.btnForm2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnForm2.Location = New System.Drawing.Point(668, 658)
    Me.btnForm2.Name = "btnForm2"
    Me.btnForm2.Size = New System.Drawing.Size(136, 50)
    Me.btnForm2.TabIndex = 24
    Me.btnForm2.Text = "Form2"
    Me.btnForm2.UseVisualStyleBackColor = True
    '
    'Button6
    '
    Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button6.Location = New System.Drawing.Point(513, 714)
    Me.Button6.Name = "Button6"
    Me.Button6.Size = New System.Drawing.Size(149, 57)
    Me.Button6.TabIndex = 25
    Me.Button6.Text = "Button6"
    Me.Button6.UseVisualStyleBackColor = True
    '
    'EvrovanSplitContainer1
    '
    Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanSplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(35, 402)
    Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
    '
    'EvrovanSplitContainer1.Panel1
    '
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.txtAusgabeTest)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox1)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.Button5)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox2)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanTextBox5)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox3)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox6)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox4)
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.TextBox5)
    Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(153, 306)
    Me.EvrovanSplitContainer1.SplitterDistance = 51
    Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
    Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
    Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
    Me.EvrovanSplitContainer1.TabIndex = 26
    '
    'Button7
    '
    Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button7.Location = New System.Drawing.Point(358, 714)
    Me.Button7.Name = "Button7"
    Me.Button7.Size = New System.Drawing.Size(149, 57)
    Me.Button7.TabIndex = 27
    Me.Button7.Text = "Button7"
    Me.Button7.UseVisualStyleBackColor = True
    '
    'Vondatum
    '
    Me.Vondatum.Location = New System.Drawing.Point(35, 727)
    Me.Vondatum.Name = "Vondatum"
    Me.Vondatum.Size = New System.Drawing.Size(100, 20)
    Me.Vondatum.TabIndex = 28
    Me.Vondatum.TabStop = False
    '
    'AufDatum
    '
    Me.AufDatum.Location = New System.Drawing.Point(145, 727)
    Me.AufDatum.Name = "AufDatum"
    Me.AufDatum.Size = New System.Drawing.Size(100, 20)
    Me.AufDatum.TabIndex = 29
    Me.AufDatum.TabStop = False
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(210, 392)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(64, 13)
    Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel1.TabIndex = 30
    Me.EvrovanLabel1.Text = "LokalerPfad"
    '
    'lblLokalerPfad
    '
    Me.lblLokalerPfad.AutoSize = True
    Me.lblLokalerPfad.Location = New System.Drawing.Point(280, 392)
    Me.lblLokalerPfad.Name = "lblLokalerPfad"
    Me.lblLokalerPfad.Size = New System.Drawing.Size(74, 13)
    Me.lblLokalerPfad.EvrovanWährungAnzeigen = False
    Me.lblLokalerPfad.TabIndex = 31
    Me.lblLokalerPfad.Text = "lblLokalerPfad"
    '
    'lblDatenPfad
    '
    Me.lblDatenPfad.AutoSize = True
    Me.lblDatenPfad.Location = New System.Drawing.Point(280, 414)
    Me.lblDatenPfad.Name = "lblDatenPfad"
    Me.lblDatenPfad.Size = New System.Drawing.Size(68, 13)
    Me.lblDatenPfad.EvrovanWährungAnzeigen = False
    Me.lblDatenPfad.TabIndex = 33
    Me.lblDatenPfad.Text = "lblDatenPfad"
    '
    'EvrovanLabel3
    '
    Me.EvrovanLabel3.AutoSize = True
    Me.EvrovanLabel3.Location = New System.Drawing.Point(210, 414)
    Me.EvrovanLabel3.Name = "EvrovanLabel3"
    Me.EvrovanLabel3.Size = New System.Drawing.Size(58, 13)
    Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel3.TabIndex = 32
    Me.EvrovanLabel3.Text = "DatenPfad"
    '
    'btnDatumAuswahl
    '
    Me.btnDatumAuswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnDatumAuswahl.Location = New System.Drawing.Point(408, 476)
    Me.btnDatumAuswahl.Name = "btnDatumAuswahl"
    Me.btnDatumAuswahl.Size = New System.Drawing.Size(165, 23)
    Me.btnDatumAuswahl.TabIndex = 34
    Me.btnDatumAuswahl.TabStop = False
    Me.btnDatumAuswahl.Text = "FormDatumAuswahl Test"
    Me.btnDatumAuswahl.UseVisualStyleBackColor = True
    '
    'btnForm3
    '
    Me.btnForm3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnForm3.Location = New System.Drawing.Point(513, 649)
    Me.btnForm3.Name = "btnForm3"
    Me.btnForm3.Size = New System.Drawing.Size(136, 50)
    Me.btnForm3.TabIndex = 35
    Me.btnForm3.Text = "Form3"
    Me.btnForm3.UseVisualStyleBackColor = True
    '
    'TextBox7
    '
    Me.TextBox7.Location = New System.Drawing.Point(317, 573)
    Me.TextBox7.Name = "TextBox7"
    Me.TextBox7.Size = New System.Drawing.Size(82, 20)
    Me.TextBox7.TabIndex = 36
    '
    'tbxNeueNummer
    '
    Me.tbxNeueNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.tbxNeueNummer.Location = New System.Drawing.Point(348, 658)
    Me.tbxNeueNummer.Name = "tbxNeueNummer"
    Me.tbxNeueNummer.Size = New System.Drawing.Size(117, 20)
    Me.tbxNeueNummer.TabIndex = 37
    '
    'btnNeueNummer
    '
    Me.btnNeueNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnNeueNummer.Location = New System.Drawing.Point(348, 632)
    Me.btnNeueNummer.Name = "btnNeueNummer"
    Me.btnNeueNummer.Size = New System.Drawing.Size(117, 23)
    Me.btnNeueNummer.TabIndex = 38
    Me.btnNeueNummer.TabStop = False
    Me.btnNeueNummer.Text = "NeueNummerHolen"
    Me.btnNeueNummer.UseVisualStyleBackColor = True
    '
    'Button9
    '
    Me.Button9.Location = New System.Drawing.Point(407, 444)
    Me.Button9.Name = "Button9"
    Me.Button9.Size = New System.Drawing.Size(166, 23)
    Me.Button9.TabIndex = 39
    Me.Button9.Text = "EvrovanStapelEingabeBox Test"
    Me.Button9.UseVisualStyleBackColor = True
    '
    'btnProgLog
    '
    Me.btnProgLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnProgLog.Location = New System.Drawing.Point(206, 649)
    Me.btnProgLog.Name = "btnProgLog"
    Me.btnProgLog.Size = New System.Drawing.Size(136, 50)
    Me.btnProgLog.TabIndex = 40
    Me.btnProgLog.Text = "System_ProgLog"
    Me.btnProgLog.UseVisualStyleBackColor = True
    '
    'btnTestLocks
    '
    Me.btnTestLocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnTestLocks.Location = New System.Drawing.Point(609, 384)
    Me.btnTestLocks.Name = "btnTestLocks"
    Me.btnTestLocks.Size = New System.Drawing.Size(136, 50)
    Me.btnTestLocks.TabIndex = 41
    Me.btnTestLocks.Text = "Test_Locks"
    Me.btnTestLocks.UseVisualStyleBackColor = True
    '
    'btnVorgabwerteWordvorlagen
    '
    Me.btnVorgabwerteWordvorlagen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnVorgabwerteWordvorlagen.Location = New System.Drawing.Point(624, 598)
    Me.btnVorgabwerteWordvorlagen.Name = "btnVorgabwerteWordvorlagen"
    Me.btnVorgabwerteWordvorlagen.Size = New System.Drawing.Size(87, 54)
    Me.btnVorgabwerteWordvorlagen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnVorgabwerteWordvorlagen.EvrovanClickOnEnter = False
    Me.btnVorgabwerteWordvorlagen.EvrovanImageKey = Nothing
    Me.btnVorgabwerteWordvorlagen.TabIndex = 42
    Me.btnVorgabwerteWordvorlagen.TabStop = False
    Me.btnVorgabwerteWordvorlagen.Text = "Vorgabewerte - Wordvorlagen"
    Me.btnVorgabwerteWordvorlagen.UseVisualStyleBackColor = True
    '
    'btnVorgabwerteVorgaben
    '
    Me.btnVorgabwerteVorgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnVorgabwerteVorgaben.Location = New System.Drawing.Point(717, 598)
    Me.btnVorgabwerteVorgaben.Name = "btnVorgabwerteVorgaben"
    Me.btnVorgabwerteVorgaben.Size = New System.Drawing.Size(87, 54)
    Me.btnVorgabwerteVorgaben.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnVorgabwerteVorgaben.EvrovanClickOnEnter = False
    Me.btnVorgabwerteVorgaben.EvrovanImageKey = Nothing
    Me.btnVorgabwerteVorgaben.TabIndex = 43
    Me.btnVorgabwerteVorgaben.TabStop = False
    Me.btnVorgabwerteVorgaben.Text = "Vorgabewerte - Vorgaben"
    Me.btnVorgabwerteVorgaben.UseVisualStyleBackColor = True
    '
    'Button10
    '
    Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button10.Location = New System.Drawing.Point(498, 570)
    Me.Button10.Name = "Button10"
    Me.Button10.Size = New System.Drawing.Size(75, 23)
    Me.Button10.TabIndex = 44
    Me.Button10.TabStop = False
    Me.Button10.Text = "Flattern"
    Me.Button10.UseVisualStyleBackColor = True
    '
    'Button8
    '
    Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Button8.Location = New System.Drawing.Point(213, 570)
    Me.Button8.Name = "Button8"
    Me.Button8.Size = New System.Drawing.Size(75, 23)
    Me.Button8.TabIndex = 45
    Me.Button8.TabStop = False
    Me.Button8.Text = "Button8"
    Me.Button8.UseVisualStyleBackColor = True
    '
    'btnExcelTest
    '
    Me.btnExcelTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExcelTest.Location = New System.Drawing.Point(428, 377)
    Me.btnExcelTest.Name = "btnExcelTest"
    Me.btnExcelTest.Size = New System.Drawing.Size(136, 50)
    Me.btnExcelTest.TabIndex = 46
    Me.btnExcelTest.Text = "ExcelTest"
    Me.btnExcelTest.UseVisualStyleBackColor = True
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(805, 759)
    Me.Controls.Add(Me.btnExcelTest)
    Me.Controls.Add(Me.Button8)
    Me.Controls.Add(Me.Button10)
    Me.Controls.Add(Me.btnVorgabwerteVorgaben)
    Me.Controls.Add(Me.btnVorgabwerteWordvorlagen)
    Me.Controls.Add(Me.btnTestLocks)
    Me.Controls.Add(Me.btnProgLog)
    Me.Controls.Add(Me.Button9)
    Me.Controls.Add(Me.btnNeueNummer)
    Me.Controls.Add(Me.tbxNeueNummer)
    Me.Controls.Add(Me.TextBox7)
    Me.Controls.Add(Me.btnForm3)
    Me.Controls.Add(Me.btnDatumAuswahl)
    Me.Controls.Add(Me.lblDatenPfad)
    Me.Controls.Add(Me.EvrovanLabel3)
    Me.Controls.Add(Me.lblLokalerPfad)
    Me.Controls.Add(Me.EvrovanLabel1)
    Me.Controls.Add(Me.AufDatum)
    Me.Controls.Add(Me.Vondatum)
    Me.Controls.Add(Me.Button7)
    Me.Controls.Add(Me.EvrovanSplitContainer1)
    Me.Controls.Add(Me.Button6)
    Me.Controls.Add(Me.btnForm2)
    Me.Controls.Add(Me.btnSqlShortUpdate)
    Me.Controls.Add(Me.MonthCalendar1)
    Me.Controls.Add(Me.btnVorgabewerte)
    Me.Controls.Add(Me.Button4)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.SubFormHolder1)
    Me.Controls.Add(Me.Button1)
    Me.Name = "Form1"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = -5
    Me.EvrovanFormMouseDownEnabled = True
    Me.EvrovanFormTabWithEnterEnabled = True
    Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone
    Me.Text = "Form1"
    Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
    Me.EvrovanSplitContainer1.Panel1.PerformLayout()
    CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanSplitContainer1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents btnVorgabewerte As Quatero.Controls.EvrovanButton
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Button5 As System.Windows.Forms.Button
  Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
  Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
  Friend WithEvents EvrovanTextBox5 As Quatero.Controls.EvrovanTextBox
  Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
  Friend WithEvents txtAusgabeTest As System.Windows.Forms.TextBox
  Friend WithEvents btnSqlShortUpdate As System.Windows.Forms.Button
  Friend WithEvents btnForm2 As System.Windows.Forms.Button
  Friend WithEvents Button6 As System.Windows.Forms.Button
  Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
  Friend WithEvents Button7 As System.Windows.Forms.Button
  Friend WithEvents Vondatum As System.Windows.Forms.TextBox
  Friend WithEvents AufDatum As System.Windows.Forms.TextBox
  Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
  Friend WithEvents lblLokalerPfad As Quatero.Controls.evrovanLabel
  Friend WithEvents lblDatenPfad As Quatero.Controls.evrovanLabel
  Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
  Friend WithEvents btnDatumAuswahl As System.Windows.Forms.Button
  Friend WithEvents btnForm3 As System.Windows.Forms.Button
  Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
  Friend WithEvents tbxNeueNummer As System.Windows.Forms.TextBox
  Friend WithEvents btnNeueNummer As System.Windows.Forms.Button
  Friend WithEvents Button9 As System.Windows.Forms.Button
  Friend WithEvents btnProgLog As System.Windows.Forms.Button
  Friend WithEvents btnTestLocks As System.Windows.Forms.Button
  Friend WithEvents btnVorgabwerteWordvorlagen As Quatero.Controls.EvrovanButton
  Friend WithEvents btnVorgabwerteVorgaben As Quatero.Controls.EvrovanButton
  Friend WithEvents Button10 As System.Windows.Forms.Button
  Friend WithEvents Button8 As System.Windows.Forms.Button
  Friend WithEvents btnExcelTest As System.Windows.Forms.Button

End Class
