<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLLPreview
    Inherits System.Windows.Forms.Form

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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLLPreview))
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.cmdDigitaleBaumappe = New System.Windows.Forms.Button()
    Me.cmdShowTree = New Quatero.Controls.EvrovanButton()
    Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
    Me.ZoomProzent = New System.Windows.Forms.NumericUpDown()
    Me.cmdOptionen = New Quatero.Controls.EvrovanButton()
    Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
    Me.cmdExit = New Quatero.Controls.EvrovanButton()
    Me.AnzeigeInfo = New Quatero.Controls.EvrovanTextBox()
    Me.AktSeite = New Quatero.Controls.EvrovanTextBox()
    Me.cmdDrucken = New Quatero.Controls.EvrovanButton()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.cmdErsteSeite = New Quatero.Controls.EvrovanButton()
    Me.cmdLetzteSeite = New Quatero.Controls.EvrovanButton()
    Me.cmdEinsZuEins = New Quatero.Controls.EvrovanButton()
    Me.cmdPDF = New Quatero.Controls.EvrovanButton()
    Me.cmdSeiteZurück = New Quatero.Controls.EvrovanButton()
    Me.cmdZoomIn = New Quatero.Controls.EvrovanButton()
    Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
    Me.cmdZoomOut = New Quatero.Controls.EvrovanButton()
    Me.cmdSeiteVor = New Quatero.Controls.EvrovanButton()
    Me.cmdEmail = New Quatero.Controls.EvrovanButton()
    Me.SplitContainerUnterschrift = New System.Windows.Forms.SplitContainer()
    Me.LLView = New combit.ListLabel25.ListLabelPreviewControl(Me.components)
    Me.UnterschriftSubFormHolder = New Quatero.Controls.SubFormHolder()
    Me.cmdUnterschrift = New Quatero.Controls.EvrovanButton()
    Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
    Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
    Me.AktDateiname = New Quatero.Controls.evrovanLabel()
    Me.VorschauTree = New System.Windows.Forms.TreeView()
    Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.LabelFortschritt = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ProgressBarGesamt = New System.Windows.Forms.ToolStripProgressBar()
    Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    CType(Me.ZoomProzent, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitContainerUnterschrift, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerUnterschrift.Panel1.SuspendLayout()
    Me.SplitContainerUnterschrift.Panel2.SuspendLayout()
    Me.SplitContainerUnterschrift.SuspendLayout()
    Me.UnterschriftSubFormHolder.SuspendLayout()
    CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer3.Panel1.SuspendLayout()
    Me.SplitContainer3.Panel2.SuspendLayout()
    Me.SplitContainer3.SuspendLayout()
    CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer4.Panel1.SuspendLayout()
    Me.SplitContainer4.Panel2.SuspendLayout()
    Me.SplitContainer4.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
    Me.ToolStripContainer1.ContentPanel.SuspendLayout()
    Me.ToolStripContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer1.IsSplitterFixed = True
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer1.Name = "SplitContainer1"
    Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDigitaleBaumappe)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdShowTree)
    Me.SplitContainer1.Panel1.Controls.Add(Me.EvrovanLabel3)
    Me.SplitContainer1.Panel1.Controls.Add(Me.ZoomProzent)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdOptionen)
    Me.SplitContainer1.Panel1.Controls.Add(Me.EvrovanLabel2)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdExit)
    Me.SplitContainer1.Panel1.Controls.Add(Me.AnzeigeInfo)
    Me.SplitContainer1.Panel1.Controls.Add(Me.AktSeite)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDrucken)
    Me.SplitContainer1.Panel1.Controls.Add(Me.EvrovanLabel1)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdErsteSeite)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLetzteSeite)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEinsZuEins)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdPDF)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSeiteZurück)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdZoomIn)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSpeichern)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdZoomOut)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSeiteVor)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEmail)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainerUnterschrift)
    Me.SplitContainer1.Size = New System.Drawing.Size(745, 541)
    Me.SplitContainer1.SplitterDistance = 52
    Me.SplitContainer1.TabIndex = 0
    '
    'cmdDigitaleBaumappe
    '
    Me.cmdDigitaleBaumappe.Image = CType(resources.GetObject("cmdDigitaleBaumappe.Image"), System.Drawing.Image)
    Me.cmdDigitaleBaumappe.Location = New System.Drawing.Point(606, 15)
    Me.cmdDigitaleBaumappe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.cmdDigitaleBaumappe.Name = "cmdDigitaleBaumappe"
    Me.cmdDigitaleBaumappe.Size = New System.Drawing.Size(26, 24)
    Me.cmdDigitaleBaumappe.TabIndex = 18
    Me.cmdDigitaleBaumappe.UseVisualStyleBackColor = True
    Me.cmdDigitaleBaumappe.Visible = False
    '
    'cmdShowTree
    '
    Me.cmdShowTree.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdShowTree.Location = New System.Drawing.Point(3, 15)
    Me.cmdShowTree.Name = "cmdShowTree"
    Me.cmdShowTree.Size = New System.Drawing.Size(31, 24)
    Me.cmdShowTree.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.cmdShowTree.EvrovanClickOnEnter = False
    Me.cmdShowTree.EvrovanImageKey = Nothing
    Me.cmdShowTree.TabIndex = 17
    Me.cmdShowTree.Text = "<<<"
    Me.cmdShowTree.UseVisualStyleBackColor = True
    '
    'EvrovanLabel3
    '
    Me.EvrovanLabel3.AutoSize = True
    Me.EvrovanLabel3.Location = New System.Drawing.Point(485, 22)
    Me.EvrovanLabel3.Name = "EvrovanLabel3"
    Me.EvrovanLabel3.Size = New System.Drawing.Size(15, 13)
    Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel3.TabIndex = 3
    Me.EvrovanLabel3.Text = "%"
    '
    'ZoomProzent
    '
    Me.ZoomProzent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ZoomProzent.Location = New System.Drawing.Point(432, 19)
    Me.ZoomProzent.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
    Me.ZoomProzent.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
    Me.ZoomProzent.Name = "ZoomProzent"
    Me.ZoomProzent.Size = New System.Drawing.Size(49, 20)
    Me.ZoomProzent.TabIndex = 16
    Me.ZoomProzent.Value = New Decimal(New Integer() {10, 0, 0, 0})
    '
    'cmdOptionen
    '
    Me.cmdOptionen.Image = CType(resources.GetObject("cmdOptionen.Image"), System.Drawing.Image)
    Me.cmdOptionen.Location = New System.Drawing.Point(652, 15)
    Me.cmdOptionen.Name = "cmdOptionen"
    Me.cmdOptionen.Size = New System.Drawing.Size(26, 24)
    Me.cmdOptionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdOptionen.EvrovanClickOnEnter = False
    Me.cmdOptionen.EvrovanImageKey = "Einstellungen"
    Me.cmdOptionen.TabIndex = 15
    Me.cmdOptionen.UseVisualStyleBackColor = True
    Me.cmdOptionen.Visible = False
    '
    'EvrovanLabel2
    '
    Me.EvrovanLabel2.AutoSize = True
    Me.EvrovanLabel2.Location = New System.Drawing.Point(135, 22)
    Me.EvrovanLabel2.Name = "EvrovanLabel2"
    Me.EvrovanLabel2.Size = New System.Drawing.Size(25, 13)
    Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel2.TabIndex = 3
    Me.EvrovanLabel2.Text = "von"
    Me.EvrovanLabel2.Visible = False
    '
    'cmdExit
    '
    Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
    Me.cmdExit.Location = New System.Drawing.Point(684, 15)
    Me.cmdExit.Name = "cmdExit"
    Me.cmdExit.Size = New System.Drawing.Size(26, 24)
    Me.cmdExit.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdExit.EvrovanClickOnEnter = False
    Me.cmdExit.EvrovanImageKey = "Exit"
    Me.cmdExit.TabIndex = 14
    Me.cmdExit.UseVisualStyleBackColor = True
    '
    'AnzeigeInfo
    '
    Me.AnzeigeInfo.Location = New System.Drawing.Point(166, 19)
    Me.AnzeigeInfo.Name = "AnzeigeInfo"
    Me.AnzeigeInfo.ReadOnly = True
    Me.AnzeigeInfo.Size = New System.Drawing.Size(40, 20)
    Me.AnzeigeInfo.EvrovanDataBoundProzentBox = False
    Me.AnzeigeInfo.EvrovanFormatEnabled = True
    Me.AnzeigeInfo.EvrovanFormatString = "0"
    Me.AnzeigeInfo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.AnzeigeInfo.EvrovanOnFocusCursorOnTextEnd = False
    Me.AnzeigeInfo.EvrovanOnFocusTextSelected = False
    Me.AnzeigeInfo.EvrovanProzentAusgabeAktivieren = False
    Me.AnzeigeInfo.EvrovanProzentText = "0,00000"
    Me.AnzeigeInfo.EvrovanSetDefaultValue = True
    Me.AnzeigeInfo.EvrovanWinContextMenuEnabled = True
    Me.AnzeigeInfo.TabIndex = 2
    Me.AnzeigeInfo.Visible = False
    '
    'AktSeite
    '
    Me.AktSeite.Location = New System.Drawing.Point(88, 19)
    Me.AktSeite.Name = "AktSeite"
    Me.AktSeite.Size = New System.Drawing.Size(40, 20)
    Me.AktSeite.EvrovanDataBoundProzentBox = False
    Me.AktSeite.EvrovanFormatEnabled = True
    Me.AktSeite.EvrovanFormatString = "0"
    Me.AktSeite.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.AktSeite.EvrovanOnFocusCursorOnTextEnd = False
    Me.AktSeite.EvrovanOnFocusTextSelected = False
    Me.AktSeite.EvrovanProzentAusgabeAktivieren = False
    Me.AktSeite.EvrovanProzentText = "0,00000"
    Me.AktSeite.EvrovanSetDefaultValue = True
    Me.AktSeite.EvrovanWinContextMenuEnabled = True
    Me.AktSeite.TabIndex = 1
    Me.AktSeite.Visible = False
    '
    'cmdDrucken
    '
    Me.cmdDrucken.Enabled = False
    Me.cmdDrucken.Image = CType(resources.GetObject("cmdDrucken.Image"), System.Drawing.Image)
    Me.cmdDrucken.Location = New System.Drawing.Point(506, 15)
    Me.cmdDrucken.Name = "cmdDrucken"
    Me.cmdDrucken.Size = New System.Drawing.Size(26, 24)
    Me.cmdDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdDrucken.EvrovanClickOnEnter = False
    Me.cmdDrucken.EvrovanImageKey = "Drucken"
    Me.cmdDrucken.TabIndex = 10
    Me.cmdDrucken.UseVisualStyleBackColor = True
    Me.cmdDrucken.Visible = False
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(51, 22)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(31, 13)
    Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel1.TabIndex = 0
    Me.EvrovanLabel1.Text = "Seite"
    Me.EvrovanLabel1.Visible = False
    '
    'cmdErsteSeite
    '
    Me.cmdErsteSeite.Image = CType(resources.GetObject("cmdErsteSeite.Image"), System.Drawing.Image)
    Me.cmdErsteSeite.Location = New System.Drawing.Point(214, 15)
    Me.cmdErsteSeite.Name = "cmdErsteSeite"
    Me.cmdErsteSeite.Size = New System.Drawing.Size(26, 24)
    Me.cmdErsteSeite.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdErsteSeite.EvrovanClickOnEnter = False
    Me.cmdErsteSeite.EvrovanImageKey = "PfeilErsterDatensatz"
    Me.cmdErsteSeite.TabIndex = 3
    Me.cmdErsteSeite.UseVisualStyleBackColor = True
    Me.cmdErsteSeite.Visible = False
    '
    'cmdLetzteSeite
    '
    Me.cmdLetzteSeite.Image = CType(resources.GetObject("cmdLetzteSeite.Image"), System.Drawing.Image)
    Me.cmdLetzteSeite.Location = New System.Drawing.Point(289, 15)
    Me.cmdLetzteSeite.Name = "cmdLetzteSeite"
    Me.cmdLetzteSeite.Size = New System.Drawing.Size(26, 24)
    Me.cmdLetzteSeite.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdLetzteSeite.EvrovanClickOnEnter = False
    Me.cmdLetzteSeite.EvrovanImageKey = "PfeilLetzterDatensatz"
    Me.cmdLetzteSeite.TabIndex = 6
    Me.cmdLetzteSeite.UseVisualStyleBackColor = True
    Me.cmdLetzteSeite.Visible = False
    '
    'cmdEinsZuEins
    '
    Me.cmdEinsZuEins.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdEinsZuEins.Location = New System.Drawing.Point(400, 15)
    Me.cmdEinsZuEins.Name = "cmdEinsZuEins"
    Me.cmdEinsZuEins.Size = New System.Drawing.Size(26, 24)
    Me.cmdEinsZuEins.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdEinsZuEins.EvrovanClickOnEnter = False
    Me.cmdEinsZuEins.EvrovanImageKey = Nothing
    Me.cmdEinsZuEins.TabIndex = 9
    Me.cmdEinsZuEins.Text = "1:1"
    Me.cmdEinsZuEins.UseVisualStyleBackColor = True
    '
    'cmdPDF
    '
    Me.cmdPDF.Enabled = False
    Me.cmdPDF.Image = CType(resources.GetObject("cmdPDF.Image"), System.Drawing.Image)
    Me.cmdPDF.Location = New System.Drawing.Point(581, 15)
    Me.cmdPDF.Name = "cmdPDF"
    Me.cmdPDF.Size = New System.Drawing.Size(26, 24)
    Me.cmdPDF.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdPDF.EvrovanClickOnEnter = False
    Me.cmdPDF.EvrovanImageKey = "PDF"
    Me.cmdPDF.TabIndex = 13
    Me.cmdPDF.UseVisualStyleBackColor = True
    Me.cmdPDF.Visible = False
    '
    'cmdSeiteZurück
    '
    Me.cmdSeiteZurück.Image = CType(resources.GetObject("cmdSeiteZurück.Image"), System.Drawing.Image)
    Me.cmdSeiteZurück.Location = New System.Drawing.Point(239, 15)
    Me.cmdSeiteZurück.Name = "cmdSeiteZurück"
    Me.cmdSeiteZurück.Size = New System.Drawing.Size(26, 24)
    Me.cmdSeiteZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdSeiteZurück.EvrovanClickOnEnter = False
    Me.cmdSeiteZurück.EvrovanImageKey = "PfeilLinks"
    Me.cmdSeiteZurück.TabIndex = 4
    Me.cmdSeiteZurück.UseVisualStyleBackColor = True
    Me.cmdSeiteZurück.Visible = False
    '
    'cmdZoomIn
    '
    Me.cmdZoomIn.Image = CType(resources.GetObject("cmdZoomIn.Image"), System.Drawing.Image)
    Me.cmdZoomIn.Location = New System.Drawing.Point(350, 15)
    Me.cmdZoomIn.Name = "cmdZoomIn"
    Me.cmdZoomIn.Size = New System.Drawing.Size(26, 24)
    Me.cmdZoomIn.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdZoomIn.EvrovanClickOnEnter = False
    Me.cmdZoomIn.EvrovanImageKey = "ZoomIn"
    Me.cmdZoomIn.TabIndex = 7
    Me.cmdZoomIn.UseVisualStyleBackColor = True
    '
    'cmdSpeichern
    '
    Me.cmdSpeichern.Enabled = False
    Me.cmdSpeichern.Image = CType(resources.GetObject("cmdSpeichern.Image"), System.Drawing.Image)
    Me.cmdSpeichern.Location = New System.Drawing.Point(531, 15)
    Me.cmdSpeichern.Name = "cmdSpeichern"
    Me.cmdSpeichern.Size = New System.Drawing.Size(26, 24)
    Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdSpeichern.EvrovanClickOnEnter = False
    Me.cmdSpeichern.EvrovanImageKey = "Speichern"
    Me.cmdSpeichern.TabIndex = 11
    Me.cmdSpeichern.UseVisualStyleBackColor = True
    Me.cmdSpeichern.Visible = False
    '
    'cmdZoomOut
    '
    Me.cmdZoomOut.Image = CType(resources.GetObject("cmdZoomOut.Image"), System.Drawing.Image)
    Me.cmdZoomOut.Location = New System.Drawing.Point(375, 15)
    Me.cmdZoomOut.Name = "cmdZoomOut"
    Me.cmdZoomOut.Size = New System.Drawing.Size(26, 24)
    Me.cmdZoomOut.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdZoomOut.EvrovanClickOnEnter = False
    Me.cmdZoomOut.EvrovanImageKey = "ZoomOut"
    Me.cmdZoomOut.TabIndex = 8
    Me.cmdZoomOut.UseVisualStyleBackColor = True
    '
    'cmdSeiteVor
    '
    Me.cmdSeiteVor.Image = CType(resources.GetObject("cmdSeiteVor.Image"), System.Drawing.Image)
    Me.cmdSeiteVor.Location = New System.Drawing.Point(264, 15)
    Me.cmdSeiteVor.Name = "cmdSeiteVor"
    Me.cmdSeiteVor.Size = New System.Drawing.Size(26, 24)
    Me.cmdSeiteVor.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdSeiteVor.EvrovanClickOnEnter = False
    Me.cmdSeiteVor.EvrovanImageKey = "PfeilRechts"
    Me.cmdSeiteVor.TabIndex = 5
    Me.cmdSeiteVor.UseVisualStyleBackColor = True
    Me.cmdSeiteVor.Visible = False
    '
    'cmdEmail
    '
    Me.cmdEmail.Enabled = False
    Me.cmdEmail.Image = CType(resources.GetObject("cmdEmail.Image"), System.Drawing.Image)
    Me.cmdEmail.Location = New System.Drawing.Point(556, 15)
    Me.cmdEmail.Name = "cmdEmail"
    Me.cmdEmail.Size = New System.Drawing.Size(26, 24)
    Me.cmdEmail.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdEmail.EvrovanClickOnEnter = False
    Me.cmdEmail.EvrovanImageKey = "E-Mail"
    Me.cmdEmail.TabIndex = 12
    Me.cmdEmail.UseVisualStyleBackColor = True
    Me.cmdEmail.Visible = False
    '
    'SplitContainerUnterschrift
    '
    Me.SplitContainerUnterschrift.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainerUnterschrift.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
    Me.SplitContainerUnterschrift.IsSplitterFixed = True
    Me.SplitContainerUnterschrift.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainerUnterschrift.Name = "SplitContainerUnterschrift"
    Me.SplitContainerUnterschrift.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainerUnterschrift.Panel1
    '
    Me.SplitContainerUnterschrift.Panel1.Controls.Add(Me.LLView)
    '
    'SplitContainerUnterschrift.Panel2
    '
    Me.SplitContainerUnterschrift.Panel2.Controls.Add(Me.UnterschriftSubFormHolder)
    Me.SplitContainerUnterschrift.Panel2Collapsed = True
    Me.SplitContainerUnterschrift.Size = New System.Drawing.Size(745, 485)
    Me.SplitContainerUnterschrift.SplitterDistance = 438
    Me.SplitContainerUnterschrift.TabIndex = 1
    '
    'LLView
    '
    Me.LLView.AllowRbuttonUsage = True
    Me.LLView.BackColor = System.Drawing.SystemColors.Control
    Me.LLView.CurrentPage = 0
    Me.LLView.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LLView.ForceReadOnly = False
    Me.LLView.Location = New System.Drawing.Point(0, 0)
    Me.LLView.Name = "LLView"
    Me.LLView.ShowToolbar = False
    Me.LLView.Size = New System.Drawing.Size(745, 485)
    Me.LLView.SlideshowMode = False
    Me.LLView.TabIndex = 0
    Me.LLView.Text = "ListLabelPreviewControl1"
    Me.LLView.ToolbarButtons.Exit = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.GotoFirst = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.GotoLast = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.GotoNext = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.GotoPrev = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.MouseModeMove = combit.ListLabel25.LlButtonState.Show
    Me.LLView.ToolbarButtons.MouseModeZoom = combit.ListLabel25.LlButtonState.Show
    Me.LLView.ToolbarButtons.NextFile = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.PageRange = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.PreviousFile = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.PrintAllPages = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.PrintCurrentPage = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.PrintToFax = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SaveAs = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SearchNext = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SearchOptions = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SearchStart = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SearchText = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SendTo = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.SlideshowMode = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.ZoomCombo = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.ZoomReset = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.ZoomRevert = combit.ListLabel25.LlButtonState.Hide
    Me.LLView.ToolbarButtons.ZoomTimes2 = combit.ListLabel25.LlButtonState.Hide
    '
    'UnterschriftSubFormHolder
    '
    Me.UnterschriftSubFormHolder.Controls.Add(Me.cmdUnterschrift)
    Me.UnterschriftSubFormHolder.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UnterschriftSubFormHolder.Location = New System.Drawing.Point(0, 0)
    Me.UnterschriftSubFormHolder.Name = "UnterschriftSubFormHolder"
    Me.UnterschriftSubFormHolder.Size = New System.Drawing.Size(150, 46)
    Me.UnterschriftSubFormHolder.SubForm = Nothing
    Me.UnterschriftSubFormHolder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
    Me.UnterschriftSubFormHolder.SubFormOhneClose = Nothing
    Me.UnterschriftSubFormHolder.TabIndex = 0
    '
    'cmdUnterschrift
    '
    Me.cmdUnterschrift.Dock = System.Windows.Forms.DockStyle.Top
    Me.cmdUnterschrift.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdUnterschrift.Location = New System.Drawing.Point(0, 0)
    Me.cmdUnterschrift.Name = "cmdUnterschrift"
    Me.cmdUnterschrift.Size = New System.Drawing.Size(150, 46)
    Me.cmdUnterschrift.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.cmdUnterschrift.EvrovanClickOnEnter = False
    Me.cmdUnterschrift.EvrovanImageKey = Nothing
    Me.cmdUnterschrift.TabIndex = 0
    Me.cmdUnterschrift.Text = "Unterschrift erfassen"
    Me.cmdUnterschrift.UseVisualStyleBackColor = True
    '
    'SplitContainer3
    '
    Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer3.Name = "SplitContainer3"
    '
    'SplitContainer3.Panel1
    '
    Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer4)
    '
    'SplitContainer3.Panel2
    '
    Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer1)
    Me.SplitContainer3.Size = New System.Drawing.Size(981, 541)
    Me.SplitContainer3.SplitterDistance = 232
    Me.SplitContainer3.TabIndex = 1
    '
    'SplitContainer4
    '
    Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer4.IsSplitterFixed = True
    Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer4.Name = "SplitContainer4"
    Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer4.Panel1
    '
    Me.SplitContainer4.Panel1.Controls.Add(Me.AktDateiname)
    '
    'SplitContainer4.Panel2
    '
    Me.SplitContainer4.Panel2.Controls.Add(Me.VorschauTree)
    Me.SplitContainer4.Size = New System.Drawing.Size(232, 541)
    Me.SplitContainer4.SplitterDistance = 52
    Me.SplitContainer4.TabIndex = 0
    '
    'AktDateiname
    '
    Me.AktDateiname.AutoSize = True
    Me.AktDateiname.Location = New System.Drawing.Point(3, 19)
    Me.AktDateiname.Name = "AktDateiname"
    Me.AktDateiname.Size = New System.Drawing.Size(107, 13)
    Me.AktDateiname.EvrovanWährungAnzeigen = False
    Me.AktDateiname.TabIndex = 2
    Me.AktDateiname.Text = "Vorschau wird erstellt"
    '
    'VorschauTree
    '
    Me.VorschauTree.Dock = System.Windows.Forms.DockStyle.Fill
    Me.VorschauTree.ImageIndex = 0
    Me.VorschauTree.ImageList = Me.ImageList
    Me.VorschauTree.ItemHeight = 16
    Me.VorschauTree.Location = New System.Drawing.Point(0, 0)
    Me.VorschauTree.Name = "VorschauTree"
    Me.VorschauTree.SelectedImageKey = "Unbenannt.jpg"
    Me.VorschauTree.Size = New System.Drawing.Size(232, 485)
    Me.VorschauTree.TabIndex = 0
    '
    'ImageList
    '
    Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList.Images.SetKeyName(0, "Formular")
    Me.ImageList.Images.SetKeyName(1, "Vorlage")
    Me.ImageList.Images.SetKeyName(2, "S0.jpg")
    Me.ImageList.Images.SetKeyName(3, "S1.jpg")
    Me.ImageList.Images.SetKeyName(4, "S2.jpg")
    Me.ImageList.Images.SetKeyName(5, "S3.jpg")
    Me.ImageList.Images.SetKeyName(6, "S4.jpg")
    Me.ImageList.Images.SetKeyName(7, "S5.jpg")
    Me.ImageList.Images.SetKeyName(8, "S6.jpg")
    Me.ImageList.Images.SetKeyName(9, "S7.jpg")
    Me.ImageList.Images.SetKeyName(10, "S8.jpg")
    Me.ImageList.Images.SetKeyName(11, "S9.jpg")
    Me.ImageList.Images.SetKeyName(12, "S10.jpg")
    Me.ImageList.Images.SetKeyName(13, "S11.jpg")
    Me.ImageList.Images.SetKeyName(14, "S12.jpg")
    Me.ImageList.Images.SetKeyName(15, "S13.jpg")
    Me.ImageList.Images.SetKeyName(16, "S14.jpg")
    Me.ImageList.Images.SetKeyName(17, "S15.jpg")
    Me.ImageList.Images.SetKeyName(18, "S16.jpg")
    Me.ImageList.Images.SetKeyName(19, "S17.jpg")
    Me.ImageList.Images.SetKeyName(20, "S18.jpg")
    Me.ImageList.Images.SetKeyName(21, "S19.jpg")
    Me.ImageList.Images.SetKeyName(22, "S20.jpg")
    Me.ImageList.Images.SetKeyName(23, "S21.jpg")
    Me.ImageList.Images.SetKeyName(24, "S22.jpg")
    Me.ImageList.Images.SetKeyName(25, "S23.jpg")
    Me.ImageList.Images.SetKeyName(26, "S24.jpg")
    Me.ImageList.Images.SetKeyName(27, "S25.jpg")
    Me.ImageList.Images.SetKeyName(28, "S26.jpg")
    Me.ImageList.Images.SetKeyName(29, "S27.jpg")
    Me.ImageList.Images.SetKeyName(30, "S28.jpg")
    Me.ImageList.Images.SetKeyName(31, "S29.jpg")
    Me.ImageList.Images.SetKeyName(32, "S30.jpg")
    Me.ImageList.Images.SetKeyName(33, "VorschauWirdErstellt")
    Me.ImageList.Images.SetKeyName(34, "PDF")
    Me.ImageList.Images.SetKeyName(35, "ELOArchivieren")
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelFortschritt, Me.ProgressBarGesamt})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(981, 22)
    Me.StatusStrip1.TabIndex = 1
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'LabelFortschritt
    '
    Me.LabelFortschritt.Name = "LabelFortschritt"
    Me.LabelFortschritt.Size = New System.Drawing.Size(114, 17)
    Me.LabelFortschritt.Text = "Fortschritt 1 von 100"
    '
    'ProgressBarGesamt
    '
    Me.ProgressBarGesamt.Name = "ProgressBarGesamt"
    Me.ProgressBarGesamt.Size = New System.Drawing.Size(100, 16)
    Me.ProgressBarGesamt.Step = 2
    Me.ProgressBarGesamt.Style = System.Windows.Forms.ProgressBarStyle.Continuous
    '
    'ToolStripContainer1
    '
    Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
    '
    'ToolStripContainer1.ContentPanel
    '
    Me.ToolStripContainer1.ContentPanel.AutoScroll = True
    Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer3)
    Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(981, 541)
    Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ToolStripContainer1.LeftToolStripPanelVisible = False
    Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStripContainer1.Name = "ToolStripContainer1"
    Me.ToolStripContainer1.RightToolStripPanelVisible = False
    Me.ToolStripContainer1.Size = New System.Drawing.Size(981, 563)
    Me.ToolStripContainer1.TabIndex = 2
    Me.ToolStripContainer1.Text = "ToolStripContainer1"
    Me.ToolStripContainer1.TopToolStripPanelVisible = False
    '
    'frmLLPreview
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(981, 563)
    Me.Controls.Add(Me.ToolStripContainer1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "frmLLPreview"
    Me.Text = "quatero - Druckvorschau"
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel1.PerformLayout()
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    CType(Me.ZoomProzent, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerUnterschrift.Panel1.ResumeLayout(False)
    Me.SplitContainerUnterschrift.Panel2.ResumeLayout(False)
    CType(Me.SplitContainerUnterschrift, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerUnterschrift.ResumeLayout(False)
    Me.UnterschriftSubFormHolder.ResumeLayout(False)
    Me.SplitContainer3.Panel1.ResumeLayout(False)
    Me.SplitContainer3.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer3.ResumeLayout(False)
    Me.SplitContainer4.Panel1.ResumeLayout(False)
    Me.SplitContainer4.Panel1.PerformLayout()
    Me.SplitContainer4.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer4.ResumeLayout(False)
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
    Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
    Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
    Me.ToolStripContainer1.ResumeLayout(False)
    Me.ToolStripContainer1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdExit As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdPDF As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdEmail As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdDrucken As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdEinsZuEins As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdZoomOut As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdZoomIn As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdLetzteSeite As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdSeiteVor As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdSeiteZurück As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdErsteSeite As Quatero.Controls.EvrovanButton
  Friend WithEvents AnzeigeInfo As Quatero.Controls.EvrovanTextBox
  Friend WithEvents AktSeite As Quatero.Controls.EvrovanTextBox
  Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
  Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
  Friend WithEvents LLView As combit.ListLabel25.ListLabelPreviewControl
  Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
  Friend WithEvents VorschauTree As System.Windows.Forms.TreeView
  Friend WithEvents ImageList As System.Windows.Forms.ImageList
  Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LabelFortschritt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ProgressBarGesamt As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents cmdOptionen As Quatero.Controls.EvrovanButton
    Friend WithEvents AktDateiname As Quatero.Controls.evrovanLabel
  Friend WithEvents ZoomProzent As System.Windows.Forms.NumericUpDown
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdShowTree As Quatero.Controls.EvrovanButton
    Friend WithEvents SplitContainerUnterschrift As System.Windows.Forms.SplitContainer
  Friend WithEvents UnterschriftSubFormHolder As Quatero.Controls.SubFormHolder
  Friend WithEvents cmdUnterschrift As Quatero.Controls.EvrovanButton
  Friend WithEvents cmdDigitaleBaumappe As Button
End Class
