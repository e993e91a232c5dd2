Partial Class AdrErweitertEingrenzung
    Inherits Basis.Forms.EvrovanForm

    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpInteressen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cmbInteresseVerknpf4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVergleichStrich1 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich6 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich5 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich4 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich3 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich2 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnZurücksetzen As System.Windows.Forms.Button
    Friend WithEvents cmbVerknüpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNeu As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents chkMarkiert2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUmsatzInclFremd As System.Windows.Forms.CheckBox

    Public Sub New(ByVal nAdrGrp As AdrGruppe)
        Me.New(nAdrGrp, Nothing)
    End Sub

    Public Sub New(ByVal nAdrGrp As AdrGruppe, ByVal nErweitertFilter As AdrEingrenzFilterErweitert)
        InitializeComponent()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_AdrGrp = nAdrGrp
        m_ErweitertFilter = nErweitertFilter
    End Sub

    Private Sub AdrErweitertEingrenzung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
        FilterToControls()
    End Sub

    Private Sub LoadFormular()
        SetFilterVonBisTextboxenVisible(False)
        LoadEingrenzungenAuswahlCombo()
        cmbGruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT -1 As Nummer, 'Alle' As Gruppe UNION ALL SELECT Nummer, Gruppe FROM AdrGruppe")
        cmbGruppe.DisplayMember = "Gruppe"
        cmbGruppe.ValueMember = "Nummer"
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
        cmbAuswahl.DataSource = AdrConnect.SqlConnector.GetData("SELECT -1 As ID, '' As Bezeichnung UNION ALL SELECT ID, Bezeichnung FROM AdrSuchErweitertEingrenzungen WHERE Global=1 OR RechnerId='" & CStr(AdrConnect.SqlConnector.GetSqlComputerId()).Replace("'", "''") & "'")
        cmbAuswahl.DisplayMember = "Bezeichnung"
        cmbAuswahl.ValueMember = "ID"
        If m_ErweitertFilter IsNot Nothing AndAlso m_ErweitertFilter.ID > 0 Then cmbAuswahl.SelectedValue = m_ErweitertFilter.ID
    End Sub

    Private Sub LoadVerknüpfCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1;--;0;Und;1;Oder")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadFeldCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        Dim nGruppe As Integer = Basis.Datentypen.UtilInt.NZ(cmbGruppe.SelectedValue, -1)
        Dim sUserdefSql As String = ""
        If nGruppe = -1 Then
            sUserdefSql = " SELECT 'Userdef1' As Feldname, 1 As UserDefNummer  UNION ALL SELECT 'Userdef2' As Feldname, 2 As UserDefNummer  UNION ALL SELECT 'Userdef3' As Feldname, 3 As UserDefNummer  UNION ALL SELECT 'Userdef4' As Feldname, 4 As UserDefNummer  UNION ALL SELECT 'Userdef5' As Feldname, 5 As UserDefNummer  UNION ALL SELECT 'Userdef6' As Feldname, 6 As UserDefNummer  UNION ALL SELECT 'Userdef7' As Feldname, 7 As UserDefNummer  UNION ALL SELECT 'Userdef8' As Feldname, 8 As UserDefNummer  UNION ALL SELECT 'Userdef9' As Feldname, 9 As UserDefNummer  UNION ALL SELECT 'Userdef10' As Feldname, 10 As UserDefNummer  UNION ALL SELECT 'Userdef11' As Feldname, 11 As UserDefNummer  UNION ALL SELECT 'Userdef12' As Feldname, 12 As UserDefNummer "
        Else
            sUserdefSql = " SELECT Bezeichnung As Feldname, Nummer As UserDefNummer FROM AdressenUserdefBezeichnung WHERE Gruppe=" & CStr(nGruppe)
        End If
        cmb.DataSource = AdrConnect.SqlConnector.GetData("SELECT '' As Feldname, -1 As UserDefNummer UNION ALL SELECT COLUMN_NAME As Feldname, -1 As UserDefNummer FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME='AdrAuswahlView' AND COLUMN_NAME<>'Gruppe' AND COLUMN_NAME<>'UnterGruppe' UNION ALL " & sUserdefSql)
        cmb.DisplayMember = "Feldname"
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
        cmb.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1; ;0;gleich;1;ungleich;2;kleiner als;3;größer als;4;kleiner oder gleich;5;größer oder gleich;6;von... bis...;7;leer;8;nicht leer;9;enthält")
        cmb.DisplayMember = "Display"
        cmb.ValueMember = "Value"
    End Sub

    Private Sub LoadInteressenCombo(ByVal cmb As System.Windows.Forms.ComboBox)
        cmb.DataSource = AdrConnect.SqlConnector.GetData("SELECT '-' As InteressenID, '' As Bezeichnung UNION ALL SELECT InteressenID, Bezeichnung FROM AdressenInteressenBezeichnungen WHERE AdrGruppe=" & CStr(CInt(m_AdrGrp)) & " ORDER BY InteressenID")
        cmb.DisplayMember = "Bezeichnung"
        cmb.ValueMember = "InteressenID"
    End Sub

    Private Sub SetFilterVonBisTextboxenVisible(ByVal nVisible As Boolean)
        MyBase.FelderEinAusBlenden("VergleichVonBis", nVisible)
        MyBase.FelderEinAusBlenden("VergleichStandard", Not nVisible)
    End Sub
End Class
