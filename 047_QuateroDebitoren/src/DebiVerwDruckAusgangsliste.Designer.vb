<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwDruckAusgangsliste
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
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwDruckAusgangsliste))
        Me.btnAssistent = New System.Windows.Forms.Button
        Me.lblVorlage = New System.Windows.Forms.Label
        Me.cmbVorlage = New System.Windows.Forms.ComboBox
        Me.tabCtl = New System.Windows.Forms.TabControl
        Me.TabEingrenzung = New System.Windows.Forms.TabPage
        Me.grpÜberw = New System.Windows.Forms.GroupBox
        Me.cmbÜberwBank = New Quatero.Controls.EvrovanComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbÜberwBetrag = New Quatero.Controls.EvrovanComboBox
        Me.Betrag = New System.Windows.Forms.Label
        Me.grpDruck = New System.Windows.Forms.GroupBox
        Me.cmbSortierrichtung = New Quatero.Controls.EvrovanComboBox
        Me.cmbSortiertNach = New Quatero.Controls.EvrovanComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbSachbearbeiter = New Quatero.Controls.EvrovanComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbMwst = New Quatero.Controls.EvrovanComboBox
        Me.lblMwSt = New System.Windows.Forms.Label
        Me.cmbMahnstufe = New Quatero.Controls.EvrovanComboBox
        Me.cmbRechtyp = New Quatero.Controls.EvrovanComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbSicherheiten = New Quatero.Controls.EvrovanComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSicherheiten = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder
        Me.TabDetailAuswahl = New System.Windows.Forms.TabPage
        Me.grdAuswahlFooter = New Quatero.Controls.DataGridViewFooter
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExcel = New Quatero.Controls.EvrovanButton
        Me.btnDrucken = New Quatero.Controls.EvrovanButton
        Me.btnVorschau = New Quatero.Controls.EvrovanButton
        Me.ctlVorlageDrkeNet = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl
        Me.tabCtl.SuspendLayout()
        Me.TabEingrenzung.SuspendLayout()
        Me.grpÜberw.SuspendLayout()
        Me.grpDruck.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabDetailAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAssistent
        '
        Me.btnAssistent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssistent.Location = New System.Drawing.Point(497, 532)
        Me.btnAssistent.Name = "btnAssistent"
        Me.btnAssistent.Size = New System.Drawing.Size(24, 22)
        Me.btnAssistent.TabIndex = 31
        Me.btnAssistent.Tag = "DrkeAltFelder"
        Me.btnAssistent.Text = "..."
        Me.btnAssistent.UseVisualStyleBackColor = True
        '
        'lblVorlage
        '
        Me.lblVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorlage.AutoSize = True
        Me.lblVorlage.Location = New System.Drawing.Point(312, 536)
        Me.lblVorlage.Name = "lblVorlage"
        Me.lblVorlage.Size = New System.Drawing.Size(43, 13)
        Me.lblVorlage.TabIndex = 30
        Me.lblVorlage.Text = "Vorlage"
        '
        'cmbVorlage
        '
        Me.cmbVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorlage.DropDownWidth = 250
        Me.cmbVorlage.FormattingEnabled = True
        Me.cmbVorlage.Location = New System.Drawing.Point(361, 533)
        Me.cmbVorlage.Name = "cmbVorlage"
        Me.cmbVorlage.Size = New System.Drawing.Size(137, 21)
        Me.cmbVorlage.TabIndex = 29
        Me.cmbVorlage.Tag = "DrkeAltFelder"
        '
        'tabCtl
        '
        Me.tabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCtl.Controls.Add(Me.TabEingrenzung)
        Me.tabCtl.Controls.Add(Me.TabDetailAuswahl)
        Me.tabCtl.Location = New System.Drawing.Point(9, 3)
        Me.tabCtl.Name = "tabCtl"
        Me.tabCtl.SelectedIndex = 0
        Me.tabCtl.Size = New System.Drawing.Size(739, 508)
        Me.tabCtl.TabIndex = 28
        '
        'TabEingrenzung
        '
        Me.TabEingrenzung.Controls.Add(Me.grpÜberw)
        Me.TabEingrenzung.Controls.Add(Me.grpDruck)
        Me.TabEingrenzung.Controls.Add(Me.GroupBox2)
        Me.TabEingrenzung.Controls.Add(Me.GroupBox1)
        Me.TabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.TabEingrenzung.Name = "TabEingrenzung"
        Me.TabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEingrenzung.Size = New System.Drawing.Size(731, 482)
        Me.TabEingrenzung.TabIndex = 0
        Me.TabEingrenzung.Text = "Eingrenzung"
        Me.TabEingrenzung.UseVisualStyleBackColor = True
        '
        'grpÜberw
        '
        Me.grpÜberw.Controls.Add(Me.cmbÜberwBank)
        Me.grpÜberw.Controls.Add(Me.Label5)
        Me.grpÜberw.Controls.Add(Me.cmbÜberwBetrag)
        Me.grpÜberw.Controls.Add(Me.Betrag)
        Me.grpÜberw.Location = New System.Drawing.Point(482, 354)
        Me.grpÜberw.Name = "grpÜberw"
        Me.grpÜberw.Size = New System.Drawing.Size(160, 119)
        Me.grpÜberw.TabIndex = 6
        Me.grpÜberw.TabStop = False
        Me.grpÜberw.Text = "Überw. Optionen"
        '
        'cmbÜberwBank
        '
        Me.cmbÜberwBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbÜberwBank.FormattingEnabled = True
        Me.cmbÜberwBank.Location = New System.Drawing.Point(19, 79)
        Me.cmbÜberwBank.Name = "cmbÜberwBank"
        Me.cmbÜberwBank.Size = New System.Drawing.Size(121, 21)
        Me.cmbÜberwBank.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Bank"
        '
        'cmbÜberwBetrag
        '
        Me.cmbÜberwBetrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbÜberwBetrag.FormattingEnabled = True
        Me.cmbÜberwBetrag.Location = New System.Drawing.Point(19, 34)
        Me.cmbÜberwBetrag.Name = "cmbÜberwBetrag"
        Me.cmbÜberwBetrag.Size = New System.Drawing.Size(121, 21)
        Me.cmbÜberwBetrag.TabIndex = 15
        '
        'Betrag
        '
        Me.Betrag.AutoSize = True
        Me.Betrag.Location = New System.Drawing.Point(19, 17)
        Me.Betrag.Name = "Betrag"
        Me.Betrag.Size = New System.Drawing.Size(38, 13)
        Me.Betrag.TabIndex = 14
        Me.Betrag.Text = "Betrag"
        '
        'grpDruck
        '
        Me.grpDruck.Controls.Add(Me.cmbSortierrichtung)
        Me.grpDruck.Controls.Add(Me.cmbSortiertNach)
        Me.grpDruck.Controls.Add(Me.Label3)
        Me.grpDruck.Controls.Add(Me.Label4)
        Me.grpDruck.Location = New System.Drawing.Point(484, 223)
        Me.grpDruck.Name = "grpDruck"
        Me.grpDruck.Size = New System.Drawing.Size(158, 125)
        Me.grpDruck.TabIndex = 4
        Me.grpDruck.TabStop = False
        Me.grpDruck.Text = "Druck Optionen"
        '
        'cmbSortierrichtung
        '
        Me.cmbSortierrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierrichtung.FormattingEnabled = True
        Me.cmbSortierrichtung.Location = New System.Drawing.Point(19, 88)
        Me.cmbSortierrichtung.Name = "cmbSortierrichtung"
        Me.cmbSortierrichtung.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortierrichtung.TabIndex = 5
        '
        'cmbSortiertNach
        '
        Me.cmbSortiertNach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortiertNach.FormattingEnabled = True
        Me.cmbSortiertNach.Location = New System.Drawing.Point(19, 37)
        Me.cmbSortiertNach.Name = "cmbSortiertNach"
        Me.cmbSortiertNach.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortiertNach.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sortiert nach"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Sortierrichtung"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbMwst)
        Me.GroupBox2.Controls.Add(Me.lblMwSt)
        Me.GroupBox2.Controls.Add(Me.cmbMahnstufe)
        Me.GroupBox2.Controls.Add(Me.cmbRechtyp)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbSicherheiten)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblSicherheiten)
        Me.GroupBox2.Location = New System.Drawing.Point(482, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(159, 211)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Optionen"
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(19, 178)
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(121, 21)
        Me.cmbSachbearbeiter.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Sachbearbeiter"
        '
        'cmbMwst
        '
        Me.cmbMwst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMwst.FormattingEnabled = True
        Me.cmbMwst.Location = New System.Drawing.Point(19, 130)
        Me.cmbMwst.Name = "cmbMwst"
        Me.cmbMwst.Size = New System.Drawing.Size(121, 21)
        Me.cmbMwst.TabIndex = 7
        Me.cmbMwst.Visible = False
        '
        'lblMwSt
        '
        Me.lblMwSt.AutoSize = True
        Me.lblMwSt.Location = New System.Drawing.Point(19, 113)
        Me.lblMwSt.Name = "lblMwSt"
        Me.lblMwSt.Size = New System.Drawing.Size(34, 13)
        Me.lblMwSt.TabIndex = 6
        Me.lblMwSt.Text = "MwSt"
        Me.lblMwSt.Visible = False
        '
        'cmbMahnstufe
        '
        Me.cmbMahnstufe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMahnstufe.FormattingEnabled = True
        Me.cmbMahnstufe.Location = New System.Drawing.Point(19, 82)
        Me.cmbMahnstufe.Name = "cmbMahnstufe"
        Me.cmbMahnstufe.Size = New System.Drawing.Size(121, 21)
        Me.cmbMahnstufe.TabIndex = 5
        '
        'cmbRechtyp
        '
        Me.cmbRechtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRechtyp.FormattingEnabled = True
        Me.cmbRechtyp.Location = New System.Drawing.Point(19, 36)
        Me.cmbRechtyp.Name = "cmbRechtyp"
        Me.cmbRechtyp.Size = New System.Drawing.Size(121, 21)
        Me.cmbRechtyp.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Mahnstufe"
        '
        'cmbSicherheiten
        '
        Me.cmbSicherheiten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSicherheiten.FormattingEnabled = True
        Me.cmbSicherheiten.Location = New System.Drawing.Point(19, 131)
        Me.cmbSicherheiten.Name = "cmbSicherheiten"
        Me.cmbSicherheiten.Size = New System.Drawing.Size(121, 21)
        Me.cmbSicherheiten.TabIndex = 3
        Me.cmbSicherheiten.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Rechnungen"
        '
        'lblSicherheiten
        '
        Me.lblSicherheiten.AutoSize = True
        Me.lblSicherheiten.Location = New System.Drawing.Point(19, 114)
        Me.lblSicherheiten.Name = "lblSicherheiten"
        Me.lblSicherheiten.Size = New System.Drawing.Size(66, 13)
        Me.lblSicherheiten.TabIndex = 2
        Me.lblSicherheiten.Text = "Sicherheiten"
        Me.lblSicherheiten.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(468, 467)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(15, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(438, 429)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'TabDetailAuswahl
        '
        Me.TabDetailAuswahl.Controls.Add(Me.grdAuswahlFooter)
        Me.TabDetailAuswahl.Controls.Add(Me.bNavAuswahl)
        Me.TabDetailAuswahl.Controls.Add(Me.grdAuswahl)
        Me.TabDetailAuswahl.Location = New System.Drawing.Point(4, 22)
        Me.TabDetailAuswahl.Name = "TabDetailAuswahl"
        Me.TabDetailAuswahl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDetailAuswahl.Size = New System.Drawing.Size(731, 482)
        Me.TabDetailAuswahl.TabIndex = 1
        Me.TabDetailAuswahl.Text = "Datenvorschau"
        Me.TabDetailAuswahl.UseVisualStyleBackColor = True
        '
        'grdAuswahlFooter
        '
        Me.grdAuswahlFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahlFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswahlFooter.Location = New System.Drawing.Point(6, 390)
        Me.grdAuswahlFooter.Name = "grdAuswahlFooter"
        Me.grdAuswahlFooter.ReferedDataGridView = Me.grdAuswahl
        Me.grdAuswahlFooter.Size = New System.Drawing.Size(719, 25)
        Me.grdAuswahlFooter.SummenLabelText = "Summe"
        Me.grdAuswahlFooter.SummenLabelVisible = False
        Me.grdAuswahlFooter.SummenLabelWidht = 44
        Me.grdAuswahlFooter.TabIndex = 12
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 6)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(719, 385)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn1.Width = 64
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn2.Width = 59
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn3.Width = 52
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "KdName"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "KdSuchname"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn6.Width = 52
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn7.Width = 68
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "SH"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 30
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "RechBetrag"
        EvrovanDataGridViewDefaultColumn9.Width = 76
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "RechBetragNetto"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "UST"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn11.Width = 35
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "USTBetrag"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn12.Width = 76
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Mahngebühr"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 72
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Mahnstufe"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 64
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Mahndatum"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn15.Width = 69
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Mahnen"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 55
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "ZahlungBisher"
        EvrovanDataGridViewDefaultColumn17.Width = 84
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "ZahlDatum"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 70
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "FälligAm"
        EvrovanDataGridViewDefaultColumn19.Width = 70
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Gegenkonto"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn20.Width = 69
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Konto"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn21.Width = 45
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Kostenstelle"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn22.Width = 69
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "KST_Buchung"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn23.Width = 69
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Skonto"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn24.Width = 74
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Minderung"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn25.Width = 78
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Sicherheit/Gew"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        EvrovanDataGridViewDefaultColumn26.Width = 83
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Gutschrift"
        EvrovanDataGridViewDefaultColumn27.Visible = False
        EvrovanDataGridViewDefaultColumn27.Width = 83
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Bürgschaft"
        EvrovanDataGridViewDefaultColumn28.Visible = False
        EvrovanDataGridViewDefaultColumn28.Width = 75
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Fremdleistung"
        EvrovanDataGridViewDefaultColumn29.Visible = False
        EvrovanDataGridViewDefaultColumn29.Width = 79
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Lohn"
        EvrovanDataGridViewDefaultColumn30.Visible = False
        EvrovanDataGridViewDefaultColumn30.Width = 54
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "Material"
        EvrovanDataGridViewDefaultColumn31.Visible = False
        EvrovanDataGridViewDefaultColumn31.Width = 67
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "Sonderwartung"
        EvrovanDataGridViewDefaultColumn32.Visible = False
        EvrovanDataGridViewDefaultColumn32.Width = 82
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "Wartung"
        EvrovanDataGridViewDefaultColumn33.Visible = False
        EvrovanDataGridViewDefaultColumn33.Width = 67
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn34.Width = 76
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "KontoEvrovan"
        EvrovanDataGridViewDefaultColumn35.Visible = False
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn36.Visible = False
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "ExtBemerkung"
        EvrovanDataGridViewDefaultColumn37.Visible = False
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn38.Visible = False
        EvrovanDataGridViewDefaultColumn38.Width = 80
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "Zahlungsziel"
        EvrovanDataGridViewDefaultColumn39.Visible = False
        EvrovanDataGridViewDefaultColumn39.Width = 70
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "Skontoziel"
        EvrovanDataGridViewDefaultColumn40.Visible = False
        EvrovanDataGridViewDefaultColumn40.Width = 70
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "DebiVerwDruckAusgangsliste_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdAuswahl.EvrovanDGVStyle = True
        Me.grdAuswahl.TabIndex = 0
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 420)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(719, 25)
        Me.bNavAuswahl.TabIndex = 11
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'bs
        '
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(9, 527)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 32)
        Me.btnExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExcel.EvrovanClickOnEnter = False
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.TabIndex = 34
        Me.btnExcel.Text = "    &Excel"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(643, 527)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 33
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(532, 527)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 32
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'ctlVorlageDrkeNet
        '
        Me.ctlVorlageDrkeNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlVorlageDrkeNet.Location = New System.Drawing.Point(361, 532)
        Me.ctlVorlageDrkeNet.Name = "ctlVorlageDrkeNet"
        Me.ctlVorlageDrkeNet.Size = New System.Drawing.Size(164, 22)
        Me.ctlVorlageDrkeNet.evrovanDatenpfad = Nothing
        Me.ctlVorlageDrkeNet.evrovanFormNummer = 6011
        Me.ctlVorlageDrkeNet.evrovanLokalerPfad = Nothing
        Me.ctlVorlageDrkeNet.evrovanNurVorlagenDerFormNummer = False
        Me.ctlVorlageDrkeNet.evrovanVorlageNr = 1
        Me.ctlVorlageDrkeNet.TabIndex = 35
        '
        'DebiVerwDruckAusgangsliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(751, 580)
        Me.Controls.Add(Me.ctlVorlageDrkeNet)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.btnAssistent)
        Me.Controls.Add(Me.lblVorlage)
        Me.Controls.Add(Me.cmbVorlage)
        Me.Controls.Add(Me.tabCtl)
        Me.Name = "DebiVerwDruckAusgangsliste"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -29
        Me.tabCtl.ResumeLayout(False)
        Me.TabEingrenzung.ResumeLayout(False)
        Me.grpÜberw.ResumeLayout(False)
        Me.grpÜberw.PerformLayout()
        Me.grpDruck.ResumeLayout(False)
        Me.grpDruck.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabDetailAuswahl.ResumeLayout(False)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAssistent As System.Windows.Forms.Button
    Friend WithEvents lblVorlage As System.Windows.Forms.Label
    Friend WithEvents cmbVorlage As System.Windows.Forms.ComboBox
    Friend WithEvents tabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents TabDetailAuswahl As System.Windows.Forms.TabPage
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSortierrichtung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSortiertNach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRechtyp As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents grdAuswahlFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpDruck As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSicherheiten As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblSicherheiten As System.Windows.Forms.Label
    Friend WithEvents cmbMahnstufe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpÜberw As System.Windows.Forms.GroupBox
    Friend WithEvents cmbÜberwBetrag As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Betrag As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbÜberwBank As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbMwst As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblMwSt As System.Windows.Forms.Label
    Friend WithEvents cmbSachbearbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ctlVorlageDrkeNet As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
End Class
