<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnZeitenBuchen As Quatero.Controls.EvrovanButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelZeiten))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnZeitenBuchen = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKST = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbKST)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnZeitenBuchen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einsätze / Zeiten Kostenüberwachung Übergabe"
        '
        'btnZeitenBuchen
        '
        Me.btnZeitenBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZeitenBuchen.Image = CType(resources.GetObject("btnZeitenBuchen.Image"), System.Drawing.Image)
        Me.btnZeitenBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZeitenBuchen.Location = New System.Drawing.Point(345, 19)
        Me.btnZeitenBuchen.Name = "btnZeitenBuchen"
        Me.btnZeitenBuchen.Size = New System.Drawing.Size(173, 32)
        Me.btnZeitenBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnZeitenBuchen.EvrovanClickOnEnter = False
        Me.btnZeitenBuchen.EvrovanImageKey = "Kostenüberw"
        Me.btnZeitenBuchen.TabIndex = 7
        Me.btnZeitenBuchen.Text = "Einsätze/Zeiten übergeben"
        Me.btnZeitenBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnZeitenBuchen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Kostenstelle"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbKST
        '
        Me.cmbKST.DisplayMember = "Text"
        Me.cmbKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbKST.DropDownHeight = 200
        Me.cmbKST.DropDownWidth = 400
        Me.cmbKST.IntegralHeight = False
        Me.cmbKST.Location = New System.Drawing.Point(112, 25)
        Me.cmbKST.Name = "cmbKST"
        Me.cmbKST.Size = New System.Drawing.Size(91, 21)
        Me.cmbKST.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKST.EvrovanJITDataTable = Nothing
        Me.cmbKST.EvrovanJITSelectedText = Nothing
        Me.cmbKST.EvrovanJITSelectedValue = Nothing
        Me.cmbKST.TabIndex = 13
        '
        'KDStapelZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelZeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKST As Quatero.Controls.EvrovanComboBoxJustInTime

End Class
