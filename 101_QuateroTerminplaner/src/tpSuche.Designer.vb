<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpSuche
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
        Me.grdSuche = New Quatero.Controls.EvrovanDataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSuchwort = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkUngenau = New System.Windows.Forms.CheckBox()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bNavErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmbSuchDatum = New Quatero.Controls.ctlEingrenzDatum()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnis.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdSuche
        '
        Me.grdSuche.AllowUserToAddRows = False
        Me.grdSuche.AllowUserToDeleteRows = False
        Me.grdSuche.AllowUserToOrderColumns = True
        Me.grdSuche.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdSuche.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSuche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSuche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSuche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSuche.Location = New System.Drawing.Point(1, 36)
        Me.grdSuche.MultiSelect = False
        Me.grdSuche.Name = "grdSuche"
        Me.grdSuche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSuche.Size = New System.Drawing.Size(761, 373)
        Me.grdSuche.EvrovanDGVColsNotInvisible = Nothing
        Me.grdSuche.EvrovanDGVEditColumns = Nothing
        Me.grdSuche.EvrovanDGVRegistryKey = "Tp_SucheGrid"
        Me.grdSuche.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSuche.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Suchwort"
        '
        'txtSuchwort
        '
        Me.txtSuchwort.Location = New System.Drawing.Point(70, 9)
        Me.txtSuchwort.Name = "txtSuchwort"
        Me.txtSuchwort.Size = New System.Drawing.Size(305, 20)
        Me.txtSuchwort.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(428, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "In"
        '
        'chkUngenau
        '
        Me.chkUngenau.AutoSize = True
        Me.chkUngenau.Location = New System.Drawing.Point(614, 12)
        Me.chkUngenau.Name = "chkUngenau"
        Me.chkUngenau.Size = New System.Drawing.Size(110, 17)
        Me.chkUngenau.TabIndex = 3
        Me.chkUngenau.Text = "Ungenaue Suche"
        Me.chkUngenau.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Image = My.Resources.Resources.SuchenBtn
        Me.btnSuchen.Location = New System.Drawing.Point(376, 6)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 26)
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.UseVisualStyleBackColor = True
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
        Me.bNavErgebnis.Location = New System.Drawing.Point(0, 412)
        Me.bNavErgebnis.MoveFirstItem = Nothing
        Me.bNavErgebnis.MoveLastItem = Nothing
        Me.bNavErgebnis.MoveNextItem = Nothing
        Me.bNavErgebnis.MovePreviousItem = Nothing
        Me.bNavErgebnis.Name = "bNavErgebnis"
        Me.bNavErgebnis.PositionItem = Nothing
        Me.bNavErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.bNavErgebnis.Size = New System.Drawing.Size(763, 25)
        Me.bNavErgebnis.TabIndex = 4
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
        'cmbSuchDatum
        '
        Me.cmbSuchDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSuchDatum.FormattingEnabled = True
        Me.cmbSuchDatum.Items.AddRange(New Object() {"", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.cmbSuchDatum.Location = New System.Drawing.Point(450, 9)
        Me.cmbSuchDatum.Name = "cmbSuchDatum"
        Me.cmbSuchDatum.Size = New System.Drawing.Size(131, 21)
        Me.cmbSuchDatum.TabIndex = 5
        '
        'tpSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(763, 437)
        Me.Controls.Add(Me.cmbSuchDatum)
        Me.Controls.Add(Me.bNavErgebnis)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.chkUngenau)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSuchwort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdSuche)
        Me.Name = "tpSuche"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnis.ResumeLayout(False)
        Me.bNavErgebnis.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdSuche As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSuchwort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkUngenau As System.Windows.Forms.CheckBox
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bNavErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbSuchDatum As Quatero.Controls.ctlEingrenzDatum
End Class
