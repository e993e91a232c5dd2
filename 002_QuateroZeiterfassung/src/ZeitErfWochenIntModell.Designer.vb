<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfWochenIntModell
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
        Me.components = New System.ComponentModel.Container()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.tsJährlich = New DevExpress.XtraEditors.ToggleSwitch()
        Me.deJahr = New DevExpress.XtraEditors.DateEdit()
        Me.ExpanderTitel = New Quatero.Controls.evrovanLabel()
        Me.BtnExpand = New System.Windows.Forms.Button()
        Me.PanExpander = New System.Windows.Forms.Panel()
        Me.SubFormWochenModell = New Quatero.Controls.SubFormHolder()
        Me.vonKwUD = New System.Windows.Forms.NumericUpDown()
        Me.bisKwUD = New System.Windows.Forms.NumericUpDown()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.txtTyp = New Quatero.Controls.EvrovanTextBox()
        Me.lbTyp = New System.Windows.Forms.Label()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.txtMaID = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanComboboxWIAZ = New Quatero.Controls.EvrovanComboBox()
        Me.TimerExpander = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCollapse = New System.Windows.Forms.Timer(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.tsJährlich.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deJahr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanExpander.SuspendLayout()
        CType(Me.vonKwUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bisKwUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.tsJährlich)
        Me.EvrovanGroupBox1.Controls.Add(Me.deJahr)
        Me.EvrovanGroupBox1.Controls.Add(Me.ExpanderTitel)
        Me.EvrovanGroupBox1.Controls.Add(Me.BtnExpand)
        Me.EvrovanGroupBox1.Controls.Add(Me.PanExpander)
        Me.EvrovanGroupBox1.Controls.Add(Me.vonKwUD)
        Me.EvrovanGroupBox1.Controls.Add(Me.bisKwUD)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtTyp)
        Me.EvrovanGroupBox1.Controls.Add(Me.lbTyp)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtMaID)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanComboboxWIAZ)
        Me.EvrovanGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(729, 615)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "2015"
        '
        'tsJährlich
        '
        Me.tsJährlich.Location = New System.Drawing.Point(384, 43)
        Me.tsJährlich.Name = "tsJährlich"
        Me.tsJährlich.Properties.LookAndFeel.SkinMaskColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tsJährlich.Properties.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tsJährlich.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.tsJährlich.Properties.OffText = "einmalig"
        Me.tsJährlich.Properties.OnText = "jährlich"
        Me.tsJährlich.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tsJährlich.Size = New System.Drawing.Size(115, 24)
        Me.tsJährlich.TabIndex = 24
        '
        'deJahr
        '
        Me.deJahr.EditValue = Nothing
        Me.deJahr.Location = New System.Drawing.Point(170, 45)
        Me.deJahr.Name = "deJahr"
        Me.deJahr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deJahr.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.deJahr.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deJahr.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "yyyy"
        Me.deJahr.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.deJahr.Properties.DisplayFormat.FormatString = "yyyy"
        Me.deJahr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.deJahr.Properties.EditFormat.FormatString = "yyyy"
        Me.deJahr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.deJahr.Properties.Mask.EditMask = "yyyy"
        Me.deJahr.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.deJahr.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView
        Me.deJahr.Size = New System.Drawing.Size(208, 20)
        Me.deJahr.TabIndex = 23
        '
        'ExpanderTitel
        '
        Me.ExpanderTitel.AutoSize = True
        Me.ExpanderTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpanderTitel.Location = New System.Drawing.Point(34, 190)
        Me.ExpanderTitel.Name = "ExpanderTitel"
        Me.ExpanderTitel.Size = New System.Drawing.Size(157, 13)
        Me.ExpanderTitel.EvrovanWährungAnzeigen = False
        Me.ExpanderTitel.TabIndex = 22
        Me.ExpanderTitel.Text = "Arbeitszeitmodell anzeigen"
        '
        'BtnExpand
        '
        Me.BtnExpand.Image = Global.Quatero.Zeiterfassung.My.Resources.Resources.PfeilNachUnten
        Me.BtnExpand.Location = New System.Drawing.Point(6, 185)
        Me.BtnExpand.Name = "BtnExpand"
        Me.BtnExpand.Size = New System.Drawing.Size(22, 23)
        Me.BtnExpand.TabIndex = 4
        Me.BtnExpand.UseVisualStyleBackColor = True
        '
        'PanExpander
        '
        Me.PanExpander.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanExpander.Controls.Add(Me.SubFormWochenModell)
        Me.PanExpander.Location = New System.Drawing.Point(6, 207)
        Me.PanExpander.Name = "PanExpander"
        Me.PanExpander.Size = New System.Drawing.Size(711, 1)
        Me.PanExpander.TabIndex = 20
        '
        'SubFormWochenModell
        '
        Me.SubFormWochenModell.AutoScrollMinSize = New System.Drawing.Size(0, 555)
        Me.SubFormWochenModell.AutoSize = True
        Me.SubFormWochenModell.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SubFormWochenModell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormWochenModell.Location = New System.Drawing.Point(0, 0)
        Me.SubFormWochenModell.MaximumSize = New System.Drawing.Size(1000, 548)
        Me.SubFormWochenModell.Name = "SubFormWochenModell"
        Me.SubFormWochenModell.Size = New System.Drawing.Size(711, 1)
        Me.SubFormWochenModell.SubForm = Nothing
        Me.SubFormWochenModell.SubFormDockStyle = System.Windows.Forms.DockStyle.None
        Me.SubFormWochenModell.SubFormOhneClose = Nothing
        Me.SubFormWochenModell.TabIndex = 18
        '
        'vonKwUD
        '
        Me.vonKwUD.Location = New System.Drawing.Point(170, 72)
        Me.vonKwUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.vonKwUD.Name = "vonKwUD"
        Me.vonKwUD.Size = New System.Drawing.Size(208, 20)
        Me.vonKwUD.TabIndex = 1
        Me.vonKwUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bisKwUD
        '
        Me.bisKwUD.Location = New System.Drawing.Point(170, 98)
        Me.bisKwUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.bisKwUD.Name = "bisKwUD"
        Me.bisKwUD.Size = New System.Drawing.Size(208, 20)
        Me.bisKwUD.TabIndex = 2
        Me.bisKwUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(139, 153)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(25, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 13
        Me.EvrovanLabel6.Text = "Typ"
        Me.EvrovanLabel6.Visible = False
        '
        'txtTyp
        '
        Me.txtTyp.Location = New System.Drawing.Point(170, 150)
        Me.txtTyp.Name = "txtTyp"
        Me.txtTyp.ReadOnly = True
        Me.txtTyp.Size = New System.Drawing.Size(208, 20)
        Me.txtTyp.EvrovanDataBoundProzentBox = False
        Me.txtTyp.EvrovanFormatEnabled = False
        Me.txtTyp.EvrovanFormatString = "#,##0.00"
        Me.txtTyp.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTyp.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTyp.EvrovanOnFocusTextSelected = False
        Me.txtTyp.EvrovanProzentAusgabeAktivieren = False
        Me.txtTyp.EvrovanProzentText = "0,00000"
        Me.txtTyp.EvrovanSetDefaultValue = True
        Me.txtTyp.EvrovanWinContextMenuEnabled = True
        Me.txtTyp.TabIndex = 12
        Me.txtTyp.TabStop = False
        Me.txtTyp.Visible = False
        '
        'lbTyp
        '
        Me.lbTyp.AutoSize = True
        Me.lbTyp.Location = New System.Drawing.Point(473, 22)
        Me.lbTyp.Name = "lbTyp"
        Me.lbTyp.Size = New System.Drawing.Size(13, 13)
        Me.lbTyp.TabIndex = 11
        Me.lbTyp.Text = "1"
        Me.lbTyp.Visible = False
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(108, 22)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 10
        Me.EvrovanLabel5.Text = "Mitarbeiter"
        '
        'txtMaID
        '
        Me.txtMaID.Location = New System.Drawing.Point(170, 19)
        Me.txtMaID.Name = "txtMaID"
        Me.txtMaID.ReadOnly = True
        Me.txtMaID.Size = New System.Drawing.Size(208, 20)
        Me.txtMaID.EvrovanDataBoundProzentBox = True
        Me.txtMaID.EvrovanFormatEnabled = False
        Me.txtMaID.EvrovanFormatString = "#,##0.00"
        Me.txtMaID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMaID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMaID.EvrovanOnFocusTextSelected = False
        Me.txtMaID.EvrovanProzentAusgabeAktivieren = False
        Me.txtMaID.EvrovanProzentText = "0,00000"
        Me.txtMaID.EvrovanSetDefaultValue = True
        Me.txtMaID.EvrovanWinContextMenuEnabled = True
        Me.txtMaID.TabIndex = 9
        Me.txtMaID.TabStop = False
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(79, 130)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(85, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 8
        Me.EvrovanLabel4.Text = "Arbeitszeitmodell"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(118, 74)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 5
        Me.EvrovanLabel3.Text = "von KW"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(123, 100)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(41, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 4
        Me.EvrovanLabel2.Text = "bis KW"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(137, 48)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(27, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 3
        Me.EvrovanLabel1.Text = "Jahr"
        '
        'EvrovanComboboxWIAZ
        '
        Me.EvrovanComboboxWIAZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EvrovanComboboxWIAZ.Location = New System.Drawing.Point(170, 123)
        Me.EvrovanComboboxWIAZ.Name = "EvrovanComboboxWIAZ"
        Me.EvrovanComboboxWIAZ.Size = New System.Drawing.Size(208, 21)
        Me.EvrovanComboboxWIAZ.TabIndex = 3
        '
        'TimerExpander
        '
        Me.TimerExpander.Interval = 10
        '
        'TimerCollapse
        '
        Me.TimerCollapse.Interval = 10
        '
        'ZeitErfWochenIntModell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(729, 615)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ZeitErfWochenIntModell"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -40
        Me.Text = "ZeitErfWochenIntModell"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.tsJährlich.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deJahr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanExpander.ResumeLayout(False)
        Me.PanExpander.PerformLayout()
        CType(Me.vonKwUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bisKwUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTyp As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lbTyp As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtMaID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanComboboxWIAZ As Quatero.Controls.EvrovanComboBox
    Friend WithEvents vonKwUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents bisKwUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents SubFormWochenModell As Quatero.Controls.SubFormHolder
    Friend WithEvents BtnExpand As System.Windows.Forms.Button
    Friend WithEvents PanExpander As System.Windows.Forms.Panel
    Private WithEvents TimerCollapse As System.Windows.Forms.Timer
    Private WithEvents TimerExpander As System.Windows.Forms.Timer
    Friend WithEvents ExpanderTitel As Quatero.Controls.evrovanLabel
    Friend WithEvents deJahr As DevExpress.XtraEditors.DateEdit
    Friend WithEvents tsJährlich As DevExpress.XtraEditors.ToggleSwitch
End Class
