<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OLAOverview
    Inherits LightForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OLAOverview))
        Me.txt_Matchcode = New System.Windows.Forms.TextBox()
        Me.Titel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pic_Cover = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Warengruppe = New System.Windows.Forms.TextBox()
        Me.txt_EAN = New System.Windows.Forms.TextBox()
        Me.txt_ISBN = New System.Windows.Forms.TextBox()
        Me.txt_Waehrung = New System.Windows.Forms.TextBox()
        Me.txt_Preis = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Untertitel = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmd_Umbreit_rabatt = New System.Windows.Forms.Button()
        Me.cmd_KNV_Rabatt = New System.Windows.Forms.Button()
        Me.cmd_Bratavan_Rabatt = New System.Windows.Forms.Button()
        Me.cmd_KOE_Rabatt = New System.Windows.Forms.Button()
        Me.cmd_Bestellen_Umbreit = New System.Windows.Forms.Button()
        Me.cmd_Bestellen_KNV = New System.Windows.Forms.Button()
        Me.cmd_Bestellen_Bratavan = New System.Windows.Forms.Button()
        Me.cmd_Bestellen_KOE = New System.Windows.Forms.Button()
        Me.txt_Umbreit_Lieferzeit = New System.Windows.Forms.TextBox()
        Me.txt_KNV_Lieferzeit = New System.Windows.Forms.TextBox()
        Me.txt_Bratavan_Lieferzeit = New System.Windows.Forms.TextBox()
        Me.txt_KOE_Lieferzeit = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_Umbreit_Meldenummer = New System.Windows.Forms.TextBox()
        Me.txt_Umbreit_Menge = New System.Windows.Forms.TextBox()
        Me.txt_KNV_Meldenummer = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_KNV_Menge = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Bratavan_Meldenummer = New System.Windows.Forms.TextBox()
        Me.txt_Umbreit_Verfuegbar = New System.Windows.Forms.TextBox()
        Me.txt_Bratavan_Menge = New System.Windows.Forms.TextBox()
        Me.txt_KNV_Verfuegbar = New System.Windows.Forms.TextBox()
        Me.txt_KOE_Meldenummer = New System.Windows.Forms.TextBox()
        Me.txt_Bratavan_Verfuegbar = New System.Windows.Forms.TextBox()
        Me.txt_KOE_Menge = New System.Windows.Forms.TextBox()
        Me.txt_KOE_Verfuegbar = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.flow_LagerbestandWWS = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pic_Cover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_Matchcode
        '
        Me.txt_Matchcode.Location = New System.Drawing.Point(82, 25)
        Me.txt_Matchcode.Name = "txt_Matchcode"
        Me.txt_Matchcode.Size = New System.Drawing.Size(318, 20)
        Me.txt_Matchcode.TabIndex = 0
        '
        'Titel
        '
        Me.Titel.AutoSize = True
        Me.Titel.Location = New System.Drawing.Point(6, 28)
        Me.Titel.Name = "Titel"
        Me.Titel.Size = New System.Drawing.Size(61, 13)
        Me.Titel.TabIndex = 1
        Me.Titel.Text = "Matchcode"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pic_Cover)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_Warengruppe)
        Me.GroupBox1.Controls.Add(Me.txt_EAN)
        Me.GroupBox1.Controls.Add(Me.txt_ISBN)
        Me.GroupBox1.Controls.Add(Me.txt_Waehrung)
        Me.GroupBox1.Controls.Add(Me.txt_Preis)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_Untertitel)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_Matchcode)
        Me.GroupBox1.Controls.Add(Me.Titel)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(581, 158)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Artikeldaten"
        '
        'pic_Cover
        '
        Me.pic_Cover.Location = New System.Drawing.Point(406, 12)
        Me.pic_Cover.Name = "pic_Cover"
        Me.pic_Cover.Size = New System.Drawing.Size(162, 140)
        Me.pic_Cover.TabIndex = 3
        Me.pic_Cover.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Warengruppe"
        '
        'txt_Warengruppe
        '
        Me.txt_Warengruppe.Location = New System.Drawing.Point(82, 129)
        Me.txt_Warengruppe.Name = "txt_Warengruppe"
        Me.txt_Warengruppe.Size = New System.Drawing.Size(156, 20)
        Me.txt_Warengruppe.TabIndex = 0
        '
        'txt_EAN
        '
        Me.txt_EAN.Location = New System.Drawing.Point(82, 77)
        Me.txt_EAN.Name = "txt_EAN"
        Me.txt_EAN.Size = New System.Drawing.Size(156, 20)
        Me.txt_EAN.TabIndex = 0
        '
        'txt_ISBN
        '
        Me.txt_ISBN.Location = New System.Drawing.Point(282, 77)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(118, 20)
        Me.txt_ISBN.TabIndex = 0
        '
        'txt_Waehrung
        '
        Me.txt_Waehrung.Location = New System.Drawing.Point(166, 103)
        Me.txt_Waehrung.Name = "txt_Waehrung"
        Me.txt_Waehrung.Size = New System.Drawing.Size(72, 20)
        Me.txt_Waehrung.TabIndex = 0
        '
        'txt_Preis
        '
        Me.txt_Preis.Location = New System.Drawing.Point(82, 103)
        Me.txt_Preis.Name = "txt_Preis"
        Me.txt_Preis.Size = New System.Drawing.Size(78, 20)
        Me.txt_Preis.TabIndex = 0
        Me.txt_Preis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "EAN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(244, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ISBN"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Preis"
        '
        'txt_Untertitel
        '
        Me.txt_Untertitel.Location = New System.Drawing.Point(82, 51)
        Me.txt_Untertitel.Name = "txt_Untertitel"
        Me.txt_Untertitel.Size = New System.Drawing.Size(318, 20)
        Me.txt_Untertitel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Untertitel"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Könemann: "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmd_Umbreit_rabatt)
        Me.GroupBox2.Controls.Add(Me.cmd_KNV_Rabatt)
        Me.GroupBox2.Controls.Add(Me.cmd_Bratavan_Rabatt)
        Me.GroupBox2.Controls.Add(Me.cmd_KOE_Rabatt)
        Me.GroupBox2.Controls.Add(Me.cmd_Bestellen_Umbreit)
        Me.GroupBox2.Controls.Add(Me.cmd_Bestellen_KNV)
        Me.GroupBox2.Controls.Add(Me.cmd_Bestellen_Bratavan)
        Me.GroupBox2.Controls.Add(Me.cmd_Bestellen_KOE)
        Me.GroupBox2.Controls.Add(Me.txt_Umbreit_Lieferzeit)
        Me.GroupBox2.Controls.Add(Me.txt_KNV_Lieferzeit)
        Me.GroupBox2.Controls.Add(Me.txt_Bratavan_Lieferzeit)
        Me.GroupBox2.Controls.Add(Me.txt_KOE_Lieferzeit)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txt_Umbreit_Meldenummer)
        Me.GroupBox2.Controls.Add(Me.txt_Umbreit_Menge)
        Me.GroupBox2.Controls.Add(Me.txt_KNV_Meldenummer)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txt_KNV_Menge)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txt_Bratavan_Meldenummer)
        Me.GroupBox2.Controls.Add(Me.txt_Umbreit_Verfuegbar)
        Me.GroupBox2.Controls.Add(Me.txt_Bratavan_Menge)
        Me.GroupBox2.Controls.Add(Me.txt_KNV_Verfuegbar)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txt_KOE_Meldenummer)
        Me.GroupBox2.Controls.Add(Me.txt_Bratavan_Verfuegbar)
        Me.GroupBox2.Controls.Add(Me.txt_KOE_Menge)
        Me.GroupBox2.Controls.Add(Me.txt_KOE_Verfuegbar)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(745, 134)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'cmd_Umbreit_rabatt
        '
        Me.cmd_Umbreit_rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Umbreit_rabatt.Location = New System.Drawing.Point(312, 97)
        Me.cmd_Umbreit_rabatt.Name = "cmd_Umbreit_rabatt"
        Me.cmd_Umbreit_rabatt.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Umbreit_rabatt.TabIndex = 65
        Me.cmd_Umbreit_rabatt.UseVisualStyleBackColor = True
        '
        'cmd_KNV_Rabatt
        '
        Me.cmd_KNV_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_KNV_Rabatt.Location = New System.Drawing.Point(312, 71)
        Me.cmd_KNV_Rabatt.Name = "cmd_KNV_Rabatt"
        Me.cmd_KNV_Rabatt.Size = New System.Drawing.Size(26, 20)
        Me.cmd_KNV_Rabatt.TabIndex = 65
        Me.cmd_KNV_Rabatt.UseVisualStyleBackColor = True
        '
        'cmd_Bratavan_Rabatt
        '
        Me.cmd_Bratavan_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Bratavan_Rabatt.Location = New System.Drawing.Point(312, 43)
        Me.cmd_Bratavan_Rabatt.Name = "cmd_Bratavan_Rabatt"
        Me.cmd_Bratavan_Rabatt.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Bratavan_Rabatt.TabIndex = 65
        Me.cmd_Bratavan_Rabatt.UseVisualStyleBackColor = True
        '
        'cmd_KOE_Rabatt
        '
        Me.cmd_KOE_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_KOE_Rabatt.ForeColor = System.Drawing.Color.Black
        Me.cmd_KOE_Rabatt.Location = New System.Drawing.Point(312, 19)
        Me.cmd_KOE_Rabatt.Name = "cmd_KOE_Rabatt"
        Me.cmd_KOE_Rabatt.Size = New System.Drawing.Size(26, 20)
        Me.cmd_KOE_Rabatt.TabIndex = 65
        Me.cmd_KOE_Rabatt.UseVisualStyleBackColor = True
        '
        'cmd_Bestellen_Umbreit
        '
        Me.cmd_Bestellen_Umbreit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Bestellen_Umbreit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Bestellen_Umbreit.Image = My.Resources.bestellen
        Me.cmd_Bestellen_Umbreit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Bestellen_Umbreit.Location = New System.Drawing.Point(709, 98)
        Me.cmd_Bestellen_Umbreit.Name = "cmd_Bestellen_Umbreit"
        Me.cmd_Bestellen_Umbreit.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Bestellen_Umbreit.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmd_Bestellen_Umbreit, "Artikel von Umbreit in den Warenkorb legen")
        Me.cmd_Bestellen_Umbreit.UseVisualStyleBackColor = True
        Me.cmd_Bestellen_Umbreit.Visible = False
        '
        'cmd_Bestellen_KNV
        '
        Me.cmd_Bestellen_KNV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Bestellen_KNV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Bestellen_KNV.Image = My.Resources.bestellen
        Me.cmd_Bestellen_KNV.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Bestellen_KNV.Location = New System.Drawing.Point(709, 71)
        Me.cmd_Bestellen_KNV.Name = "cmd_Bestellen_KNV"
        Me.cmd_Bestellen_KNV.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Bestellen_KNV.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmd_Bestellen_KNV, "Artikel von KNV in den Warenkorb legen")
        Me.cmd_Bestellen_KNV.UseVisualStyleBackColor = True
        Me.cmd_Bestellen_KNV.Visible = False
        '
        'cmd_Bestellen_Bratavan
        '
        Me.cmd_Bestellen_Bratavan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Bestellen_Bratavan.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Bestellen_Bratavan.Image = My.Resources.bestellen
        Me.cmd_Bestellen_Bratavan.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Bestellen_Bratavan.Location = New System.Drawing.Point(709, 44)
        Me.cmd_Bestellen_Bratavan.Name = "cmd_Bestellen_Bratavan"
        Me.cmd_Bestellen_Bratavan.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Bestellen_Bratavan.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmd_Bestellen_Bratavan, "Artikel von Bratavan in den Warenkorb legen")
        Me.cmd_Bestellen_Bratavan.UseVisualStyleBackColor = True
        Me.cmd_Bestellen_Bratavan.Visible = False
        '
        'cmd_Bestellen_KOE
        '
        Me.cmd_Bestellen_KOE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Bestellen_KOE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Bestellen_KOE.Image = My.Resources.bestellen
        Me.cmd_Bestellen_KOE.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Bestellen_KOE.Location = New System.Drawing.Point(709, 19)
        Me.cmd_Bestellen_KOE.Name = "cmd_Bestellen_KOE"
        Me.cmd_Bestellen_KOE.Size = New System.Drawing.Size(26, 20)
        Me.cmd_Bestellen_KOE.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmd_Bestellen_KOE, "Artikel von Könemann in den Warenkorb legen")
        Me.cmd_Bestellen_KOE.UseVisualStyleBackColor = True
        Me.cmd_Bestellen_KOE.Visible = False
        '
        'txt_Umbreit_Lieferzeit
        '
        Me.txt_Umbreit_Lieferzeit.Location = New System.Drawing.Point(629, 98)
        Me.txt_Umbreit_Lieferzeit.Name = "txt_Umbreit_Lieferzeit"
        Me.txt_Umbreit_Lieferzeit.Size = New System.Drawing.Size(79, 20)
        Me.txt_Umbreit_Lieferzeit.TabIndex = 3
        '
        'txt_KNV_Lieferzeit
        '
        Me.txt_KNV_Lieferzeit.Location = New System.Drawing.Point(629, 71)
        Me.txt_KNV_Lieferzeit.Name = "txt_KNV_Lieferzeit"
        Me.txt_KNV_Lieferzeit.Size = New System.Drawing.Size(79, 20)
        Me.txt_KNV_Lieferzeit.TabIndex = 3
        '
        'txt_Bratavan_Lieferzeit
        '
        Me.txt_Bratavan_Lieferzeit.Location = New System.Drawing.Point(629, 44)
        Me.txt_Bratavan_Lieferzeit.Name = "txt_Bratavan_Lieferzeit"
        Me.txt_Bratavan_Lieferzeit.Size = New System.Drawing.Size(79, 20)
        Me.txt_Bratavan_Lieferzeit.TabIndex = 3
        '
        'txt_KOE_Lieferzeit
        '
        Me.txt_KOE_Lieferzeit.Location = New System.Drawing.Point(629, 19)
        Me.txt_KOE_Lieferzeit.Name = "txt_KOE_Lieferzeit"
        Me.txt_KOE_Lieferzeit.Size = New System.Drawing.Size(79, 20)
        Me.txt_KOE_Lieferzeit.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(574, 101)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Lieferzeit"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(574, 74)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Lieferzeit"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(574, 47)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Lieferzeit"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(574, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Lieferzeit"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 101)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Umbreit"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "KNV"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Bratavan"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(344, 101)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Meldenummer"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(217, 101)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Menge"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(344, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Meldenummer"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(217, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Menge"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(344, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Meldenummer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(217, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Menge"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(344, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Meldenummer"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(217, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Menge"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(79, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "verfügbar"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(79, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "verfügbar"
        '
        'txt_Umbreit_Meldenummer
        '
        Me.txt_Umbreit_Meldenummer.BackColor = System.Drawing.Color.White
        Me.txt_Umbreit_Meldenummer.Location = New System.Drawing.Point(423, 98)
        Me.txt_Umbreit_Meldenummer.Name = "txt_Umbreit_Meldenummer"
        Me.txt_Umbreit_Meldenummer.ReadOnly = True
        Me.txt_Umbreit_Meldenummer.Size = New System.Drawing.Size(145, 20)
        Me.txt_Umbreit_Meldenummer.TabIndex = 0
        Me.txt_Umbreit_Meldenummer.Text = "n.v."
        Me.txt_Umbreit_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Umbreit_Menge
        '
        Me.txt_Umbreit_Menge.BackColor = System.Drawing.Color.White
        Me.txt_Umbreit_Menge.Location = New System.Drawing.Point(263, 98)
        Me.txt_Umbreit_Menge.Name = "txt_Umbreit_Menge"
        Me.txt_Umbreit_Menge.ReadOnly = True
        Me.txt_Umbreit_Menge.Size = New System.Drawing.Size(43, 20)
        Me.txt_Umbreit_Menge.TabIndex = 0
        Me.txt_Umbreit_Menge.Text = "n.v."
        Me.txt_Umbreit_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_KNV_Meldenummer
        '
        Me.txt_KNV_Meldenummer.BackColor = System.Drawing.Color.White
        Me.txt_KNV_Meldenummer.Location = New System.Drawing.Point(423, 71)
        Me.txt_KNV_Meldenummer.Name = "txt_KNV_Meldenummer"
        Me.txt_KNV_Meldenummer.ReadOnly = True
        Me.txt_KNV_Meldenummer.Size = New System.Drawing.Size(145, 20)
        Me.txt_KNV_Meldenummer.TabIndex = 0
        Me.txt_KNV_Meldenummer.Text = "n.v."
        Me.txt_KNV_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(79, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "verfügbar"
        '
        'txt_KNV_Menge
        '
        Me.txt_KNV_Menge.BackColor = System.Drawing.Color.White
        Me.txt_KNV_Menge.Location = New System.Drawing.Point(263, 71)
        Me.txt_KNV_Menge.Name = "txt_KNV_Menge"
        Me.txt_KNV_Menge.ReadOnly = True
        Me.txt_KNV_Menge.Size = New System.Drawing.Size(43, 20)
        Me.txt_KNV_Menge.TabIndex = 0
        Me.txt_KNV_Menge.Text = "n.v."
        Me.txt_KNV_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(79, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "verfügbar"
        '
        'txt_Bratavan_Meldenummer
        '
        Me.txt_Bratavan_Meldenummer.BackColor = System.Drawing.Color.White
        Me.txt_Bratavan_Meldenummer.Location = New System.Drawing.Point(423, 44)
        Me.txt_Bratavan_Meldenummer.Name = "txt_Bratavan_Meldenummer"
        Me.txt_Bratavan_Meldenummer.ReadOnly = True
        Me.txt_Bratavan_Meldenummer.Size = New System.Drawing.Size(145, 20)
        Me.txt_Bratavan_Meldenummer.TabIndex = 0
        Me.txt_Bratavan_Meldenummer.Text = "n.v."
        Me.txt_Bratavan_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Umbreit_Verfuegbar
        '
        Me.txt_Umbreit_Verfuegbar.BackColor = System.Drawing.Color.White
        Me.txt_Umbreit_Verfuegbar.Location = New System.Drawing.Point(140, 98)
        Me.txt_Umbreit_Verfuegbar.Name = "txt_Umbreit_Verfuegbar"
        Me.txt_Umbreit_Verfuegbar.ReadOnly = True
        Me.txt_Umbreit_Verfuegbar.Size = New System.Drawing.Size(69, 20)
        Me.txt_Umbreit_Verfuegbar.TabIndex = 0
        Me.txt_Umbreit_Verfuegbar.Text = "n.v."
        Me.txt_Umbreit_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Bratavan_Menge
        '
        Me.txt_Bratavan_Menge.BackColor = System.Drawing.Color.White
        Me.txt_Bratavan_Menge.Location = New System.Drawing.Point(263, 44)
        Me.txt_Bratavan_Menge.Name = "txt_Bratavan_Menge"
        Me.txt_Bratavan_Menge.ReadOnly = True
        Me.txt_Bratavan_Menge.Size = New System.Drawing.Size(43, 20)
        Me.txt_Bratavan_Menge.TabIndex = 0
        Me.txt_Bratavan_Menge.Text = "n.v."
        Me.txt_Bratavan_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_KNV_Verfuegbar
        '
        Me.txt_KNV_Verfuegbar.BackColor = System.Drawing.Color.White
        Me.txt_KNV_Verfuegbar.Location = New System.Drawing.Point(140, 71)
        Me.txt_KNV_Verfuegbar.Name = "txt_KNV_Verfuegbar"
        Me.txt_KNV_Verfuegbar.ReadOnly = True
        Me.txt_KNV_Verfuegbar.Size = New System.Drawing.Size(69, 20)
        Me.txt_KNV_Verfuegbar.TabIndex = 0
        Me.txt_KNV_Verfuegbar.Text = "n.v."
        Me.txt_KNV_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_KOE_Meldenummer
        '
        Me.txt_KOE_Meldenummer.BackColor = System.Drawing.Color.White
        Me.txt_KOE_Meldenummer.Location = New System.Drawing.Point(423, 19)
        Me.txt_KOE_Meldenummer.Name = "txt_KOE_Meldenummer"
        Me.txt_KOE_Meldenummer.ReadOnly = True
        Me.txt_KOE_Meldenummer.Size = New System.Drawing.Size(145, 20)
        Me.txt_KOE_Meldenummer.TabIndex = 0
        Me.txt_KOE_Meldenummer.Text = "n.v."
        Me.txt_KOE_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Bratavan_Verfuegbar
        '
        Me.txt_Bratavan_Verfuegbar.BackColor = System.Drawing.Color.White
        Me.txt_Bratavan_Verfuegbar.Location = New System.Drawing.Point(140, 44)
        Me.txt_Bratavan_Verfuegbar.Name = "txt_Bratavan_Verfuegbar"
        Me.txt_Bratavan_Verfuegbar.ReadOnly = True
        Me.txt_Bratavan_Verfuegbar.Size = New System.Drawing.Size(69, 20)
        Me.txt_Bratavan_Verfuegbar.TabIndex = 0
        Me.txt_Bratavan_Verfuegbar.Text = "n.v."
        Me.txt_Bratavan_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_KOE_Menge
        '
        Me.txt_KOE_Menge.BackColor = System.Drawing.Color.White
        Me.txt_KOE_Menge.Location = New System.Drawing.Point(263, 19)
        Me.txt_KOE_Menge.Name = "txt_KOE_Menge"
        Me.txt_KOE_Menge.ReadOnly = True
        Me.txt_KOE_Menge.Size = New System.Drawing.Size(43, 20)
        Me.txt_KOE_Menge.TabIndex = 0
        Me.txt_KOE_Menge.Text = "n.v."
        Me.txt_KOE_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_KOE_Verfuegbar
        '
        Me.txt_KOE_Verfuegbar.BackColor = System.Drawing.Color.White
        Me.txt_KOE_Verfuegbar.Location = New System.Drawing.Point(140, 19)
        Me.txt_KOE_Verfuegbar.Name = "txt_KOE_Verfuegbar"
        Me.txt_KOE_Verfuegbar.ReadOnly = True
        Me.txt_KOE_Verfuegbar.Size = New System.Drawing.Size(69, 20)
        Me.txt_KOE_Verfuegbar.TabIndex = 0
        Me.txt_KOE_Verfuegbar.Text = "n.v."
        Me.txt_KOE_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(13, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(154, 16)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Online-Bestandsabfrage"
        '
        'flow_LagerbestandWWS
        '
        Me.flow_LagerbestandWWS.AutoScroll = True
        Me.flow_LagerbestandWWS.Location = New System.Drawing.Point(6, 12)
        Me.flow_LagerbestandWWS.Name = "flow_LagerbestandWWS"
        Me.flow_LagerbestandWWS.Size = New System.Drawing.Size(146, 140)
        Me.flow_LagerbestandWWS.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.flow_LagerbestandWWS)
        Me.GroupBox3.Location = New System.Drawing.Point(594, 34)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(158, 158)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "WWS Bestände"
        '
        'OLAOverview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(764, 340)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "OLAOverview"
        Me.Text = "Übersicht über Verfügbarkeiten bei anderen Katalogen"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.Label26, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pic_Cover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Matchcode As System.Windows.Forms.TextBox
    Friend WithEvents Titel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Warengruppe As System.Windows.Forms.TextBox
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Waehrung As System.Windows.Forms.TextBox
    Friend WithEvents txt_Preis As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Untertitel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_KNV_Menge As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_Bratavan_Menge As System.Windows.Forms.TextBox
    Friend WithEvents txt_KNV_Verfuegbar As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bratavan_Verfuegbar As System.Windows.Forms.TextBox
    Friend WithEvents txt_KOE_Menge As System.Windows.Forms.TextBox
    Friend WithEvents txt_KOE_Verfuegbar As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_Umbreit_Menge As System.Windows.Forms.TextBox
    Friend WithEvents txt_Umbreit_Verfuegbar As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_Umbreit_Meldenummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_KNV_Meldenummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bratavan_Meldenummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_KOE_Meldenummer As System.Windows.Forms.TextBox
    Friend WithEvents pic_Cover As System.Windows.Forms.PictureBox
    Friend WithEvents txt_EAN As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_Umbreit_Lieferzeit As System.Windows.Forms.TextBox
    Friend WithEvents txt_KNV_Lieferzeit As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bratavan_Lieferzeit As System.Windows.Forms.TextBox
    Friend WithEvents txt_KOE_Lieferzeit As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmd_Bestellen_Umbreit As System.Windows.Forms.Button
    Friend WithEvents cmd_Bestellen_KNV As System.Windows.Forms.Button
    Friend WithEvents cmd_Bestellen_Bratavan As System.Windows.Forms.Button
    Friend WithEvents cmd_Bestellen_KOE As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents flow_LagerbestandWWS As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_Umbreit_rabatt As System.Windows.Forms.Button
    Friend WithEvents cmd_KNV_Rabatt As System.Windows.Forms.Button
    Friend WithEvents cmd_Bratavan_Rabatt As System.Windows.Forms.Button
    Friend WithEvents cmd_KOE_Rabatt As System.Windows.Forms.Button
End Class
