<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBauelementBearbeiten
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBauelementBearbeiten))
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.BauelementID = New System.Windows.Forms.NumericUpDown()
    Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
    Me.QualiDGV = New Quatero.Controls.EvrovanDataGridView()
    Me.QualiID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.BauelementTeilID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.benötigt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.PreisProLohnMinute = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.PreisProLohnMinuteAbsolut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.PreisProLohnminuteMulti = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.IstGrundWert = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanTextBox1 = New Quatero.Controls.EvrovanTextBox()
    Me.cmdOK = New Quatero.Controls.EvrovanButton()
    CType(Me.BauelementID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.QualiDGV, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'BauelementID
    '
    Me.BauelementID.Enabled = False
    Me.BauelementID.Location = New System.Drawing.Point(157, 12)
    Me.BauelementID.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
    Me.BauelementID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.BauelementID.Name = "BauelementID"
    Me.BauelementID.Size = New System.Drawing.Size(68, 20)
    Me.BauelementID.TabIndex = 10
    Me.BauelementID.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'cmdSpeichern
    '
    Me.cmdSpeichern.Image = CType(resources.GetObject("cmdSpeichern.Image"), System.Drawing.Image)
    Me.cmdSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSpeichern.Location = New System.Drawing.Point(526, 25)
    Me.cmdSpeichern.Name = "cmdSpeichern"
    Me.cmdSpeichern.Size = New System.Drawing.Size(105, 32)
    Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdSpeichern.EvrovanClickOnEnter = False
    Me.cmdSpeichern.EvrovanImageKey = "Speichern"
    Me.cmdSpeichern.TabIndex = 14
    Me.cmdSpeichern.Text = "Speichern"
    Me.cmdSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdSpeichern.UseVisualStyleBackColor = True
    '
    'QualiDGV
    '
    Me.QualiDGV.AllowUserToAddRows = False
    Me.QualiDGV.AllowUserToDeleteRows = False
    Me.QualiDGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QualiID, Me.BauelementTeilID, Me.benötigt, Me.Bezeichnung, Me.PreisProLohnMinute, Me.PreisProLohnMinuteAbsolut, Me.PreisProLohnminuteMulti, Me.IstGrundWert})
    Me.QualiDGV.Location = New System.Drawing.Point(0, 81)
    Me.QualiDGV.MultiSelect = False
    Me.QualiDGV.Name = "QualiDGV"
    Me.QualiDGV.Size = New System.Drawing.Size(634, 296)
    Me.QualiDGV.EvrovanDGVColsNotInvisible = Nothing
    Me.QualiDGV.EvrovanDGVEditColumns = Nothing
    Me.QualiDGV.EvrovanDGVRegistryKey = ""
    Me.QualiDGV.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndVisible
    Me.QualiDGV.TabIndex = 8
    '
    'QualiID
    '
    Me.QualiID.HeaderText = "QualiID"
    Me.QualiID.Name = "QualiID"
    Me.QualiID.ReadOnly = True
    Me.QualiID.Visible = False
    Me.QualiID.Width = 50
    '
    'BauelementTeilID
    '
    Me.BauelementTeilID.HeaderText = "BauelementTeilID"
    Me.BauelementTeilID.Name = "BauelementTeilID"
    Me.BauelementTeilID.Visible = False
    '
    'benötigt
    '
    Me.benötigt.HeaderText = "benötigt"
    Me.benötigt.Name = "benötigt"
    Me.benötigt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.benötigt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.benötigt.Width = 50
    '
    'Bezeichnung
    '
    Me.Bezeichnung.HeaderText = "Bezeichnung"
    Me.Bezeichnung.Name = "Bezeichnung"
    Me.Bezeichnung.ReadOnly = True
    Me.Bezeichnung.Width = 200
    '
    'PreisProLohnMinute
    '
    Me.PreisProLohnMinute.HeaderText = "Preis Lohn/Minute"
    Me.PreisProLohnMinute.Name = "PreisProLohnMinute"
    '
    'PreisProLohnMinuteAbsolut
    '
    Me.PreisProLohnMinuteAbsolut.HeaderText = "Lohn Absolut"
    Me.PreisProLohnMinuteAbsolut.Name = "PreisProLohnMinuteAbsolut"
    '
    'PreisProLohnminuteMulti
    '
    DataGridViewCellStyle8.Format = "N2"
    DataGridViewCellStyle8.NullValue = "0"
    Me.PreisProLohnminuteMulti.DefaultCellStyle = DataGridViewCellStyle8
    Me.PreisProLohnminuteMulti.HeaderText = "Aufschlagmulti"
    Me.PreisProLohnminuteMulti.Name = "PreisProLohnminuteMulti"
    Me.PreisProLohnminuteMulti.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.PreisProLohnminuteMulti.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'IstGrundWert
    '
    Me.IstGrundWert.HeaderText = "IstGrundwert"
    Me.IstGrundWert.Name = "IstGrundWert"
    Me.IstGrundWert.Visible = False
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(105, 14)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(46, 13)
    Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel1.TabIndex = 9
    Me.EvrovanLabel1.Text = "Nummer"
    '
    'EvrovanLabel2
    '
    Me.EvrovanLabel2.AutoSize = True
    Me.EvrovanLabel2.Location = New System.Drawing.Point(82, 40)
    Me.EvrovanLabel2.Name = "EvrovanLabel2"
    Me.EvrovanLabel2.Size = New System.Drawing.Size(69, 13)
    Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel2.TabIndex = 12
    Me.EvrovanLabel2.Text = "Bezeichnung"
    '
    'EvrovanLabel3
    '
    Me.EvrovanLabel3.AutoSize = True
    Me.EvrovanLabel3.Location = New System.Drawing.Point(4, 64)
    Me.EvrovanLabel3.Name = "EvrovanLabel3"
    Me.EvrovanLabel3.Size = New System.Drawing.Size(125, 13)
    Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel3.TabIndex = 13
    Me.EvrovanLabel3.Text = "Benötigte Qualifikationen"
    '
    'EvrovanTextBox1
    '
    Me.EvrovanTextBox1.Location = New System.Drawing.Point(157, 37)
    Me.EvrovanTextBox1.Name = "EvrovanTextBox1"
    Me.EvrovanTextBox1.Size = New System.Drawing.Size(315, 20)
    Me.EvrovanTextBox1.EvrovanDataBoundProzentBox = False
    Me.EvrovanTextBox1.EvrovanFormatEnabled = False
    Me.EvrovanTextBox1.EvrovanFormatString = "#,##0.00"
    Me.EvrovanTextBox1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
    Me.EvrovanTextBox1.EvrovanOnFocusCursorOnTextEnd = False
    Me.EvrovanTextBox1.EvrovanProzentAusgabeAktivieren = False
    Me.EvrovanTextBox1.EvrovanProzentText = "0,00000"
    Me.EvrovanTextBox1.TabIndex = 11
    '
    'cmdOK
    '
    Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
    Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdOK.Location = New System.Drawing.Point(522, 387)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(105, 32)
    Me.cmdOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdOK.EvrovanClickOnEnter = False
    Me.cmdOK.EvrovanImageKey = "OK"
    Me.cmdOK.TabIndex = 16
    Me.cmdOK.Text = "Fertig"
    Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdOK.UseVisualStyleBackColor = True
    '
    'frmBauelementBearbeiten
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(634, 424)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.EvrovanTextBox1)
    Me.Controls.Add(Me.EvrovanLabel3)
    Me.Controls.Add(Me.EvrovanLabel2)
    Me.Controls.Add(Me.EvrovanLabel1)
    Me.Controls.Add(Me.QualiDGV)
    Me.Controls.Add(Me.cmdSpeichern)
    Me.Controls.Add(Me.BauelementID)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmBauelementBearbeiten"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Bauelement bearbeiten"
    CType(Me.BauelementID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.QualiDGV, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents BauelementID As System.Windows.Forms.NumericUpDown
  Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
  Friend WithEvents QualiDGV As Quatero.Controls.EvrovanDataGridView
  Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
  Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
  Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
  Friend WithEvents EvrovanTextBox1 As Quatero.Controls.EvrovanTextBox
  Friend WithEvents cmdOK As Quatero.Controls.EvrovanButton
  Friend WithEvents QualiID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents BauelementTeilID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents benötigt As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents PreisProLohnMinute As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents PreisProLohnMinuteAbsolut As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents PreisProLohnminuteMulti As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents IstGrundWert As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
