<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UGL_Upload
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
    Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UGL_Upload))
    Me.grdWebFirmen = New Quatero.Controls.EvrovanDataGridView
    Me.grpOnline = New Quatero.Controls.EvrovanGroupBox
    Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton
    Me.Quell_GCPfad = New Quatero.Controls.EvrovanTextBox
    Me.Start = New Quatero.Controls.EvrovanButton
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
    CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpOnline.SuspendLayout()
    Me.SuspendLayout()
    '
    'grdWebFirmen
    '
    Me.grdWebFirmen.AllowDrop = True
    Me.grdWebFirmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.grdWebFirmen.Location = New System.Drawing.Point(6, 45)
    Me.grdWebFirmen.MultiSelect = False
    Me.grdWebFirmen.Name = "grdWebFirmen"
    Me.grdWebFirmen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdWebFirmen.Size = New System.Drawing.Size(441, 185)
    Me.grdWebFirmen.EvrovanDGVColsNotInvisible = Nothing
    EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn1.Name = "ID"
    EvrovanDataGridViewDefaultColumn1.Visible = False
    EvrovanDataGridViewDefaultColumn1.Width = 10
    EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn2.Name = "HKZ"
    EvrovanDataGridViewDefaultColumn2.Visible = False
    EvrovanDataGridViewDefaultColumn2.Width = 10
    EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn3.Name = "Firmennummer"
    EvrovanDataGridViewDefaultColumn3.Visible = False
    EvrovanDataGridViewDefaultColumn3.Width = 10
    EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn4.Name = "Firma"
    EvrovanDataGridViewDefaultColumn4.Width = 150
    EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn5.Name = "Kundennummer"
    EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn6.Name = "Benutzer"
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
    Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
    Me.grdWebFirmen.EvrovanDGVEditColumns = Nothing
    Me.grdWebFirmen.EvrovanDGVRegistryKey = "UGL_OnlineFirmen"
    Me.grdWebFirmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
    Me.grdWebFirmen.TabIndex = 3
    Me.grdWebFirmen.Tag = "Online;"
    '
    'grpOnline
    '
    Me.grpOnline.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.grpOnline.Controls.Add(Me.Quell_Pfad_Suchen)
    Me.grpOnline.Controls.Add(Me.Quell_GCPfad)
    Me.grpOnline.Controls.Add(Me.grdWebFirmen)
    Me.grpOnline.Location = New System.Drawing.Point(12, 12)
    Me.grpOnline.Name = "grpOnline"
    Me.grpOnline.Size = New System.Drawing.Size(453, 236)
    Me.grpOnline.EvrovanScalingEnabled = True
    Me.grpOnline.TabIndex = 4
    Me.grpOnline.TabStop = False
    Me.grpOnline.Text = "UGL Datei für ...."
    '
    'Quell_Pfad_Suchen
    '
    Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
    Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(421, 15)
    Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
    Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
    Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
    Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
    Me.Quell_Pfad_Suchen.EvrovanImageKey = "OpenFolder"
    Me.Quell_Pfad_Suchen.TabIndex = 64
    Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
    '
    'Quell_GCPfad
    '
    Me.Quell_GCPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Quell_GCPfad.Location = New System.Drawing.Point(6, 19)
    Me.Quell_GCPfad.Name = "Quell_GCPfad"
    Me.Quell_GCPfad.ReadOnly = True
    Me.Quell_GCPfad.Size = New System.Drawing.Size(394, 20)
    Me.Quell_GCPfad.EvrovanDataBoundProzentBox = False
    Me.Quell_GCPfad.EvrovanFormatEnabled = False
    Me.Quell_GCPfad.EvrovanFormatString = "#,##0.00"
    Me.Quell_GCPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
    Me.Quell_GCPfad.EvrovanOnFocusCursorOnTextEnd = False
    Me.Quell_GCPfad.EvrovanOnFocusTextSelected = False
    Me.Quell_GCPfad.EvrovanProzentAusgabeAktivieren = False
    Me.Quell_GCPfad.EvrovanProzentText = "0,00000"
    Me.Quell_GCPfad.EvrovanWinContextMenuEnabled = True
    Me.Quell_GCPfad.TabIndex = 43
    '
    'Start
    '
    Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Start.Image = CType(resources.GetObject("Start.Image"), System.Drawing.Image)
    Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Start.Location = New System.Drawing.Point(360, 258)
    Me.Start.Name = "Start"
    Me.Start.Size = New System.Drawing.Size(105, 32)
    Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.Start.EvrovanClickOnEnter = False
    Me.Start.EvrovanImageKey = "OK"
    Me.Start.TabIndex = 66
    Me.Start.Tag = "Felder;"
    Me.Start.Text = "Datei Senden"
    Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.Start.UseVisualStyleBackColor = True
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.FileName = "OpenFileDialog1"
    '
    'UGL_Upload
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(482, 302)
    Me.Controls.Add(Me.Start)
    Me.Controls.Add(Me.grpOnline)
    Me.Name = "UGL_Upload"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 15
    CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpOnline.ResumeLayout(False)
    Me.grpOnline.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents grdWebFirmen As Quatero.Controls.EvrovanDataGridView
  Friend WithEvents grpOnline As Quatero.Controls.EvrovanGroupBox
  Friend WithEvents Quell_GCPfad As Quatero.Controls.EvrovanTextBox
  Friend WithEvents Start As Quatero.Controls.EvrovanButton
  Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
