<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelDSGVOLoeschen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelDSGVOLoeschen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKundeBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbKundeVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.btnDSGVOLöschen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbKundeBis)
        Me.GroupBox1.Controls.Add(Me.cmbKundeVon)
        Me.GroupBox1.Controls.Add(Me.btnDSGVOLöschen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(890, 107)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Löschen"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(655, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Kundennummer"
        '
        'cmbKundeBis
        '
        Me.cmbKundeBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKundeBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKundeBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKundeBis.DisplayMember = "Kundennummer"
        Me.cmbKundeBis.DropDownHeight = 200
        Me.cmbKundeBis.DropDownWidth = 250
        Me.cmbKundeBis.FormattingEnabled = True
        Me.cmbKundeBis.IntegralHeight = False
        Me.cmbKundeBis.Items.AddRange(New Object() {"Kundennummer", "Suchname", "Ort"})
        Me.cmbKundeBis.Location = New System.Drawing.Point(816, 80)
        Me.cmbKundeBis.Name = "cmbKundeBis"
        Me.cmbKundeBis.Size = New System.Drawing.Size(68, 21)
        Me.cmbKundeBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKundeBis.EvrovanJITDataTable = Nothing
        Me.cmbKundeBis.EvrovanJITOneClickClose = True
        Me.cmbKundeBis.EvrovanJITSelectedText = ""
        Me.cmbKundeBis.EvrovanJITSelectedValue = Nothing
        Me.cmbKundeBis.TabIndex = 20
        Me.cmbKundeBis.ValueMember = "Kundennummer"
        '
        'cmbKundeVon
        '
        Me.cmbKundeVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKundeVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKundeVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKundeVon.DropDownHeight = 200
        Me.cmbKundeVon.DropDownWidth = 250
        Me.cmbKundeVon.FormattingEnabled = True
        Me.cmbKundeVon.IntegralHeight = False
        Me.cmbKundeVon.Items.AddRange(New Object() {"Kundennummer", "Suchname", "Ort"})
        Me.cmbKundeVon.Location = New System.Drawing.Point(742, 80)
        Me.cmbKundeVon.Name = "cmbKundeVon"
        Me.cmbKundeVon.Size = New System.Drawing.Size(68, 21)
        Me.cmbKundeVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKundeVon.EvrovanJITDataTable = Nothing
        Me.cmbKundeVon.EvrovanJITOneClickClose = True
        Me.cmbKundeVon.EvrovanJITSelectedText = ""
        Me.cmbKundeVon.EvrovanJITSelectedValue = Nothing
        Me.cmbKundeVon.TabIndex = 19
        '
        'btnDSGVOLöschen
        '
        Me.btnDSGVOLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDSGVOLöschen.Image = CType(resources.GetObject("btnDSGVOLöschen.Image"), System.Drawing.Image)
        Me.btnDSGVOLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDSGVOLöschen.Location = New System.Drawing.Point(707, 19)
        Me.btnDSGVOLöschen.Name = "btnDSGVOLöschen"
        Me.btnDSGVOLöschen.Size = New System.Drawing.Size(177, 32)
        Me.btnDSGVOLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDSGVOLöschen.EvrovanClickOnEnter = False
        Me.btnDSGVOLöschen.EvrovanImageKey = "Minus"
        Me.btnDSGVOLöschen.TabIndex = 13
        Me.btnDSGVOLöschen.Text = "DSGVO löschen prüfen ..."
        Me.btnDSGVOLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDSGVOLöschen.UseVisualStyleBackColor = True
        '
        'AdrStapelDSGVOLoeschen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(914, 118)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrStapelDSGVOLoeschen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDSGVOLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbKundeVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbKundeBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label1 As Label
End Class
