<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDSuchenGross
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDSuchenGross))
        Me.bNavErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSuchwort = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdSuche = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSuche = New Quatero.Controls.EvrovanButton()
        Me.cmbInTyp = New Quatero.Controls.EvrovanComboBox()
        Me.bsErgebnis = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbAnlage = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnis.SuspendLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bNavErgebnis
        '
        Me.bNavErgebnis.AddNewItem = Nothing
        Me.bNavErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bNavErgebnis.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnis.DeleteItem = Nothing
        Me.bNavErgebnis.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavErgebnis.Location = New System.Drawing.Point(0, 485)
        Me.bNavErgebnis.MoveFirstItem = Nothing
        Me.bNavErgebnis.MoveLastItem = Nothing
        Me.bNavErgebnis.MoveNextItem = Nothing
        Me.bNavErgebnis.MovePreviousItem = Nothing
        Me.bNavErgebnis.Name = "bNavErgebnis"
        Me.bNavErgebnis.PositionItem = Nothing
        Me.bNavErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.bNavErgebnis.Size = New System.Drawing.Size(872, 25)
        Me.bNavErgebnis.TabIndex = 11
        Me.bNavErgebnis.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.BackColor = System.Drawing.Color.Transparent
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(428, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "In"
        '
        'txtSuchwort
        '
        Me.txtSuchwort.Location = New System.Drawing.Point(70, 6)
        Me.txtSuchwort.Name = "txtSuchwort"
        Me.txtSuchwort.Size = New System.Drawing.Size(305, 20)
        Me.txtSuchwort.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Suchwort"
        '
        'grdSuche
        '
        Me.grdSuche.AllowUserToAddRows = False
        Me.grdSuche.AllowUserToDeleteRows = False
        Me.grdSuche.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdSuche.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSuche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSuche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSuche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSuche.Location = New System.Drawing.Point(1, 32)
        Me.grdSuche.MultiSelect = False
        Me.grdSuche.Name = "grdSuche"
        Me.grdSuche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSuche.Size = New System.Drawing.Size(871, 452)
        Me.grdSuche.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "SortID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn2.Width = 80
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Name1"
        EvrovanDataGridViewDefaultColumn3.Width = 135
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "AnlageID"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "AnlageBaumID"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Anlage"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "TypBaumID"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Gefunden in"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Gefunden"
        EvrovanDataGridViewDefaultColumn9.Width = 400
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "SuchName"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Name2"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Name3"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 70
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Ort"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Straße"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdSuche.EvrovanDGVEditColumns = Nothing
        Me.grdSuche.EvrovanDGVRegistryKey = "KD_SucheGrid"
        Me.grdSuche.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdSuche.TabIndex = 7
        '
        'btnSuche
        '
        Me.btnSuche.Image = CType(ComponentResourceManager.GetObject("btnSuche.Image"), System.Drawing.Image)
        Me.btnSuche.Location = New System.Drawing.Point(377, 4)
        Me.btnSuche.Name = "btnSuche"
        Me.btnSuche.Size = New System.Drawing.Size(26, 24)
        Me.btnSuche.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuche.EvrovanClickOnEnter = False
        Me.btnSuche.EvrovanImageKey = "Suchen"
        Me.btnSuche.TabIndex = 24
        Me.btnSuche.UseVisualStyleBackColor = True
        '
        'cmbInTyp
        '
        Me.cmbInTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInTyp.FormattingEnabled = True
        Me.cmbInTyp.Location = New System.Drawing.Point(450, 7)
        Me.cmbInTyp.Name = "cmbInTyp"
        Me.cmbInTyp.Size = New System.Drawing.Size(128, 21)
        Me.cmbInTyp.TabIndex = 45
        '
        'cmbAnlage
        '
        Me.cmbAnlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnlage.FormattingEnabled = True
        Me.cmbAnlage.Location = New System.Drawing.Point(663, 7)
        Me.cmbAnlage.Name = "cmbAnlage"
        Me.cmbAnlage.Size = New System.Drawing.Size(165, 21)
        Me.cmbAnlage.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(598, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Anlage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KDSuchenGross
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(872, 510)
        Me.Controls.Add(Me.cmbAnlage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbInTyp)
        Me.Controls.Add(Me.btnSuche)
        Me.Controls.Add(Me.bNavErgebnis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSuchwort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdSuche)
        Me.MinimumSize = New System.Drawing.Size(875, 547)
        Me.Name = "KDSuchenGross"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Suchen"
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnis.ResumeLayout(False)
        Me.bNavErgebnis.PerformLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bNavErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSuchwort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdSuche As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSuche As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbInTyp As Quatero.Controls.EvrovanComboBox
    Friend WithEvents bsErgebnis As System.Windows.Forms.BindingSource
    Friend WithEvents cmbAnlage As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
