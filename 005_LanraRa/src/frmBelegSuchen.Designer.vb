Partial Class frmBelegSuchen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container
        Dim PNrExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim PNrFlag1 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim PNrHyperlink1 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim PNrRequiredSign1 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim PNrShadow1 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim GroupBox3Extender As PureComponents.EntrySet.Extenders.VisualExtender.Background = New PureComponents.EntrySet.Extenders.VisualExtender.Background
        Dim BackgroundStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim GroupBox3Extender2 As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle7 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle6 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle8 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle9 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim GroupBox3Extender3 As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim GroupBox3Extender4 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim GroupBox3Extender5 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim GroupBox3Extender6 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim GroupBox3Extender7 As PureComponents.EntrySet.Extenders.VisualExtender.Title = New PureComponents.EntrySet.Extenders.VisualExtender.Title
        Dim TitleStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip1 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Dim optEvrovanWordExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim optEvrovanWordFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim optEvrovanWordHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim optEvrovanWordRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim optEvrovanWordShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim optKreditorenExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim optKreditorenFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim optKreditorenHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim optKreditorenRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim optKreditorenShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim optDebitorenExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim optDebitorenFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim optDebitorenHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim optDebitorenRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim optDebitorenShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim optAlleBelegeExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim optAlleBelegeFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim optAlleBelegeHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim optAlleBelegeRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim optAlleBelegeShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim KzBezExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle13 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle16 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle17 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim KzBezFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim KzBezHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim KzBezRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim KzBezShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim BezExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle11 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle12 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle14 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle15 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim BezFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim BezHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim BezRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle4 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim BezShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim KdNrExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle1 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle18 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle19 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle10 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle20 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim KdNrFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim KdNrHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim KdNrRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle5 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim KdNrShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim KdRefNrExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle6 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle24 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle25 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle26 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle27 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim KdRefNrFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim KdRefNrHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle6 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim KdRefNrRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle6 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim KdRefNrShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim txtNummerExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle9 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle33 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle34 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle35 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle36 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim txtNummerFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim txtNummerHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim txtNummerHyperlinkStyle As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim txtNummerRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim txtNummerRequiredSignStyle As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim txtNummerShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim cboAuswahlExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle7 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle30 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle29 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle31 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle32 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim cboAuswahlFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim cboAuswahlHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle7 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim cboAuswahlRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle7 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim cboAuswahlShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim btnSuchenExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim btnSuchenFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim btnSuchenHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim btnSuchenRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim btnSuchenShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim btnAbbruchExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim btnAbbruchFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim btnAbbruchHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim btnAbbruchRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim btnAbbruchShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim txtBelNrExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle8 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle22 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle23 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle21 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle28 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim txtBelNrFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim txtBelNrHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim txtBelNrHyperlinkStyle As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim txtBelNrRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim txtBelNrRequiredSignStyle As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim txtBelNrShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Backgrounds1 As PureComponents.EntrySet.Extenders.VisualExtender.Backgrounds = New PureComponents.EntrySet.Extenders.VisualExtender.Backgrounds
        Dim BackgroundStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim Captions1 As PureComponents.EntrySet.Extenders.VisualExtender.Captions = New PureComponents.EntrySet.Extenders.VisualExtender.Captions
        Dim CaptionStyle10 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle37 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle38 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle39 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle40 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim Hyperlinks1 As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlinks = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlinks
        Dim HyperlinkStyle8 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim RequiredSigns1 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSigns = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSigns
        Dim RequiredSignStyle8 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim Shadows1 As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim Theme1 As PureComponents.EntrySet.Extenders.VisualExtender.Theme = New PureComponents.EntrySet.Extenders.VisualExtender.Theme
        Dim Titles1 As PureComponents.EntrySet.Extenders.VisualExtender.Titles = New PureComponents.EntrySet.Extenders.VisualExtender.Titles
        Dim TitleStyle2 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip2 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Dim btnLöschenExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim btnLöschenFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim btnLöschenHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim btnLöschenRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim btnLöschenShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim txtArtExtender As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle11 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle41 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle42 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle43 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle44 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim txtArtFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim txtArtHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim txtArtHyperlinkStyle As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim txtArtRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim txtArtRequiredSignStyle As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim txtArtShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim MainFormBackground As PureComponents.EntrySet.Extenders.VisualExtender.Background = New PureComponents.EntrySet.Extenders.VisualExtender.Background
        Dim BackgroundStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle = New PureComponents.EntrySet.Extenders.VisualExtender.BackgroundStyle
        Dim ImageStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle = New PureComponents.EntrySet.Extenders.VisualExtender.ImageStyle
        Dim WatermarkStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.WatermarkStyle
        Dim MainFormCaption As PureComponents.EntrySet.Extenders.VisualExtender.Caption = New PureComponents.EntrySet.Extenders.VisualExtender.Caption
        Dim CaptionStyle12 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionStyle
        Dim CaptionControlStyle45 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle46 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle47 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim CaptionControlStyle48 As PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle = New PureComponents.EntrySet.Extenders.VisualExtender.CaptionControlStyle
        Dim MainFormFlag As PureComponents.EntrySet.Extenders.VisualExtender.Flag = New PureComponents.EntrySet.Extenders.VisualExtender.Flag
        Dim MainFormHyperlink As PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink = New PureComponents.EntrySet.Extenders.VisualExtender.Hyperlink
        Dim HyperlinkStyle9 As PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle = New PureComponents.EntrySet.Extenders.VisualExtender.HyperlinkStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBelegSuchen))
        Dim MainFormRequiredSign As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSign
        Dim RequiredSignStyle9 As PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle = New PureComponents.EntrySet.Extenders.VisualExtender.RequiredSignStyle
        Dim MainFormShadow As PureComponents.EntrySet.Extenders.VisualExtender.Shadow = New PureComponents.EntrySet.Extenders.VisualExtender.Shadow
        Dim MainFormTitle As PureComponents.EntrySet.Extenders.VisualExtender.Title = New PureComponents.EntrySet.Extenders.VisualExtender.Title
        Dim TitleStyle3 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStyle
        Dim TitleStrip3 As PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip = New PureComponents.EntrySet.Extenders.VisualExtender.TitleStrip
        Me.txtPNr = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optEvrovanWord = New System.Windows.Forms.RadioButton
        Me.optKreditoren = New System.Windows.Forms.RadioButton
        Me.optDebitoren = New System.Windows.Forms.RadioButton
        Me.optAlleBelege = New System.Windows.Forms.RadioButton
        Me.txtKzBez = New System.Windows.Forms.TextBox
        Me.txtBez = New System.Windows.Forms.TextBox
        Me.txtKdNr = New System.Windows.Forms.TextBox
        Me.txtKdRefNr = New System.Windows.Forms.TextBox
        Me.txtNummer = New System.Windows.Forms.TextBox
        Me.cboAuswahl = New System.Windows.Forms.ComboBox
        Me.btnSuchen = New System.Windows.Forms.Button
        Me.btnAbbruch = New System.Windows.Forms.Button
        Me.txtBelNr = New System.Windows.Forms.TextBox
        Me.VisualExtender1 = New PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender(Me.components)
        Me.btnLöschen = New System.Windows.Forms.Button
        Me.txtArt = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPNr
        '
        PNrExtender.AutoSize = False
        PNrExtender.Description = ""
        PNrExtender.Size = 180
        CaptionControlStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.DefaultStyle = CaptionControlStyle2
        CaptionControlStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle1.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.DisabledStyle = CaptionControlStyle1
        CaptionControlStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle3.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.FocusStyle = CaptionControlStyle3
        CaptionControlStyle4.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle2.HoverStyle = CaptionControlStyle4
        PNrExtender.Style = CaptionStyle2
        PNrExtender.Text = "Projekt / Vorgang"
        PNrExtender.Underline = False
        PNrExtender.VisibleCaption = True
        PNrExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtPNr, PNrExtender)
        Me.txtPNr.Enabled = False
        PNrFlag1.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtPNr, PNrFlag1)
        Me.txtPNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PNrHyperlink1.Style = HyperlinkStyle1
        PNrHyperlink1.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtPNr, PNrHyperlink1)
        Me.txtPNr.Location = New System.Drawing.Point(224, 72)
        Me.txtPNr.Name = "txtPNr"
        PNrRequiredSign1.Style = RequiredSignStyle1
        PNrRequiredSign1.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtPNr, PNrRequiredSign1)
        PNrShadow1.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtPNr, PNrShadow1)
        Me.txtPNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtPNr, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtPNr.TabIndex = 0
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
        GroupBox3Extender.Style = BackgroundStyle1
        GroupBox3Extender.Visible = False
        Me.VisualExtender1.SetBackground(Me.Panel1, GroupBox3Extender)
        GroupBox3Extender2.Alignment = System.Drawing.ContentAlignment.TopLeft
        GroupBox3Extender2.Description = ""
        CaptionControlStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle5.DefaultStyle = CaptionControlStyle7
        CaptionControlStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle6.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle5.DisabledStyle = CaptionControlStyle6
        CaptionControlStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle8.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle5.FocusStyle = CaptionControlStyle8
        CaptionControlStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle5.HoverStyle = CaptionControlStyle9
        GroupBox3Extender2.Style = CaptionStyle5
        GroupBox3Extender2.Text = "suchen in ..."
        GroupBox3Extender2.Underline = False
        GroupBox3Extender2.VisibleCaption = True
        GroupBox3Extender2.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.Panel1, GroupBox3Extender2)
        Me.Panel1.Controls.Add(Me.optEvrovanWord)
        Me.Panel1.Controls.Add(Me.optKreditoren)
        Me.Panel1.Controls.Add(Me.optDebitoren)
        Me.Panel1.Controls.Add(Me.optAlleBelege)
        GroupBox3Extender3.Visible = False
        Me.VisualExtender1.SetFlag(Me.Panel1, GroupBox3Extender3)
        GroupBox3Extender4.Style = HyperlinkStyle2
        GroupBox3Extender4.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.Panel1, GroupBox3Extender4)
        Me.Panel1.Location = New System.Drawing.Point(520, 91)
        Me.Panel1.Name = "Panel1"
        GroupBox3Extender5.Style = RequiredSignStyle2
        GroupBox3Extender5.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.Panel1, GroupBox3Extender5)
        GroupBox3Extender6.Visible = False
        Me.VisualExtender1.SetShadow(Me.Panel1, GroupBox3Extender6)
        Me.Panel1.Size = New System.Drawing.Size(152, 141)
        Me.VisualExtender1.SetStyleSource(Me.Panel1, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.Panel1.TabIndex = 8
        TitleStyle1.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle1.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStyle1.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle1.TitleColor = System.Drawing.Color.White
        TitleStrip1.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.TopLeft
        TitleStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip1.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStrip1.Size = 5
        TitleStyle1.TitleStrip = TitleStrip1
        GroupBox3Extender7.Style = TitleStyle1
        GroupBox3Extender7.SubtitleText = "Subtitle text / description"
        GroupBox3Extender7.TitleText = "Title"
        GroupBox3Extender7.VisibleTitleStrip = False
        Me.VisualExtender1.SetTitle(Me.Panel1, GroupBox3Extender7)
        '
        'optEvrovanWord
        '
        optEvrovanWordExtender.Description = ""
        optEvrovanWordExtender.Text = "Caption"
        optEvrovanWordExtender.Underline = False
        optEvrovanWordExtender.VisibleCaption = False
        optEvrovanWordExtender.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optEvrovanWord, optEvrovanWordExtender)
        optEvrovanWordFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.optEvrovanWord, optEvrovanWordFlag)
        Me.optEvrovanWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEvrovanWord.ForeColor = System.Drawing.Color.White
        optEvrovanWordHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optEvrovanWord, optEvrovanWordHyperlink)
        Me.optEvrovanWord.Location = New System.Drawing.Point(16, 104)
        Me.optEvrovanWord.Name = "optEvrovanWord"
        optEvrovanWordRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optEvrovanWord, optEvrovanWordRequiredSign)
        optEvrovanWordShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.optEvrovanWord, optEvrovanWordShadow)
        Me.optEvrovanWord.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optEvrovanWord, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.optEvrovanWord.TabIndex = 3
        Me.optEvrovanWord.Text = "EvrovanWord"
        '
        'optKreditoren
        '
        optKreditorenExtender.Description = ""
        optKreditorenExtender.Text = "Caption"
        optKreditorenExtender.Underline = False
        optKreditorenExtender.VisibleCaption = False
        optKreditorenExtender.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optKreditoren, optKreditorenExtender)
        optKreditorenFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.optKreditoren, optKreditorenFlag)
        Me.optKreditoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKreditoren.ForeColor = System.Drawing.Color.White
        optKreditorenHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optKreditoren, optKreditorenHyperlink)
        Me.optKreditoren.Location = New System.Drawing.Point(16, 72)
        Me.optKreditoren.Name = "optKreditoren"
        optKreditorenRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optKreditoren, optKreditorenRequiredSign)
        optKreditorenShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.optKreditoren, optKreditorenShadow)
        Me.optKreditoren.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optKreditoren, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.optKreditoren.TabIndex = 2
        Me.optKreditoren.Text = "Kreditoren"
        '
        'optDebitoren
        '
        optDebitorenExtender.Description = ""
        optDebitorenExtender.Text = "Caption"
        optDebitorenExtender.Underline = False
        optDebitorenExtender.VisibleCaption = False
        optDebitorenExtender.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optDebitoren, optDebitorenExtender)
        optDebitorenFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.optDebitoren, optDebitorenFlag)
        Me.optDebitoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDebitoren.ForeColor = System.Drawing.Color.White
        optDebitorenHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optDebitoren, optDebitorenHyperlink)
        Me.optDebitoren.Location = New System.Drawing.Point(16, 40)
        Me.optDebitoren.Name = "optDebitoren"
        optDebitorenRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optDebitoren, optDebitorenRequiredSign)
        optDebitorenShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.optDebitoren, optDebitorenShadow)
        Me.optDebitoren.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optDebitoren, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.optDebitoren.TabIndex = 1
        Me.optDebitoren.Text = "Debitoren"
        '
        'optAlleBelege
        '
        optAlleBelegeExtender.Description = ""
        optAlleBelegeExtender.Text = "Caption"
        optAlleBelegeExtender.Underline = False
        optAlleBelegeExtender.VisibleCaption = False
        optAlleBelegeExtender.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me.optAlleBelege, optAlleBelegeExtender)
        optAlleBelegeFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.optAlleBelege, optAlleBelegeFlag)
        Me.optAlleBelege.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAlleBelege.ForeColor = System.Drawing.Color.White
        optAlleBelegeHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.optAlleBelege, optAlleBelegeHyperlink)
        Me.optAlleBelege.Location = New System.Drawing.Point(16, 8)
        Me.optAlleBelege.Name = "optAlleBelege"
        optAlleBelegeRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.optAlleBelege, optAlleBelegeRequiredSign)
        optAlleBelegeShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.optAlleBelege, optAlleBelegeShadow)
        Me.optAlleBelege.Size = New System.Drawing.Size(120, 24)
        Me.VisualExtender1.SetStyleSource(Me.optAlleBelege, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.optAlleBelege.TabIndex = 0
        Me.optAlleBelege.Text = "alle Belege"
        '
        'txtKzBez
        '
        KzBezExtender.AutoSize = False
        KzBezExtender.Description = ""
        KzBezExtender.Size = 180
        CaptionControlStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle3.DefaultStyle = CaptionControlStyle5
        CaptionControlStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle13.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle3.DisabledStyle = CaptionControlStyle13
        CaptionControlStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle16.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle3.FocusStyle = CaptionControlStyle16
        CaptionControlStyle17.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle3.HoverStyle = CaptionControlStyle17
        KzBezExtender.Style = CaptionStyle3
        KzBezExtender.Text = "Kurzbezeichnung"
        KzBezExtender.Underline = False
        KzBezExtender.VisibleCaption = True
        KzBezExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKzBez, KzBezExtender)
        Me.txtKzBez.Enabled = False
        KzBezFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKzBez, KzBezFlag)
        Me.txtKzBez.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KzBezHyperlink.Style = HyperlinkStyle3
        KzBezHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKzBez, KzBezHyperlink)
        Me.txtKzBez.Location = New System.Drawing.Point(224, 108)
        Me.txtKzBez.Name = "txtKzBez"
        KzBezRequiredSign.Style = RequiredSignStyle3
        KzBezRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKzBez, KzBezRequiredSign)
        KzBezShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKzBez, KzBezShadow)
        Me.txtKzBez.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKzBez, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtKzBez.TabIndex = 1
        '
        'txtBez
        '
        BezExtender.AutoSize = False
        BezExtender.Description = ""
        BezExtender.Size = 180
        CaptionControlStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle4.DefaultStyle = CaptionControlStyle11
        CaptionControlStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle12.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle4.DisabledStyle = CaptionControlStyle12
        CaptionControlStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle14.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle4.FocusStyle = CaptionControlStyle14
        CaptionControlStyle15.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle4.HoverStyle = CaptionControlStyle15
        BezExtender.Style = CaptionStyle4
        BezExtender.Text = "Bezeichnung"
        BezExtender.Underline = False
        BezExtender.VisibleCaption = True
        BezExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtBez, BezExtender)
        Me.txtBez.Enabled = False
        BezFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtBez, BezFlag)
        Me.txtBez.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BezHyperlink.Style = HyperlinkStyle4
        BezHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtBez, BezHyperlink)
        Me.txtBez.Location = New System.Drawing.Point(224, 144)
        Me.txtBez.Name = "txtBez"
        BezRequiredSign.Style = RequiredSignStyle4
        BezRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtBez, BezRequiredSign)
        BezShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtBez, BezShadow)
        Me.txtBez.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtBez, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtBez.TabIndex = 2
        '
        'txtKdNr
        '
        KdNrExtender.AutoSize = False
        KdNrExtender.Description = ""
        KdNrExtender.Size = 180
        CaptionControlStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.DefaultStyle = CaptionControlStyle18
        CaptionControlStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle19.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.DisabledStyle = CaptionControlStyle19
        CaptionControlStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle10.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.FocusStyle = CaptionControlStyle10
        CaptionControlStyle20.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle1.HoverStyle = CaptionControlStyle20
        KdNrExtender.Style = CaptionStyle1
        KdNrExtender.Text = "Kundennummer"
        KdNrExtender.Underline = False
        KdNrExtender.VisibleCaption = True
        KdNrExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKdNr, KdNrExtender)
        Me.txtKdNr.Enabled = False
        KdNrFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKdNr, KdNrFlag)
        Me.txtKdNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KdNrHyperlink.Style = HyperlinkStyle5
        KdNrHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKdNr, KdNrHyperlink)
        Me.txtKdNr.Location = New System.Drawing.Point(224, 180)
        Me.txtKdNr.Name = "txtKdNr"
        KdNrRequiredSign.Style = RequiredSignStyle5
        KdNrRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKdNr, KdNrRequiredSign)
        KdNrShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKdNr, KdNrShadow)
        Me.txtKdNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKdNr, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtKdNr.TabIndex = 3
        '
        'txtKdRefNr
        '
        KdRefNrExtender.AutoSize = False
        KdRefNrExtender.Description = ""
        KdRefNrExtender.Size = 180
        CaptionControlStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle6.DefaultStyle = CaptionControlStyle24
        CaptionControlStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle25.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle6.DisabledStyle = CaptionControlStyle25
        CaptionControlStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle26.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle6.FocusStyle = CaptionControlStyle26
        CaptionControlStyle27.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle6.HoverStyle = CaptionControlStyle27
        KdRefNrExtender.Style = CaptionStyle6
        KdRefNrExtender.Text = "Kundenreferenz Nr"
        KdRefNrExtender.Underline = False
        KdRefNrExtender.VisibleCaption = True
        KdRefNrExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtKdRefNr, KdRefNrExtender)
        Me.txtKdRefNr.Enabled = False
        KdRefNrFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtKdRefNr, KdRefNrFlag)
        Me.txtKdRefNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KdRefNrHyperlink.Style = HyperlinkStyle6
        KdRefNrHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtKdRefNr, KdRefNrHyperlink)
        Me.txtKdRefNr.Location = New System.Drawing.Point(224, 216)
        Me.txtKdRefNr.Name = "txtKdRefNr"
        KdRefNrRequiredSign.Style = RequiredSignStyle6
        KdRefNrRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtKdRefNr, KdRefNrRequiredSign)
        KdRefNrShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtKdRefNr, KdRefNrShadow)
        Me.txtKdRefNr.Size = New System.Drawing.Size(200, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtKdRefNr, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtKdRefNr.TabIndex = 4
        '
        'txtNummer
        '
        txtNummerExtender.AutoSize = False
        txtNummerExtender.Description = ""
        txtNummerExtender.Size = 180
        CaptionControlStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle9.DefaultStyle = CaptionControlStyle33
        CaptionControlStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle34.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle9.DisabledStyle = CaptionControlStyle34
        CaptionControlStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle35.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle9.FocusStyle = CaptionControlStyle35
        CaptionControlStyle36.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle9.HoverStyle = CaptionControlStyle36
        txtNummerExtender.Style = CaptionStyle9
        txtNummerExtender.Text = "Nummer"
        txtNummerExtender.Underline = False
        txtNummerExtender.VisibleCaption = True
        txtNummerExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtNummer, txtNummerExtender)
        txtNummerFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtNummer, txtNummerFlag)
        Me.txtNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtNummerHyperlink.Style = txtNummerHyperlinkStyle
        txtNummerHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtNummer, txtNummerHyperlink)
        Me.txtNummer.Location = New System.Drawing.Point(224, 290)
        Me.txtNummer.Name = "txtNummer"
        txtNummerRequiredSign.Style = txtNummerRequiredSignStyle
        txtNummerRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtNummer, txtNummerRequiredSign)
        txtNummerShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtNummer, txtNummerShadow)
        Me.txtNummer.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtNummer, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtNummer.TabIndex = 6
        '
        'cboAuswahl
        '
        cboAuswahlExtender.AutoSize = False
        cboAuswahlExtender.Description = ""
        cboAuswahlExtender.Size = 180
        CaptionControlStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle7.DefaultStyle = CaptionControlStyle30
        CaptionControlStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle29.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle7.DisabledStyle = CaptionControlStyle29
        CaptionControlStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle31.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle7.FocusStyle = CaptionControlStyle31
        CaptionControlStyle32.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle7.HoverStyle = CaptionControlStyle32
        cboAuswahlExtender.Style = CaptionStyle7
        cboAuswahlExtender.Text = "Suchen nach"
        cboAuswahlExtender.Underline = False
        cboAuswahlExtender.VisibleCaption = True
        cboAuswahlExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.cboAuswahl, cboAuswahlExtender)
        Me.cboAuswahl.Enabled = False
        cboAuswahlFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.cboAuswahl, cboAuswahlFlag)
        Me.cboAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboAuswahlHyperlink.Style = HyperlinkStyle7
        cboAuswahlHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.cboAuswahl, cboAuswahlHyperlink)
        Me.cboAuswahl.Location = New System.Drawing.Point(224, 252)
        Me.cboAuswahl.Name = "cboAuswahl"
        cboAuswahlRequiredSign.Style = RequiredSignStyle7
        cboAuswahlRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.cboAuswahl, cboAuswahlRequiredSign)
        cboAuswahlShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.cboAuswahl, cboAuswahlShadow)
        Me.cboAuswahl.Size = New System.Drawing.Size(448, 28)
        Me.VisualExtender1.SetStyleSource(Me.cboAuswahl, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.cboAuswahl.TabIndex = 5
        '
        'btnSuchen
        '
        Me.btnSuchen.BackColor = System.Drawing.Color.Transparent
        btnSuchenExtender.Description = ""
        btnSuchenExtender.Text = ""
        btnSuchenExtender.Underline = False
        btnSuchenExtender.VisibleCaption = True
        btnSuchenExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnSuchen, btnSuchenExtender)
        btnSuchenFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnSuchen, btnSuchenFlag)
        Me.btnSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuchen.ForeColor = System.Drawing.Color.Black
        btnSuchenHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnSuchen, btnSuchenHyperlink)
        Me.btnSuchen.Location = New System.Drawing.Point(528, 405)
        Me.btnSuchen.Name = "btnSuchen"
        btnSuchenRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnSuchen, btnSuchenRequiredSign)
        btnSuchenShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnSuchen, btnSuchenShadow)
        Me.btnSuchen.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnSuchen, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.btnSuchen.TabIndex = 10
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.UseVisualStyleBackColor = False
        '
        'btnAbbruch
        '
        Me.btnAbbruch.BackColor = System.Drawing.Color.Transparent
        btnAbbruchExtender.Description = ""
        btnAbbruchExtender.Text = ""
        btnAbbruchExtender.Underline = False
        btnAbbruchExtender.VisibleCaption = True
        btnAbbruchExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnAbbruch, btnAbbruchExtender)
        Me.btnAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        btnAbbruchFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnAbbruch, btnAbbruchFlag)
        Me.btnAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbruch.ForeColor = System.Drawing.Color.Black
        btnAbbruchHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnAbbruch, btnAbbruchHyperlink)
        Me.btnAbbruch.Location = New System.Drawing.Point(44, 405)
        Me.btnAbbruch.Name = "btnAbbruch"
        btnAbbruchRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnAbbruch, btnAbbruchRequiredSign)
        btnAbbruchShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnAbbruch, btnAbbruchShadow)
        Me.btnAbbruch.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnAbbruch, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.btnAbbruch.TabIndex = 9
        Me.btnAbbruch.Text = "Abbrechen"
        Me.btnAbbruch.UseVisualStyleBackColor = False
        '
        'txtBelNr
        '
        txtBelNrExtender.AutoSize = False
        txtBelNrExtender.Description = ""
        txtBelNrExtender.Size = 180
        CaptionControlStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle8.DefaultStyle = CaptionControlStyle22
        CaptionControlStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle23.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle8.DisabledStyle = CaptionControlStyle23
        CaptionControlStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle21.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle8.FocusStyle = CaptionControlStyle21
        CaptionControlStyle28.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle8.HoverStyle = CaptionControlStyle28
        txtBelNrExtender.Style = CaptionStyle8
        txtBelNrExtender.Text = "Belegnummer"
        txtBelNrExtender.Underline = False
        txtBelNrExtender.VisibleCaption = True
        txtBelNrExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtBelNr, txtBelNrExtender)
        txtBelNrFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtBelNr, txtBelNrFlag)
        Me.txtBelNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtBelNrHyperlink.Style = txtBelNrHyperlinkStyle
        txtBelNrHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtBelNr, txtBelNrHyperlink)
        Me.txtBelNr.Location = New System.Drawing.Point(224, 326)
        Me.txtBelNr.Name = "txtBelNr"
        txtBelNrRequiredSign.Style = txtBelNrRequiredSignStyle
        txtBelNrRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtBelNr, txtBelNrRequiredSign)
        txtBelNrShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtBelNr, txtBelNrShadow)
        Me.txtBelNr.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtBelNr, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtBelNr.TabIndex = 7
        '
        'VisualExtender1
        '
        BackgroundStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        BackgroundStyle2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        BackgroundStyle2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        BackgroundStyle2.ImageStyle = ImageStyle2
        WatermarkStyle2.Font = New System.Drawing.Font("Wingdings", 8.25!)
        BackgroundStyle2.WatermarkStyle = WatermarkStyle2
        Backgrounds1.Style = BackgroundStyle2
        Backgrounds1.Visible = True
        Me.VisualExtender1.Backgrounds = Backgrounds1
        CaptionStyle10.DefaultStyle = CaptionControlStyle37
        CaptionStyle10.DisabledStyle = CaptionControlStyle38
        CaptionStyle10.FocusStyle = CaptionControlStyle39
        CaptionStyle10.HoverStyle = CaptionControlStyle40
        Captions1.Style = CaptionStyle10
        Captions1.VisibleCaption = True
        Captions1.VisibleShape = True
        Me.VisualExtender1.Captions = Captions1
        Me.VisualExtender1.HostingForm = Me
        Hyperlinks1.Style = HyperlinkStyle8
        Hyperlinks1.Visible = True
        Me.VisualExtender1.Hyperlinks = Hyperlinks1
        RequiredSigns1.Style = RequiredSignStyle8
        RequiredSigns1.Visible = True
        Me.VisualExtender1.RequiredSigns = RequiredSigns1
        Shadows1.Visible = True
        Me.VisualExtender1.Shadows = Shadows1
        Theme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(237, Byte), Integer))
        Theme1.Brightness = 0
        Theme1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Theme1.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.VisualExtender1.Theme = Theme1
        TitleStyle2.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle2.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStyle2.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle2.TitleColor = System.Drawing.Color.White
        TitleStrip2.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.TopLeft
        TitleStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip2.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStrip2.Size = 5
        TitleStyle2.TitleStrip = TitleStrip2
        Titles1.Style = TitleStyle2
        Titles1.Visible = True
        Me.VisualExtender1.Titles = Titles1
        '
        'btnLöschen
        '
        Me.btnLöschen.BackColor = System.Drawing.Color.Transparent
        btnLöschenExtender.Description = ""
        btnLöschenExtender.Text = ""
        btnLöschenExtender.Underline = False
        btnLöschenExtender.VisibleCaption = True
        btnLöschenExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.btnLöschen, btnLöschenExtender)
        btnLöschenFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.btnLöschen, btnLöschenFlag)
        Me.btnLöschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLöschen.ForeColor = System.Drawing.Color.Black
        btnLöschenHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.btnLöschen, btnLöschenHyperlink)
        Me.btnLöschen.Location = New System.Drawing.Point(376, 405)
        Me.btnLöschen.Name = "btnLöschen"
        btnLöschenRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.btnLöschen, btnLöschenRequiredSign)
        btnLöschenShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.btnLöschen, btnLöschenShadow)
        Me.btnLöschen.Size = New System.Drawing.Size(144, 40)
        Me.VisualExtender1.SetStyleSource(Me.btnLöschen, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Control)
        Me.btnLöschen.TabIndex = 13
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.UseVisualStyleBackColor = False
        '
        'txtArt
        '
        txtArtExtender.AutoSize = False
        txtArtExtender.Description = ""
        txtArtExtender.Size = 180
        CaptionControlStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle11.DefaultStyle = CaptionControlStyle41
        CaptionControlStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CaptionControlStyle42.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle11.DisabledStyle = CaptionControlStyle42
        CaptionControlStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionControlStyle43.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle11.FocusStyle = CaptionControlStyle43
        CaptionControlStyle44.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        CaptionControlStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CaptionControlStyle44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CaptionStyle11.HoverStyle = CaptionControlStyle44
        txtArtExtender.Style = CaptionStyle11
        txtArtExtender.Text = "Art"
        txtArtExtender.Underline = False
        txtArtExtender.VisibleCaption = True
        txtArtExtender.VisibleShape = True
        Me.VisualExtender1.SetCaption(Me.txtArt, txtArtExtender)
        txtArtFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me.txtArt, txtArtFlag)
        Me.txtArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtArtHyperlink.Style = txtArtHyperlinkStyle
        txtArtHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me.txtArt, txtArtHyperlink)
        Me.txtArt.Location = New System.Drawing.Point(224, 362)
        Me.txtArt.Name = "txtArt"
        txtArtRequiredSign.Style = txtArtRequiredSignStyle
        txtArtRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me.txtArt, txtArtRequiredSign)
        txtArtShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me.txtArt, txtArtShadow)
        Me.txtArt.Size = New System.Drawing.Size(448, 26)
        Me.VisualExtender1.SetStyleSource(Me.txtArt, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.txtArt.TabIndex = 14
        '
        'frmBelegSuchen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        BackgroundStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        BackgroundStyle3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        BackgroundStyle3.FadeColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        BackgroundStyle3.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        BackgroundStyle3.ImageStyle = ImageStyle3
        WatermarkStyle3.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        WatermarkStyle3.Font = New System.Drawing.Font("Wingdings", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        BackgroundStyle3.WatermarkStyle = WatermarkStyle3
        MainFormBackground.Style = BackgroundStyle3
        MainFormBackground.Visible = True
        MainFormBackground.Watermark = "J"
        Me.VisualExtender1.SetBackground(Me, MainFormBackground)
        MainFormCaption.Description = ""
        CaptionStyle12.DefaultStyle = CaptionControlStyle45
        CaptionStyle12.DisabledStyle = CaptionControlStyle46
        CaptionStyle12.FocusStyle = CaptionControlStyle47
        CaptionStyle12.HoverStyle = CaptionControlStyle48
        MainFormCaption.Style = CaptionStyle12
        MainFormCaption.Text = "Caption"
        MainFormCaption.Underline = False
        MainFormCaption.VisibleCaption = False
        MainFormCaption.VisibleShape = False
        Me.VisualExtender1.SetCaption(Me, MainFormCaption)
        Me.ClientSize = New System.Drawing.Size(712, 458)
        Me.Controls.Add(Me.txtArt)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.txtBelNr)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.txtKdRefNr)
        Me.Controls.Add(Me.txtKdNr)
        Me.Controls.Add(Me.txtBez)
        Me.Controls.Add(Me.txtKzBez)
        Me.Controls.Add(Me.txtPNr)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.cboAuswahl)
        Me.Controls.Add(Me.Panel1)
        MainFormFlag.Visible = False
        Me.VisualExtender1.SetFlag(Me, MainFormFlag)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MainFormHyperlink.Style = HyperlinkStyle9
        MainFormHyperlink.Visible = False
        Me.VisualExtender1.SetHyperlink(Me, MainFormHyperlink)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBelegSuchen"
        MainFormRequiredSign.Style = RequiredSignStyle9
        MainFormRequiredSign.Visible = False
        Me.VisualExtender1.SetRequiredSign(Me, MainFormRequiredSign)
        MainFormShadow.Visible = False
        Me.VisualExtender1.SetShadow(Me, MainFormShadow)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.VisualExtender1.SetStyleSource(Me, PureComponents.EntrySet.Extenders.VisualExtender.StyleSource.Container)
        Me.Text = "Dokument suchen"
        MainFormTitle.Image = CType(resources.GetObject("Title2.Image"), System.Drawing.Image)
        TitleStyle3.Alignment = System.Drawing.ContentAlignment.TopLeft
        TitleStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(242, Byte), Integer))
        TitleStyle3.FadeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(226, Byte), Integer))
        TitleStyle3.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStyle3.SubtitleColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStyle3.SubtitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStyle3.TitleColor = System.Drawing.Color.White
        TitleStyle3.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleStrip3.Alignment = PureComponents.EntrySet.Extenders.VisualExtender.TitleStripAlignment.TopLeft
        TitleStrip3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TitleStrip3.FadeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TitleStrip3.FillStyle = PureComponents.EntrySet.FillStyle.Gradient
        TitleStrip3.Size = 5
        TitleStyle3.TitleStrip = TitleStrip3
        MainFormTitle.Style = TitleStyle3
        MainFormTitle.SubtitleText = "Welches Dokument soll im ELO-Archiv gesucht werden"
        MainFormTitle.TitleText = "Dokument im ELO-Archiv suchen"
        MainFormTitle.VisibleSubtitle = True
        MainFormTitle.VisibleTitle = True
        MainFormTitle.VisibleTitleStrip = True
        Me.VisualExtender1.SetTitle(Me, MainFormTitle)
        Me.Panel1.ResumeLayout(False)
        CType(Me.VisualExtender1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optKreditoren As System.Windows.Forms.RadioButton
    Friend WithEvents optDebitoren As System.Windows.Forms.RadioButton
    Friend WithEvents optAlleBelege As System.Windows.Forms.RadioButton
    Friend WithEvents txtPNr As System.Windows.Forms.TextBox
    Friend WithEvents txtKzBez As System.Windows.Forms.TextBox
    Friend WithEvents txtBez As System.Windows.Forms.TextBox
    Friend WithEvents txtKdNr As System.Windows.Forms.TextBox
    Friend WithEvents txtKdRefNr As System.Windows.Forms.TextBox
    Friend WithEvents txtNummer As System.Windows.Forms.TextBox
    Friend WithEvents cboAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents txtBelNr As System.Windows.Forms.TextBox
    Friend WithEvents VisualExtender1 As PureComponents.EntrySet.Extenders.VisualExtender.VisualExtender
    Friend WithEvents optEvrovanWord As System.Windows.Forms.RadioButton
    Friend WithEvents btnLöschen As System.Windows.Forms.Button
    Friend WithEvents txtArt As System.Windows.Forms.TextBox
End Class
