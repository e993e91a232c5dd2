<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonRechnungVorschau
    Inherits Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonRechnungVorschau))
        Me.txtRechnungstext = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtAuftragsNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtMareonRechNr = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnSchließen = New Quatero.Controls.EvrovanButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdStatusHistorie = New Quatero.Controls.EvrovanDataGridView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdStatusHistorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRechnungstext
        '
        Me.txtRechnungstext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRechnungstext.Location = New System.Drawing.Point(3, 16)
        Me.txtRechnungstext.Multiline = True
        Me.txtRechnungstext.Name = "txtRechnungstext"
        Me.txtRechnungstext.ReadOnly = True
        Me.txtRechnungstext.Size = New System.Drawing.Size(359, 376)
        Me.txtRechnungstext.EvrovanDataBoundProzentBox = False
        Me.txtRechnungstext.EvrovanFormatEnabled = False
        Me.txtRechnungstext.EvrovanFormatString = "#,##0.00"
        Me.txtRechnungstext.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtRechnungstext.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechnungstext.EvrovanOnFocusTextSelected = False
        Me.txtRechnungstext.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechnungstext.EvrovanProzentText = "0,00000"
        Me.txtRechnungstext.EvrovanWinContextMenuEnabled = True
        Me.txtRechnungstext.TabIndex = 0
        Me.txtRechnungstext.TabStop = False
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(35, 15)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(57, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "AuftragsNr"
        '
        'txtAuftragsNr
        '
        Me.txtAuftragsNr.Location = New System.Drawing.Point(98, 12)
        Me.txtAuftragsNr.Name = "txtAuftragsNr"
        Me.txtAuftragsNr.ReadOnly = True
        Me.txtAuftragsNr.Size = New System.Drawing.Size(138, 20)
        Me.txtAuftragsNr.EvrovanDataBoundProzentBox = False
        Me.txtAuftragsNr.EvrovanFormatEnabled = False
        Me.txtAuftragsNr.EvrovanFormatString = "#,##0.00"
        Me.txtAuftragsNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAuftragsNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuftragsNr.EvrovanOnFocusTextSelected = False
        Me.txtAuftragsNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuftragsNr.EvrovanProzentText = "0,00000"
        Me.txtAuftragsNr.EvrovanWinContextMenuEnabled = True
        Me.txtAuftragsNr.TabIndex = 2
        Me.txtAuftragsNr.TabStop = False
        '
        'txtMareonRechNr
        '
        Me.txtMareonRechNr.Location = New System.Drawing.Point(98, 38)
        Me.txtMareonRechNr.Name = "txtMareonRechNr"
        Me.txtMareonRechNr.ReadOnly = True
        Me.txtMareonRechNr.Size = New System.Drawing.Size(138, 20)
        Me.txtMareonRechNr.EvrovanDataBoundProzentBox = False
        Me.txtMareonRechNr.EvrovanFormatEnabled = False
        Me.txtMareonRechNr.EvrovanFormatString = "#,##0.00"
        Me.txtMareonRechNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMareonRechNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMareonRechNr.EvrovanOnFocusTextSelected = False
        Me.txtMareonRechNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtMareonRechNr.EvrovanProzentText = "0,00000"
        Me.txtMareonRechNr.EvrovanWinContextMenuEnabled = True
        Me.txtMareonRechNr.TabIndex = 4
        Me.txtMareonRechNr.TabStop = False
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 41)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(80, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "MareonRechNr"
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchließen.Location = New System.Drawing.Point(649, 481)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(98, 23)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSchließen.EvrovanClickOnEnter = False
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 0
        Me.btnSchließen.Text = "Schließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 74)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(742, 401)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRechnungstext)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 395)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rechnungstext"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grdStatusHistorie)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(374, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 395)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Status Historie"
        '
        'grdStatusHistorie
        '
        Me.grdStatusHistorie.AllowUserToAddRows = False
        Me.grdStatusHistorie.AllowUserToDeleteRows = False
        Me.grdStatusHistorie.AllowUserToResizeRows = False
        Me.grdStatusHistorie.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdStatusHistorie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdStatusHistorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStatusHistorie.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdStatusHistorie.Location = New System.Drawing.Point(3, 16)
        Me.grdStatusHistorie.Name = "grdStatusHistorie"
        Me.grdStatusHistorie.RowHeadersVisible = False
        Me.grdStatusHistorie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdStatusHistorie.ShowCellToolTips = False
        Me.grdStatusHistorie.Size = New System.Drawing.Size(359, 376)
        Me.grdStatusHistorie.EvrovanDGVColsNotInvisible = Nothing
        Me.grdStatusHistorie.EvrovanDGVEditColumns = Nothing
        Me.grdStatusHistorie.EvrovanDGVRegistryKey = ""
        Me.grdStatusHistorie.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdStatusHistorie.EvrovanDGVStyle = True
        Me.grdStatusHistorie.TabIndex = 0
        '
        'MareonRechnungVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(759, 510)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.txtMareonRechNr)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.txtAuftragsNr)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(412, 294)
        Me.Name = "MareonRechnungVorschau"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Mareon
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Mareonrechnungsdetails"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdStatusHistorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRechnungstext As Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Controls.evrovanLabel
    Friend WithEvents txtAuftragsNr As Controls.EvrovanTextBox
    Friend WithEvents txtMareonRechNr As Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Controls.evrovanLabel
    Friend WithEvents btnSchließen As Controls.EvrovanButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents grdStatusHistorie As Controls.EvrovanDataGridView
End Class
