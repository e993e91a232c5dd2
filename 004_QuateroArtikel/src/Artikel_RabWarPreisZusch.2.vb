' Sets up a form whose tabs edit article group tables, driven by a dealer grid. Load first settles
' the dealer code m_HKZ between the field and the grid, then calls Init to fill the lookup combo
' columns, opens the tab chosen by m_BearbeitungsArt and loads the grid data. m_BeimStart is True
' for the whole of this sequence. The constructors only fix which tab opens.
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Partial Public Class Artikel_RabWarPreisZusch
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Declared WithEvents so handlers in the class can react to the dealer grid; it is bound to
    ''' ctlHändlerGrid.grdHändler during Load.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView
    Dim m_Markieren As Boolean = True

    Private Sub Artikel_RabWarPreisZusch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_BeimStart = True
        m_EkPreiseNeuberechnen = False
        m_grdHändler = ctlHändlerGrid.grdHändler  'loslegen: TeilGrid ctlHändlerGrid.grdHändler anstelle des Datagrids EvrovanHändlerGrid festlegen 
        ' Without a preset dealer code, the first grid row is selected and its HKZ cell becomes
        ' m_HKZ. With an empty grid, m_HKZ stays empty.
        If UtilString.IsStringLeer(m_HKZ) Then
            If ctlHändlerGrid.grdHändler.RowCount > 0 Then
                ctlHändlerGrid.grdHändler.Rows(0).Selected = True
                m_HKZ = CStr(ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)
            End If
        Else
            ' A preset dealer code is pushed into the grid instead, and that dealer is marked
            ' there.
            ctlHändlerGrid.grdHändler.HKZ = m_HKZ
            ctlHändlerGrid.grdHändler.HändlerMarkieren() 'Unabhängig vom Parent-Control : Indikator für Multi-Händler-Contol-Anbindung ohne Auswirkung auf EvrovanHändler
        End If
        Init()
        ' A BearbeitungsArt with no matching case leaves the tab control as designed.
        Select Case m_BearbeitungsArt
            Case BearbeitungsArt.Mengeneinheiten
                tabDaten.SelectTab(tabMengeneinheiten)
            Case BearbeitungsArt.Preisgruppen
                tabDaten.SelectTab(tabPreisgruppen)
            Case BearbeitungsArt.Rabattgruppen
                tabDaten.SelectTab(tabRabattgruppen)
            Case BearbeitungsArt.Synonyme
                tabDaten.SelectTab(tabSynonyme)
            Case BearbeitungsArt.Warengruppen
                tabDaten.SelectTab(tabWarengruppen)
            Case BearbeitungsArt.Zuschlagsgruppen
                tabDaten.SelectTab(tabZuschlagsgruppen)
            Case BearbeitungsArt.Rundungstabelle
                tabDaten.SelectTab(tabRundungstabelle)
        End Select
        ' m_BeimStart is cleared only after Init, the tab switch and DatenGridSetzen, so code that
        ' reads it during these steps sees True.
        DatenGridSetzen(False)
        m_BeimStart = False
    End Sub

    Private Sub Init()
        Dim cbArt As DataGridViewComboBoxColumn = CType(grdPreisgruppen.Columns("KalkulationsArt"), DataGridViewComboBoxColumn)
        ' The fixed lists are built as SQL UNION queries. Convert gives each Nummer a definite
        ' integer type, so the ValueMember values come back with that type.
        cbArt.DataSource = SqlConnector.GetData("SELECT Convert(smallint,1) As Nummer, 'EK' As Name UNION ALL SELECT Convert(smallint,2) As Nummer, 'Listen VK' As Name UNION ALL SELECT Convert(smallint,3) As Nummer, 'Regie Vk' As Name")
        cbArt.DisplayMember = "Name"
        cbArt.ValueMember = "Nummer"
        cbArt = CType(grdPreisgruppen.Columns("Rundung"), DataGridViewComboBoxColumn)
        ' The stored value is a decimal position: 2 shows 0,01, 0 shows 1,00 and -2 shows 100,00.
        cbArt.DataSource = SqlConnector.GetData("SELECT Convert(smallint,2) As Nummer, '0,01' As Name  UNION ALL " & _
                                          "SELECT Convert(smallint,1) As Nummer, '0,10' As Name  UNION ALL " & _
                                          "SELECT Convert(smallint,0) As Nummer, '1,00' As Name  UNION ALL " & _
                                          "SELECT Convert(smallint,-1) As Nummer, '10,00' As Name  UNION ALL " & _
                                          "SELECT Convert(smallint,-2) As Nummer, '100,00' As Name  UNION ALL " & _
                                          "SELECT Convert(smallint,-3) As Nummer, '1000,00' As Name ")
        cbArt.DisplayMember = "Name"
        cbArt.ValueMember = "Nummer"

        cbArt = CType(grdRabattGruppen.Columns("Art"), DataGridViewComboBoxColumn)
        cbArt.DataSource = SqlConnector.GetData("SELECT Convert(tinyint,0) As Nummer, 'Brutto' As Name UNION ALL SELECT Convert(tinyint,1) As Nummer, 'Netto' As Name UNION ALL SELECT Convert(tinyint,2) As Nummer, 'Werks' As Name")
        cbArt.DisplayMember = "Name"
        cbArt.ValueMember = "Nummer"


        Dim dataTable As DataTable
        dataTable = SqlConnector.GetData("SELECT DISTINCT ZuschlagGruppen.Nummer, ZuschlagGruppen.Bezeichnung, ZuschlagGruppen.Zuschlag FROM ZuschlagGruppen")
        ' Both surcharge columns list the same group numbers. This one shows Zuschlag, the next
        ' shows KleinZuschlag. Width 340 equals the inner column widths 80+180+80.
        grdRabattGruppen.SetColumnMCComboBox("ZuschlagGruppe", False, dataTable, "Nummer", 340, New Integer() {80, 180, 80})
        dataTable = SqlConnector.GetData("SELECT DISTINCT ZuschlagGruppen.Nummer, ZuschlagGruppen.Bezeichnung, ZuschlagGruppen.KleinZuschlag FROM ZuschlagGruppen")
        grdRabattGruppen.SetColumnMCComboBox("ZuschlagGruppeKleinteile", False, dataTable, "Nummer", 340, New Integer() {80, 180, 80})

    End Sub
    Public Sub New(ByVal Reiter As BearbeitungsArt)
        Me.New()
        m_BearbeitungsArt = Reiter
    End Sub
    ''' <summary>
    ''' Without an argument the form opens on the Warengruppen tab. The overload above chains here
    ''' first and then replaces that choice.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_BearbeitungsArt = BearbeitungsArt.Warengruppen
    End Sub
End Class
