<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZugriffRecht
	Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblBerechtigung = New System.Windows.Forms.Label()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.cmbVonBenutzer = New Quatero.Controls.EvrovanComboBox()
        Me.btnRechteKopieren = New Quatero.Controls.EvrovanButton()
        Me.txtDetailbeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.cmbBenutzer = New Quatero.Controls.EvrovanComboBox()
        Me.grdRechte = New Quatero.Controls.EvrovanDataGridView()
        Me.bsRechte = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdRechte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRechte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblBerechtigung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbVonBenutzer)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnRechteKopieren)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtDetailbeschreibung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbBenutzer)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdRechte)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(685, 485)
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zugriffsrechte"
        '
        'lblBerechtigung
        '
        Me.lblBerechtigung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBerechtigung.AutoSize = True
        Me.lblBerechtigung.BackColor = System.Drawing.Color.Khaki
        Me.lblBerechtigung.Location = New System.Drawing.Point(170, 0)
        Me.lblBerechtigung.Name = "lblBerechtigung"
        Me.lblBerechtigung.Size = New System.Drawing.Size(287, 13)
        Me.lblBerechtigung.TabIndex = 18
        Me.lblBerechtigung.Text = "Keine Berechtigung für das Bearbeiten von Zugriffsrechten!"
        Me.lblBerechtigung.Visible = False
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(359, 46)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(70, 13)
        Me.EvrovanLabel3.TabIndex = 8
        Me.EvrovanLabel3.Tag = "ZugriffFelder"
        Me.EvrovanLabel3.Text = "von Benutzer"
        '
        'cmbVonBenutzer
        '
        Me.cmbVonBenutzer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVonBenutzer.FormattingEnabled = True
        Me.cmbVonBenutzer.Location = New System.Drawing.Point(435, 43)
        Me.cmbVonBenutzer.Name = "cmbVonBenutzer"
        Me.cmbVonBenutzer.Size = New System.Drawing.Size(213, 21)
        Me.cmbVonBenutzer.TabIndex = 7
        Me.cmbVonBenutzer.Tag = "ZugriffFelder"
        '
        'btnRechteKopieren
        '
        Me.btnRechteKopieren.Location = New System.Drawing.Point(362, 17)
        Me.btnRechteKopieren.Name = "btnRechteKopieren"
        Me.btnRechteKopieren.Size = New System.Drawing.Size(286, 23)
        Me.btnRechteKopieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRechteKopieren.EvrovanClickOnEnter = False
        Me.btnRechteKopieren.EvrovanImageKey = Nothing
        Me.btnRechteKopieren.TabIndex = 6
        Me.btnRechteKopieren.Tag = "ZugriffFelder"
        Me.btnRechteKopieren.Text = "Zugriffsrechte kopieren"
        Me.btnRechteKopieren.UseVisualStyleBackColor = True
        '
        'txtDetailbeschreibung
        '
        Me.txtDetailbeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDetailbeschreibung.Location = New System.Drawing.Point(362, 97)
        Me.txtDetailbeschreibung.Multiline = True
        Me.txtDetailbeschreibung.Name = "txtDetailbeschreibung"
        Me.txtDetailbeschreibung.ReadOnly = True
        Me.txtDetailbeschreibung.Size = New System.Drawing.Size(307, 370)
        Me.txtDetailbeschreibung.EvrovanFormatEnabled = False
        Me.txtDetailbeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtDetailbeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDetailbeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDetailbeschreibung.TabIndex = 5
        Me.txtDetailbeschreibung.Tag = "ZugriffFelder"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(359, 81)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(98, 13)
        Me.EvrovanLabel2.TabIndex = 4
        Me.EvrovanLabel2.Tag = "ZugriffFelder"
        Me.EvrovanLabel2.Text = "Detailbeschreibung"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 25)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(49, 13)
        Me.EvrovanLabel1.TabIndex = 3
        Me.EvrovanLabel1.Tag = "ZugriffFelder"
        Me.EvrovanLabel1.Text = "Benutzer"
        '
        'cmbBenutzer
        '
        Me.cmbBenutzer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBenutzer.FormattingEnabled = True
        Me.cmbBenutzer.Location = New System.Drawing.Point(15, 43)
        Me.cmbBenutzer.Name = "cmbBenutzer"
        Me.cmbBenutzer.Size = New System.Drawing.Size(228, 21)
        Me.cmbBenutzer.TabIndex = 2
        Me.cmbBenutzer.Tag = "ZugriffFelder"
        '
        'grdRechte
        '
        Me.grdRechte.AllowUserToAddRows = False
        Me.grdRechte.AllowUserToDeleteRows = False
        Me.grdRechte.AllowUserToResizeColumns = False
        Me.grdRechte.AllowUserToResizeRows = False
        Me.grdRechte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdRechte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRechte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRechte.Location = New System.Drawing.Point(15, 81)
        Me.grdRechte.Name = "grdRechte"
        Me.grdRechte.RowHeadersVisible = False
        Me.grdRechte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRechte.ShowCellToolTips = False
        Me.grdRechte.Size = New System.Drawing.Size(338, 386)
        Me.grdRechte.EvrovanAllowUsersToSortColumns = False
        Me.grdRechte.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRechte.EvrovanDGVEditColumns = Nothing
        Me.grdRechte.EvrovanDGVRegistryKey = ""
        Me.grdRechte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdRechte.EvrovanDGVStyle = True
        Me.grdRechte.TabIndex = 1
        Me.grdRechte.Tag = "ZugriffFelder"
        '
        'bsRechte
        '
        '
        'frmZugriffRecht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(709, 509)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(704, 291)
        Me.Name = "frmZugriffRecht"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Evrovan"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.grdRechte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRechte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbBenutzer As Quatero.Controls.EvrovanComboBox
    Friend WithEvents grdRechte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents txtDetailbeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbVonBenutzer As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnRechteKopieren As Quatero.Controls.EvrovanButton
    Friend WithEvents bsRechte As System.Windows.Forms.BindingSource
    Friend WithEvents lblBerechtigung As System.Windows.Forms.Label
End Class
