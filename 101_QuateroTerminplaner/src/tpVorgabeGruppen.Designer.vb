<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeGruppen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkMehrfachzuordnen = New System.Windows.Forms.CheckBox
        Me.btnGrpLoeschen = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnWeg = New System.Windows.Forms.Button
        Me.btnDazu = New System.Windows.Forms.Button
        Me.grdZug = New System.Windows.Forms.DataGridView
        Me.grdVerf = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbGruppe = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGruppe = New System.Windows.Forms.TextBox
        Me.btnGruppeAnlegen = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdZug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVerf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkMehrfachzuordnen)
        Me.GroupBox1.Controls.Add(Me.btnGrpLoeschen)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnWeg)
        Me.GroupBox1.Controls.Add(Me.btnDazu)
        Me.GroupBox1.Controls.Add(Me.grdZug)
        Me.GroupBox1.Controls.Add(Me.grdVerf)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbGruppe)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 447)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gruppen Zuordnung"
        '
        'chkMehrfachzuordnen
        '
        Me.chkMehrfachzuordnen.AutoSize = True
        Me.chkMehrfachzuordnen.Location = New System.Drawing.Point(129, 56)
        Me.chkMehrfachzuordnen.Name = "chkMehrfachzuordnen"
        Me.chkMehrfachzuordnen.Size = New System.Drawing.Size(279, 17)
        Me.chkMehrfachzuordnen.TabIndex = 13
        Me.chkMehrfachzuordnen.Text = "Mehrfach verschiedenen Gruppen zuordnen erlauben"
        Me.chkMehrfachzuordnen.UseVisualStyleBackColor = True
        '
        'btnGrpLoeschen
        '
        Me.btnGrpLoeschen.Location = New System.Drawing.Point(291, 27)
        Me.btnGrpLoeschen.Name = "btnGrpLoeschen"
        Me.btnGrpLoeschen.Size = New System.Drawing.Size(121, 23)
        Me.btnGrpLoeschen.TabIndex = 12
        Me.btnGrpLoeschen.Text = "Gruppe löschen"
        Me.btnGrpLoeschen.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(302, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Gruppe zugeordnet"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Personal/Arbeitsmittel"
        '
        'btnWeg
        '
        Me.btnWeg.Location = New System.Drawing.Point(272, 263)
        Me.btnWeg.Name = "btnWeg"
        Me.btnWeg.Size = New System.Drawing.Size(27, 23)
        Me.btnWeg.TabIndex = 9
        Me.btnWeg.Text = "<<"
        Me.btnWeg.UseVisualStyleBackColor = True
        '
        'btnDazu
        '
        Me.btnDazu.Location = New System.Drawing.Point(272, 209)
        Me.btnDazu.Name = "btnDazu"
        Me.btnDazu.Size = New System.Drawing.Size(27, 23)
        Me.btnDazu.TabIndex = 8
        Me.btnDazu.Text = ">>"
        Me.btnDazu.UseVisualStyleBackColor = True
        '
        'grdZug
        '
        Me.grdZug.AllowUserToAddRows = False
        Me.grdZug.AllowUserToDeleteRows = False
        Me.grdZug.AllowUserToResizeColumns = False
        Me.grdZug.AllowUserToResizeRows = False
        Me.grdZug.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdZug.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdZug.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdZug.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdZug.Location = New System.Drawing.Point(305, 109)
        Me.grdZug.MultiSelect = False
        Me.grdZug.Name = "grdZug"
        Me.grdZug.RowHeadersVisible = False
        Me.grdZug.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZug.Size = New System.Drawing.Size(254, 323)
        Me.grdZug.TabIndex = 7
        '
        'grdVerf
        '
        Me.grdVerf.AllowUserToAddRows = False
        Me.grdVerf.AllowUserToDeleteRows = False
        Me.grdVerf.AllowUserToResizeColumns = False
        Me.grdVerf.AllowUserToResizeRows = False
        Me.grdVerf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdVerf.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVerf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVerf.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVerf.Location = New System.Drawing.Point(11, 109)
        Me.grdVerf.MultiSelect = False
        Me.grdVerf.Name = "grdVerf"
        Me.grdVerf.RowHeadersVisible = False
        Me.grdVerf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVerf.Size = New System.Drawing.Size(254, 323)
        Me.grdVerf.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(14, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(540, 1)
        Me.Label3.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(81, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Gruppe"
        '
        'cmbGruppe
        '
        Me.cmbGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppe.FormattingEnabled = True
        Me.cmbGruppe.Location = New System.Drawing.Point(129, 29)
        Me.cmbGruppe.Name = "cmbGruppe"
        Me.cmbGruppe.Size = New System.Drawing.Size(156, 21)
        Me.cmbGruppe.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtGruppe)
        Me.GroupBox3.Controls.Add(Me.btnGruppeAnlegen)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(576, 67)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gruppen anlegen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Gruppenbezeichnung"
        '
        'txtGruppe
        '
        Me.txtGruppe.Location = New System.Drawing.Point(129, 27)
        Me.txtGruppe.Name = "txtGruppe"
        Me.txtGruppe.Size = New System.Drawing.Size(156, 20)
        Me.txtGruppe.TabIndex = 1
        '
        'btnGruppeAnlegen
        '
        Me.btnGruppeAnlegen.Location = New System.Drawing.Point(291, 25)
        Me.btnGruppeAnlegen.Name = "btnGruppeAnlegen"
        Me.btnGruppeAnlegen.Size = New System.Drawing.Size(121, 23)
        Me.btnGruppeAnlegen.TabIndex = 0
        Me.btnGruppeAnlegen.Text = "Gruppe anlegen"
        Me.btnGruppeAnlegen.UseVisualStyleBackColor = True
        '
        'tpVorgabeGruppen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(600, 544)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeGruppen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdZug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVerf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGruppe As System.Windows.Forms.TextBox
    Friend WithEvents btnGruppeAnlegen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnWeg As System.Windows.Forms.Button
    Friend WithEvents btnDazu As System.Windows.Forms.Button
    Friend WithEvents grdZug As System.Windows.Forms.DataGridView
    Friend WithEvents grdVerf As System.Windows.Forms.DataGridView
    Friend WithEvents btnGrpLoeschen As System.Windows.Forms.Button
    Friend WithEvents chkMehrfachzuordnen As System.Windows.Forms.CheckBox
End Class
