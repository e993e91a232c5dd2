<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanRALDERELLeistungAnzeige
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LQualifikationen = New Quatero.Controls.evrovanLabel
        Me.QualiDGV = New Quatero.Controls.EvrovanDataGridView
        Me.QualiID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.benötigt = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.QualiBez = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PreisProLohnMinute = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PreisProLohnMinAbsolut = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PreisProLohnminuteMulti = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LeistungsDaten = New Quatero.Controls.EvrovanDataGridView
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Zyklus = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Ausführung = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Grundlohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MultiGrundlohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErgLohnmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HPanel = New System.Windows.Forms.TableLayoutPanel
        CType(Me.QualiDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeistungsDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LQualifikationen
        '
        Me.LQualifikationen.AutoSize = True
        Me.LQualifikationen.Location = New System.Drawing.Point(3, 37)
        Me.LQualifikationen.Name = "LQualifikationen"
        Me.LQualifikationen.Size = New System.Drawing.Size(86, 13)
        Me.LQualifikationen.EvrovanWährungAnzeigen = False
        Me.LQualifikationen.TabIndex = 2
        Me.LQualifikationen.Text = "+ Qualifikationen"
        '
        'QualiDGV
        '
        Me.QualiDGV.AllowUserToAddRows = False
        Me.QualiDGV.AllowUserToDeleteRows = False
        Me.QualiDGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QualiID, Me.benötigt, Me.QualiBez, Me.PreisProLohnMinute, Me.PreisProLohnMinAbsolut, Me.PreisProLohnminuteMulti})
        Me.QualiDGV.Location = New System.Drawing.Point(3, 53)
        Me.QualiDGV.MultiSelect = False
        Me.QualiDGV.Name = "QualiDGV"
        Me.QualiDGV.Size = New System.Drawing.Size(577, 1)
        Me.QualiDGV.EvrovanAllowUsersToSortColumns = False
        Me.QualiDGV.EvrovanDGVByteArrayFelderVisible = False
        Me.QualiDGV.EvrovanDGVColsNotInvisible = Nothing
        Me.QualiDGV.EvrovanDGVEditColumns = Nothing
        Me.QualiDGV.EvrovanDGVRegistryKey = ""
        Me.QualiDGV.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.QualiDGV.EvrovanDGVShowColumnsMenue = False
        Me.QualiDGV.EvrovanEnableSystemContextMenu = False
        Me.QualiDGV.TabIndex = 9
        '
        'QualiID
        '
        Me.QualiID.HeaderText = "Q"
        Me.QualiID.Name = "QualiID"
        Me.QualiID.Visible = False
        '
        'benötigt
        '
        Me.benötigt.HeaderText = "benötigt"
        Me.benötigt.Name = "benötigt"
        '
        'QualiBez
        '
        Me.QualiBez.HeaderText = "Bezeichnung"
        Me.QualiBez.Name = "QualiBez"
        '
        'PreisProLohnMinute
        '
        DataGridViewCellStyle16.Format = "C2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.PreisProLohnMinute.DefaultCellStyle = DataGridViewCellStyle16
        Me.PreisProLohnMinute.HeaderText = "Preis pro Lohnminute"
        Me.PreisProLohnMinute.Name = "PreisProLohnMinute"
        '
        'PreisProLohnMinAbsolut
        '
        Me.PreisProLohnMinAbsolut.HeaderText = "Absolut"
        Me.PreisProLohnMinAbsolut.Name = "PreisProLohnMinAbsolut"
        '
        'PreisProLohnminuteMulti
        '
        DataGridViewCellStyle11.Format = "N4"
        DataGridViewCellStyle11.NullValue = "0"
        Me.PreisProLohnminuteMulti.DefaultCellStyle = DataGridViewCellStyle11
        Me.PreisProLohnminuteMulti.HeaderText = "Multi"
        Me.PreisProLohnminuteMulti.Name = "PreisProLohnminuteMulti"
        '
        'LeistungsDaten
        '
        Me.LeistungsDaten.AllowUserToAddRows = False
        Me.LeistungsDaten.AllowUserToDeleteRows = False
        Me.LeistungsDaten.AllowUserToResizeRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LeistungsDaten.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.LeistungsDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.LeistungsDaten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nummer, Me.Bezeichnung, Me.Zyklus, Me.Ausführung, Me.Grundlohnminuten, Me.Lohnminuten, Me.MultiGrundlohnminuten, Me.ErgLohnmin})
        Me.LeistungsDaten.Dock = System.Windows.Forms.DockStyle.Top
        Me.LeistungsDaten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.LeistungsDaten.Location = New System.Drawing.Point(1, 1)
        Me.LeistungsDaten.Margin = New System.Windows.Forms.Padding(1)
        Me.LeistungsDaten.MultiSelect = False
        Me.LeistungsDaten.Name = "LeistungsDaten"
        Me.LeistungsDaten.RowHeadersVisible = False
        Me.LeistungsDaten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.LeistungsDaten.ShowCellToolTips = False
        Me.LeistungsDaten.Size = New System.Drawing.Size(836, 35)
        Me.LeistungsDaten.EvrovanAllowUsersToSortColumns = False
        Me.LeistungsDaten.EvrovanDGVColsNotInvisible = Nothing
        Me.LeistungsDaten.EvrovanDGVEditColumns = Nothing
        Me.LeistungsDaten.EvrovanDGVRegistryKey = ""
        Me.LeistungsDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.LeistungsDaten.EvrovanDGVShowColumnsMenue = False
        Me.LeistungsDaten.TabIndex = 26
        '
        'Nummer
        '
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        '
        'Bezeichnung
        '
        Me.Bezeichnung.HeaderText = "Leistungstext"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        '
        'Zyklus
        '
        Me.Zyklus.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Zyklus.DisplayStyleForCurrentCellOnly = True
        Me.Zyklus.HeaderText = "Zyklus"
        Me.Zyklus.Name = "Zyklus"
        '
        'Ausführung
        '
        Me.Ausführung.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Ausführung.DisplayStyleForCurrentCellOnly = True
        Me.Ausführung.HeaderText = "Ausführung"
        Me.Ausführung.Name = "Ausführung"
        '
        'Grundlohnminuten
        '
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Grundlohnminuten.DefaultCellStyle = DataGridViewCellStyle13
        Me.Grundlohnminuten.HeaderText = "G.Lohnm."
        Me.Grundlohnminuten.MaxInputLength = 30
        Me.Grundlohnminuten.Name = "Grundlohnminuten"
        '
        'Lohnminuten
        '
        DataGridViewCellStyle14.Format = "N2"
        Me.Lohnminuten.DefaultCellStyle = DataGridViewCellStyle14
        Me.Lohnminuten.HeaderText = "Lohnm."
        Me.Lohnminuten.MaxInputLength = 30
        Me.Lohnminuten.Name = "Lohnminuten"
        '
        'MultiGrundlohnminuten
        '
        DataGridViewCellStyle15.Format = "N4"
        Me.MultiGrundlohnminuten.DefaultCellStyle = DataGridViewCellStyle15
        Me.MultiGrundlohnminuten.HeaderText = "Multi"
        Me.MultiGrundlohnminuten.MaxInputLength = 30
        Me.MultiGrundlohnminuten.Name = "MultiGrundlohnminuten"
        '
        'ErgLohnmin
        '
        DataGridViewCellStyle17.Format = "N2"
        Me.ErgLohnmin.DefaultCellStyle = DataGridViewCellStyle17
        Me.ErgLohnmin.HeaderText = "Erg.Lohnm."
        Me.ErgLohnmin.Name = "ErgLohnmin"
        Me.ErgLohnmin.ReadOnly = True
        '
        'HPanel
        '
        Me.HPanel.AutoSize = True
        Me.HPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HPanel.ColumnCount = 1
        Me.HPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HPanel.Controls.Add(Me.LQualifikationen, 0, 1)
        Me.HPanel.Controls.Add(Me.LeistungsDaten, 0, 0)
        Me.HPanel.Controls.Add(Me.QualiDGV, 0, 2)
        Me.HPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HPanel.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.HPanel.Location = New System.Drawing.Point(0, 0)
        Me.HPanel.Name = "HPanel"
        Me.HPanel.RowCount = 3
        Me.HPanel.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.HPanel.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.HPanel.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.HPanel.Size = New System.Drawing.Size(838, 57)
        Me.HPanel.TabIndex = 27
        '
        'evrovanRALDERELLeistungAnzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.HPanel)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "evrovanRALDERELLeistungAnzeige"
        Me.Size = New System.Drawing.Size(838, 60)
        CType(Me.QualiDGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeistungsDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HPanel.ResumeLayout(False)
        Me.HPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LQualifikationen As Quatero.Controls.evrovanLabel
    Friend WithEvents QualiDGV As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents QualiID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents benötigt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QualiBez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreisProLohnMinute As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreisProLohnMinAbsolut As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PreisProLohnminuteMulti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LeistungsDaten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents HPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zyklus As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ausführung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Grundlohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MultiGrundlohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErgLohnmin As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
