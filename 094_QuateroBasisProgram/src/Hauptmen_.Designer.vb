<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hauptmenü
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hauptmenü))
        Me.FlowLayoutPanelButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnPosition1 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition2 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition3 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition4 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition5 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition6 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition7 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition8 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition9 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition10 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition11 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition12 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition13 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition14 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition15 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition16 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition17 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition18 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition19 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition20 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition21 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition22 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition23 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition24 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition25 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition26 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition27 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition28 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition29 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition30 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition31 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition32 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition33 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition34 = New Quatero.Controls.EvrovanButton()
        Me.btnPosition35 = New Quatero.Controls.EvrovanButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblMeldung = New System.Windows.Forms.Label()
        Me.LinkInformationen = New System.Windows.Forms.LinkLabel()
        Me.BildMeldung = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanelButtons.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BildMeldung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanelButtons
        '
        Me.FlowLayoutPanelButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanelButtons.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition1)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition2)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition3)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition4)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition5)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition6)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition7)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition8)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition9)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition10)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition11)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition12)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition13)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition14)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition15)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition16)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition17)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition18)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition19)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition20)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition21)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition22)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition23)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition24)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition25)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition26)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition27)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition28)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition29)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition30)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition31)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition32)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition33)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition34)
        Me.FlowLayoutPanelButtons.Controls.Add(Me.btnPosition35)
        Me.FlowLayoutPanelButtons.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelButtons.Location = New System.Drawing.Point(1, 76)
        Me.FlowLayoutPanelButtons.Name = "FlowLayoutPanelButtons"
        Me.FlowLayoutPanelButtons.Size = New System.Drawing.Size(467, 281)
        Me.FlowLayoutPanelButtons.TabIndex = 0
        '
        'btnPosition1
        '
        Me.btnPosition1.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition1.Location = New System.Drawing.Point(3, 3)
        Me.btnPosition1.Name = "btnPosition1"
        Me.btnPosition1.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition1.EvrovanClickOnEnter = False
        Me.btnPosition1.EvrovanImageKey = Nothing
        Me.btnPosition1.TabIndex = 1
        Me.btnPosition1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition1.UseVisualStyleBackColor = True
        Me.btnPosition1.Visible = False
        '
        'btnPosition2
        '
        Me.btnPosition2.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition2.Location = New System.Drawing.Point(3, 49)
        Me.btnPosition2.Name = "btnPosition2"
        Me.btnPosition2.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition2.EvrovanClickOnEnter = False
        Me.btnPosition2.EvrovanImageKey = Nothing
        Me.btnPosition2.TabIndex = 2
        Me.btnPosition2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition2.UseVisualStyleBackColor = True
        Me.btnPosition2.Visible = False
        '
        'btnPosition3
        '
        Me.btnPosition3.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition3.Location = New System.Drawing.Point(3, 95)
        Me.btnPosition3.Name = "btnPosition3"
        Me.btnPosition3.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition3.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition3.EvrovanClickOnEnter = False
        Me.btnPosition3.EvrovanImageKey = Nothing
        Me.btnPosition3.TabIndex = 3
        Me.btnPosition3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition3.UseVisualStyleBackColor = True
        Me.btnPosition3.Visible = False
        '
        'btnPosition4
        '
        Me.btnPosition4.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition4.Location = New System.Drawing.Point(3, 141)
        Me.btnPosition4.Name = "btnPosition4"
        Me.btnPosition4.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition4.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition4.EvrovanClickOnEnter = False
        Me.btnPosition4.EvrovanImageKey = Nothing
        Me.btnPosition4.TabIndex = 4
        Me.btnPosition4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition4.UseVisualStyleBackColor = True
        Me.btnPosition4.Visible = False
        '
        'btnPosition5
        '
        Me.btnPosition5.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition5.Location = New System.Drawing.Point(3, 187)
        Me.btnPosition5.Name = "btnPosition5"
        Me.btnPosition5.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition5.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition5.EvrovanClickOnEnter = False
        Me.btnPosition5.EvrovanImageKey = Nothing
        Me.btnPosition5.TabIndex = 5
        Me.btnPosition5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition5.UseVisualStyleBackColor = True
        Me.btnPosition5.Visible = False
        '
        'btnPosition6
        '
        Me.btnPosition6.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition6.Location = New System.Drawing.Point(3, 233)
        Me.btnPosition6.Name = "btnPosition6"
        Me.btnPosition6.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition6.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition6.EvrovanClickOnEnter = False
        Me.btnPosition6.EvrovanImageKey = Nothing
        Me.btnPosition6.TabIndex = 6
        Me.btnPosition6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition6.UseVisualStyleBackColor = True
        Me.btnPosition6.Visible = False
        '
        'btnPosition7
        '
        Me.btnPosition7.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition7.Location = New System.Drawing.Point(119, 3)
        Me.btnPosition7.Name = "btnPosition7"
        Me.btnPosition7.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition7.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition7.EvrovanClickOnEnter = False
        Me.btnPosition7.EvrovanImageKey = Nothing
        Me.btnPosition7.TabIndex = 7
        Me.btnPosition7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition7.UseVisualStyleBackColor = True
        Me.btnPosition7.Visible = False
        '
        'btnPosition8
        '
        Me.btnPosition8.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition8.Location = New System.Drawing.Point(119, 49)
        Me.btnPosition8.Name = "btnPosition8"
        Me.btnPosition8.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition8.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition8.EvrovanClickOnEnter = False
        Me.btnPosition8.EvrovanImageKey = Nothing
        Me.btnPosition8.TabIndex = 8
        Me.btnPosition8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition8.UseVisualStyleBackColor = True
        Me.btnPosition8.Visible = False
        '
        'btnPosition9
        '
        Me.btnPosition9.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition9.Location = New System.Drawing.Point(119, 95)
        Me.btnPosition9.Name = "btnPosition9"
        Me.btnPosition9.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition9.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition9.EvrovanClickOnEnter = False
        Me.btnPosition9.EvrovanImageKey = Nothing
        Me.btnPosition9.TabIndex = 9
        Me.btnPosition9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition9.UseVisualStyleBackColor = True
        Me.btnPosition9.Visible = False
        '
        'btnPosition10
        '
        Me.btnPosition10.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition10.Location = New System.Drawing.Point(119, 141)
        Me.btnPosition10.Name = "btnPosition10"
        Me.btnPosition10.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition10.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition10.EvrovanClickOnEnter = False
        Me.btnPosition10.EvrovanImageKey = Nothing
        Me.btnPosition10.TabIndex = 10
        Me.btnPosition10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition10.UseVisualStyleBackColor = True
        Me.btnPosition10.Visible = False
        '
        'btnPosition11
        '
        Me.btnPosition11.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition11.Location = New System.Drawing.Point(119, 187)
        Me.btnPosition11.Name = "btnPosition11"
        Me.btnPosition11.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition11.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition11.EvrovanClickOnEnter = False
        Me.btnPosition11.EvrovanImageKey = Nothing
        Me.btnPosition11.TabIndex = 11
        Me.btnPosition11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition11.UseVisualStyleBackColor = True
        Me.btnPosition11.Visible = False
        '
        'btnPosition12
        '
        Me.btnPosition12.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition12.Location = New System.Drawing.Point(119, 233)
        Me.btnPosition12.Name = "btnPosition12"
        Me.btnPosition12.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition12.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition12.EvrovanClickOnEnter = False
        Me.btnPosition12.EvrovanImageKey = Nothing
        Me.btnPosition12.TabIndex = 12
        Me.btnPosition12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition12.UseVisualStyleBackColor = True
        Me.btnPosition12.Visible = False
        '
        'btnPosition13
        '
        Me.btnPosition13.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition13.Location = New System.Drawing.Point(235, 3)
        Me.btnPosition13.Name = "btnPosition13"
        Me.btnPosition13.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition13.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition13.EvrovanClickOnEnter = False
        Me.btnPosition13.EvrovanImageKey = Nothing
        Me.btnPosition13.TabIndex = 13
        Me.btnPosition13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition13.UseVisualStyleBackColor = True
        Me.btnPosition13.Visible = False
        '
        'btnPosition14
        '
        Me.btnPosition14.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition14.Location = New System.Drawing.Point(235, 49)
        Me.btnPosition14.Name = "btnPosition14"
        Me.btnPosition14.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition14.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition14.EvrovanClickOnEnter = False
        Me.btnPosition14.EvrovanImageKey = Nothing
        Me.btnPosition14.TabIndex = 14
        Me.btnPosition14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition14.UseVisualStyleBackColor = True
        Me.btnPosition14.Visible = False
        '
        'btnPosition15
        '
        Me.btnPosition15.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition15.Location = New System.Drawing.Point(235, 95)
        Me.btnPosition15.Name = "btnPosition15"
        Me.btnPosition15.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition15.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition15.EvrovanClickOnEnter = False
        Me.btnPosition15.EvrovanImageKey = Nothing
        Me.btnPosition15.TabIndex = 15
        Me.btnPosition15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition15.UseVisualStyleBackColor = True
        Me.btnPosition15.Visible = False
        '
        'btnPosition16
        '
        Me.btnPosition16.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition16.Location = New System.Drawing.Point(235, 141)
        Me.btnPosition16.Name = "btnPosition16"
        Me.btnPosition16.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition16.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition16.EvrovanClickOnEnter = False
        Me.btnPosition16.EvrovanImageKey = Nothing
        Me.btnPosition16.TabIndex = 16
        Me.btnPosition16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition16.UseVisualStyleBackColor = True
        Me.btnPosition16.Visible = False
        '
        'btnPosition17
        '
        Me.btnPosition17.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition17.Location = New System.Drawing.Point(235, 187)
        Me.btnPosition17.Name = "btnPosition17"
        Me.btnPosition17.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition17.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition17.EvrovanClickOnEnter = False
        Me.btnPosition17.EvrovanImageKey = Nothing
        Me.btnPosition17.TabIndex = 17
        Me.btnPosition17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition17.UseVisualStyleBackColor = True
        Me.btnPosition17.Visible = False
        '
        'btnPosition18
        '
        Me.btnPosition18.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition18.Location = New System.Drawing.Point(235, 233)
        Me.btnPosition18.Name = "btnPosition18"
        Me.btnPosition18.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition18.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition18.EvrovanClickOnEnter = False
        Me.btnPosition18.EvrovanImageKey = Nothing
        Me.btnPosition18.TabIndex = 18
        Me.btnPosition18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition18.UseVisualStyleBackColor = True
        Me.btnPosition18.Visible = False
        '
        'btnPosition19
        '
        Me.btnPosition19.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition19.Location = New System.Drawing.Point(351, 3)
        Me.btnPosition19.Name = "btnPosition19"
        Me.btnPosition19.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition19.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition19.EvrovanClickOnEnter = False
        Me.btnPosition19.EvrovanImageKey = Nothing
        Me.btnPosition19.TabIndex = 19
        Me.btnPosition19.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition19.UseVisualStyleBackColor = True
        Me.btnPosition19.Visible = False
        '
        'btnPosition20
        '
        Me.btnPosition20.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition20.Location = New System.Drawing.Point(351, 49)
        Me.btnPosition20.Name = "btnPosition20"
        Me.btnPosition20.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition20.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition20.EvrovanClickOnEnter = False
        Me.btnPosition20.EvrovanImageKey = Nothing
        Me.btnPosition20.TabIndex = 20
        Me.btnPosition20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition20.UseVisualStyleBackColor = True
        Me.btnPosition20.Visible = False
        '
        'btnPosition21
        '
        Me.btnPosition21.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition21.Location = New System.Drawing.Point(351, 95)
        Me.btnPosition21.Name = "btnPosition21"
        Me.btnPosition21.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition21.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition21.EvrovanClickOnEnter = False
        Me.btnPosition21.EvrovanImageKey = Nothing
        Me.btnPosition21.TabIndex = 21
        Me.btnPosition21.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition21.UseVisualStyleBackColor = True
        Me.btnPosition21.Visible = False
        '
        'btnPosition22
        '
        Me.btnPosition22.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition22.Location = New System.Drawing.Point(351, 141)
        Me.btnPosition22.Name = "btnPosition22"
        Me.btnPosition22.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition22.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition22.EvrovanClickOnEnter = False
        Me.btnPosition22.EvrovanImageKey = Nothing
        Me.btnPosition22.TabIndex = 22
        Me.btnPosition22.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition22.UseVisualStyleBackColor = True
        Me.btnPosition22.Visible = False
        '
        'btnPosition23
        '
        Me.btnPosition23.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition23.Location = New System.Drawing.Point(351, 187)
        Me.btnPosition23.Name = "btnPosition23"
        Me.btnPosition23.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition23.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition23.EvrovanClickOnEnter = False
        Me.btnPosition23.EvrovanImageKey = Nothing
        Me.btnPosition23.TabIndex = 23
        Me.btnPosition23.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition23.UseVisualStyleBackColor = True
        Me.btnPosition23.Visible = False
        '
        'btnPosition24
        '
        Me.btnPosition24.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosition24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition24.Location = New System.Drawing.Point(351, 233)
        Me.btnPosition24.Name = "btnPosition24"
        Me.btnPosition24.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition24.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition24.EvrovanClickOnEnter = False
        Me.btnPosition24.EvrovanImageKey = Nothing
        Me.btnPosition24.TabIndex = 24
        Me.btnPosition24.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition24.UseVisualStyleBackColor = True
        Me.btnPosition24.Visible = False
        '
        'btnPosition25
        '
        Me.btnPosition25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition25.Location = New System.Drawing.Point(467, 3)
        Me.btnPosition25.Name = "btnPosition25"
        Me.btnPosition25.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition25.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition25.EvrovanClickOnEnter = False
        Me.btnPosition25.EvrovanImageKey = Nothing
        Me.btnPosition25.TabIndex = 25
        Me.btnPosition25.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition25.UseVisualStyleBackColor = True
        Me.btnPosition25.Visible = False
        '
        'btnPosition26
        '
        Me.btnPosition26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition26.Location = New System.Drawing.Point(467, 49)
        Me.btnPosition26.Name = "btnPosition26"
        Me.btnPosition26.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition26.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition26.EvrovanClickOnEnter = False
        Me.btnPosition26.EvrovanImageKey = Nothing
        Me.btnPosition26.TabIndex = 26
        Me.btnPosition26.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition26.UseVisualStyleBackColor = True
        Me.btnPosition26.Visible = False
        '
        'btnPosition27
        '
        Me.btnPosition27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition27.Location = New System.Drawing.Point(467, 95)
        Me.btnPosition27.Name = "btnPosition27"
        Me.btnPosition27.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition27.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition27.EvrovanClickOnEnter = False
        Me.btnPosition27.EvrovanImageKey = Nothing
        Me.btnPosition27.TabIndex = 27
        Me.btnPosition27.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition27.UseVisualStyleBackColor = True
        Me.btnPosition27.Visible = False
        '
        'btnPosition28
        '
        Me.btnPosition28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition28.Location = New System.Drawing.Point(467, 141)
        Me.btnPosition28.Name = "btnPosition28"
        Me.btnPosition28.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition28.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition28.EvrovanClickOnEnter = False
        Me.btnPosition28.EvrovanImageKey = Nothing
        Me.btnPosition28.TabIndex = 28
        Me.btnPosition28.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition28.UseVisualStyleBackColor = True
        Me.btnPosition28.Visible = False
        '
        'btnPosition29
        '
        Me.btnPosition29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition29.Location = New System.Drawing.Point(467, 187)
        Me.btnPosition29.Name = "btnPosition29"
        Me.btnPosition29.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition29.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition29.EvrovanClickOnEnter = False
        Me.btnPosition29.EvrovanImageKey = Nothing
        Me.btnPosition29.TabIndex = 29
        Me.btnPosition29.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition29.UseVisualStyleBackColor = True
        Me.btnPosition29.Visible = False
        '
        'btnPosition30
        '
        Me.btnPosition30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition30.Location = New System.Drawing.Point(467, 233)
        Me.btnPosition30.Name = "btnPosition30"
        Me.btnPosition30.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition30.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition30.EvrovanClickOnEnter = False
        Me.btnPosition30.EvrovanImageKey = Nothing
        Me.btnPosition30.TabIndex = 30
        Me.btnPosition30.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition30.UseVisualStyleBackColor = True
        Me.btnPosition30.Visible = False
        '
        'btnPosition31
        '
        Me.btnPosition31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition31.Location = New System.Drawing.Point(583, 3)
        Me.btnPosition31.Name = "btnPosition31"
        Me.btnPosition31.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition31.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition31.EvrovanClickOnEnter = False
        Me.btnPosition31.EvrovanImageKey = Nothing
        Me.btnPosition31.TabIndex = 31
        Me.btnPosition31.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition31.UseVisualStyleBackColor = True
        Me.btnPosition31.Visible = False
        '
        'btnPosition32
        '
        Me.btnPosition32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition32.Location = New System.Drawing.Point(583, 49)
        Me.btnPosition32.Name = "btnPosition32"
        Me.btnPosition32.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition32.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition32.EvrovanClickOnEnter = False
        Me.btnPosition32.EvrovanImageKey = Nothing
        Me.btnPosition32.TabIndex = 32
        Me.btnPosition32.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition32.UseVisualStyleBackColor = True
        Me.btnPosition32.Visible = False
        '
        'btnPosition33
        '
        Me.btnPosition33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition33.Location = New System.Drawing.Point(583, 95)
        Me.btnPosition33.Name = "btnPosition33"
        Me.btnPosition33.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition33.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition33.EvrovanClickOnEnter = False
        Me.btnPosition33.EvrovanImageKey = Nothing
        Me.btnPosition33.TabIndex = 33
        Me.btnPosition33.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition33.UseVisualStyleBackColor = True
        Me.btnPosition33.Visible = False
        '
        'btnPosition34
        '
        Me.btnPosition34.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition34.Location = New System.Drawing.Point(583, 141)
        Me.btnPosition34.Name = "btnPosition34"
        Me.btnPosition34.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition34.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition34.EvrovanClickOnEnter = False
        Me.btnPosition34.EvrovanImageKey = Nothing
        Me.btnPosition34.TabIndex = 34
        Me.btnPosition34.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition34.UseVisualStyleBackColor = True
        Me.btnPosition34.Visible = False
        '
        'btnPosition35
        '
        Me.btnPosition35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPosition35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPosition35.Location = New System.Drawing.Point(583, 187)
        Me.btnPosition35.Name = "btnPosition35"
        Me.btnPosition35.Size = New System.Drawing.Size(110, 40)
        Me.btnPosition35.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPosition35.EvrovanClickOnEnter = False
        Me.btnPosition35.EvrovanImageKey = Nothing
        Me.btnPosition35.TabIndex = 35
        Me.btnPosition35.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPosition35.UseVisualStyleBackColor = True
        Me.btnPosition35.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(286, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(182, 56)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblMeldung)
        Me.Panel1.Controls.Add(Me.LinkInformationen)
        Me.Panel1.Controls.Add(Me.BildMeldung)
        Me.Panel1.Location = New System.Drawing.Point(-8, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 56)
        Me.Panel1.TabIndex = 2
        '
        'lblMeldung
        '
        Me.lblMeldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMeldung.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMeldung.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeldung.ForeColor = System.Drawing.Color.White
        Me.lblMeldung.Location = New System.Drawing.Point(15, 18)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.Size = New System.Drawing.Size(261, 35)
        Me.lblMeldung.TabIndex = 4
        Me.lblMeldung.Text = "Meldung"
        Me.lblMeldung.Visible = False
        '
        'LinkInformationen
        '
        Me.LinkInformationen.AutoSize = True
        Me.LinkInformationen.BackColor = System.Drawing.Color.Transparent
        Me.LinkInformationen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkInformationen.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkInformationen.Location = New System.Drawing.Point(12, 2)
        Me.LinkInformationen.Name = "LinkInformationen"
        Me.LinkInformationen.Size = New System.Drawing.Size(72, 14)
        Me.LinkInformationen.TabIndex = 0
        Me.LinkInformationen.TabStop = True
        Me.LinkInformationen.Text = "Informationen"
        Me.LinkInformationen.Visible = False
        Me.LinkInformationen.VisitedLinkColor = System.Drawing.Color.RoyalBlue
        '
        'BildMeldung
        '
        Me.BildMeldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BildMeldung.Image = CType(resources.GetObject("BildMeldung.Image"), System.Drawing.Image)
        Me.BildMeldung.Location = New System.Drawing.Point(12, 8)
        Me.BildMeldung.Name = "BildMeldung"
        Me.BildMeldung.Size = New System.Drawing.Size(270, 46)
        Me.BildMeldung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BildMeldung.TabIndex = 3
        Me.BildMeldung.TabStop = False
        Me.BildMeldung.Visible = False
        '
        'Hauptmenü
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(467, 363)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FlowLayoutPanelButtons)
        Me.Name = "Hauptmenü"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Hauptmenü"
        Me.FlowLayoutPanelButtons.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BildMeldung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnPosition1 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition2 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition3 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition4 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition5 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition6 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition7 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition8 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition9 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition10 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition11 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition12 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition13 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition14 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition15 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition16 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition17 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition18 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition19 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition20 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition21 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition22 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition23 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition24 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition25 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition26 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition27 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition28 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition29 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition30 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition31 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition32 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition33 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition34 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPosition35 As Quatero.Controls.EvrovanButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LinkInformationen As System.Windows.Forms.LinkLabel
    Friend WithEvents BildMeldung As System.Windows.Forms.PictureBox
    Friend WithEvents lblMeldung As System.Windows.Forms.Label

End Class
