<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeMesswerte
    Inherits Basis.Vorgaben.VorgabeForm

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.cmbAnlage = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdSpaltenSicht = New Quatero.Controls.EvrovanDataGridView()
        Me.grpGlobal = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.grdSpalten = New Quatero.Controls.EvrovanDataGridView()
        Me.bsSpalten = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsSpaltenSicht = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
        CType(Me.grdSpaltenSicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGlobal.SuspendLayout()
        CType(Me.grdSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSpaltenSicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(683, 431)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Messwerte individuell konfigurieren"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.VorgabeRadGroup1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grpGlobal, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(671, 400)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.cmbAnlage)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label3)
        Me.VorgabeRadGroup1.Controls.Add(Me.grdSpaltenSicht)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(338, 3)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(330, 394)
        Me.VorgabeRadGroup1.TabIndex = 9
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "Spalten sichtbar"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = Nothing
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = ""
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Basis.Registry.RegistrySection.EvrovanMENO
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbAnlage
        '
        Me.cmbAnlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnlage.FormattingEnabled = True
        Me.cmbAnlage.Location = New System.Drawing.Point(63, 19)
        Me.cmbAnlage.Name = "cmbAnlage"
        Me.cmbAnlage.Size = New System.Drawing.Size(190, 21)
        Me.cmbAnlage.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Anlage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdSpaltenSicht
        '
        Me.grdSpaltenSicht.AllowUserToAddRows = False
        Me.grdSpaltenSicht.AllowUserToDeleteRows = False
        Me.grdSpaltenSicht.AllowUserToResizeRows = False
        Me.grdSpaltenSicht.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSpaltenSicht.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSpaltenSicht.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSpaltenSicht.Location = New System.Drawing.Point(6, 48)
        Me.grdSpaltenSicht.MultiSelect = False
        Me.grdSpaltenSicht.Name = "grdSpaltenSicht"
        Me.grdSpaltenSicht.RowHeadersVisible = False
        Me.grdSpaltenSicht.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSpaltenSicht.ShowCellToolTips = False
        Me.grdSpaltenSicht.Size = New System.Drawing.Size(318, 340)
        Me.grdSpaltenSicht.EvrovanAllowUsersToSortColumns = False
        Me.grdSpaltenSicht.EvrovanDGVColsNotInvisible = New String(-1) {}
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "SpaltenNr"
        DataGridViewDefaultColumn1.Width = 70
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "SpaltenName"
        DataGridViewDefaultColumn2.Visible = False
        DataGridViewDefaultColumn3.DisplayIndex = 0
        DataGridViewDefaultColumn3.Name = "Überschrift"
        DataGridViewDefaultColumn3.Width = 160
        DataGridViewDefaultColumn4.DisplayIndex = 0
        DataGridViewDefaultColumn4.Name = "Sichtbar"
        DataGridViewDefaultColumn4.Width = 70
        Me.grdSpaltenSicht.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.grdSpaltenSicht.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.grdSpaltenSicht.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn3)
        Me.grdSpaltenSicht.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn4)
        Me.grdSpaltenSicht.EvrovanDGVEditColumns = Nothing
        Me.grdSpaltenSicht.EvrovanDGVRegistryKey = "Messvorgaben_KDSpaltenSicht"
        Me.grdSpaltenSicht.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdSpaltenSicht.TabIndex = 12
        '
        'grpGlobal
        '
        Me.grpGlobal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGlobal.Controls.Add(Me.grdSpalten)
        Me.grpGlobal.Location = New System.Drawing.Point(3, 3)
        Me.grpGlobal.Name = "grpGlobal"
        Me.grpGlobal.Size = New System.Drawing.Size(329, 394)
        Me.grpGlobal.TabIndex = 8
        Me.grpGlobal.TabStop = False
        Me.grpGlobal.Text = "Spaltenbeschriftung"
        Me.grpGlobal.VorgabeDefaultValue = Nothing
        Me.grpGlobal.VorgabeInfoText = Nothing
        Me.grpGlobal.VorgabeKey = ""
        Me.grpGlobal.VorgabeRegistrySection = Basis.Registry.RegistrySection.EvrovanMENO
        Me.grpGlobal.VorgabeSelectedValue = -1
        Me.grpGlobal.VorgabeTyp = Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grdSpalten
        '
        Me.grdSpalten.AllowUserToAddRows = False
        Me.grdSpalten.AllowUserToDeleteRows = False
        Me.grdSpalten.AllowUserToResizeRows = False
        Me.grdSpalten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSpalten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSpalten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSpalten.Location = New System.Drawing.Point(6, 19)
        Me.grdSpalten.MultiSelect = False
        Me.grdSpalten.Name = "grdSpalten"
        Me.grdSpalten.RowHeadersVisible = False
        Me.grdSpalten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSpalten.ShowCellToolTips = False
        Me.grdSpalten.Size = New System.Drawing.Size(317, 369)
        Me.grdSpalten.EvrovanAllowUsersToSortColumns = False
        Me.grdSpalten.EvrovanDGVColsNotInvisible = New String(-1) {}
        DataGridViewDefaultColumn5.DisplayIndex = 0
        DataGridViewDefaultColumn5.Name = "SpaltenNr"
        DataGridViewDefaultColumn5.Width = 70
        DataGridViewDefaultColumn6.DisplayIndex = 0
        DataGridViewDefaultColumn6.Name = "SpaltenName"
        DataGridViewDefaultColumn6.Visible = False
        DataGridViewDefaultColumn6.Width = 80
        DataGridViewDefaultColumn7.DisplayIndex = 0
        DataGridViewDefaultColumn7.Name = "Überschrift"
        DataGridViewDefaultColumn7.Width = 160
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn5)
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn6)
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn7)
        Me.grdSpalten.EvrovanDGVEditColumns = Nothing
        Me.grdSpalten.EvrovanDGVRegistryKey = "Messvorgaben_KDSpalten"
        Me.grdSpalten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdSpalten.TabIndex = 12
        '
        'KDVorgabeMesswerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 455)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDVorgabeMesswerte"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "KDVorgabeMesswerte"
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.VorgabeRadGroup1.ResumeLayout(False)
        CType(Me.grdSpaltenSicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGlobal.ResumeLayout(False)
        CType(Me.grdSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSpaltenSicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents VorgabeRadGroup1 As Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents cmbAnlage As Controls.EvrovanComboBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents grdSpaltenSicht As Controls.EvrovanDataGridView
    Friend WithEvents grpGlobal As Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents grdSpalten As Controls.EvrovanDataGridView
    Friend WithEvents bsSpalten As Windows.Forms.BindingSource
    Friend WithEvents bsSpaltenSicht As Windows.Forms.BindingSource
End Class
