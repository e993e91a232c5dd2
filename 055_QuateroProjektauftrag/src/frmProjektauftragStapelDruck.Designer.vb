<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjektauftragStapelDruck
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjektauftragStapelDruck))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.AuftragStatusAuswahl = New Quatero.Projektauftrag.evrovanAuftragStatusWahl(Me.components)
        Me.VonBisDatum = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.cmdSucheStarten = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EingrenzungBauleiter = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.EingrenzungVerkäufer = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.EingrenzungSachbearbeiter = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.EingrenzungGewerk = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.VonBisProjektNr = New Quatero.Projektauftrag.ctlVonBisEingrenzung()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ResultList = New System.Windows.Forms.DataGridView()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.cmdStapelLöschen = New System.Windows.Forms.Button()
        Me.cmdZurück = New System.Windows.Forms.Button()
        Me.cmdDrucken = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.ResultList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.AuftragStatusAuswahl)
        Me.SplitContainer1.Panel1.Controls.Add(Me.VonBisDatum)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSucheStarten)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.EingrenzungBauleiter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.EingrenzungVerkäufer)
        Me.SplitContainer1.Panel1.Controls.Add(Me.EingrenzungSachbearbeiter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.EingrenzungGewerk)
        Me.SplitContainer1.Panel1.Controls.Add(Me.VonBisProjektNr)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(908, 597)
        Me.SplitContainer1.SplitterDistance = 210
        Me.SplitContainer1.TabIndex = 7
        '
        'AuftragStatusAuswahl
        '
        Me.AuftragStatusAuswahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuftragStatusAuswahl.FormattingEnabled = True
        Me.AuftragStatusAuswahl.Location = New System.Drawing.Point(335, 181)
        Me.AuftragStatusAuswahl.Name = "AuftragStatusAuswahl"
        Me.AuftragStatusAuswahl.Size = New System.Drawing.Size(426, 24)
        Me.AuftragStatusAuswahl.TabIndex = 20
        '
        'VonBisDatum
        '
        Me.VonBisDatum.BisWert_Left = 534
        Me.VonBisDatum.BisWert_Width = 209
        Me.VonBisDatum.BisWertAuswahl = True
        Me.VonBisDatum.DatenquelleBisWert = "SELECT Datum FROM Auftrag GROUP BY Datum ORDER BY Datum"
        Me.VonBisDatum.DatenquelleVonWert = "SELECT Datum FROM Auftrag GROUP BY Datum ORDER BY Datum"
        Me.VonBisDatum.Datentyp = System.Data.SqlDbType.VarChar
        Me.VonBisDatum.DBFeldName = "Auftrag.Datum"
        Me.VonBisDatum.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.GrößerGleich
        Me.VonBisDatum.DisplayMemberBisWert = "Datum"
        Me.VonBisDatum.DisplayMemberVonWert = "Datum"
        Me.VonBisDatum.LabelEingrenzung = "letztes Änderungsdatum"
        Me.VonBisDatum.Location = New System.Drawing.Point(14, 40)
        Me.VonBisDatum.Name = "VonBisDatum"
        Me.VonBisDatum.Size = New System.Drawing.Size(747, 25)
        Me.VonBisDatum.TabIndex = 17
        Me.VonBisDatum.ValueMemberBisWert = "Datum"
        Me.VonBisDatum.ValueMemberVonWert = "Datum"
        Me.VonBisDatum.Vergleichart_BeginntMit = True
        Me.VonBisDatum.Vergleichart_EndetMit = True
        Me.VonBisDatum.Vergleichart_Enthält = True
        Me.VonBisDatum.Vergleichart_EnthältNicht = True
        Me.VonBisDatum.Vergleichart_Entspricht = False
        Me.VonBisDatum.Vergleichart_Größer = True
        Me.VonBisDatum.Vergleichart_GrößerGleich = True
        Me.VonBisDatum.Vergleichart_Kleiner = True
        Me.VonBisDatum.Vergleichart_KleinerGleich = True
        Me.VonBisDatum.Vergleichart_Left = 83
        Me.VonBisDatum.Vergleichart_VonBis = True
        Me.VonBisDatum.Vergleichart_Width = 100
        Me.VonBisDatum.VonWert_Left = 185
        Me.VonBisDatum.VonWert_Width = 209
        Me.VonBisDatum.VonWertAuswahl = True
        '
        'cmdSucheStarten
        '
        Me.cmdSucheStarten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSucheStarten.Location = New System.Drawing.Point(779, 165)
        Me.cmdSucheStarten.Name = "cmdSucheStarten"
        Me.cmdSucheStarten.Size = New System.Drawing.Size(108, 40)
        Me.cmdSucheStarten.TabIndex = 14
        Me.cmdSucheStarten.Text = "Suchen"
        Me.cmdSucheStarten.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Projektaufträge im Status"
        '
        'EingrenzungBauleiter
        '
        Me.EingrenzungBauleiter.BisWert_Left = 534
        Me.EingrenzungBauleiter.BisWert_Width = 209
        Me.EingrenzungBauleiter.BisWertAuswahl = False
        Me.EingrenzungBauleiter.DatenquelleBisWert = ""
        Me.EingrenzungBauleiter.DatenquelleVonWert = "SELECT Bauleiter FROM Auftrag WHERE Bauleiter<>'' GROUP BY Bauleiter ORDER BY Baul" & _
            "eiter"
        Me.EingrenzungBauleiter.Datentyp = System.Data.SqlDbType.VarChar
        Me.EingrenzungBauleiter.DBFeldName = "Auftrag.Bauleiter"
        Me.EingrenzungBauleiter.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.Entspricht
        Me.EingrenzungBauleiter.DisplayMemberBisWert = "Bauleiter"
        Me.EingrenzungBauleiter.DisplayMemberVonWert = "Bauleiter"
        Me.EingrenzungBauleiter.LabelEingrenzung = "Bauleiter"
        Me.EingrenzungBauleiter.Location = New System.Drawing.Point(14, 153)
        Me.EingrenzungBauleiter.Name = "EingrenzungBauleiter"
        Me.EingrenzungBauleiter.Size = New System.Drawing.Size(759, 25)
        Me.EingrenzungBauleiter.TabIndex = 11
        Me.EingrenzungBauleiter.ValueMemberBisWert = ""
        Me.EingrenzungBauleiter.ValueMemberVonWert = "Bauleiter"
        Me.EingrenzungBauleiter.Vergleichart_BeginntMit = True
        Me.EingrenzungBauleiter.Vergleichart_EndetMit = True
        Me.EingrenzungBauleiter.Vergleichart_Enthält = True
        Me.EingrenzungBauleiter.Vergleichart_EnthältNicht = True
        Me.EingrenzungBauleiter.Vergleichart_Entspricht = True
        Me.EingrenzungBauleiter.Vergleichart_Größer = False
        Me.EingrenzungBauleiter.Vergleichart_GrößerGleich = False
        Me.EingrenzungBauleiter.Vergleichart_Kleiner = False
        Me.EingrenzungBauleiter.Vergleichart_KleinerGleich = False
        Me.EingrenzungBauleiter.Vergleichart_Left = 83
        Me.EingrenzungBauleiter.Vergleichart_VonBis = False
        Me.EingrenzungBauleiter.Vergleichart_Width = 100
        Me.EingrenzungBauleiter.VonWert_Left = 185
        Me.EingrenzungBauleiter.VonWert_Width = 209
        Me.EingrenzungBauleiter.VonWertAuswahl = True
        '
        'EingrenzungVerkäufer
        '
        Me.EingrenzungVerkäufer.BisWert_Left = 534
        Me.EingrenzungVerkäufer.BisWert_Width = 209
        Me.EingrenzungVerkäufer.BisWertAuswahl = False
        Me.EingrenzungVerkäufer.DatenquelleBisWert = ""
        Me.EingrenzungVerkäufer.DatenquelleVonWert = "SELECT Verkäufer FROM Auftrag WHERE Verkäufer<>'' GROUP BY Verkäufer ORDER BY Verkä" & _
            "ufer"
        Me.EingrenzungVerkäufer.Datentyp = System.Data.SqlDbType.VarChar
        Me.EingrenzungVerkäufer.DBFeldName = "Auftrag.Verkäufer"
        Me.EingrenzungVerkäufer.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.Entspricht
        Me.EingrenzungVerkäufer.DisplayMemberBisWert = ""
        Me.EingrenzungVerkäufer.DisplayMemberVonWert = "Verkäufer"
        Me.EingrenzungVerkäufer.LabelEingrenzung = "Verkäufer"
        Me.EingrenzungVerkäufer.Location = New System.Drawing.Point(14, 125)
        Me.EingrenzungVerkäufer.Name = "EingrenzungVerkäufer"
        Me.EingrenzungVerkäufer.Size = New System.Drawing.Size(759, 25)
        Me.EingrenzungVerkäufer.TabIndex = 10
        Me.EingrenzungVerkäufer.ValueMemberBisWert = ""
        Me.EingrenzungVerkäufer.ValueMemberVonWert = "Verkäufer"
        Me.EingrenzungVerkäufer.Vergleichart_BeginntMit = True
        Me.EingrenzungVerkäufer.Vergleichart_EndetMit = True
        Me.EingrenzungVerkäufer.Vergleichart_Enthält = True
        Me.EingrenzungVerkäufer.Vergleichart_EnthältNicht = True
        Me.EingrenzungVerkäufer.Vergleichart_Entspricht = True
        Me.EingrenzungVerkäufer.Vergleichart_Größer = False
        Me.EingrenzungVerkäufer.Vergleichart_GrößerGleich = False
        Me.EingrenzungVerkäufer.Vergleichart_Kleiner = False
        Me.EingrenzungVerkäufer.Vergleichart_KleinerGleich = False
        Me.EingrenzungVerkäufer.Vergleichart_Left = 83
        Me.EingrenzungVerkäufer.Vergleichart_VonBis = False
        Me.EingrenzungVerkäufer.Vergleichart_Width = 100
        Me.EingrenzungVerkäufer.VonWert_Left = 185
        Me.EingrenzungVerkäufer.VonWert_Width = 209
        Me.EingrenzungVerkäufer.VonWertAuswahl = True
        '
        'EingrenzungSachbearbeiter
        '
        Me.EingrenzungSachbearbeiter.BisWert_Left = 534
        Me.EingrenzungSachbearbeiter.BisWert_Width = 209
        Me.EingrenzungSachbearbeiter.BisWertAuswahl = False
        Me.EingrenzungSachbearbeiter.DatenquelleBisWert = ""
        Me.EingrenzungSachbearbeiter.DatenquelleVonWert = "SELECT Sachbearbeiter FROM Auftrag WHERE Sachbearbeiter<>'' GROUP BY Sachbearbeite" & _
            "r ORDER BY Sachbearbeiter"
        Me.EingrenzungSachbearbeiter.Datentyp = System.Data.SqlDbType.VarChar
        Me.EingrenzungSachbearbeiter.DBFeldName = "Auftrag.Sachbearbeiter"
        Me.EingrenzungSachbearbeiter.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.Entspricht
        Me.EingrenzungSachbearbeiter.DisplayMemberBisWert = ""
        Me.EingrenzungSachbearbeiter.DisplayMemberVonWert = "Sachbearbeiter"
        Me.EingrenzungSachbearbeiter.LabelEingrenzung = "Sachbearbeiter"
        Me.EingrenzungSachbearbeiter.Location = New System.Drawing.Point(14, 97)
        Me.EingrenzungSachbearbeiter.Name = "EingrenzungSachbearbeiter"
        Me.EingrenzungSachbearbeiter.Size = New System.Drawing.Size(759, 25)
        Me.EingrenzungSachbearbeiter.TabIndex = 9
        Me.EingrenzungSachbearbeiter.ValueMemberBisWert = ""
        Me.EingrenzungSachbearbeiter.ValueMemberVonWert = "Sachbearbeiter"
        Me.EingrenzungSachbearbeiter.Vergleichart_BeginntMit = True
        Me.EingrenzungSachbearbeiter.Vergleichart_EndetMit = True
        Me.EingrenzungSachbearbeiter.Vergleichart_Enthält = True
        Me.EingrenzungSachbearbeiter.Vergleichart_EnthältNicht = True
        Me.EingrenzungSachbearbeiter.Vergleichart_Entspricht = True
        Me.EingrenzungSachbearbeiter.Vergleichart_Größer = False
        Me.EingrenzungSachbearbeiter.Vergleichart_GrößerGleich = False
        Me.EingrenzungSachbearbeiter.Vergleichart_Kleiner = False
        Me.EingrenzungSachbearbeiter.Vergleichart_KleinerGleich = False
        Me.EingrenzungSachbearbeiter.Vergleichart_Left = 83
        Me.EingrenzungSachbearbeiter.Vergleichart_VonBis = False
        Me.EingrenzungSachbearbeiter.Vergleichart_Width = 100
        Me.EingrenzungSachbearbeiter.VonWert_Left = 185
        Me.EingrenzungSachbearbeiter.VonWert_Width = 209
        Me.EingrenzungSachbearbeiter.VonWertAuswahl = True
        '
        'EingrenzungGewerk
        '
        Me.EingrenzungGewerk.BisWert_Left = 534
        Me.EingrenzungGewerk.BisWert_Width = 209
        Me.EingrenzungGewerk.BisWertAuswahl = False
        Me.EingrenzungGewerk.DatenquelleBisWert = ""
        Me.EingrenzungGewerk.DatenquelleVonWert = "SELECT Gewerk as dummy, Gewerk FROM Auftrag_Gewerk ORDER BY Gewerk"
        Me.EingrenzungGewerk.Datentyp = System.Data.SqlDbType.VarChar
        Me.EingrenzungGewerk.DBFeldName = "Auftrag.Gewerk"
        Me.EingrenzungGewerk.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.Entspricht
        Me.EingrenzungGewerk.DisplayMemberBisWert = ""
        Me.EingrenzungGewerk.DisplayMemberVonWert = "Gewerk"
        Me.EingrenzungGewerk.LabelEingrenzung = "Gewerk"
        Me.EingrenzungGewerk.Location = New System.Drawing.Point(14, 69)
        Me.EingrenzungGewerk.Name = "EingrenzungGewerk"
        Me.EingrenzungGewerk.Size = New System.Drawing.Size(759, 25)
        Me.EingrenzungGewerk.TabIndex = 8
        Me.EingrenzungGewerk.ValueMemberBisWert = ""
        Me.EingrenzungGewerk.ValueMemberVonWert = "dummy"
        Me.EingrenzungGewerk.Vergleichart_BeginntMit = True
        Me.EingrenzungGewerk.Vergleichart_EndetMit = True
        Me.EingrenzungGewerk.Vergleichart_Enthält = True
        Me.EingrenzungGewerk.Vergleichart_EnthältNicht = True
        Me.EingrenzungGewerk.Vergleichart_Entspricht = True
        Me.EingrenzungGewerk.Vergleichart_Größer = False
        Me.EingrenzungGewerk.Vergleichart_GrößerGleich = False
        Me.EingrenzungGewerk.Vergleichart_Kleiner = False
        Me.EingrenzungGewerk.Vergleichart_KleinerGleich = False
        Me.EingrenzungGewerk.Vergleichart_Left = 83
        Me.EingrenzungGewerk.Vergleichart_VonBis = False
        Me.EingrenzungGewerk.Vergleichart_Width = 100
        Me.EingrenzungGewerk.VonWert_Left = 185
        Me.EingrenzungGewerk.VonWert_Width = 209
        Me.EingrenzungGewerk.VonWertAuswahl = True
        '
        'VonBisProjektNr
        '
        Me.VonBisProjektNr.BisWert_Left = 534
        Me.VonBisProjektNr.BisWert_Width = 209
        Me.VonBisProjektNr.BisWertAuswahl = True
        Me.VonBisProjektNr.DatenquelleBisWert = "SELECT AuftragNr FROM Auftrag ORDER BY AuftragNr"
        Me.VonBisProjektNr.DatenquelleVonWert = "SELECT AuftragNr FROM Auftrag ORDER BY AuftragNr"
        Me.VonBisProjektNr.Datentyp = System.Data.SqlDbType.VarChar
        Me.VonBisProjektNr.DBFeldName = "Auftrag.AuftragNr"
        Me.VonBisProjektNr.DefaultVergleichArt = Quatero.Basis.Datenbank.evrovanSearchFeldVergleich.GrößerGleich
        Me.VonBisProjektNr.DisplayMemberBisWert = "AuftragNr"
        Me.VonBisProjektNr.DisplayMemberVonWert = "AuftragNr"
        Me.VonBisProjektNr.LabelEingrenzung = "Projekt Nr"
        Me.VonBisProjektNr.Location = New System.Drawing.Point(14, 11)
        Me.VonBisProjektNr.Name = "VonBisProjektNr"
        Me.VonBisProjektNr.Size = New System.Drawing.Size(747, 25)
        Me.VonBisProjektNr.TabIndex = 7
        Me.VonBisProjektNr.ValueMemberBisWert = "AuftragNr"
        Me.VonBisProjektNr.ValueMemberVonWert = "AuftragNr"
        Me.VonBisProjektNr.Vergleichart_BeginntMit = True
        Me.VonBisProjektNr.Vergleichart_EndetMit = True
        Me.VonBisProjektNr.Vergleichart_Enthält = True
        Me.VonBisProjektNr.Vergleichart_EnthältNicht = True
        Me.VonBisProjektNr.Vergleichart_Entspricht = True
        Me.VonBisProjektNr.Vergleichart_Größer = True
        Me.VonBisProjektNr.Vergleichart_GrößerGleich = True
        Me.VonBisProjektNr.Vergleichart_Kleiner = True
        Me.VonBisProjektNr.Vergleichart_KleinerGleich = True
        Me.VonBisProjektNr.Vergleichart_Left = 83
        Me.VonBisProjektNr.Vergleichart_VonBis = True
        Me.VonBisProjektNr.Vergleichart_Width = 100
        Me.VonBisProjektNr.VonWert_Left = 185
        Me.VonBisProjektNr.VonWert_Width = 209
        Me.VonBisProjektNr.VonWertAuswahl = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ResultList)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(908, 383)
        Me.SplitContainer2.SplitterDistance = 333
        Me.SplitContainer2.TabIndex = 0
        '
        'ResultList
        '
        Me.ResultList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultList.Location = New System.Drawing.Point(0, 0)
        Me.ResultList.Name = "ResultList"
        Me.ResultList.Size = New System.Drawing.Size(908, 333)
        Me.ResultList.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.cmdStapelLöschen)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cmdZurück)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cmdDrucken)
        Me.SplitContainer3.Size = New System.Drawing.Size(908, 46)
        Me.SplitContainer3.SplitterDistance = 493
        Me.SplitContainer3.TabIndex = 0
        '
        'cmdStapelLöschen
        '
        Me.cmdStapelLöschen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStapelLöschen.Location = New System.Drawing.Point(3, 3)
        Me.cmdStapelLöschen.Name = "cmdStapelLöschen"
        Me.cmdStapelLöschen.Size = New System.Drawing.Size(108, 33)
        Me.cmdStapelLöschen.TabIndex = 15
        Me.cmdStapelLöschen.Text = "Stapel löschen"
        Me.cmdStapelLöschen.UseVisualStyleBackColor = True
        '
        'cmdZurück
        '
        Me.cmdZurück.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZurück.Location = New System.Drawing.Point(282, 3)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(108, 33)
        Me.cmdZurück.TabIndex = 0
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'cmdDrucken
        '
        Me.cmdDrucken.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDrucken.Location = New System.Drawing.Point(168, 3)
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Size = New System.Drawing.Size(108, 33)
        Me.cmdDrucken.TabIndex = 1
        Me.cmdDrucken.Text = "Drucken"
        Me.cmdDrucken.UseVisualStyleBackColor = True
        '
        'frmProjektauftragStapelDruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 597)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProjektauftragStapelDruck"
        Me.Text = "Projektauftrag - Stapelverarbeitung"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.ResultList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EingrenzungBauleiter As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents EingrenzungVerkäufer As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents EingrenzungSachbearbeiter As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents EingrenzungGewerk As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents VonBisProjektNr As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdSucheStarten As System.Windows.Forms.Button
    Friend WithEvents ResultList As System.Windows.Forms.DataGridView
    Friend WithEvents VonBisDatum As Quatero.Projektauftrag.ctlVonBisEingrenzung
    Friend WithEvents cmdZurück As System.Windows.Forms.Button
    Friend WithEvents cmdDrucken As System.Windows.Forms.Button
    Friend WithEvents cmdStapelLöschen As System.Windows.Forms.Button
    Friend WithEvents AuftragStatusAuswahl As Quatero.Projektauftrag.evrovanAuftragStatusWahl
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
End Class
