<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Statistik_Board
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
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Statistik_Board))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Zed1 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter01 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung01 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck01 = New System.Windows.Forms.CheckBox()
        Me.drpAuswertung01 = New Quatero.Controls.EvrovanMCComboBox()
        Me.EvrovanSplitContainer3 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.drpAuswertung03 = New Quatero.Controls.EvrovanMCComboBox()
        Me.Zed3 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter03 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung03 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck03 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Zed5 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter05 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung05 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck05 = New System.Windows.Forms.CheckBox()
        Me.drpAuswertung05 = New Quatero.Controls.EvrovanMCComboBox()
        Me.EvrovanSplitContainer4 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Zed2 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter02 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung02 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck02 = New System.Windows.Forms.CheckBox()
        Me.drpAuswertung02 = New Quatero.Controls.EvrovanMCComboBox()
        Me.EvrovanSplitContainer5 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Zed4 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter04 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung04 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck04 = New System.Windows.Forms.CheckBox()
        Me.drpAuswertung04 = New Quatero.Controls.EvrovanMCComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Zed6 = New ZedGraph.ZedGraphControl()
        Me.grdAuswertungFooter06 = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswertung06 = New Quatero.Controls.EvrovanDataGridView()
        Me.AufAusdruck06 = New System.Windows.Forms.CheckBox()
        Me.drpAuswertung06 = New Quatero.Controls.EvrovanMCComboBox()
        Me.Drucken = New Quatero.Controls.EvrovanButton()
        Me.AlsZahlen = New System.Windows.Forms.RadioButton()
        Me.Vorschau = New Quatero.Controls.EvrovanButton()
        Me.AlsGrafik = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.Einstellungen = New Quatero.Controls.EvrovanButton()
        Me.StatusZeile = New System.Windows.Forms.Label()
        Me.Excel = New Quatero.Controls.EvrovanButton()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdAuswertung01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer3.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer3.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grdAuswertung03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdAuswertung05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer4.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer4.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdAuswertung02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer5.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer5.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdAuswertung04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.grdAuswertung06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 6)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanSplitContainer2)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer4)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1052, 647)
        Me.EvrovanSplitContainer1.SplitterDistance = 524
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "DashBoardSplitter01"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 40
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        Me.EvrovanSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.GroupBox1)
        Me.EvrovanSplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.EvrovanSplitContainer3)
        Me.EvrovanSplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(523, 647)
        Me.EvrovanSplitContainer2.SplitterDistance = 196
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = "DashBoardSplitter02"
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer2.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Zed1)
        Me.GroupBox1.Controls.Add(Me.grdAuswertungFooter01)
        Me.GroupBox1.Controls.Add(Me.AufAusdruck01)
        Me.GroupBox1.Controls.Add(Me.drpAuswertung01)
        Me.GroupBox1.Controls.Add(Me.grdAuswertung01)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 186)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auswertung 1"
        '
        'Zed1
        '
        Me.Zed1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed1.Location = New System.Drawing.Point(19, 49)
        Me.Zed1.Name = "Zed1"
        Me.Zed1.ScrollGrace = 0.0R
        Me.Zed1.ScrollMaxX = 0.0R
        Me.Zed1.ScrollMaxY = 0.0R
        Me.Zed1.ScrollMaxY2 = 0.0R
        Me.Zed1.ScrollMinX = 0.0R
        Me.Zed1.ScrollMinY = 0.0R
        Me.Zed1.ScrollMinY2 = 0.0R
        Me.Zed1.Size = New System.Drawing.Size(458, 131)
        Me.Zed1.TabIndex = 20
        '
        'grdAuswertungFooter01
        '
        Me.grdAuswertungFooter01.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter01.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter01.Location = New System.Drawing.Point(19, 155)
        Me.grdAuswertungFooter01.Name = "grdAuswertungFooter01"
        Me.grdAuswertungFooter01.ReferedDataGridView = Me.grdAuswertung01
        Me.grdAuswertungFooter01.Size = New System.Drawing.Size(458, 25)
        Me.grdAuswertungFooter01.SummenLabelText = "Summe"
        Me.grdAuswertungFooter01.SummenLabelVisible = False
        Me.grdAuswertungFooter01.SummenLabelWidht = 44
        Me.grdAuswertungFooter01.TabIndex = 34
        '
        'grdAuswertung01
        '
        Me.grdAuswertung01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung01.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung01.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.grdAuswertung01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung01.DefaultCellStyle = DataGridViewCellStyle38
        Me.grdAuswertung01.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung01.Name = "grdAuswertung01"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung01.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.grdAuswertung01.RowHeadersVisible = False
        Me.grdAuswertung01.RowHeadersWidth = 44
        Me.grdAuswertung01.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswertung01.Size = New System.Drawing.Size(458, 107)
        Me.grdAuswertung01.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung01.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung01.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung01.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung01.TabIndex = 0
        '
        'AufAusdruck01
        '
        Me.AufAusdruck01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck01.Location = New System.Drawing.Point(410, 26)
        Me.AufAusdruck01.Name = "AufAusdruck01"
        Me.AufAusdruck01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck01.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck01.TabIndex = 22
        Me.AufAusdruck01.Text = "Drucken"
        Me.AufAusdruck01.UseVisualStyleBackColor = True
        '
        'drpAuswertung01
        '
        Me.drpAuswertung01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung01.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung01.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung01.BindedControl = Nothing
        Me.drpAuswertung01.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung01.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung01.ColumnNum = 4
        Me.drpAuswertung01.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung01.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung01.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung01.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung01.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung01.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung01.DisplayMember = "Text"
        Me.drpAuswertung01.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung01.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung01.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung01.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung01.DropDownWidth = 400
        Me.drpAuswertung01.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung01.GridLineHorizontal = False
        Me.drpAuswertung01.GridLineVertical = False
        Me.drpAuswertung01.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung01.Location = New System.Drawing.Point(19, 22)
        Me.drpAuswertung01.ManagingFastMouseMoving = True
        Me.drpAuswertung01.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung01.Name = "drpAuswertung01"
        Me.drpAuswertung01.SelectedItem = Nothing
        Me.drpAuswertung01.SelectedValue = Nothing
        Me.drpAuswertung01.Size = New System.Drawing.Size(374, 21)
        Me.drpAuswertung01.TabIndex = 19
        '
        'EvrovanSplitContainer3
        '
        Me.EvrovanSplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer3.Name = "EvrovanSplitContainer3"
        Me.EvrovanSplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer3.Panel1
        '
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.GroupBox3)
        '
        'EvrovanSplitContainer3.Panel2
        '
        Me.EvrovanSplitContainer3.Panel2.Controls.Add(Me.GroupBox5)
        Me.EvrovanSplitContainer3.Size = New System.Drawing.Size(523, 447)
        Me.EvrovanSplitContainer3.SplitterDistance = 210
        Me.EvrovanSplitContainer3.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer3.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer3.EvrovanSCSplitterRegistryKey = "DashBoardSplitter03"
        Me.EvrovanSplitContainer3.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer3.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.drpAuswertung03)
        Me.GroupBox3.Controls.Add(Me.Zed3)
        Me.GroupBox3.Controls.Add(Me.grdAuswertungFooter03)
        Me.GroupBox3.Controls.Add(Me.AufAusdruck03)
        Me.GroupBox3.Controls.Add(Me.grdAuswertung03)
        Me.GroupBox3.Location = New System.Drawing.Point(26, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(488, 200)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auswertung 3"
        '
        'drpAuswertung03
        '
        Me.drpAuswertung03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung03.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung03.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung03.BindedControl = Nothing
        Me.drpAuswertung03.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung03.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung03.ColumnNum = 4
        Me.drpAuswertung03.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung03.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung03.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung03.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung03.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung03.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung03.DisplayMember = "Text"
        Me.drpAuswertung03.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung03.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung03.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung03.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung03.DropDownWidth = 400
        Me.drpAuswertung03.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung03.GridLineHorizontal = False
        Me.drpAuswertung03.GridLineVertical = False
        Me.drpAuswertung03.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung03.Location = New System.Drawing.Point(19, 17)
        Me.drpAuswertung03.ManagingFastMouseMoving = True
        Me.drpAuswertung03.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung03.Name = "drpAuswertung03"
        Me.drpAuswertung03.SelectedItem = Nothing
        Me.drpAuswertung03.SelectedValue = Nothing
        Me.drpAuswertung03.Size = New System.Drawing.Size(370, 21)
        Me.drpAuswertung03.TabIndex = 23
        '
        'Zed3
        '
        Me.Zed3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed3.Location = New System.Drawing.Point(19, 44)
        Me.Zed3.Name = "Zed3"
        Me.Zed3.ScrollGrace = 0.0R
        Me.Zed3.ScrollMaxX = 0.0R
        Me.Zed3.ScrollMaxY = 0.0R
        Me.Zed3.ScrollMaxY2 = 0.0R
        Me.Zed3.ScrollMinX = 0.0R
        Me.Zed3.ScrollMinY = 0.0R
        Me.Zed3.ScrollMinY2 = 0.0R
        Me.Zed3.Size = New System.Drawing.Size(458, 142)
        Me.Zed3.TabIndex = 32
        '
        'grdAuswertungFooter03
        '
        Me.grdAuswertungFooter03.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter03.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter03.Location = New System.Drawing.Point(19, 159)
        Me.grdAuswertungFooter03.Name = "grdAuswertungFooter03"
        Me.grdAuswertungFooter03.ReferedDataGridView = Me.grdAuswertung03
        Me.grdAuswertungFooter03.Size = New System.Drawing.Size(458, 25)
        Me.grdAuswertungFooter03.SummenLabelText = "Summe"
        Me.grdAuswertungFooter03.SummenLabelVisible = False
        Me.grdAuswertungFooter03.SummenLabelWidht = 44
        Me.grdAuswertungFooter03.TabIndex = 36
        '
        'grdAuswertung03
        '
        Me.grdAuswertung03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung03.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung03.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.grdAuswertung03.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung03.DefaultCellStyle = DataGridViewCellStyle41
        Me.grdAuswertung03.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung03.Name = "grdAuswertung03"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung03.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.grdAuswertung03.RowHeadersVisible = False
        Me.grdAuswertung03.RowHeadersWidth = 44
        Me.grdAuswertung03.Size = New System.Drawing.Size(458, 112)
        Me.grdAuswertung03.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung03.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung03.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung03.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung03.TabIndex = 0
        '
        'AufAusdruck03
        '
        Me.AufAusdruck03.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck03.AutoSize = True
        Me.AufAusdruck03.Location = New System.Drawing.Point(410, 21)
        Me.AufAusdruck03.Name = "AufAusdruck03"
        Me.AufAusdruck03.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck03.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck03.TabIndex = 33
        Me.AufAusdruck03.Text = "Drucken"
        Me.AufAusdruck03.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Zed5)
        Me.GroupBox5.Controls.Add(Me.grdAuswertungFooter05)
        Me.GroupBox5.Controls.Add(Me.AufAusdruck05)
        Me.GroupBox5.Controls.Add(Me.drpAuswertung05)
        Me.GroupBox5.Controls.Add(Me.grdAuswertung05)
        Me.GroupBox5.Location = New System.Drawing.Point(26, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 199)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Auswertung 5"
        '
        'Zed5
        '
        Me.Zed5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed5.Location = New System.Drawing.Point(19, 49)
        Me.Zed5.Name = "Zed5"
        Me.Zed5.ScrollGrace = 0.0R
        Me.Zed5.ScrollMaxX = 0.0R
        Me.Zed5.ScrollMaxY = 0.0R
        Me.Zed5.ScrollMaxY2 = 0.0R
        Me.Zed5.ScrollMinX = 0.0R
        Me.Zed5.ScrollMinY = 0.0R
        Me.Zed5.ScrollMinY2 = 0.0R
        Me.Zed5.Size = New System.Drawing.Size(458, 143)
        Me.Zed5.TabIndex = 22
        '
        'grdAuswertungFooter05
        '
        Me.grdAuswertungFooter05.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter05.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter05.Location = New System.Drawing.Point(19, 167)
        Me.grdAuswertungFooter05.Name = "grdAuswertungFooter05"
        Me.grdAuswertungFooter05.ReferedDataGridView = Me.grdAuswertung05
        Me.grdAuswertungFooter05.Size = New System.Drawing.Size(458, 25)
        Me.grdAuswertungFooter05.SummenLabelText = "Summe"
        Me.grdAuswertungFooter05.SummenLabelVisible = False
        Me.grdAuswertungFooter05.SummenLabelWidht = 44
        Me.grdAuswertungFooter05.TabIndex = 38
        '
        'grdAuswertung05
        '
        Me.grdAuswertung05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung05.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung05.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.grdAuswertung05.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung05.DefaultCellStyle = DataGridViewCellStyle44
        Me.grdAuswertung05.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung05.Name = "grdAuswertung05"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung05.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.grdAuswertung05.RowHeadersVisible = False
        Me.grdAuswertung05.RowHeadersWidth = 44
        Me.grdAuswertung05.Size = New System.Drawing.Size(458, 119)
        Me.grdAuswertung05.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung05.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung05.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung05.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung05.TabIndex = 0
        '
        'AufAusdruck05
        '
        Me.AufAusdruck05.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck05.AutoSize = True
        Me.AufAusdruck05.Location = New System.Drawing.Point(410, 26)
        Me.AufAusdruck05.Name = "AufAusdruck05"
        Me.AufAusdruck05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck05.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck05.TabIndex = 34
        Me.AufAusdruck05.Text = "Drucken"
        Me.AufAusdruck05.UseVisualStyleBackColor = True
        '
        'drpAuswertung05
        '
        Me.drpAuswertung05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung05.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung05.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung05.BindedControl = Nothing
        Me.drpAuswertung05.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung05.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung05.ColumnNum = 4
        Me.drpAuswertung05.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung05.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung05.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung05.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung05.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung05.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung05.DisplayMember = "Text"
        Me.drpAuswertung05.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung05.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung05.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung05.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung05.DropDownWidth = 400
        Me.drpAuswertung05.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung05.GridLineHorizontal = False
        Me.drpAuswertung05.GridLineVertical = False
        Me.drpAuswertung05.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung05.Location = New System.Drawing.Point(19, 22)
        Me.drpAuswertung05.ManagingFastMouseMoving = True
        Me.drpAuswertung05.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung05.Name = "drpAuswertung05"
        Me.drpAuswertung05.SelectedItem = Nothing
        Me.drpAuswertung05.SelectedValue = Nothing
        Me.drpAuswertung05.Size = New System.Drawing.Size(374, 21)
        Me.drpAuswertung05.TabIndex = 19
        '
        'EvrovanSplitContainer4
        '
        Me.EvrovanSplitContainer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer4.Name = "EvrovanSplitContainer4"
        Me.EvrovanSplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer4.Panel1
        '
        Me.EvrovanSplitContainer4.Panel1.Controls.Add(Me.GroupBox2)
        '
        'EvrovanSplitContainer4.Panel2
        '
        Me.EvrovanSplitContainer4.Panel2.Controls.Add(Me.EvrovanSplitContainer5)
        Me.EvrovanSplitContainer4.Size = New System.Drawing.Size(521, 647)
        Me.EvrovanSplitContainer4.SplitterDistance = 196
        Me.EvrovanSplitContainer4.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer4.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer4.EvrovanSCSplitterRegistryKey = "DashBoardSplitter04"
        Me.EvrovanSplitContainer4.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer4.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer4.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Zed2)
        Me.GroupBox2.Controls.Add(Me.grdAuswertungFooter02)
        Me.GroupBox2.Controls.Add(Me.AufAusdruck02)
        Me.GroupBox2.Controls.Add(Me.drpAuswertung02)
        Me.GroupBox2.Controls.Add(Me.grdAuswertung02)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 186)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Auswertung 2"
        '
        'Zed2
        '
        Me.Zed2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed2.Location = New System.Drawing.Point(19, 49)
        Me.Zed2.Name = "Zed2"
        Me.Zed2.ScrollGrace = 0.0R
        Me.Zed2.ScrollMaxX = 0.0R
        Me.Zed2.ScrollMaxY = 0.0R
        Me.Zed2.ScrollMaxY2 = 0.0R
        Me.Zed2.ScrollMinX = 0.0R
        Me.Zed2.ScrollMinY = 0.0R
        Me.Zed2.ScrollMinY2 = 0.0R
        Me.Zed2.Size = New System.Drawing.Size(444, 132)
        Me.Zed2.TabIndex = 31
        '
        'grdAuswertungFooter02
        '
        Me.grdAuswertungFooter02.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter02.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter02.Location = New System.Drawing.Point(19, 155)
        Me.grdAuswertungFooter02.Name = "grdAuswertungFooter02"
        Me.grdAuswertungFooter02.ReferedDataGridView = Me.grdAuswertung02
        Me.grdAuswertungFooter02.Size = New System.Drawing.Size(444, 25)
        Me.grdAuswertungFooter02.SummenLabelText = "Summe"
        Me.grdAuswertungFooter02.SummenLabelVisible = False
        Me.grdAuswertungFooter02.SummenLabelWidht = 44
        Me.grdAuswertungFooter02.TabIndex = 35
        '
        'grdAuswertung02
        '
        Me.grdAuswertung02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung02.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung02.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.grdAuswertung02.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung02.DefaultCellStyle = DataGridViewCellStyle30
        Me.grdAuswertung02.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung02.Name = "grdAuswertung02"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung02.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.grdAuswertung02.RowHeadersVisible = False
        Me.grdAuswertung02.RowHeadersWidth = 44
        Me.grdAuswertung02.Size = New System.Drawing.Size(444, 108)
        Me.grdAuswertung02.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung02.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung02.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung02.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung02.TabIndex = 0
        '
        'AufAusdruck02
        '
        Me.AufAusdruck02.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck02.AutoSize = True
        Me.AufAusdruck02.Location = New System.Drawing.Point(396, 26)
        Me.AufAusdruck02.Name = "AufAusdruck02"
        Me.AufAusdruck02.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck02.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck02.TabIndex = 32
        Me.AufAusdruck02.Text = "Drucken"
        Me.AufAusdruck02.UseVisualStyleBackColor = True
        '
        'drpAuswertung02
        '
        Me.drpAuswertung02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung02.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung02.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung02.BindedControl = Nothing
        Me.drpAuswertung02.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung02.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung02.ColumnNum = 4
        Me.drpAuswertung02.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung02.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung02.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung02.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung02.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung02.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung02.DisplayMember = "Text"
        Me.drpAuswertung02.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung02.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung02.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung02.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung02.DropDownWidth = 400
        Me.drpAuswertung02.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung02.GridLineHorizontal = False
        Me.drpAuswertung02.GridLineVertical = False
        Me.drpAuswertung02.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung02.Location = New System.Drawing.Point(19, 22)
        Me.drpAuswertung02.ManagingFastMouseMoving = True
        Me.drpAuswertung02.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung02.Name = "drpAuswertung02"
        Me.drpAuswertung02.SelectedItem = Nothing
        Me.drpAuswertung02.SelectedValue = Nothing
        Me.drpAuswertung02.Size = New System.Drawing.Size(361, 21)
        Me.drpAuswertung02.TabIndex = 19
        '
        'EvrovanSplitContainer5
        '
        Me.EvrovanSplitContainer5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer5.Name = "EvrovanSplitContainer5"
        Me.EvrovanSplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer5.Panel1
        '
        Me.EvrovanSplitContainer5.Panel1.Controls.Add(Me.GroupBox4)
        '
        'EvrovanSplitContainer5.Panel2
        '
        Me.EvrovanSplitContainer5.Panel2.Controls.Add(Me.GroupBox6)
        Me.EvrovanSplitContainer5.Size = New System.Drawing.Size(524, 447)
        Me.EvrovanSplitContainer5.SplitterDistance = 210
        Me.EvrovanSplitContainer5.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer5.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer5.EvrovanSCSplitterRegistryKey = "DashBoardSplitter05"
        Me.EvrovanSplitContainer5.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer5.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer5.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Zed4)
        Me.GroupBox4.Controls.Add(Me.grdAuswertungFooter04)
        Me.GroupBox4.Controls.Add(Me.AufAusdruck04)
        Me.GroupBox4.Controls.Add(Me.drpAuswertung04)
        Me.GroupBox4.Controls.Add(Me.grdAuswertung04)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(474, 200)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Auswertung 4"
        '
        'Zed4
        '
        Me.Zed4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed4.Location = New System.Drawing.Point(19, 44)
        Me.Zed4.Name = "Zed4"
        Me.Zed4.ScrollGrace = 0.0R
        Me.Zed4.ScrollMaxX = 0.0R
        Me.Zed4.ScrollMaxY = 0.0R
        Me.Zed4.ScrollMaxY2 = 0.0R
        Me.Zed4.ScrollMinX = 0.0R
        Me.Zed4.ScrollMinY = 0.0R
        Me.Zed4.ScrollMinY2 = 0.0R
        Me.Zed4.Size = New System.Drawing.Size(447, 142)
        Me.Zed4.TabIndex = 21
        '
        'grdAuswertungFooter04
        '
        Me.grdAuswertungFooter04.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter04.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter04.Location = New System.Drawing.Point(19, 159)
        Me.grdAuswertungFooter04.Name = "grdAuswertungFooter04"
        Me.grdAuswertungFooter04.ReferedDataGridView = Me.grdAuswertung04
        Me.grdAuswertungFooter04.Size = New System.Drawing.Size(447, 25)
        Me.grdAuswertungFooter04.SummenLabelText = "Summe"
        Me.grdAuswertungFooter04.SummenLabelVisible = False
        Me.grdAuswertungFooter04.SummenLabelWidht = 44
        Me.grdAuswertungFooter04.TabIndex = 37
        '
        'grdAuswertung04
        '
        Me.grdAuswertung04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung04.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung04.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.grdAuswertung04.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung04.DefaultCellStyle = DataGridViewCellStyle33
        Me.grdAuswertung04.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung04.Name = "grdAuswertung04"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung04.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.grdAuswertung04.RowHeadersVisible = False
        Me.grdAuswertung04.RowHeadersWidth = 44
        Me.grdAuswertung04.Size = New System.Drawing.Size(447, 112)
        Me.grdAuswertung04.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung04.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung04.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung04.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung04.TabIndex = 0
        '
        'AufAusdruck04
        '
        Me.AufAusdruck04.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck04.AutoSize = True
        Me.AufAusdruck04.Location = New System.Drawing.Point(399, 21)
        Me.AufAusdruck04.Name = "AufAusdruck04"
        Me.AufAusdruck04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck04.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck04.TabIndex = 33
        Me.AufAusdruck04.Text = "Drucken"
        Me.AufAusdruck04.UseVisualStyleBackColor = True
        '
        'drpAuswertung04
        '
        Me.drpAuswertung04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung04.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung04.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung04.BindedControl = Nothing
        Me.drpAuswertung04.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung04.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung04.ColumnNum = 4
        Me.drpAuswertung04.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung04.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung04.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung04.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung04.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung04.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung04.DisplayMember = "Text"
        Me.drpAuswertung04.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung04.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung04.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung04.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung04.DropDownWidth = 400
        Me.drpAuswertung04.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung04.GridLineHorizontal = False
        Me.drpAuswertung04.GridLineVertical = False
        Me.drpAuswertung04.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung04.Location = New System.Drawing.Point(19, 17)
        Me.drpAuswertung04.ManagingFastMouseMoving = True
        Me.drpAuswertung04.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung04.Name = "drpAuswertung04"
        Me.drpAuswertung04.SelectedItem = Nothing
        Me.drpAuswertung04.SelectedValue = Nothing
        Me.drpAuswertung04.Size = New System.Drawing.Size(364, 21)
        Me.drpAuswertung04.TabIndex = 19
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Zed6)
        Me.GroupBox6.Controls.Add(Me.grdAuswertungFooter06)
        Me.GroupBox6.Controls.Add(Me.AufAusdruck06)
        Me.GroupBox6.Controls.Add(Me.drpAuswertung06)
        Me.GroupBox6.Controls.Add(Me.grdAuswertung06)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(474, 199)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Auswertung 6"
        '
        'Zed6
        '
        Me.Zed6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed6.Location = New System.Drawing.Point(19, 49)
        Me.Zed6.Name = "Zed6"
        Me.Zed6.ScrollGrace = 0.0R
        Me.Zed6.ScrollMaxX = 0.0R
        Me.Zed6.ScrollMaxY = 0.0R
        Me.Zed6.ScrollMaxY2 = 0.0R
        Me.Zed6.ScrollMinX = 0.0R
        Me.Zed6.ScrollMinY = 0.0R
        Me.Zed6.ScrollMinY2 = 0.0R
        Me.Zed6.Size = New System.Drawing.Size(447, 143)
        Me.Zed6.TabIndex = 33
        '
        'grdAuswertungFooter06
        '
        Me.grdAuswertungFooter06.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter06.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswertungFooter06.Location = New System.Drawing.Point(19, 167)
        Me.grdAuswertungFooter06.Name = "grdAuswertungFooter06"
        Me.grdAuswertungFooter06.ReferedDataGridView = Me.grdAuswertung06
        Me.grdAuswertungFooter06.Size = New System.Drawing.Size(447, 25)
        Me.grdAuswertungFooter06.SummenLabelText = "Summe"
        Me.grdAuswertungFooter06.SummenLabelVisible = False
        Me.grdAuswertungFooter06.SummenLabelWidht = 44
        Me.grdAuswertungFooter06.TabIndex = 39
        '
        'grdAuswertung06
        '
        Me.grdAuswertung06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung06.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung06.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.grdAuswertung06.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuswertung06.DefaultCellStyle = DataGridViewCellStyle26
        Me.grdAuswertung06.Location = New System.Drawing.Point(19, 49)
        Me.grdAuswertung06.Name = "grdAuswertung06"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAuswertung06.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.grdAuswertung06.RowHeadersVisible = False
        Me.grdAuswertung06.RowHeadersWidth = 44
        Me.grdAuswertung06.Size = New System.Drawing.Size(447, 119)
        Me.grdAuswertung06.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswertung06.EvrovanDGVEditColumns = Nothing
        Me.grdAuswertung06.EvrovanDGVRegistryKey = ""
        Me.grdAuswertung06.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswertung06.TabIndex = 0
        '
        'AufAusdruck06
        '
        Me.AufAusdruck06.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AufAusdruck06.AutoSize = True
        Me.AufAusdruck06.Location = New System.Drawing.Point(399, 26)
        Me.AufAusdruck06.Name = "AufAusdruck06"
        Me.AufAusdruck06.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AufAusdruck06.Size = New System.Drawing.Size(67, 17)
        Me.AufAusdruck06.TabIndex = 34
        Me.AufAusdruck06.Text = "Drucken"
        Me.AufAusdruck06.UseVisualStyleBackColor = True
        '
        'drpAuswertung06
        '
        Me.drpAuswertung06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpAuswertung06.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung06.ArrowColor = System.Drawing.Color.Black
        Me.drpAuswertung06.BindedControl = Nothing
        Me.drpAuswertung06.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatStandard
        Me.drpAuswertung06.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.drpAuswertung06.ColumnNum = 4
        Me.drpAuswertung06.ColumnWidth = "120; 40;100;120"
        Me.drpAuswertung06.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung06.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.drpAuswertung06.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.drpAuswertung06.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.drpAuswertung06.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.drpAuswertung06.DisplayMember = "Text"
        Me.drpAuswertung06.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.drpAuswertung06.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.drpAuswertung06.DropDownForeColor = System.Drawing.Color.Black
        Me.drpAuswertung06.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.drpAuswertung06.DropDownWidth = 400
        Me.drpAuswertung06.GridLineColor = System.Drawing.Color.LightGray
        Me.drpAuswertung06.GridLineHorizontal = False
        Me.drpAuswertung06.GridLineVertical = False
        Me.drpAuswertung06.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FreeLoad
        Me.drpAuswertung06.Location = New System.Drawing.Point(19, 22)
        Me.drpAuswertung06.ManagingFastMouseMoving = True
        Me.drpAuswertung06.ManagingFastMouseMovingInterval = 30
        Me.drpAuswertung06.Name = "drpAuswertung06"
        Me.drpAuswertung06.SelectedItem = Nothing
        Me.drpAuswertung06.SelectedValue = Nothing
        Me.drpAuswertung06.Size = New System.Drawing.Size(364, 21)
        Me.drpAuswertung06.TabIndex = 19
        '
        'Drucken
        '
        Me.Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Drucken.Image = CType(ComponentResourceManager.GetObject("Drucken.Image"), System.Drawing.Image)
        Me.Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Drucken.Location = New System.Drawing.Point(659, 659)
        Me.Drucken.Name = "Drucken"
        Me.Drucken.Size = New System.Drawing.Size(105, 32)
        Me.Drucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Drucken.EvrovanClickOnEnter = False
        Me.Drucken.EvrovanImageKey = "Drucken"
        Me.Drucken.TabIndex = 47
        Me.Drucken.Text = "&Drucken"
        Me.Drucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Drucken.UseVisualStyleBackColor = True
        '
        'AlsZahlen
        '
        Me.AlsZahlen.AutoSize = True
        Me.AlsZahlen.Checked = True
        Me.AlsZahlen.Location = New System.Drawing.Point(19, 19)
        Me.AlsZahlen.Name = "AlsZahlen"
        Me.AlsZahlen.Size = New System.Drawing.Size(58, 17)
        Me.AlsZahlen.TabIndex = 28
        Me.AlsZahlen.TabStop = True
        Me.AlsZahlen.Text = "Zahlen"
        Me.AlsZahlen.UseVisualStyleBackColor = True
        '
        'Vorschau
        '
        Me.Vorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Vorschau.Image = CType(ComponentResourceManager.GetObject("Vorschau.Image"), System.Drawing.Image)
        Me.Vorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Vorschau.Location = New System.Drawing.Point(772, 659)
        Me.Vorschau.Name = "Vorschau"
        Me.Vorschau.Size = New System.Drawing.Size(105, 32)
        Me.Vorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Vorschau.EvrovanClickOnEnter = False
        Me.Vorschau.EvrovanImageKey = "Vorschau"
        Me.Vorschau.TabIndex = 45
        Me.Vorschau.Text = "&Vorschau"
        Me.Vorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Vorschau.UseVisualStyleBackColor = True
        '
        'AlsGrafik
        '
        Me.AlsGrafik.AutoSize = True
        Me.AlsGrafik.Location = New System.Drawing.Point(100, 19)
        Me.AlsGrafik.Name = "AlsGrafik"
        Me.AlsGrafik.Size = New System.Drawing.Size(53, 17)
        Me.AlsGrafik.TabIndex = 29
        Me.AlsGrafik.Text = "Grafik"
        Me.AlsGrafik.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.AlsGrafik)
        Me.GroupBox7.Controls.Add(Me.AlsZahlen)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 653)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(158, 42)
        Me.GroupBox7.TabIndex = 42
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Darstellung"
        '
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(477, 659)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = Nothing
        Me.Start.TabIndex = 44
        Me.Start.Text = "&Start"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Start.UseVisualStyleBackColor = True
        '
        'Einstellungen
        '
        Me.Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Einstellungen.Image = CType(ComponentResourceManager.GetObject("Einstellungen.Image"), System.Drawing.Image)
        Me.Einstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Einstellungen.Location = New System.Drawing.Point(164, 659)
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(105, 32)
        Me.Einstellungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Einstellungen.EvrovanClickOnEnter = False
        Me.Einstellungen.EvrovanImageKey = "Einstellungen"
        Me.Einstellungen.TabIndex = 41
        Me.Einstellungen.Text = "&Einstellungen"
        Me.Einstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Einstellungen.UseVisualStyleBackColor = True
        '
        'StatusZeile
        '
        Me.StatusZeile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusZeile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusZeile.ForeColor = System.Drawing.Color.Black
        Me.StatusZeile.Location = New System.Drawing.Point(-3, 698)
        Me.StatusZeile.Name = "StatusZeile"
        Me.StatusZeile.Size = New System.Drawing.Size(1053, 19)
        Me.StatusZeile.TabIndex = 43
        Me.StatusZeile.Text = "Label1"
        Me.StatusZeile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Excel
        '
        Me.Excel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Excel.Image = CType(ComponentResourceManager.GetObject("Excel.Image"), System.Drawing.Image)
        Me.Excel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Excel.Location = New System.Drawing.Point(900, 659)
        Me.Excel.Name = "Excel"
        Me.Excel.Size = New System.Drawing.Size(105, 32)
        Me.Excel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Excel.EvrovanClickOnEnter = False
        Me.Excel.EvrovanImageKey = "Excel"
        Me.Excel.TabIndex = 46
        Me.Excel.Text = "&Excel"
        Me.Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Excel.UseVisualStyleBackColor = True
        '
        'Statistik_Board
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1055, 722)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Controls.Add(Me.Drucken)
        Me.Controls.Add(Me.Vorschau)
        Me.Controls.Add(Me.Excel)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Start)
        Me.Controls.Add(Me.Einstellungen)
        Me.Controls.Add(Me.StatusZeile)
        Me.Name = "Statistik_Board"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Statistik Dashboard"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdAuswertung01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer3.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer3.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.grdAuswertung03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.grdAuswertung05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer4.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer4.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdAuswertung02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer5.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer5.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grdAuswertung04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.grdAuswertung06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Zed1 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter01 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung01 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck01 As System.Windows.Forms.CheckBox
    Friend WithEvents drpAuswertung01 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents EvrovanSplitContainer3 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents drpAuswertung03 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Zed3 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter03 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung03 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck03 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Zed5 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter05 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung05 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck05 As System.Windows.Forms.CheckBox
    Private WithEvents drpAuswertung05 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents EvrovanSplitContainer4 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Zed2 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter02 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung02 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck02 As System.Windows.Forms.CheckBox
    Private WithEvents drpAuswertung02 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents EvrovanSplitContainer5 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Zed4 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter04 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung04 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck04 As System.Windows.Forms.CheckBox
    Private WithEvents drpAuswertung04 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Zed6 As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertungFooter06 As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswertung06 As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents AufAusdruck06 As System.Windows.Forms.CheckBox
    Private WithEvents drpAuswertung06 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Drucken As Quatero.Controls.EvrovanButton
    Friend WithEvents AlsZahlen As System.Windows.Forms.RadioButton
    Friend WithEvents Vorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents AlsGrafik As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents Einstellungen As Quatero.Controls.EvrovanButton
    Friend WithEvents StatusZeile As System.Windows.Forms.Label
    Friend WithEvents Excel As Quatero.Controls.EvrovanButton
End Class
