Partial Public Class frmScanDialog
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnAbbruch As System.Windows.Forms.Button
	Friend WithEvents btnScannen As System.Windows.Forms.Button
    Friend WithEvents btnScannerAuswahl As System.Windows.Forms.Button
    Friend WithEvents optStapelscan As System.Windows.Forms.RadioButton
    Friend WithEvents optEinzelseitenscan As System.Windows.Forms.RadioButton
    Friend WithEvents cboScanProfil As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents VisualExtender1 As PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Caption2 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim Flag2 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink2 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim RequiredSign2 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim Shadow2 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Caption3 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim Flag3 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink3 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim RequiredSign3 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim Shadow3 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Caption4 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim Flag4 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink4 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim RequiredSign4 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim Shadow4 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Caption5 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim Flag5 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink5 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim RequiredSign5 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim Shadow5 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Caption6 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim Flag6 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink6 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim RequiredSign6 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim Shadow6 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Caption7 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim Flag7 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink7 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim RequiredSign7 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim Shadow7 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Background1 As PureComponents.EntrySet.Extenders.VisualExtender.Background = New PureComponents.EntrySet.Extenders.VisualExtender.Background
        Dim BackgroundStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim Caption8 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle6 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle7 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle8 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim Flag9 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink9 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim RequiredSign9 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim Shadow9 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Title1 As PureComponents.EntrySet.Extenders.VisualExtender.Title = New PureComponents.EntrySet.Extenders.VisualExtender.Title
        Dim TitleStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip9 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Dim Backgrounds2 As PureComponents.EntrySet.Extenders.VisualExtender.Backgrounds = New PureComponents.EntrySet.Extenders.VisualExtender.Backgrounds
        Dim BackgroundStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim Captions2 As PureComponents.EntrySet.Extenders.VisualExtender.Captions = New PureComponents.EntrySet.Extenders.VisualExtender.Captions
        Dim CaptionStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle9 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle10 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle11 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle12 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim Hyperlinks2 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlinks = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlinks
        Dim HyperlinkStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim RequiredSigns2 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSigns = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSigns
        Dim RequiredSignStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim Shadows2 As PureComponents.EntrySet.Extenders.VisualExtender.Shadows = New PureComponents.EntrySet.Extenders.VisualExtender.Shadows
        Dim Theme2 As PureComponents.EntrySet.Extenders.VisualExtender.Theme = New PureComponents.EntrySet.Extenders.VisualExtender.Theme
        Dim Titles2 As PureComponents.EntrySet.Extenders.VisualExtender.Titles = New PureComponents.EntrySet.Extenders.VisualExtender.Titles
        Dim TitleStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip10 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Dim Background3 As PureComponents.EntrySet.Extenders.VisualExtender.Background = New PureComponents.EntrySet.Extenders.VisualExtender.Background
        Dim BackgroundStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim Caption9 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle13 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle14 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle15 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle16 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim Flag10 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim Hyperlink10 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanDialog))
        Dim RequiredSign10 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim Shadow10 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Title2 As PureComponents.EntrySet.Extenders.VisualExtender.Title = New PureComponents.EntrySet.Extenders.VisualExtender.Title
        Dim TitleStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip11 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Me.btnAbbruch = New System.Windows.Forms.Button
        Me.btnScannen = New System.Windows.Forms.Button
        Me.btnScannerAuswahl = New System.Windows.Forms.Button
        Me.cboScanProfil = New System.Windows.Forms.ComboBox
        Me.optEinzelseitenscan = New System.Windows.Forms.RadioButton
        Me.optStapelscan = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.VisualExtender1 = New PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAbbruch
        '
        Me.btnAbbruch.BackColor = System.Drawing.Color.Transparent
        Caption2.Description = ""
        Caption2.Text = ""
        Caption2.Underline = False
        Caption2.VisibleCaption = True
        Caption2.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnAbbruch, Caption2)
        Flag2.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnAbbruch, Flag2)
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.ForeColor = System.Drawing.Color.Black
        Hyperlink2.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnAbbruch, Hyperlink2)
        Me.btnAbbruch.Location = New System.Drawing.Point(40, 312)
        Me.btnAbbruch.Name = "btnAbbruch"
        RequiredSign2.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnAbbruch, RequiredSign2)
        Shadow2.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnAbbruch, Shadow2)
        Me.btnAbbruch.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnAbbruch, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Application)
        Me.btnAbbruch.TabIndex = 2
        Me.btnAbbruch.Text = "Abbruch"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'btnScannen
        '
        Me.btnScannen.BackColor = System.Drawing.Color.Transparent
        Caption3.Description = ""
        Caption3.Text = ""
        Caption3.Underline = False
        Caption3.VisibleCaption = True
        Caption3.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnScannen, Caption3)
        Flag3.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnScannen, Flag3)
        Me.btnScannen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScannen.ForeColor = System.Drawing.Color.Black
        Hyperlink3.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnScannen, Hyperlink3)
        Me.btnScannen.Location = New System.Drawing.Point(192, 312)
        Me.btnScannen.Name = "btnScannen"
        RequiredSign3.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnScannen, RequiredSign3)
        Shadow3.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnScannen, Shadow3)
        Me.btnScannen.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnScannen, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Application)
        Me.btnScannen.TabIndex = 3
        Me.btnScannen.Text = "Scannen"
        Me.btnScannen.UseVisualStyleBackColor = False
        '
        'btnScannerAuswahl
        '
        Caption4.Description = ""
        Caption4.Text = "Caption"
        Caption4.Underline = False
        Caption4.VisibleCaption = False
        Caption4.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.btnScannerAuswahl, Caption4)
        Flag4.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnScannerAuswahl, Flag4)
        Me.btnScannerAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScannerAuswahl.ForeColor = System.Drawing.Color.Black
        Hyperlink4.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnScannerAuswahl, Hyperlink4)
        Me.btnScannerAuswahl.Location = New System.Drawing.Point(16, 16)
        Me.btnScannerAuswahl.Name = "btnScannerAuswahl"
        RequiredSign4.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnScannerAuswahl, RequiredSign4)
        Shadow4.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnScannerAuswahl, Shadow4)
        Me.btnScannerAuswahl.Size = New System.Drawing.Size(264, 32)
        Me.VisualExtender1.SetStyleSource(Me.btnScannerAuswahl, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Application)
        Me.btnScannerAuswahl.TabIndex = 0
        Me.btnScannerAuswahl.Text = "Scanner auswählen ..."
        '
        'cboScanProfil
        '
        Caption5.Alignment = System.Drawing.ContentAlignment.TopLeft
        Caption5.Description = ""
        CaptionControlStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.DefaultStyle = CaptionControlStyle1
        CaptionControlStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.DisabledStyle = CaptionControlStyle2
        CaptionControlStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle3.FillStyle = PureComponents.EntrySet.FillStyle.FillBackcolor
        CaptionControlStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.FocusStyle = CaptionControlStyle3
        CaptionControlStyle4.FillStyle = PureComponents.EntrySet.FillStyle.FillBackcolor
        CaptionControlStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.HoverStyle = CaptionControlStyle4
        Caption5.Style = CaptionStyle1
        Caption5.Text = "ScanProfil"
        Caption5.Underline = False
        Caption5.VisibleCaption = True
        Caption5.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.cboScanProfil, Caption5)
        Me.cboScanProfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Flag5.Visible = False
        Me.VisualExtender1.SetFlag(Me.cboScanProfil, Flag5)
        Me.cboScanProfil.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink5.Style = HyperlinkStyle1
        Hyperlink5.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.cboScanProfil, Hyperlink5)
        Me.cboScanProfil.Items.AddRange(New Object() {"mit Vorschau scannen", "mit Profil 1 scannen", "mit Profil 2 scannen", "mit Profil 3 scannen", "mit Profil 4 scannen"})
        Me.cboScanProfil.Location = New System.Drawing.Point(40, 256)
        Me.cboScanProfil.Name = "cboScanProfil"
        RequiredSign5.Style = RequiredSignStyle1
        RequiredSign5.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.cboScanProfil, RequiredSign5)
        Shadow5.Visible = False
        Me.VisualExtender1.SetShadow(Me.cboScanProfil, Shadow5)
        Me.cboScanProfil.Size = New System.Drawing.Size(296, 28)
        Me.VisualExtender1.SetStyleSource(Me.cboScanProfil, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Form)
        Me.cboScanProfil.TabIndex = 0
        '
        'optEinzelseitenscan
        '
        Caption6.Description = ""
        Caption6.Text = "Caption"
        Caption6.Underline = False
        Caption6.VisibleCaption = False
        Caption6.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optEinzelseitenscan, Caption6)
        Flag6.Visible = False
        Me.VisualExtender1.SetFlag(Me.optEinzelseitenscan, Flag6)
        Me.optEinzelseitenscan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEinzelseitenscan.ForeColor = System.Drawing.Color.White
        Hyperlink6.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optEinzelseitenscan, Hyperlink6)
        Me.optEinzelseitenscan.Location = New System.Drawing.Point(24, 88)
        Me.optEinzelseitenscan.Name = "optEinzelseitenscan"
        RequiredSign6.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optEinzelseitenscan, RequiredSign6)
        Shadow6.Visible = False
        Me.VisualExtender1.SetShadow(Me.optEinzelseitenscan, Shadow6)
        Me.optEinzelseitenscan.Size = New System.Drawing.Size(192, 24)
        Me.VisualExtender1.SetStyleSource(Me.optEinzelseitenscan, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Application)
        Me.optEinzelseitenscan.TabIndex = 2
        Me.optEinzelseitenscan.Text = "Einzelseiten scannen"
        '
        'optStapelscan
        '
        Caption7.Description = ""
        Caption7.Text = "Caption"
        Caption7.Underline = False
        Caption7.VisibleCaption = False
        Caption7.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optStapelscan, Caption7)
        Me.optStapelscan.Checked = True
        Flag7.Visible = False
        Me.VisualExtender1.SetFlag(Me.optStapelscan, Flag7)
        Me.optStapelscan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStapelscan.ForeColor = System.Drawing.Color.White
        Hyperlink7.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optStapelscan, Hyperlink7)
        Me.optStapelscan.Location = New System.Drawing.Point(24, 64)
        Me.optStapelscan.Name = "optStapelscan"
        RequiredSign7.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optStapelscan, RequiredSign7)
        Shadow7.Visible = False
        Me.VisualExtender1.SetShadow(Me.optStapelscan, Shadow7)
        Me.optStapelscan.Size = New System.Drawing.Size(144, 24)
        Me.VisualExtender1.SetStyleSource(Me.optStapelscan, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Application)
        Me.optStapelscan.TabIndex = 1
        Me.optStapelscan.TabStop = True
        Me.optStapelscan.Text = "Stapel scannen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        BackgroundStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        BackgroundStyle1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        BackgroundStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        BackgroundStyle1.ImageStyle = ImageStyle1
        WatermarkStyle1.Font = New System.Drawing.Font("Wingdings", 8.25!)
        BackgroundStyle1.WatermarkStyle = WatermarkStyle1
        Background1.Style = BackgroundStyle1
        Background1.Visible = False
        Me.VisualExtender1.SetBackground(Me.Panel1, Background1)
        Caption8.Alignment = System.Drawing.ContentAlignment.TopLeft
        Caption8.Description = ""
        CaptionControlStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.DefaultStyle = CaptionControlStyle5
        CaptionControlStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.DisabledStyle = CaptionControlStyle6
        CaptionControlStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.FocusStyle = CaptionControlStyle7
        CaptionControlStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.HoverStyle = CaptionControlStyle8
        Caption8.Style = CaptionStyle2
        Caption8.Text = "Einstellungen"
        Caption8.Underline = False
        Caption8.VisibleCaption = True
        Caption8.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.Panel1, Caption8)
        Me.Panel1.Controls.Add(Me.optStapelscan)
        Me.Panel1.Controls.Add(Me.optEinzelseitenscan)
        Me.Panel1.Controls.Add(Me.btnScannerAuswahl)
        Flag9.Visible = False
        Me.VisualExtender1.SetFlag(Me.Panel1, Flag9)
        Hyperlink9.Style = HyperlinkStyle2
        Hyperlink9.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.Panel1, Hyperlink9)
        Me.Panel1.Location = New System.Drawing.Point(40, 89)
        Me.Panel1.Name = "Panel1"
        RequiredSign9.Style = RequiredSignStyle2
        RequiredSign9.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.Panel1, RequiredSign9)
        Shadow9.Visible = False
        Me.VisualExtender1.SetShadow(Me.Panel1, Shadow9)
        Me.Panel1.Size = New System.Drawing.Size(296, 128)
        Me.VisualExtender1.SetStyleSource(Me.Panel1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Form)
        Me.Panel1.TabIndex = 1
        '
        'VisualExtender1
        '
        TitleStyle3.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle3.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle3.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStyle3.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle3.TitleColor = System.Drawing.Color.White
        TitleStrip9.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.Top
        TitleStrip9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip9.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip9.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStrip9.Size = 5
        TitleStyle3.TitleStrip = TitleStrip9
        Title1.Style = TitleStyle3
        Title1.SubtitleText = "Subtitle text / description"
        Title1.TitleText = "Title"
        Title1.VisibleTitleStrip = False
        Me.VisualExtender1.SetTitle(Me.Panel1, Title1)
        BackgroundStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        BackgroundStyle2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        BackgroundStyle2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        BackgroundStyle2.ImageStyle = ImageStyle2
        WatermarkStyle2.Font = New System.Drawing.Font("Wingdings", 8.25!)
        BackgroundStyle2.WatermarkStyle = WatermarkStyle2
        Backgrounds2.Style = BackgroundStyle2
        Backgrounds2.Visible = True
        Me.VisualExtender1.Backgrounds = Backgrounds2
        CaptionStyle3.DefaultStyle = CaptionControlStyle9
        CaptionStyle3.DisabledStyle = CaptionControlStyle10
        CaptionStyle3.FocusStyle = CaptionControlStyle11
        CaptionStyle3.HoverStyle = CaptionControlStyle12
        Captions2.Style = CaptionStyle3
        Captions2.VisibleCaption = True
        Captions2.VisibleShape = True
        Me.VisualExtender1.Captions = Captions2
        Me.VisualExtender1.HostingForm = Me
        Hyperlinks2.Style = HyperlinkStyle3
        Hyperlinks2.Visible = True
        Me.VisualExtender1.Hyperlinks = Hyperlinks2
        RequiredSigns2.Style = RequiredSignStyle3
        RequiredSigns2.Visible = True
        Me.VisualExtender1.RequiredSigns = RequiredSigns2
        Shadows2.Visible = True
        Me.VisualExtender1.Shadows = Shadows2
        Theme2.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(237, Byte), Integer))
        Theme2.Brightness = 0
        Theme2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Theme2.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.VisualExtender1.Theme = Theme2
        TitleStyle4.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle4.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle4.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStyle4.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle4.TitleColor = System.Drawing.Color.White
        TitleStrip10.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.Top
        TitleStrip10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip10.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip10.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStrip10.Size = 5
        TitleStyle4.TitleStrip = TitleStrip10
        Titles2.Style = TitleStyle4
        Titles2.Visible = True
        Me.VisualExtender1.Titles = Titles2
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        BackgroundStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        BackgroundStyle3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        BackgroundStyle3.FadeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        BackgroundStyle3.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        BackgroundStyle3.ImageStyle = ImageStyle3
        WatermarkStyle3.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        WatermarkStyle3.Font = New System.Drawing.Font("Wingdings", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        BackgroundStyle3.WatermarkStyle = WatermarkStyle3
        Background3.Style = BackgroundStyle3
        Background3.Visible = True
        Background3.Watermark = "J"
        Me.VisualExtender1.SetBackground(Me, Background3)
        Caption9.Description = ""
        CaptionStyle4.DefaultStyle = CaptionControlStyle13
        CaptionStyle4.DisabledStyle = CaptionControlStyle14
        CaptionStyle4.FocusStyle = CaptionControlStyle15
        CaptionStyle4.HoverStyle = CaptionControlStyle16
        Caption9.Style = CaptionStyle4
        Caption9.Text = "Caption"
        Caption9.Underline = False
        Caption9.VisibleCaption = True
        Caption9.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me, Caption9)
        Me.ClientSize = New System.Drawing.Size(376, 368)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnScannen)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.cboScanProfil)
        Flag10.Visible = False
        Me.VisualExtender1.SetFlag(Me, Flag10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Hyperlink10.Style = HyperlinkStyle4
        Hyperlink10.Visible = False
        Me.VisualExtender1.SetHyperlink(Me, Hyperlink10)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanDialog"
        RequiredSign10.Style = RequiredSignStyle4
        RequiredSign10.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me, RequiredSign10)
        Shadow10.Visible = False
        Me.VisualExtender1.SetShadow(Me, Shadow10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.VisualExtender1.SetStyleSource(Me, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Form)
        Me.Text = "ScanDialog"
        Title2.Image = CType(resources.GetObject("Title2.Image"), System.Drawing.Image)
        TitleStyle5.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle5.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle5.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStyle5.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle5.SubtitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStyle5.TitleColor = System.Drawing.Color.White
        TitleStyle5.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStrip11.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.Top
        TitleStrip11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip11.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip11.FillStyle = PureComponents.EntrySet.FillStyle.FillPattern
        TitleStrip11.Size = 5
        TitleStyle5.TitleStrip = TitleStrip11
        Title2.Style = TitleStyle5
        Title2.SubtitleText = "Konfiguration der Scan-Einstellungen"
        Title2.TitleText = "Scan - Einstellungen"
        Title2.VisibleSubtitle = True
        Title2.VisibleTitle = True
        Title2.VisibleTitleStrip = True
        Me.VisualExtender1.SetTitle(Me, Title2)
        Me.Panel1.ResumeLayout(False)
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
