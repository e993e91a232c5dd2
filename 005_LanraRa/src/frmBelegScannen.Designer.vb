Partial Class frmBelegScannen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Background1 As New PureComponents.EntrySet.Extenders.VisualExtender.Background()
        Dim BackgroundStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle()
        Dim ImageStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle()
        Dim WatermarkStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle()
        Dim Caption1 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle4 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag1 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink1 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign1 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow1 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Title1 As New PureComponents.EntrySet.Extenders.VisualExtender.Title()
        Dim TitleStyle1 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle()
        Dim TitleStrip1 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip()
        Dim Caption2 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag2 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink2 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign2 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow2 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption3 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag3 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink3 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign3 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow3 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption4 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag4 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink4 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign4 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow4 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption5 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle5 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle6 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle7 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle8 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag5 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink5 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign5 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow5 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption6 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle9 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle10 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle11 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle12 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag6 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink6 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign6 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow6 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption7 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle4 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle13 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle14 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle15 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle16 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag7 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink7 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle4 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign7 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle4 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow7 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption8 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle5 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle17 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle18 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle19 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle20 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag8 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink8 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle5 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign8 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle5 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow8 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption9 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle6 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle21 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle22 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle23 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle24 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag9 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink9 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle6 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign9 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle6 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow9 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption10 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle7 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle25 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle26 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle27 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle28 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag10 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink10 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle7 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign10 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle7 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow10 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption11 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle8 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle29 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle30 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle31 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle32 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag11 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink11 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle8 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign11 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle8 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow11 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption12 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle9 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle33 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle34 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle35 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle36 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag12 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink12 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle9 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign12 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle9 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow12 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption13 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag13 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink13 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign13 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow13 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption14 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag14 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink14 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign14 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow14 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption15 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle10 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle37 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle38 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle39 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle40 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag15 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink15 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle10 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign15 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle10 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow15 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Backgrounds1 As New PureComponents.EntrySet.Extenders.VisualExtender.Backgrounds()
        Dim BackgroundStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle()
        Dim ImageStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle()
        Dim WatermarkStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle()
        Dim Captions1 As New PureComponents.EntrySet.Extenders.VisualExtender.Captions()
        Dim CaptionStyle11 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle41 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle42 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle43 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle44 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Hyperlinks1 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlinks()
        Dim HyperlinkStyle11 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSigns1 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSigns()
        Dim RequiredSignStyle11 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow16 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Theme1 As New PureComponents.EntrySet.Extenders.VisualExtender.Theme()
        Dim Titles1 As New PureComponents.EntrySet.Extenders.VisualExtender.Titles()
        Dim TitleStyle2 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle()
        Dim TitleStrip2 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip()
        Dim Caption16 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim Flag16 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink16 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim RequiredSign16 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim Shadow17 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Caption17 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle12 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle45 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle46 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle47 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle48 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag17 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink17 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle12 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim RequiredSign17 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle12 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow18 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Background2 As New PureComponents.EntrySet.Extenders.VisualExtender.Background()
        Dim BackgroundStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle()
        Dim ImageStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle()
        Dim WatermarkStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle()
        Dim Caption18 As New PureComponents.EntrySet.Extenders.VisualExtender.Caption()
        Dim CaptionStyle13 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle()
        Dim CaptionControlStyle49 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle50 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle51 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim CaptionControlStyle52 As New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle()
        Dim Flag18 As New PureComponents.EntrySet.Extenders.VisualExtender.Flag()
        Dim Hyperlink18 As New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink()
        Dim HyperlinkStyle13 As New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBelegScannen))
        Dim RequiredSign18 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign()
        Dim RequiredSignStyle13 As New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle()
        Dim Shadow19 As New PureComponents.EntrySet.Extenders.VisualExtender.Shadow()
        Dim Title2 As New PureComponents.EntrySet.Extenders.VisualExtender.Title()
        Dim TitleStyle3 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle()
        Dim TitleStrip3 As New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optEvrovanWord = New System.Windows.Forms.RadioButton()
        Me.optKreditoren = New System.Windows.Forms.RadioButton()
        Me.optDebitoren = New System.Windows.Forms.RadioButton()
        Me.txtKdRefNr = New System.Windows.Forms.TextBox()
        Me.txtKdNr = New System.Windows.Forms.TextBox()
        Me.txtBez = New System.Windows.Forms.TextBox()
        Me.txtKzBez = New System.Windows.Forms.TextBox()
        Me.txtPNr = New System.Windows.Forms.TextBox()
        Me.txtBelNr = New System.Windows.Forms.TextBox()
        Me.txtNummer = New System.Windows.Forms.TextBox()
        Me.cboAuswahl = New System.Windows.Forms.ComboBox()
        Me.btnAbbruch = New System.Windows.Forms.Button()
        Me.btnScannen = New System.Windows.Forms.Button()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.VisualExtender1 = New PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender(Me.components)
        Me.btnLöschen = New System.Windows.Forms.Button()
        Me.txtArt = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        BackgroundStyle1.BackColor = System.Drawing.Color.FromArgb(225, 234, 251)
        BackgroundStyle1.BorderColor = System.Drawing.Color.FromArgb(0, 0, 160)
        BackgroundStyle1.FadeColor = System.Drawing.Color.FromArgb(130, 169, 240)
        BackgroundStyle1.ImageStyle = ImageStyle1
        WatermarkStyle1.Font = New System.Drawing.Font("Wingdings", 8.25!)
        BackgroundStyle1.WatermarkStyle = WatermarkStyle1
        Background1.Style = BackgroundStyle1
        Background1.Visible = False
        Me.VisualExtender1.SetBackground(Me.Panel1, Background1)
        Caption1.Alignment = System.Drawing.ContentAlignment.TopLeft
        Caption1.Description = ""
        CaptionControlStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle1.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle1.DefaultStyle = CaptionControlStyle1
        CaptionControlStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        CaptionControlStyle2.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle1.DisabledStyle = CaptionControlStyle2
        CaptionControlStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        CaptionControlStyle3.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle1.FocusStyle = CaptionControlStyle3
        CaptionControlStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        CaptionControlStyle4.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle1.HoverStyle = CaptionControlStyle4
        Caption1.Style = CaptionStyle1
        Caption1.Text = "scannen für ..."
        Caption1.Underline = False
        Caption1.VisibleCaption = True
        Caption1.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.Panel1, Caption1)
        Me.Panel1.Controls.Add(Me.optEvrovanWord)
        Me.Panel1.Controls.Add(Me.optKreditoren)
        Me.Panel1.Controls.Add(Me.optDebitoren)
        Flag1.Visible = False
        Me.VisualExtender1.SetFlag(Me.Panel1, Flag1)
        Hyperlink1.Style = HyperlinkStyle1
        Hyperlink1.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.Panel1, Hyperlink1)
        Me.Panel1.Location = New System.Drawing.Point(520, 91)
        Me.Panel1.Name = "Panel1"
        RequiredSign1.Style = RequiredSignStyle1
        RequiredSign1.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.Panel1, RequiredSign1)
        Shadow1.Visible = False
        Me.VisualExtender1.SetShadow(Me.Panel1, Shadow1)
        Me.Panel1.Size = New System.Drawing.Size(152, 93)
        Me.VisualExtender1.SetStyleSource(Me.Panel1, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.Panel1.TabIndex = 8
        TitleStyle1.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle1.BackColor = System.Drawing.Color.FromArgb(145, 179, 242)
        TitleStyle1.FadeColor = System.Drawing.Color.FromArgb(26, 97, 226)
        TitleStyle1.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStyle1.SubtitleColor = System.Drawing.Color.FromArgb(128, 255, 255)
        TitleStyle1.TitleColor = System.Drawing.Color.White
        TitleStrip1.Alignment = CType(0, PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment)
        TitleStrip1.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        TitleStrip1.FadeColor = System.Drawing.Color.FromArgb(0, 192, 192)
        TitleStrip1.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStrip1.Size = 5
        TitleStyle1.TitleStrip = TitleStrip1
        Title1.Style = TitleStyle1
        Title1.SubtitleText = "Subtitle text / description"
        Title1.TitleText = "Title"
        Title1.VisibleTitleStrip = False
        Me.VisualExtender1.SetTitle(Me.Panel1, Title1)
        '
        'optEvrovanWord
        '
        Caption2.Description = ""
        Caption2.Text = "Caption"
        Caption2.Underline = False
        Caption2.VisibleCaption = False
        Caption2.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optEvrovanWord, Caption2)
        Flag2.Visible = False
        Me.VisualExtender1.SetFlag(Me.optEvrovanWord, Flag2)
        Me.optEvrovanWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEvrovanWord.ForeColor = System.Drawing.Color.White
        Hyperlink2.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optEvrovanWord, Hyperlink2)
        Me.optEvrovanWord.Location = New System.Drawing.Point(16, 66)
        Me.optEvrovanWord.Name = "optEvrovanWord"
        RequiredSign2.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optEvrovanWord, RequiredSign2)
        Shadow2.Visible = False
        Me.VisualExtender1.SetShadow(Me.optEvrovanWord, Shadow2)
        Me.optEvrovanWord.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optEvrovanWord, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.optEvrovanWord.TabIndex = 3
        Me.optEvrovanWord.Text = "EvrovanWord"
        '
        'optKreditoren
        '
        Caption3.Description = ""
        Caption3.Text = "Caption"
        Caption3.Underline = False
        Caption3.VisibleCaption = False
        Caption3.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optKreditoren, Caption3)
        Flag3.Visible = False
        Me.VisualExtender1.SetFlag(Me.optKreditoren, Flag3)
        Me.optKreditoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKreditoren.ForeColor = System.Drawing.Color.White
        Hyperlink3.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optKreditoren, Hyperlink3)
        Me.optKreditoren.Location = New System.Drawing.Point(16, 36)
        Me.optKreditoren.Name = "optKreditoren"
        RequiredSign3.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optKreditoren, RequiredSign3)
        Shadow3.Visible = False
        Me.VisualExtender1.SetShadow(Me.optKreditoren, Shadow3)
        Me.optKreditoren.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optKreditoren, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.optKreditoren.TabIndex = 2
        Me.optKreditoren.Text = "Kreditoren"
        '
        'optDebitoren
        '
        Caption4.Description = ""
        Caption4.Text = "Caption"
        Caption4.Underline = False
        Caption4.VisibleCaption = False
        Caption4.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optDebitoren, Caption4)
        Flag4.Visible = False
        Me.VisualExtender1.SetFlag(Me.optDebitoren, Flag4)
        Me.optDebitoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDebitoren.ForeColor = System.Drawing.Color.White
        Hyperlink4.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optDebitoren, Hyperlink4)
        Me.optDebitoren.Location = New System.Drawing.Point(16, 8)
        Me.optDebitoren.Name = "optDebitoren"
        RequiredSign4.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optDebitoren, RequiredSign4)
        Shadow4.Visible = False
        Me.VisualExtender1.SetShadow(Me.optDebitoren, Shadow4)
        Me.optDebitoren.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optDebitoren, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.optDebitoren.TabIndex = 1
        Me.optDebitoren.Text = "Debitoren"
        '
        'txtKdRefNr
        '
        Caption5.AutoSize = False
        Caption5.Description = ""
        Caption5.Size = 180
        CaptionControlStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle5.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle2.DefaultStyle = CaptionControlStyle5
        CaptionControlStyle6.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle6.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle6.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle2.DisabledStyle = CaptionControlStyle6
        CaptionControlStyle7.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle7.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle7.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle2.FocusStyle = CaptionControlStyle7
        CaptionControlStyle8.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle8.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle2.HoverStyle = CaptionControlStyle8
        Caption5.Style = CaptionStyle2
        Caption5.Text = "Kundenreferenz Nr"
        Caption5.Underline = False
        Caption5.VisibleCaption = True
        Caption5.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKdRefNr, Caption5)
        Flag5.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKdRefNr, Flag5)
        Me.txtKdRefNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink5.Style = HyperlinkStyle2
        Hyperlink5.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKdRefNr, Hyperlink5)
        Me.txtKdRefNr.Location = New System.Drawing.Point(224, 216)
        Me.txtKdRefNr.Name = "txtKdRefNr"
        RequiredSign5.Style = RequiredSignStyle2
        RequiredSign5.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKdRefNr, RequiredSign5)
        Shadow5.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKdRefNr, Shadow5)
        Me.txtKdRefNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKdRefNr, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtKdRefNr.TabIndex = 4
        '
        'txtKdNr
        '
        Caption6.AutoSize = False
        Caption6.Description = ""
        Caption6.Size = 180
        CaptionControlStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle9.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle3.DefaultStyle = CaptionControlStyle9
        CaptionControlStyle10.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle10.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle10.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle3.DisabledStyle = CaptionControlStyle10
        CaptionControlStyle11.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle11.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle11.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle3.FocusStyle = CaptionControlStyle11
        CaptionControlStyle12.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle12.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle3.HoverStyle = CaptionControlStyle12
        Caption6.Style = CaptionStyle3
        Caption6.Text = "Kundennummer"
        Caption6.Underline = False
        Caption6.VisibleCaption = True
        Caption6.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKdNr, Caption6)
        Flag6.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKdNr, Flag6)
        Me.txtKdNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink6.Style = HyperlinkStyle3
        Hyperlink6.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKdNr, Hyperlink6)
        Me.txtKdNr.Location = New System.Drawing.Point(224, 180)
        Me.txtKdNr.Name = "txtKdNr"
        RequiredSign6.Style = RequiredSignStyle3
        RequiredSign6.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKdNr, RequiredSign6)
        Shadow6.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKdNr, Shadow6)
        Me.txtKdNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKdNr, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtKdNr.TabIndex = 3
        '
        'txtBez
        '
        Caption7.AutoSize = False
        Caption7.Description = ""
        Caption7.Size = 180
        CaptionControlStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle13.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle4.DefaultStyle = CaptionControlStyle13
        CaptionControlStyle14.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle14.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle14.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle4.DisabledStyle = CaptionControlStyle14
        CaptionControlStyle15.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle15.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle15.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle4.FocusStyle = CaptionControlStyle15
        CaptionControlStyle16.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle16.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle4.HoverStyle = CaptionControlStyle16
        Caption7.Style = CaptionStyle4
        Caption7.Text = "Bezeichnung"
        Caption7.Underline = False
        Caption7.VisibleCaption = True
        Caption7.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtBez, Caption7)
        Flag7.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtBez, Flag7)
        Me.txtBez.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink7.Style = HyperlinkStyle4
        Hyperlink7.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtBez, Hyperlink7)
        Me.txtBez.Location = New System.Drawing.Point(224, 144)
        Me.txtBez.Name = "txtBez"
        RequiredSign7.Style = RequiredSignStyle4
        RequiredSign7.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtBez, RequiredSign7)
        Shadow7.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtBez, Shadow7)
        Me.txtBez.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtBez, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtBez.TabIndex = 2
        '
        'txtKzBez
        '
        Caption8.AutoSize = False
        Caption8.Description = ""
        Caption8.Size = 180
        CaptionControlStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle17.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle5.DefaultStyle = CaptionControlStyle17
        CaptionControlStyle18.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle18.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle18.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle5.DisabledStyle = CaptionControlStyle18
        CaptionControlStyle19.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle19.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle19.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle5.FocusStyle = CaptionControlStyle19
        CaptionControlStyle20.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle20.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle5.HoverStyle = CaptionControlStyle20
        Caption8.Style = CaptionStyle5
        Caption8.Text = "Kurzbezeichnung"
        Caption8.Underline = False
        Caption8.VisibleCaption = True
        Caption8.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKzBez, Caption8)
        Flag8.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKzBez, Flag8)
        Me.txtKzBez.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink8.Style = HyperlinkStyle5
        Hyperlink8.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKzBez, Hyperlink8)
        Me.txtKzBez.Location = New System.Drawing.Point(224, 108)
        Me.txtKzBez.Name = "txtKzBez"
        RequiredSign8.Style = RequiredSignStyle5
        RequiredSign8.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKzBez, RequiredSign8)
        Shadow8.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKzBez, Shadow8)
        Me.txtKzBez.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKzBez, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtKzBez.TabIndex = 1
        '
        'txtPNr
        '
        Caption9.AutoSize = False
        Caption9.Description = ""
        Caption9.Size = 180
        CaptionControlStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle21.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle6.DefaultStyle = CaptionControlStyle21
        CaptionControlStyle22.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle22.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle22.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle6.DisabledStyle = CaptionControlStyle22
        CaptionControlStyle23.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle23.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle23.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle6.FocusStyle = CaptionControlStyle23
        CaptionControlStyle24.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle24.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle6.HoverStyle = CaptionControlStyle24
        Caption9.Style = CaptionStyle6
        Caption9.Text = "Projekt / Vorgang"
        Caption9.Underline = False
        Caption9.VisibleCaption = True
        Caption9.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtPNr, Caption9)
        Flag9.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtPNr, Flag9)
        Me.txtPNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink9.Style = HyperlinkStyle6
        Hyperlink9.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtPNr, Hyperlink9)
        Me.txtPNr.Location = New System.Drawing.Point(224, 72)
        Me.txtPNr.Name = "txtPNr"
        RequiredSign9.Style = RequiredSignStyle6
        RequiredSign9.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtPNr, RequiredSign9)
        Shadow9.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtPNr, Shadow9)
        Me.txtPNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtPNr, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtPNr.TabIndex = 0
        '
        'txtBelNr
        '
        Caption10.AutoSize = False
        Caption10.Description = ""
        Caption10.Size = 180
        CaptionControlStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle25.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle7.DefaultStyle = CaptionControlStyle25
        CaptionControlStyle26.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle26.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle26.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle7.DisabledStyle = CaptionControlStyle26
        CaptionControlStyle27.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle27.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle27.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle7.FocusStyle = CaptionControlStyle27
        CaptionControlStyle28.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle28.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle7.HoverStyle = CaptionControlStyle28
        Caption10.Style = CaptionStyle7
        Caption10.Text = "Belegnummer"
        Caption10.Underline = False
        Caption10.VisibleCaption = True
        Caption10.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtBelNr, Caption10)
        Me.txtBelNr.Enabled = False
        Flag10.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtBelNr, Flag10)
        Me.txtBelNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink10.Style = HyperlinkStyle7
        Hyperlink10.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtBelNr, Hyperlink10)
        Me.txtBelNr.Location = New System.Drawing.Point(224, 326)
        Me.txtBelNr.Name = "txtBelNr"
        RequiredSign10.Style = RequiredSignStyle7
        RequiredSign10.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtBelNr, RequiredSign10)
        Shadow10.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtBelNr, Shadow10)
        Me.txtBelNr.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtBelNr, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtBelNr.TabIndex = 7
        '
        'txtNummer
        '
        Caption11.AutoSize = False
        Caption11.Description = ""
        Caption11.Size = 180
        CaptionControlStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle29.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle8.DefaultStyle = CaptionControlStyle29
        CaptionControlStyle30.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle30.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle30.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle8.DisabledStyle = CaptionControlStyle30
        CaptionControlStyle31.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle31.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle31.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle8.FocusStyle = CaptionControlStyle31
        CaptionControlStyle32.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle32.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle8.HoverStyle = CaptionControlStyle32
        Caption11.Style = CaptionStyle8
        Caption11.Text = "Nummer"
        Caption11.Underline = False
        Caption11.VisibleCaption = True
        Caption11.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtNummer, Caption11)
        Flag11.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtNummer, Flag11)
        Me.txtNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink11.Style = HyperlinkStyle8
        Hyperlink11.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtNummer, Hyperlink11)
        Me.txtNummer.Location = New System.Drawing.Point(224, 290)
        Me.txtNummer.Name = "txtNummer"
        RequiredSign11.Style = RequiredSignStyle8
        RequiredSign11.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtNummer, RequiredSign11)
        Shadow11.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtNummer, Shadow11)
        Me.txtNummer.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtNummer, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtNummer.TabIndex = 6
        '
        'cboAuswahl
        '
        Caption12.AutoSize = False
        Caption12.Description = ""
        Caption12.Size = 180
        CaptionControlStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle33.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle9.DefaultStyle = CaptionControlStyle33
        CaptionControlStyle34.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle34.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle34.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle9.DisabledStyle = CaptionControlStyle34
        CaptionControlStyle35.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle35.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle35.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle9.FocusStyle = CaptionControlStyle35
        CaptionControlStyle36.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle36.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle9.HoverStyle = CaptionControlStyle36
        Caption12.Style = CaptionStyle9
        Caption12.Text = "Auswahl"
        Caption12.Underline = False
        Caption12.VisibleCaption = True
        Caption12.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.cboAuswahl, Caption12)
        Flag12.Visible = False
        Me.VisualExtender1.SetFlag(Me.cboAuswahl, Flag12)
        Me.cboAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink12.Style = HyperlinkStyle9
        Hyperlink12.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.cboAuswahl, Hyperlink12)
        Me.cboAuswahl.Location = New System.Drawing.Point(224, 252)
        Me.cboAuswahl.MaxDropDownItems = 15
        Me.cboAuswahl.Name = "cboAuswahl"
        RequiredSignStyle9.Shape = CType(2, PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignShape)
        RequiredSign12.Style = RequiredSignStyle9
        RequiredSign12.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.cboAuswahl, RequiredSign12)
        Shadow12.Visible = False
        Me.VisualExtender1.SetShadow(Me.cboAuswahl, Shadow12)
        Me.cboAuswahl.Size = New System.Drawing.Size(448, 28)
        Me.VisualExtender1.SetStyleSource(Me.cboAuswahl, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.cboAuswahl.TabIndex = 5
        '
        'btnAbbruch
        '
        Me.btnAbbruch.BackColor = System.Drawing.Color.Transparent
        Caption13.Description = ""
        Caption13.Text = ""
        Caption13.Underline = False
        Caption13.VisibleCaption = True
        Caption13.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnAbbruch, Caption13)
        Me.btnAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Flag13.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnAbbruch, Flag13)
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.ForeColor = System.Drawing.Color.Black
        Hyperlink13.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnAbbruch, Hyperlink13)
        Me.btnAbbruch.Location = New System.Drawing.Point(44, 405)
        Me.btnAbbruch.Name = "btnAbbruch"
        RequiredSign13.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnAbbruch, RequiredSign13)
        Shadow13.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnAbbruch, Shadow13)
        Me.btnAbbruch.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnAbbruch, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.btnAbbruch.TabIndex = 10
        Me.btnAbbruch.Text = "Abbrechen"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'btnScannen
        '
        Me.btnScannen.BackColor = System.Drawing.Color.Transparent
        Caption14.Description = ""
        Caption14.Text = ""
        Caption14.Underline = False
        Caption14.VisibleCaption = True
        Caption14.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnScannen, Caption14)
        Flag14.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnScannen, Flag14)
        Me.btnScannen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScannen.ForeColor = System.Drawing.Color.Black
        Hyperlink14.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnScannen, Hyperlink14)
        Me.btnScannen.Location = New System.Drawing.Point(528, 405)
        Me.btnScannen.Name = "btnScannen"
        RequiredSign14.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnScannen, RequiredSign14)
        Shadow14.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnScannen, Shadow14)
        Me.btnScannen.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnScannen, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.btnScannen.TabIndex = 11
        Me.btnScannen.Text = "Scannen"
        Me.btnScannen.UseVisualStyleBackColor = False
        '
        'txtDatum
        '
        Caption15.Alignment = System.Drawing.ContentAlignment.TopLeft
        Caption15.Description = ""
        CaptionControlStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle37.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle10.DefaultStyle = CaptionControlStyle37
        CaptionControlStyle38.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle38.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle38.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle10.DisabledStyle = CaptionControlStyle38
        CaptionControlStyle39.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle39.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle39.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle10.FocusStyle = CaptionControlStyle39
        CaptionControlStyle40.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle40.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle10.HoverStyle = CaptionControlStyle40
        Caption15.Style = CaptionStyle10
        Caption15.Text = "Belegdatum"
        Caption15.Underline = False
        Caption15.VisibleCaption = True
        Caption15.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtDatum, Caption15)
        Flag15.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtDatum, Flag15)
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink15.Style = HyperlinkStyle10
        Hyperlink15.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtDatum, Hyperlink15)
        Me.txtDatum.Location = New System.Drawing.Point(520, 215)
        Me.txtDatum.Name = "txtDatum"
        RequiredSign15.Style = RequiredSignStyle10
        RequiredSign15.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtDatum, RequiredSign15)
        Shadow15.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtDatum, Shadow15)
        Me.txtDatum.Size = New System.Drawing.Size(152, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtDatum, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtDatum.TabIndex = 9
        '
        'VisualExtender1
        '
        BackgroundStyle2.BackColor = System.Drawing.Color.FromArgb(225, 234, 251)
        BackgroundStyle2.BorderColor = System.Drawing.Color.FromArgb(0, 0, 160)
        BackgroundStyle2.FadeColor = System.Drawing.Color.FromArgb(130, 169, 240)
        BackgroundStyle2.ImageStyle = ImageStyle2
        WatermarkStyle2.Font = New System.Drawing.Font("Wingdings", 8.25!)
        BackgroundStyle2.WatermarkStyle = WatermarkStyle2
        Backgrounds1.Style = BackgroundStyle2
        Backgrounds1.Visible = True
        Me.VisualExtender1.Backgrounds = Backgrounds1
        CaptionStyle11.DefaultStyle = CaptionControlStyle41
        CaptionStyle11.DisabledStyle = CaptionControlStyle42
        CaptionStyle11.FocusStyle = CaptionControlStyle43
        CaptionStyle11.HoverStyle = CaptionControlStyle44
        Captions1.Style = CaptionStyle11
        Captions1.VisibleCaption = True
        Captions1.VisibleShape = True
        Me.VisualExtender1.Captions = Captions1
        Me.VisualExtender1.HostingForm = Me
        Hyperlinks1.Style = HyperlinkStyle11
        Hyperlinks1.Visible = True
        Me.VisualExtender1.Hyperlinks = Hyperlinks1
        RequiredSigns1.Style = RequiredSignStyle11
        RequiredSigns1.Visible = True
        Me.VisualExtender1.RequiredSigns = RequiredSigns1
        Shadow16.Visible = True
        Me.VisualExtender1.Shadows = Shadow16
        Theme1.BackColor = System.Drawing.Color.FromArgb(100, 149, 237)
        Theme1.Brightness = 0
        Theme1.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Theme1.SelectionColor = System.Drawing.Color.FromArgb(255, 192, 111)
        Me.VisualExtender1.Theme = Theme1
        TitleStyle2.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle2.BackColor = System.Drawing.Color.FromArgb(145, 179, 242)
        TitleStyle2.FadeColor = System.Drawing.Color.FromArgb(26, 97, 226)
        TitleStyle2.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStyle2.SubtitleColor = System.Drawing.Color.FromArgb(128, 255, 255)
        TitleStyle2.TitleColor = System.Drawing.Color.White
        TitleStrip2.Alignment = CType(0, PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment)
        TitleStrip2.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        TitleStrip2.FadeColor = System.Drawing.Color.FromArgb(0, 192, 192)
        TitleStrip2.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStrip2.Size = 5
        TitleStyle2.TitleStrip = TitleStrip2
        Titles1.Style = TitleStyle2
        Titles1.Visible = True
        Me.VisualExtender1.Titles = Titles1
        '
        'btnLöschen
        '
        Me.btnLöschen.BackColor = System.Drawing.Color.Transparent
        Caption16.Description = ""
        Caption16.Text = ""
        Caption16.Underline = False
        Caption16.VisibleCaption = True
        Caption16.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnLöschen, Caption16)
        Flag16.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnLöschen, Flag16)
        Me.btnLöschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLöschen.ForeColor = System.Drawing.Color.Black
        Hyperlink16.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnLöschen, Hyperlink16)
        Me.btnLöschen.Location = New System.Drawing.Point(376, 405)
        Me.btnLöschen.Name = "btnLöschen"
        RequiredSign16.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnLöschen, RequiredSign16)
        Shadow17.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnLöschen, Shadow17)
        Me.btnLöschen.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnLöschen, CType(2, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.btnLöschen.TabIndex = 12
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.UseVisualStyleBackColor = False
        '
        'txtArt
        '
        Caption17.AutoSize = False
        Caption17.Description = ""
        Caption17.Size = 180
        CaptionControlStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle45.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle12.DefaultStyle = CaptionControlStyle45
        CaptionControlStyle46.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        CaptionControlStyle46.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle46.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle12.DisabledStyle = CaptionControlStyle46
        CaptionControlStyle47.BackColor = System.Drawing.Color.FromArgb(255, 153, 0)
        CaptionControlStyle47.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle47.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle12.FocusStyle = CaptionControlStyle47
        CaptionControlStyle48.FillStyle = CType(0, PureComponents.EntrySet.FillStyle)
        CaptionControlStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle48.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        CaptionStyle12.HoverStyle = CaptionControlStyle48
        Caption17.Style = CaptionStyle12
        Caption17.Text = "Art"
        Caption17.Underline = False
        Caption17.VisibleCaption = True
        Caption17.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtArt, Caption17)
        Me.txtArt.Enabled = False
        Flag17.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtArt, Flag17)
        Me.txtArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Hyperlink17.Style = HyperlinkStyle12
        Hyperlink17.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtArt, Hyperlink17)
        Me.txtArt.Location = New System.Drawing.Point(224, 362)
        Me.txtArt.Name = "txtArt"
        RequiredSign17.Style = RequiredSignStyle12
        RequiredSign17.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtArt, RequiredSign17)
        Shadow18.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtArt, Shadow18)
        Me.txtArt.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtArt, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.txtArt.TabIndex = 13
        '
        'frmBelegScannen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        BackgroundStyle3.BackColor = System.Drawing.Color.FromArgb(225, 234, 251)
        BackgroundStyle3.BorderColor = System.Drawing.Color.FromArgb(0, 0, 160)
        BackgroundStyle3.FadeColor = System.Drawing.Color.FromArgb(130, 169, 240)
        BackgroundStyle3.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        BackgroundStyle3.ImageStyle = ImageStyle3
        WatermarkStyle3.Color = System.Drawing.Color.FromArgb(192, 192, 255)
        WatermarkStyle3.Font = New System.Drawing.Font("Wingdings", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        BackgroundStyle3.WatermarkStyle = WatermarkStyle3
        Background2.Style = BackgroundStyle3
        Background2.Visible = True
        Background2.Watermark = "J"
        Me.VisualExtender1.SetBackground(Me, Background2)
        Caption18.Alignment = System.Drawing.ContentAlignment.TopLeft
        Caption18.Description = ""
        CaptionStyle13.DefaultStyle = CaptionControlStyle49
        CaptionStyle13.DisabledStyle = CaptionControlStyle50
        CaptionStyle13.FocusStyle = CaptionControlStyle51
        CaptionStyle13.HoverStyle = CaptionControlStyle52
        Caption18.Style = CaptionStyle13
        Caption18.Text = ""
        Caption18.Underline = False
        Caption18.VisibleCaption = True
        Caption18.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me, Caption18)
        Me.ClientSize = New System.Drawing.Size(712, 458)
        Me.Controls.Add(Me.txtArt)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.txtKdRefNr)
        Me.Controls.Add(Me.txtKdNr)
        Me.Controls.Add(Me.txtBez)
        Me.Controls.Add(Me.txtKzBez)
        Me.Controls.Add(Me.txtPNr)
        Me.Controls.Add(Me.txtBelNr)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.btnScannen)
        Me.Controls.Add(Me.cboAuswahl)
        Me.Controls.Add(Me.Panel1)
        Flag18.Visible = False
        Me.VisualExtender1.SetFlag(Me, Flag18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Hyperlink18.Style = HyperlinkStyle13
        Hyperlink18.Visible = False
        Me.VisualExtender1.SetHyperlink(Me, Hyperlink18)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBelegScannen"
        RequiredSign18.Style = RequiredSignStyle13
        RequiredSign18.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me, RequiredSign18)
        Shadow19.Visible = False
        Me.VisualExtender1.SetShadow(Me, Shadow19)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.VisualExtender1.SetStyleSource(Me, CType(1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource))
        Me.Text = "Dokument scannen"
        Title2.Image = CType(resources.GetObject("Title1.Image"), System.Drawing.Image)
        TitleStyle3.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle3.BackColor = System.Drawing.Color.FromArgb(145, 179, 242)
        TitleStyle3.FadeColor = System.Drawing.Color.FromArgb(26, 97, 226)
        TitleStyle3.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStyle3.SubtitleColor = System.Drawing.Color.FromArgb(128, 255, 255)
        TitleStyle3.SubtitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStyle3.TitleColor = System.Drawing.Color.White
        TitleStyle3.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStrip3.Alignment = CType(0, PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment)
        TitleStrip3.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        TitleStrip3.FadeColor = System.Drawing.Color.FromArgb(0, 192, 192)
        TitleStrip3.FillStyle = CType(1, PureComponents.EntrySet.FillStyle)
        TitleStrip3.Size = 5
        TitleStyle3.TitleStrip = TitleStrip3
        Title2.Style = TitleStyle3
        Title2.SubtitleText = "Ein Dokument für das ELO-Archiv scannen, verschlagworten und archivieren"
        Title2.TitleText = "Dokumente für´s ELO-Archiv scannen"
        Title2.VisibleSubtitle = True
        Title2.VisibleTitle = True
        Title2.VisibleTitleStrip = True
        Me.VisualExtender1.SetTitle(Me, Title2)
        Me.Panel1.ResumeLayout(False)
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optKreditoren As System.Windows.Forms.RadioButton
    Friend WithEvents optDebitoren As System.Windows.Forms.RadioButton
    Friend WithEvents txtKdRefNr As System.Windows.Forms.TextBox
    Friend WithEvents txtKdNr As System.Windows.Forms.TextBox
    Friend WithEvents txtBez As System.Windows.Forms.TextBox
    Friend WithEvents txtKzBez As System.Windows.Forms.TextBox
    Friend WithEvents txtPNr As System.Windows.Forms.TextBox
    Friend WithEvents txtBelNr As System.Windows.Forms.TextBox
    Friend WithEvents txtNummer As System.Windows.Forms.TextBox
    Friend WithEvents cboAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents btnScannen As System.Windows.Forms.Button
    Friend WithEvents VisualExtender1 As PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents optEvrovanWord As System.Windows.Forms.RadioButton
    Friend WithEvents btnLöschen As System.Windows.Forms.Button
    Friend WithEvents txtArt As System.Windows.Forms.TextBox
End Class
