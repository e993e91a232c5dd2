<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataGridViewFooter
    Inherits System.Windows.Forms.UserControl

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

    Private WithEvents dgvFoot As System.Windows.Forms.DataGridView
    Private lbFootTitel As System.Windows.Forms.Label
    Private lblSumme As System.Windows.Forms.Label

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvFoot = New System.Windows.Forms.DataGridView
        Me.lbFootTitel = New System.Windows.Forms.Label
        Me.lblSumme = New System.Windows.Forms.Label
        CType(Me.dgvFoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvFoot
        '
        Me.dgvFoot.AllowUserToAddRows = False
        Me.dgvFoot.AllowUserToResizeColumns = False
        Me.dgvFoot.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFoot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFoot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFoot.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFoot.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFoot.Location = New System.Drawing.Point(44, 0)
        Me.dgvFoot.Name = "dgvFoot"
        Me.dgvFoot.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFoot.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFoot.RowHeadersVisible = False
        Me.dgvFoot.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvFoot.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFoot.ShowEditingIcon = False
        Me.dgvFoot.Size = New System.Drawing.Size(499, 27)
        Me.dgvFoot.TabIndex = 1
        '
        'lbFootTitel
        '
        Me.lbFootTitel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbFootTitel.AutoSize = True
        Me.lbFootTitel.Location = New System.Drawing.Point(245, 6)
        Me.lbFootTitel.Name = "lbFootTitel"
        Me.lbFootTitel.Size = New System.Drawing.Size(46, 13)
        Me.lbFootTitel.TabIndex = 2
        Me.lbFootTitel.Text = "Fußzeile"
        '
        'lblSumme
        '
        Me.lblSumme.BackColor = System.Drawing.Color.LightGray
        Me.lblSumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSumme.Location = New System.Drawing.Point(1, 1)
        Me.lblSumme.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSumme.MinimumSize = New System.Drawing.Size(4, 21)
        Me.lblSumme.Name = "lblSumme"
        Me.lblSumme.Size = New System.Drawing.Size(44, 25)
        Me.lblSumme.TabIndex = 3
        Me.lblSumme.Text = "Summe"
        Me.lblSumme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewFooter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblSumme)
        Me.Controls.Add(Me.lbFootTitel)
        Me.Controls.Add(Me.dgvFoot)
        Me.Name = "DataGridViewFooter"
        Me.Size = New System.Drawing.Size(543, 27)
        CType(Me.dgvFoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
