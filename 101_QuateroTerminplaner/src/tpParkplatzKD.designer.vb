<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpParkplatzKD
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim KD_Col01 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col02 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col03 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col04 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col05 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col06 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col07 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col08 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col09 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col46 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col47 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col48 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col49 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col50 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col51 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col52 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col53 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col54 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col55 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col56 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col57 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col58 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col59 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col60 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col61 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col62 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col63 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col64 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim KD_Col65 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpParkplatzKD))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.grdKD = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavKD = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnParkplatzRefresh = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMaps = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnExcelExport = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMonatNächster = New Quatero.Controls.EvrovanButton()
        Me.btnMonatÜbernächster = New Quatero.Controls.EvrovanButton()
        Me.btnOffene = New Quatero.Controls.EvrovanButton()
        Me.btnMonatAktuell = New Quatero.Controls.EvrovanButton()
        Me.btnPin = New Quatero.Controls.EvrovanButton()
        Me.bsKD = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableLayoutPanel1.SuspendLayout
        CType(Me.grdKD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.bNavKD,System.ComponentModel.ISupportInitialize).BeginInit
        Me.bNavKD.SuspendLayout
        Me.TableLayoutPanel2.SuspendLayout
        CType(Me.bsKD,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.grdKD, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.bNavKD, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnPin, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(358, 442)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'grdKD
        '
        Me.grdKD.AllowUserToAddRows = false
        Me.grdKD.AllowUserToDeleteRows = false
        Me.grdKD.AllowUserToOrderColumns = true
        Me.grdKD.AllowUserToResizeRows = false
        Me.grdKD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.[DisableResizing]
        Me.TableLayoutPanel1.SetColumnSpan(Me.grdKD, 3)
        Me.grdKD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdKD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKD.Location = New System.Drawing.Point(0, 39)
        Me.grdKD.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.grdKD.Name = "grdKD"
        Me.grdKD.RowHeadersVisible = false
        Me.grdKD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKD.ShowCellToolTips = false
        Me.grdKD.Size = New System.Drawing.Size(358, 378)
        Me.grdKD.EvrovanDGVColsNotInvisible = Nothing
        KD_Col01.DisplayIndex = 0
        KD_Col01.Name = "Sort"
        KD_Col01.Visible = false
        KD_Col02.DisplayIndex = 0
        KD_Col02.Name = "Arbeitsstelle"
        KD_Col02.Width = 140
        KD_Col03.DisplayIndex = 0
        KD_Col03.Name = "Ausstattung"
        KD_Col03.Width = 80
        KD_Col04.DisplayIndex = 0
        KD_Col04.Name = "AusstattungsNummer"
        KD_Col04.Visible = false
        KD_Col05.DisplayIndex = 0
        KD_Col05.Name = "Beschreibung"
        KD_Col05.Width = 105
        KD_Col06.DisplayIndex = 0
        KD_Col06.Name = "BaumID"
        KD_Col06.Visible = false
        KD_Col07.DisplayIndex = 0
        KD_Col07.Name = "MakroID"
        KD_Col07.Visible = false
        KD_Col08.DisplayIndex = 0
        KD_Col08.Name = "FällID"
        KD_Col08.Visible = false
        KD_Col09.DisplayIndex = 0
        KD_Col09.Name = "PositionsID"
        KD_Col09.Visible = false
        KD_Col10.DisplayIndex = 0
        KD_Col10.Name = "Fälligkeit"
        KD_Col10.Width = 80
        KD_Col11.DisplayIndex = 0
        KD_Col11.Name = "Intervall"
        KD_Col11.Visible = false
        KD_Col12.DisplayIndex = 0
        KD_Col12.Name = "Neue_Fälligkeit"
        KD_Col12.Visible = false
        KD_Col13.DisplayIndex = 0
        KD_Col13.Name = "FälligkeitsBezeichnung"
        KD_Col13.Visible = false
        KD_Col14.DisplayIndex = 0
        KD_Col14.Name = "Wartung"
        KD_Col14.Visible = false
        KD_Col14.Width = 80
        KD_Col15.DisplayIndex = 0
        KD_Col15.Name = "Rechnung"
        KD_Col15.Visible = false
        KD_Col15.Width = 80
        KD_Col16.DisplayIndex = 0
        KD_Col16.Name = "KdNr"
        KD_Col16.Visible = false
        KD_Col17.DisplayIndex = 0
        KD_Col17.Name = "Suchname"
        KD_Col17.Visible = false
        KD_Col18.DisplayIndex = 0
        KD_Col18.Name = "Gruppe"
        KD_Col18.Visible = false
        KD_Col19.DisplayIndex = 0
        KD_Col19.Name = "Anrede"
        KD_Col19.Visible = false
        KD_Col20.DisplayIndex = 0
        KD_Col20.Name = "Name1"
        KD_Col20.Visible = false
        KD_Col21.DisplayIndex = 0
        KD_Col21.Name = "Name2"
        KD_Col21.Visible = false
        KD_Col22.DisplayIndex = 0
        KD_Col22.Name = "Name3"
        KD_Col22.Visible = false
        KD_Col23.DisplayIndex = 0
        KD_Col23.Name = "Straße"
        KD_Col23.Visible = false
        KD_Col24.DisplayIndex = 0
        KD_Col24.Name = "Land"
        KD_Col24.Visible = false
        KD_Col25.DisplayIndex = 0
        KD_Col25.Name = "PLZ"
        KD_Col25.Visible = false
        KD_Col26.DisplayIndex = 0
        KD_Col26.Name = "Ort"
        KD_Col26.Visible = false
        KD_Col27.DisplayIndex = 0
        KD_Col27.Name = "Telefon"
        KD_Col27.Visible = false
        KD_Col28.DisplayIndex = 0
        KD_Col28.Name = "Fax"
        KD_Col28.Visible = false
        KD_Col29.DisplayIndex = 0
        KD_Col29.Name = "eMail"
        KD_Col29.Visible = false
        KD_Col30.DisplayIndex = 0
        KD_Col30.Name = "Mobil"
        KD_Col30.Visible = false
        KD_Col31.DisplayIndex = 0
        KD_Col31.Name = "Website"
        KD_Col31.Visible = false
        KD_Col32.DisplayIndex = 0
        KD_Col32.Name = "zuHänden"
        KD_Col32.Visible = false
        KD_Col33.DisplayIndex = 0
        KD_Col33.Name = "ExtBemerkung"
        KD_Col33.Visible = false
        KD_Col34.DisplayIndex = 0
        KD_Col34.Name = "Userdef1"
        KD_Col34.Visible = false
        KD_Col35.DisplayIndex = 0
        KD_Col35.Name = "Userdef2"
        KD_Col35.Visible = false
        KD_Col36.DisplayIndex = 0
        KD_Col36.Name = "Userdef3"
        KD_Col36.Visible = false
        KD_Col37.DisplayIndex = 0
        KD_Col37.Name = "Userdef4"
        KD_Col37.Visible = false
        KD_Col38.DisplayIndex = 0
        KD_Col38.Name = "Userdef5"
        KD_Col38.Visible = false
        KD_Col39.DisplayIndex = 0
        KD_Col39.Name = "Userdef6"
        KD_Col39.Visible = false
        KD_Col40.DisplayIndex = 0
        KD_Col40.Name = "Userdef7"
        KD_Col40.Visible = false
        KD_Col41.DisplayIndex = 0
        KD_Col41.Name = "Userdef8"
        KD_Col41.Visible = false
        KD_Col42.DisplayIndex = 0
        KD_Col42.Name = "Userdef9"
        KD_Col42.Visible = false
        KD_Col43.DisplayIndex = 0
        KD_Col43.Name = "Userdef10"
        KD_Col43.Visible = false
        KD_Col44.DisplayIndex = 0
        KD_Col44.Name = "Userdef11"
        KD_Col44.Visible = false
        KD_Col45.DisplayIndex = 0
        KD_Col45.Name = "Userdef12"
        KD_Col45.Visible = false
        KD_Col46.DisplayIndex = 0
        KD_Col46.Name = "Rech_Adresse"
        KD_Col46.Visible = false
        KD_Col46.Width = 140
        KD_Col47.DisplayIndex = 0
        KD_Col47.Name = "Rech_AdrNummer"
        KD_Col47.Visible = false
        KD_Col48.DisplayIndex = 0
        KD_Col48.Name = "Rech_Suchname"
        KD_Col48.Visible = false
        KD_Col49.DisplayIndex = 0
        KD_Col49.Name = "Rech_Anrede"
        KD_Col49.Visible = false
        KD_Col50.DisplayIndex = 0
        KD_Col50.Name = "Rech_Name1"
        KD_Col50.Visible = false
        KD_Col51.DisplayIndex = 0
        KD_Col51.Name = "Rech_Name2"
        KD_Col51.Visible = false
        KD_Col52.DisplayIndex = 0
        KD_Col52.Name = "Rech_Straße"
        KD_Col52.Visible = false
        KD_Col53.DisplayIndex = 0
        KD_Col53.Name = "Rech_Land"
        KD_Col53.Visible = false
        KD_Col54.DisplayIndex = 0
        KD_Col54.Name = "Rech_PLZ"
        KD_Col54.Visible = false
        KD_Col55.DisplayIndex = 0
        KD_Col55.Name = "Rech_Ort"
        KD_Col55.Visible = false
        KD_Col56.DisplayIndex = 0
        KD_Col56.Name = "Rech_Telefon"
        KD_Col56.Visible = false
        KD_Col57.DisplayIndex = 0
        KD_Col57.Name = "Rech_Fax"
        KD_Col57.Visible = false
        KD_Col58.DisplayIndex = 0
        KD_Col58.Name = "Rech_eMail"
        KD_Col58.Visible = false
        KD_Col59.DisplayIndex = 0
        KD_Col59.Name = "Rech_Mobil"
        KD_Col59.Visible = false
        KD_Col60.DisplayIndex = 0
        KD_Col60.Name = "VorgangsNr"
        KD_Col60.Visible = false
        KD_Col61.DisplayIndex = 0
        KD_Col61.Name = "AuftragsNr"
        KD_Col61.Visible = false
        KD_Col62.DisplayIndex = 0
        KD_Col62.Name = "Monteur"
        KD_Col62.Visible = false
        KD_Col63.DisplayIndex = 0
        KD_Col63.Name = "Sachbearbeiter"
        KD_Col63.Visible = false
        KD_Col64.DisplayIndex = 0
        KD_Col64.Name = "Vertreten"
        KD_Col64.Visible = false
        KD_Col65.DisplayIndex = 0
        KD_Col65.Name = "PlanDauer"
        KD_Col65.Visible = false
        KD_Col65.Width = 80
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col01)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col02)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col03)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col04)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col05)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col06)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col07)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col08)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col09)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col10)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col11)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col12)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col13)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col14)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col15)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col16)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col17)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col18)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col19)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col20)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col21)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col22)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col23)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col24)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col25)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col26)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col27)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col28)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col29)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col30)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col31)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col32)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col33)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col34)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col35)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col36)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col37)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col38)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col39)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col40)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col41)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col42)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col43)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col44)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col45)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col46)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col47)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col48)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col49)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col50)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col51)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col52)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col53)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col54)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col55)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col56)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col57)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col58)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col59)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col60)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col61)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col62)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col63)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col64)
        Me.grdKD.EvrovanDGVDefaultColumns.Add(KD_Col65)
        Me.grdKD.EvrovanDGVEditColumns = Nothing
        Me.grdKD.EvrovanDGVRegistryKey = "tpMain_grdKD"
        Me.grdKD.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdKD.EvrovanDGVStyle = true
        Me.grdKD.TabIndex = 1
        '
        'bNavKD
        '
        Me.bNavKD.AddNewItem = Nothing
        Me.TableLayoutPanel1.SetColumnSpan(Me.bNavKD, 3)
        Me.bNavKD.CountItem = Me.BindingNavigatorCountItem
        Me.bNavKD.CountItemFormat = "{0} Sätze"
        Me.bNavKD.DeleteItem = Nothing
        Me.bNavKD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bNavKD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.btnParkplatzRefresh, Me.ToolStripSeparator1, Me.btnMaps, Me.btnExcelExport})
        Me.bNavKD.Location = New System.Drawing.Point(0, 417)
        Me.bNavKD.MoveFirstItem = Nothing
        Me.bNavKD.MoveLastItem = Nothing
        Me.bNavKD.MoveNextItem = Nothing
        Me.bNavKD.MovePreviousItem = Nothing
        Me.bNavKD.Name = "bNavKD"
        Me.bNavKD.PositionItem = Nothing
        Me.bNavKD.Size = New System.Drawing.Size(358, 25)
        Me.bNavKD.TabIndex = 2
        Me.bNavKD.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnParkplatzRefresh
        '
        Me.btnParkplatzRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnParkplatzRefresh.Image = CType(resources.GetObject("btnParkplatzRefresh.Image"),System.Drawing.Image)
        Me.btnParkplatzRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnParkplatzRefresh.Name = "btnParkplatzRefresh"
        Me.btnParkplatzRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnParkplatzRefresh.EvrovanImageKey = "Refresh"
        Me.btnParkplatzRefresh.Text = "Liste aktualisieren"
        Me.btnParkplatzRefresh.ToolTipText = "Parkplatz aktualisieren"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnMaps
        '
        Me.btnMaps.Image = CType(resources.GetObject("btnMaps.Image"),System.Drawing.Image)
        Me.btnMaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMaps.Name = "btnMaps"
        Me.btnMaps.Size = New System.Drawing.Size(62, 22)
        Me.btnMaps.EvrovanImageKey = "Globus"
        Me.btnMaps.Text = "Karte+"
        Me.btnMaps.ToolTipText = "Ausgewählte Fälligkeiten auf Karte anzeigen"
        '
        'btnExcelExport
        '
        Me.btnExcelExport.Image = CType(resources.GetObject("btnExcelExport.Image"),System.Drawing.Image)
        Me.btnExcelExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(60, 22)
        Me.btnExcelExport.EvrovanImageKey = "Excel"
        Me.btnExcelExport.Text = "Export"
        Me.btnExcelExport.ToolTipText = "Fälligkeiten nach Excel exportieren"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = true
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnMonatNächster, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnMonatÜbernächster, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnOffene, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnMonatAktuell, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(216, 36)
        Me.TableLayoutPanel2.TabIndex = 27
        '
        'btnMonatNächster
        '
        Me.btnMonatNächster.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMonatNächster.Location = New System.Drawing.Point(111, 3)
        Me.btnMonatNächster.Name = "btnMonatNächster"
        Me.btnMonatNächster.Size = New System.Drawing.Size(48, 30)
        Me.btnMonatNächster.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMonatNächster.EvrovanClickOnEnter = false
        Me.btnMonatNächster.EvrovanImageKey = ""
        Me.btnMonatNächster.TabIndex = 31
        Me.btnMonatNächster.Text = "Näch"
        Me.btnMonatNächster.UseVisualStyleBackColor = true
        '
        'btnMonatÜbernächster
        '
        Me.btnMonatÜbernächster.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMonatÜbernächster.Location = New System.Drawing.Point(165, 3)
        Me.btnMonatÜbernächster.Name = "btnMonatÜbernächster"
        Me.btnMonatÜbernächster.Size = New System.Drawing.Size(48, 30)
        Me.btnMonatÜbernächster.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMonatÜbernächster.EvrovanClickOnEnter = false
        Me.btnMonatÜbernächster.EvrovanImageKey = ""
        Me.btnMonatÜbernächster.TabIndex = 30
        Me.btnMonatÜbernächster.Text = "Ü"
        Me.btnMonatÜbernächster.UseVisualStyleBackColor = true
        '
        'btnOffene
        '
        Me.btnOffene.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOffene.ForeColor = System.Drawing.Color.Red
        Me.btnOffene.Location = New System.Drawing.Point(3, 3)
        Me.btnOffene.Name = "btnOffene"
        Me.btnOffene.Size = New System.Drawing.Size(48, 30)
        Me.btnOffene.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOffene.EvrovanClickOnEnter = false
        Me.btnOffene.EvrovanImageKey = ""
        Me.btnOffene.TabIndex = 29
        Me.btnOffene.Text = "offene"
        Me.btnOffene.UseVisualStyleBackColor = true
        '
        'btnMonatAktuell
        '
        Me.btnMonatAktuell.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMonatAktuell.Location = New System.Drawing.Point(57, 3)
        Me.btnMonatAktuell.Name = "btnMonatAktuell"
        Me.btnMonatAktuell.Size = New System.Drawing.Size(48, 30)
        Me.btnMonatAktuell.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMonatAktuell.EvrovanClickOnEnter = false
        Me.btnMonatAktuell.EvrovanImageKey = ""
        Me.btnMonatAktuell.TabIndex = 28
        Me.btnMonatAktuell.Text = "Akt"
        Me.btnMonatAktuell.UseVisualStyleBackColor = true
        '
        'btnPin
        '
        Me.btnPin.Image = CType(resources.GetObject("btnPin.Image"),System.Drawing.Image)
        Me.btnPin.Location = New System.Drawing.Point(329, 3)
        Me.btnPin.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnPin.Name = "btnPin"
        Me.btnPin.Size = New System.Drawing.Size(26, 24)
        Me.btnPin.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPin.EvrovanClickOnEnter = false
        Me.btnPin.EvrovanImageKey = "Pin"
        Me.btnPin.TabIndex = 26
        Me.btnPin.UseVisualStyleBackColor = true
        '
        'tpParkplatzKD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 442)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "tpParkplatzKD"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Kundendienst
        Me.Text = "Fälligkeiten"
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        CType(Me.grdKD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.bNavKD,System.ComponentModel.ISupportInitialize).EndInit
        Me.bNavKD.ResumeLayout(false)
        Me.bNavKD.PerformLayout
        Me.TableLayoutPanel2.ResumeLayout(false)
        CType(Me.bsKD,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grdKD As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavKD As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnParkplatzRefresh As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsKD As System.Windows.Forms.BindingSource
    Friend WithEvents btnPin As Quatero.Controls.EvrovanButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMonatNächster As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMonatÜbernächster As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOffene As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMonatAktuell As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelExport As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnMaps As Quatero.Controls.EvrovanSmallToolStripButton
End Class
