' Dialog for defining an extended address filter: up to six field conditions joined by And/Or, up
' to four linked interest selections, and two sort fields. The dialog works on the address group
' and an optional existing filter passed to the constructor. On load, every combo box is first
' filled from SQL queries or fixed value lists, and then the filter values are transferred into
' the controls. The field lists depend on the group selected in cmbGruppe, so that combo must be
' set before they are filled.
Partial Public Class AdrErweitertEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Sub New(ByVal nAdrGrp As AdrGruppe)
        Me.New(nAdrGrp, Nothing)
    End Sub

    Public Sub New(ByVal nAdrGrp As AdrGruppe, ByVal nErweitertFilter As AdrEingrenzFilterErweitert)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Preset to Cancel, so closing the form any way other than an explicit confirmation
        ' reports Cancel to the caller.
        DialogResult = DialogResult.Cancel
        m_AdrGrp = nAdrGrp
        ' May be Nothing when the one-argument constructor is used; later code checks for this
        ' before reading the ID.
        m_ErweitertFilter = nErweitertFilter
    End Sub

    Private Sub AdrErweitertEingrenzung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Filling must come first, since FilterToControls can only select values that already
        ' exist in the combos' data sources.
        LoadFormular()
        FilterToControls()
    End Sub

    'Laden des Formulars
    Private Sub LoadFormular()
        SetFilterVonBisTextboxenVisible(False) 'Verstecken die von-bis-Box. Wird später in SetFilterVonBisTextboxenVisible() eingeblendet.
        LoadEingrenzungenAuswahlCombo()
        ' Fixed group list built in SQL (1 Kunden, 3 Lieferanten, 4 Personal); group number 2 does
        ' not appear, so a m_AdrGrp of 2 leaves no group selected.
        cmbGruppe.DataSource = Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT 1 as Nummer, 'Kunden' as Gruppe " &
                                                          "UNION " &
                                                          "SELECT 3 as Nummer, 'Lieferanten' as Gruppe " &
                                                          "UNION " &
                                                          "SELECT 4 as Nummer, 'Personal' as Gruppe", False)
        cmbGruppe.DisplayMember = "Gruppe"
        cmbGruppe.ValueMember = "Nummer"
        ' Must be set before LoadFilterSortierFeldCombos, because LoadFeldCombo reads this
        ' selected value to decide which user-defined field names to offer.
        cmbGruppe.SelectedValue = m_AdrGrp

        ' Only conditions 2 to 6 get a link combo, since the first condition has nothing before it
        ' to join to.
        LoadVerknüpfCombo(cmbVerknüpf2)
        LoadVerknüpfCombo(cmbVerknüpf3)
        LoadVerknüpfCombo(cmbVerknüpf4)
        LoadVerknüpfCombo(cmbVerknüpf5)
        LoadVerknüpfCombo(cmbVerknüpf6)
        LoadFilterSortierFeldCombos()
        LoadVergleichCombo(cmbVergleich1)
        LoadVergleichCombo(cmbVergleich2)
        LoadVergleichCombo(cmbVergleich3)
        LoadVergleichCombo(cmbVergleich4)
        LoadVergleichCombo(cmbVergleich5)
        LoadVergleichCombo(cmbVergleich6)
        LoadVerknüpfCombo(cmbInteresseVerknpf2)
        LoadVerknüpfCombo(cmbInteresseVerknpf3)
        LoadVerknüpfCombo(cmbInteresseVerknpf4)
        LoadInteressenCombo(cmbInteresse1)
        LoadInteressenCombo(cmbInteresse2)
        LoadInteressenCombo(cmbInteresse3)
        LoadInteressenCombo(cmbInteresse4)
        RefreshFilterFelderEnabledStatus()
        RefreshInteressenEnableStatus()
    End Sub

    Private Sub LoadEingrenzungenAuswahlCombo()
        ' Row -1 with an empty label comes first as the "no saved filter" entry, followed by all
        ' global filters and those saved for this computer.
        cmbAuswahl.DataSource = AdrConnect.SqlConnector.GetData("SELECT -1 As ID, '' As Bezeichnung " &
                                                                "UNION ALL SELECT ID, Bezeichnung FROM AdrSuchErweitertEingrenzungen WHERE Global=1 OR RechnerId='" & Replace(CStr(AdrConnect.SqlConnector.GetSqlComputerId), "'", "''") & "'", False)
        cmbAuswahl.DisplayMember = "Bezeichnung"
        cmbAuswahl.ValueMember = "ID"
        If Not m_ErweitertFilter Is Nothing AndAlso m_ErweitertFilter.ID > 0 Then
            cmbAuswahl.SelectedValue = m_ErweitertFilter.ID
        End If
    End Sub

    Private Sub LoadVerknüpfCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        ' The string alternates value and display text: -1 shows "--" for no link, 0 is Und, 1 is
        ' Oder.
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1;--;0;Und;1;Oder")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadFeldCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        ' Falls back to -1 when no group is selected, which switches to the generic field names
        ' below.
        Dim rVal As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(cmbGruppe.SelectedValue, -1)
        Dim rSql As String = ""
        ' With no group, Userdef1 to Userdef12 are offered by number. With, say, group 3, the
        ' labels stored for group 3 in AdressenUserdefBezeichnung are offered instead.
        If rVal = -1 Then
            rSql = " SELECT 'Userdef1' As Feldname, 1 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef2' As Feldname, 2 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef3' As Feldname, 3 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef4' As Feldname, 4 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef5' As Feldname, 5 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef6' As Feldname, 6 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef7' As Feldname, 7 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef8' As Feldname, 8 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef9' As Feldname, 9 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef10' As Feldname, 10 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef11' As Feldname, 11 As UserDefNummer  " &
                   "UNION ALL SELECT 'Userdef12' As Feldname, 12 As UserDefNummer "
        Else
            rSql = " SELECT Bezeichnung As Feldname, Nummer As UserDefNummer FROM AdressenUserdefBezeichnung WHERE Gruppe=" & rVal
        End If
        ' The list starts with an empty entry, then every column of AdrAuswahlView except Gruppe
        ' and UnterGruppe, then the user-defined fields.
        cmb.DataSource = Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT '' As Feldname, -1 As UserDefNummer " &
                                                                            "UNION ALL SELECT COLUMN_NAME As Feldname, -1 As UserDefNummer " &
                                                                            "FROM INFORMATION_SCHEMA.COLUMNS " &
                                                                            "WHERE TABLE_NAME='AdrAuswahlView' AND COLUMN_NAME<>'Gruppe' AND COLUMN_NAME<>'UnterGruppe' " &
                                                                            "UNION ALL " & rSql, False)
        cmb.DisplayMember = "Feldname"
        ' The field name is used as the value, so UserDefNummer is not returned through
        ' SelectedValue.
        cmb.ValueMember = "Feldname"
        cmb.DropDownHeight = 250
    End Sub

    Private Sub LoadFilterSortierFeldCombos()
        LoadFeldCombo(cmbFeld1)
        LoadFeldCombo(cmbFeld2)
        LoadFeldCombo(cmbFeld3)
        LoadFeldCombo(cmbFeld4)
        LoadFeldCombo(cmbFeld5)
        LoadFeldCombo(cmbFeld6)
        LoadFeldCombo(cmbSortierenNachFeld)
        LoadFeldCombo(cmbSortierenDannNach)
    End Sub

    Private Sub LoadVergleichCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        ' Value -1 is the blank "no comparison" choice. Value 6 is the range option, the only one
        ' that takes a from and a to value.
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1; ;0;gleich;1;ungleich;2;kleiner als;3;größer als;4;kleiner oder gleich;5;größer oder gleich;6;von... bis...;7;leer;8;nicht leer")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

End Class
