<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Register))
        Me.grdRegister = New System.Windows.Forms.DataGridView
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Weiter = New System.Windows.Forms.DataGridViewImageColumn
        Me.txt_Suchwort = New System.Windows.Forms.TextBox
        Me.cmd_MehrAbrufen = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdRegister
        '
        Me.grdRegister.AllowUserToAddRows = False
        Me.grdRegister.AllowUserToDeleteRows = False
        Me.grdRegister.AllowUserToResizeColumns = False
        Me.grdRegister.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.grdRegister.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRegister.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.grdRegister.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.grdRegister.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRegister.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bezeichnung, Me.Anzahl, Me.Weiter})
        Me.grdRegister.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdRegister.Location = New System.Drawing.Point(-3, 24)
        Me.grdRegister.MultiSelect = False
        Me.grdRegister.Name = "grdRegister"
        Me.grdRegister.ReadOnly = True
        Me.grdRegister.RowHeadersVisible = False
        Me.grdRegister.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdRegister.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRegister.Size = New System.Drawing.Size(203, 234)
        Me.grdRegister.TabIndex = 0
        '
        'Bezeichnung
        '
        Me.Bezeichnung.FillWeight = 150.0!
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.MinimumWidth = 150
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 150
        '
        'Anzahl
        '
        Me.Anzahl.FillWeight = 50.0!
        Me.Anzahl.HeaderText = "Anzahl"
        Me.Anzahl.MinimumWidth = 50
        Me.Anzahl.Name = "Anzahl"
        Me.Anzahl.ReadOnly = True
        Me.Anzahl.Width = 50
        '
        'Weiter
        '
        Me.Weiter.FillWeight = 25.0!
        Me.Weiter.HeaderText = ""
        Me.Weiter.MinimumWidth = 25
        Me.Weiter.Name = "Weiter"
        Me.Weiter.ReadOnly = True
        Me.Weiter.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Weiter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Weiter.Width = 25
        '
        'txt_Suchwort
        '
        Me.txt_Suchwort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Suchwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Suchwort.Location = New System.Drawing.Point(0, 1)
        Me.txt_Suchwort.Name = "txt_Suchwort"
        Me.txt_Suchwort.Size = New System.Drawing.Size(175, 20)
        Me.txt_Suchwort.TabIndex = 1
        '
        'cmd_MehrAbrufen
        '
        Me.cmd_MehrAbrufen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_MehrAbrufen.Image = My.Resources.register
        Me.cmd_MehrAbrufen.Location = New System.Drawing.Point(175, 0)
        Me.cmd_MehrAbrufen.Name = "cmd_MehrAbrufen"
        Me.cmd_MehrAbrufen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_MehrAbrufen.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmd_MehrAbrufen, "Alle Ergebnisse abrufen (Anzahlbegrenzung wird aufgehoben)")
        Me.cmd_MehrAbrufen.UseVisualStyleBackColor = True
        '
        'Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(199, 259)
        Me.Controls.Add(Me.cmd_MehrAbrufen)
        Me.Controls.Add(Me.txt_Suchwort)
        Me.Controls.Add(Me.grdRegister)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Register"
        Me.Text = "Register"
        CType(Me.grdRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdRegister As System.Windows.Forms.DataGridView
    Friend WithEvents txt_Suchwort As System.Windows.Forms.TextBox
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Weiter As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cmd_MehrAbrufen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
