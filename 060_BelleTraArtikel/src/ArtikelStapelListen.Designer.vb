<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelStapelListen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelStapelListen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmbListen = New Quatero.Controls.EvrovanComboBox()
        Me.chkWiedervorlage = New System.Windows.Forms.CheckBox()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdEdit)
        Me.GroupBox1.Controls.Add(Me.cmbListen)
        Me.GroupBox1.Controls.Add(Me.chkWiedervorlage)
        Me.GroupBox1.Controls.Add(Me.btnVorschau)
        Me.GroupBox1.Controls.Add(Me.btnDrucken)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Listen"
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.White
        Me.cmdEdit.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.Location = New System.Drawing.Point(229, 27)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmdEdit.Size = New System.Drawing.Size(23, 21)
        Me.cmdEdit.TabIndex = 24
        Me.cmdEdit.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdEdit, "Vorlage bearbeiten")
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'cmbListen
        '
        Me.cmbListen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListen.FormattingEnabled = True
        Me.cmbListen.Location = New System.Drawing.Point(54, 27)
        Me.cmbListen.Name = "cmbListen"
        Me.cmbListen.Size = New System.Drawing.Size(169, 21)
        Me.cmbListen.TabIndex = 21
        '
        'chkWiedervorlage
        '
        Me.chkWiedervorlage.AutoSize = True
        Me.chkWiedervorlage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWiedervorlage.Location = New System.Drawing.Point(18, 54)
        Me.chkWiedervorlage.Name = "chkWiedervorlage"
        Me.chkWiedervorlage.Size = New System.Drawing.Size(95, 17)
        Me.chkWiedervorlage.TabIndex = 20
        Me.chkWiedervorlage.Text = "Wiedervorlage"
        Me.chkWiedervorlage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWiedervorlage.UseVisualStyleBackColor = True
        Me.chkWiedervorlage.Visible = False
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.BackColor = System.Drawing.Color.White
        Me.btnVorschau.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnVorschau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnVorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVorschau.ForeColor = System.Drawing.Color.Black
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(505, 19)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.TabIndex = 18
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextColor = System.Drawing.Color.Black
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = False
        Me.btnVorschau.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnVorschau.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnVorschau.Belletra_BorderRadius = 0
        Me.btnVorschau.Belletra_BorderSize = 1
        Me.btnVorschau.Belletra_UseCustomFlatDesign = False
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.BackColor = System.Drawing.Color.White
        Me.btnDrucken.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDrucken.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnDrucken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDrucken.ForeColor = System.Drawing.Color.Black
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(612, 19)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.TabIndex = 17
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextColor = System.Drawing.Color.Black
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = False
        Me.btnDrucken.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnDrucken.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnDrucken.Belletra_BorderRadius = 0
        Me.btnDrucken.Belletra_BorderSize = 1
        Me.btnDrucken.Belletra_UseCustomFlatDesign = False
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Liste"
        '
        'ArtikelStapelListen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(747, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ArtikelStapelListen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As Label
    Friend WithEvents chkWiedervorlage As CheckBox
    Friend WithEvents cmbListen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmdEdit As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
