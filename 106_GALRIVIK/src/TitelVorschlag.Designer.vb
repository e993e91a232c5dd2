<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitelVorschlag
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

#Region "Deklarationen"
    Friend WithEvents Anzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdRegister As DataGridView
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt_Suchwort As System.Windows.Forms.TextBox
#End Region

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdRegister = New System.Windows.Forms.DataGridView
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txt_Suchwort = New System.Windows.Forms.TextBox
        CType(Me.grdRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'grdRegister
        '
        Me.grdRegister.AllowUserToAddRows = False
        Me.grdRegister.AllowUserToDeleteRows = False
        Me.grdRegister.AllowUserToResizeColumns = False
        Me.grdRegister.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.grdRegister.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRegister.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.grdRegister.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.grdRegister.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRegister.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bezeichnung, Me.Anzahl})
        Me.grdRegister.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdRegister.Location = New System.Drawing.Point(0, 23)
        Me.grdRegister.MultiSelect = False
        Me.grdRegister.Name = "grdRegister"
        Me.grdRegister.ReadOnly = True
        Me.grdRegister.RowHeadersVisible = False
        Me.grdRegister.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdRegister.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRegister.Size = New System.Drawing.Size(203, 234)
        Me.grdRegister.TabIndex = 2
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
        'txt_Suchwort
        '
        Me.txt_Suchwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Suchwort.Location = New System.Drawing.Point(3, 0)
        Me.txt_Suchwort.Name = "txt_Suchwort"
        Me.txt_Suchwort.Size = New System.Drawing.Size(198, 20)
        Me.txt_Suchwort.TabIndex = 3
        '
        'TitelVorschlag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(205, 262)
        Me.Controls.Add(Me.grdRegister)
        Me.Controls.Add(Me.txt_Suchwort)
        Me.Name = "TitelVorschlag"
        Me.Text = "TitelVorschlag"
        CType(Me.grdRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
