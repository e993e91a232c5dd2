<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportWizzardP0
    Inherits evrovanBaseWizzardSubForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EvrovanTextBox1 = New Quatero.Controls.EvrovanTextBox()
        Me.GewählteDatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.SuspendLayout()
        '
        'EvrovanTextBox1
        '
        Me.EvrovanTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.EvrovanTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvrovanTextBox1.Enabled = False
        Me.EvrovanTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanTextBox1.Location = New System.Drawing.Point(62, 12)
        Me.EvrovanTextBox1.Multiline = True
        Me.EvrovanTextBox1.Name = "EvrovanTextBox1"
        Me.EvrovanTextBox1.Size = New System.Drawing.Size(325, 25)
        Me.EvrovanTextBox1.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox1.EvrovanFormatEnabled = False
        Me.EvrovanTextBox1.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox1.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox1.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox1.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox1.TabIndex = 0
        Me.EvrovanTextBox1.Text = "Bitte wählen Sie die zu importierende Excel Datei!"
        Me.EvrovanTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GewählteDatei
        '
        Me.GewählteDatei.AllowDrop = True
        Me.GewählteDatei.AllowMultiSelect = False
        Me.GewählteDatei.FileFilters = Nothing
        Me.GewählteDatei.FileSelectTitel = Nothing
        Me.GewählteDatei.Location = New System.Drawing.Point(71, 68)
        Me.GewählteDatei.Margin = New System.Windows.Forms.Padding(0)
        Me.GewählteDatei.Name = "GewählteDatei"
        Me.GewählteDatei.SelectedFiles = Nothing
        Me.GewählteDatei.Size = New System.Drawing.Size(369, 20)
        Me.GewählteDatei.evrovanDatenPfad = ""
        Me.GewählteDatei.TabIndex = 1
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 72)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Exceldatei"
        '
        'frmWizzardP0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 256)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.GewählteDatei)
        Me.Controls.Add(Me.EvrovanTextBox1)
        Me.Name = "frmWizzardP0"
        Me.Text = "frmWizzardP0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents EvrovanTextBox1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GewählteDatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel

End Class
