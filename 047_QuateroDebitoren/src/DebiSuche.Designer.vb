<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiSuche
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiSuche))
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.bNavErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.grdSuche = New System.Windows.Forms.DataGridView()
        Me.txtSuchwort = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.chkUngenaueSuche = New System.Windows.Forms.CheckBox()
        Me.cmbArt = New System.Windows.Forms.ComboBox()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnis.SuspendLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(53, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(602, 358)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 23)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(510, 358)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'bNavErgebnis
        '
        Me.bNavErgebnis.AddNewItem = Nothing
        Me.bNavErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavErgebnis.AutoSize = False
        Me.bNavErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bNavErgebnis.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnis.DeleteItem = Nothing
        Me.bNavErgebnis.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavErgebnis.Location = New System.Drawing.Point(0, 325)
        Me.bNavErgebnis.MoveFirstItem = Nothing
        Me.bNavErgebnis.MoveLastItem = Nothing
        Me.bNavErgebnis.MoveNextItem = Nothing
        Me.bNavErgebnis.MovePreviousItem = Nothing
        Me.bNavErgebnis.Name = "bNavErgebnis"
        Me.bNavErgebnis.PositionItem = Nothing
        Me.bNavErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavErgebnis.Size = New System.Drawing.Size(701, 25)
        Me.bNavErgebnis.TabIndex = 23
        Me.bNavErgebnis.Text = "Terminarten"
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
        Me.grdSuche.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdSuche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSuche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSuche.Location = New System.Drawing.Point(0, 41)
        Me.grdSuche.MultiSelect = False
        Me.grdSuche.Name = "grdSuche"
        Me.grdSuche.RowHeadersVisible = False
        Me.grdSuche.RowTemplate.Height = 16
        Me.grdSuche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSuche.ShowCellToolTips = False
        Me.grdSuche.Size = New System.Drawing.Size(701, 283)
        Me.grdSuche.TabIndex = 1
        '
        'txtSuchwort
        '
        Me.txtSuchwort.Location = New System.Drawing.Point(68, 12)
        Me.txtSuchwort.Name = "txtSuchwort"
        Me.txtSuchwort.Size = New System.Drawing.Size(305, 20)
        Me.txtSuchwort.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Suchwort"
        '
        'btnSuchen
        '
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(374, 9)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 26
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'chkUngenaueSuche
        '
        Me.chkUngenaueSuche.AutoSize = True
        Me.chkUngenaueSuche.Location = New System.Drawing.Point(420, 15)
        Me.chkUngenaueSuche.Name = "chkUngenaueSuche"
        Me.chkUngenaueSuche.Size = New System.Drawing.Size(110, 17)
        Me.chkUngenaueSuche.TabIndex = 27
        Me.chkUngenaueSuche.Text = "Ungenaue Suche"
        Me.chkUngenaueSuche.UseVisualStyleBackColor = True
        '
        'cmbArt
        '
        Me.cmbArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArt.FormattingEnabled = True
        Me.cmbArt.Location = New System.Drawing.Point(540, 12)
        Me.cmbArt.Name = "cmbArt"
        Me.cmbArt.Size = New System.Drawing.Size(149, 21)
        Me.cmbArt.TabIndex = 28
        '
        'DebiSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(701, 390)
        Me.Controls.Add(Me.cmbArt)
        Me.Controls.Add(Me.chkUngenaueSuche)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.bNavErgebnis)
        Me.Controls.Add(Me.grdSuche)
        Me.Controls.Add(Me.txtSuchwort)
        Me.Controls.Add(Me.Label1)
        Me.MinimumSize = New System.Drawing.Size(419, 34)
        Me.Name = "DebiSuche"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Debitor finden"
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnis.ResumeLayout(False)
        Me.bNavErgebnis.PerformLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents bNavErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents grdSuche As System.Windows.Forms.DataGridView
    Friend WithEvents txtSuchwort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkUngenaueSuche As System.Windows.Forms.CheckBox
    Friend WithEvents cmbArt As System.Windows.Forms.ComboBox
End Class
