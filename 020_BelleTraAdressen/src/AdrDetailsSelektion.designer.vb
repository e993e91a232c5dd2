<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsSelektion
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsSelektion))
        Me.grpSelektion = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbUserdef12 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbUserdef11 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbUserdef10 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbUserdef9 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbUserdef8 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbUserdef7 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbUserdef6 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbUserdef5 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbUserdef4 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUserdef3 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbUserdef2 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbUserdef1 = New Quatero.Controls.EvrovanComboBox()
        Me.lblUserdef1 = New System.Windows.Forms.Label()
        Me.bsSelektion = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpSelektion.SuspendLayout()
        CType(Me.bsSelektion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSelektion
        '
        Me.grpSelektion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSelektion.Controls.Add(Me.Label5)
        Me.grpSelektion.Controls.Add(Me.Label3)
        Me.grpSelektion.Controls.Add(Me.Label22)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef12)
        Me.grpSelektion.Controls.Add(Me.lblUserdef12)
        Me.grpSelektion.Controls.Add(Me.Label20)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef11)
        Me.grpSelektion.Controls.Add(Me.lblUserdef11)
        Me.grpSelektion.Controls.Add(Me.Label18)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef10)
        Me.grpSelektion.Controls.Add(Me.lblUserdef10)
        Me.grpSelektion.Controls.Add(Me.Label16)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef9)
        Me.grpSelektion.Controls.Add(Me.lblUserdef9)
        Me.grpSelektion.Controls.Add(Me.Label14)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef8)
        Me.grpSelektion.Controls.Add(Me.lblUserdef8)
        Me.grpSelektion.Controls.Add(Me.Label12)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef7)
        Me.grpSelektion.Controls.Add(Me.lblUserdef7)
        Me.grpSelektion.Controls.Add(Me.Label10)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef6)
        Me.grpSelektion.Controls.Add(Me.lblUserdef6)
        Me.grpSelektion.Controls.Add(Me.Label8)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef5)
        Me.grpSelektion.Controls.Add(Me.lblUserdef5)
        Me.grpSelektion.Controls.Add(Me.Label6)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef4)
        Me.grpSelektion.Controls.Add(Me.lblUserdef4)
        Me.grpSelektion.Controls.Add(Me.Label4)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef3)
        Me.grpSelektion.Controls.Add(Me.lblUserdef3)
        Me.grpSelektion.Controls.Add(Me.Label2)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef2)
        Me.grpSelektion.Controls.Add(Me.lblUserdef2)
        Me.grpSelektion.Controls.Add(Me.Label1)
        Me.grpSelektion.Controls.Add(Me.cmbUserdef1)
        Me.grpSelektion.Controls.Add(Me.lblUserdef1)
        Me.grpSelektion.Location = New System.Drawing.Point(5, 0)
        Me.grpSelektion.Name = "grpSelektion"
        Me.grpSelektion.Size = New System.Drawing.Size(508, 362)
        Me.grpSelektion.TabIndex = 0
        Me.grpSelektion.TabStop = False
        Me.grpSelektion.Text = "Selektion"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(27, 329)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "12"
        '
        'cmbUserdef12
        '
        Me.cmbUserdef12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef12.FormattingEnabled = True
        Me.cmbUserdef12.Location = New System.Drawing.Point(212, 326)
        Me.cmbUserdef12.Name = "cmbUserdef12"
        Me.cmbUserdef12.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef12.TabIndex = 11
        '
        'lblUserdef12
        '
        Me.lblUserdef12.Location = New System.Drawing.Point(58, 329)
        Me.lblUserdef12.Name = "lblUserdef12"
        Me.lblUserdef12.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef12.TabIndex = 33
        Me.lblUserdef12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(27, 302)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "11"
        '
        'cmbUserdef11
        '
        Me.cmbUserdef11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef11.FormattingEnabled = True
        Me.cmbUserdef11.Location = New System.Drawing.Point(212, 299)
        Me.cmbUserdef11.Name = "cmbUserdef11"
        Me.cmbUserdef11.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef11.TabIndex = 10
        '
        'lblUserdef11
        '
        Me.lblUserdef11.Location = New System.Drawing.Point(58, 302)
        Me.lblUserdef11.Name = "lblUserdef11"
        Me.lblUserdef11.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef11.TabIndex = 30
        Me.lblUserdef11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(27, 275)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "10"
        '
        'cmbUserdef10
        '
        Me.cmbUserdef10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef10.FormattingEnabled = True
        Me.cmbUserdef10.Location = New System.Drawing.Point(212, 272)
        Me.cmbUserdef10.MaxLength = 30
        Me.cmbUserdef10.Name = "cmbUserdef10"
        Me.cmbUserdef10.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef10.TabIndex = 9
        '
        'lblUserdef10
        '
        Me.lblUserdef10.Location = New System.Drawing.Point(58, 275)
        Me.lblUserdef10.Name = "lblUserdef10"
        Me.lblUserdef10.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef10.TabIndex = 27
        Me.lblUserdef10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 248)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "9"
        '
        'cmbUserdef9
        '
        Me.cmbUserdef9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef9.FormattingEnabled = True
        Me.cmbUserdef9.Location = New System.Drawing.Point(212, 245)
        Me.cmbUserdef9.MaxLength = 30
        Me.cmbUserdef9.Name = "cmbUserdef9"
        Me.cmbUserdef9.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef9.TabIndex = 8
        '
        'lblUserdef9
        '
        Me.lblUserdef9.Location = New System.Drawing.Point(58, 248)
        Me.lblUserdef9.Name = "lblUserdef9"
        Me.lblUserdef9.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef9.TabIndex = 24
        Me.lblUserdef9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 221)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "8"
        '
        'cmbUserdef8
        '
        Me.cmbUserdef8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef8.FormattingEnabled = True
        Me.cmbUserdef8.Location = New System.Drawing.Point(212, 218)
        Me.cmbUserdef8.MaxLength = 30
        Me.cmbUserdef8.Name = "cmbUserdef8"
        Me.cmbUserdef8.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef8.TabIndex = 7
        '
        'lblUserdef8
        '
        Me.lblUserdef8.Location = New System.Drawing.Point(58, 221)
        Me.lblUserdef8.Name = "lblUserdef8"
        Me.lblUserdef8.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef8.TabIndex = 21
        Me.lblUserdef8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 194)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "7"
        '
        'cmbUserdef7
        '
        Me.cmbUserdef7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef7.FormattingEnabled = True
        Me.cmbUserdef7.Location = New System.Drawing.Point(212, 191)
        Me.cmbUserdef7.MaxLength = 30
        Me.cmbUserdef7.Name = "cmbUserdef7"
        Me.cmbUserdef7.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef7.TabIndex = 6
        '
        'lblUserdef7
        '
        Me.lblUserdef7.Location = New System.Drawing.Point(58, 194)
        Me.lblUserdef7.Name = "lblUserdef7"
        Me.lblUserdef7.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef7.TabIndex = 18
        Me.lblUserdef7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "6"
        '
        'cmbUserdef6
        '
        Me.cmbUserdef6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef6.FormattingEnabled = True
        Me.cmbUserdef6.Location = New System.Drawing.Point(212, 164)
        Me.cmbUserdef6.MaxLength = 30
        Me.cmbUserdef6.Name = "cmbUserdef6"
        Me.cmbUserdef6.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef6.TabIndex = 5
        '
        'lblUserdef6
        '
        Me.lblUserdef6.Location = New System.Drawing.Point(58, 167)
        Me.lblUserdef6.Name = "lblUserdef6"
        Me.lblUserdef6.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef6.TabIndex = 15
        Me.lblUserdef6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "5"
        '
        'cmbUserdef5
        '
        Me.cmbUserdef5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef5.FormattingEnabled = True
        Me.cmbUserdef5.Location = New System.Drawing.Point(212, 137)
        Me.cmbUserdef5.MaxLength = 30
        Me.cmbUserdef5.Name = "cmbUserdef5"
        Me.cmbUserdef5.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef5.TabIndex = 4
        '
        'lblUserdef5
        '
        Me.lblUserdef5.Location = New System.Drawing.Point(58, 140)
        Me.lblUserdef5.Name = "lblUserdef5"
        Me.lblUserdef5.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef5.TabIndex = 12
        Me.lblUserdef5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "4"
        '
        'cmbUserdef4
        '
        Me.cmbUserdef4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef4.FormattingEnabled = True
        Me.cmbUserdef4.Location = New System.Drawing.Point(212, 110)
        Me.cmbUserdef4.MaxLength = 30
        Me.cmbUserdef4.Name = "cmbUserdef4"
        Me.cmbUserdef4.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef4.TabIndex = 3
        '
        'lblUserdef4
        '
        Me.lblUserdef4.Location = New System.Drawing.Point(58, 113)
        Me.lblUserdef4.Name = "lblUserdef4"
        Me.lblUserdef4.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef4.TabIndex = 9
        Me.lblUserdef4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "3"
        '
        'cmbUserdef3
        '
        Me.cmbUserdef3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef3.FormattingEnabled = True
        Me.cmbUserdef3.Location = New System.Drawing.Point(212, 83)
        Me.cmbUserdef3.MaxLength = 30
        Me.cmbUserdef3.Name = "cmbUserdef3"
        Me.cmbUserdef3.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef3.TabIndex = 2
        '
        'lblUserdef3
        '
        Me.lblUserdef3.Location = New System.Drawing.Point(58, 86)
        Me.lblUserdef3.Name = "lblUserdef3"
        Me.lblUserdef3.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef3.TabIndex = 6
        Me.lblUserdef3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "2"
        '
        'cmbUserdef2
        '
        Me.cmbUserdef2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef2.FormattingEnabled = True
        Me.cmbUserdef2.Location = New System.Drawing.Point(212, 56)
        Me.cmbUserdef2.MaxLength = 30
        Me.cmbUserdef2.Name = "cmbUserdef2"
        Me.cmbUserdef2.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef2.TabIndex = 1
        '
        'lblUserdef2
        '
        Me.lblUserdef2.Location = New System.Drawing.Point(58, 59)
        Me.lblUserdef2.Name = "lblUserdef2"
        Me.lblUserdef2.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef2.TabIndex = 3
        Me.lblUserdef2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "1"
        '
        'cmbUserdef1
        '
        Me.cmbUserdef1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUserdef1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUserdef1.FormattingEnabled = True
        Me.cmbUserdef1.Location = New System.Drawing.Point(212, 29)
        Me.cmbUserdef1.MaxLength = 30
        Me.cmbUserdef1.Name = "cmbUserdef1"
        Me.cmbUserdef1.Size = New System.Drawing.Size(180, 21)
        Me.cmbUserdef1.TabIndex = 0
        '
        'lblUserdef1
        '
        Me.lblUserdef1.Location = New System.Drawing.Point(58, 32)
        Me.lblUserdef1.Name = "lblUserdef1"
        Me.lblUserdef1.Size = New System.Drawing.Size(148, 18)
        Me.lblUserdef1.TabIndex = 0
        Me.lblUserdef1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(398, 329)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Datumsfeld"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(398, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Datumsfeld"
        '
        'AdrDetailsSelektion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(525, 374)
        Me.Controls.Add(Me.grpSelektion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsSelektion"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.grpSelektion.ResumeLayout(False)
        Me.grpSelektion.PerformLayout()
        CType(Me.bsSelektion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSelektion As System.Windows.Forms.GroupBox
    Friend WithEvents lblUserdef1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef12 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef11 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef10 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef9 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef8 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef7 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef6 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef5 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef4 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblUserdef2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbUserdef1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents bsSelektion As System.Windows.Forms.BindingSource
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
