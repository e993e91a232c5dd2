' Form for address defaults: on construction it sets the default value of the search-results
' checkbox and fills three combo boxes from semicolon-separated value/text pairs. Its buttons let
' the user pick a customer address number and open the phone provider's path configuration.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls

Public Class AdrVorgaben

    Public Const ADRBAUM_SUCHERGEBNISSE_DEFAULT As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The default is assigned right after the designer controls exist, before the combo boxes
        ' are filled.
        chkAdrBaumSuchergebnisse.VorgabeDefaultValue = ADRBAUM_SUCHERGEBNISSE_DEFAULT
        LoadFormular()
    End Sub

    Private Sub AdrStandardwerte_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then
        End If
    End Sub

    Private Sub LoadFormular()

        ' The string alternates value and text, so "0;SuchName" gives value 0 shown as SuchName,
        ' bound through the Display and Value columns.
        cmbVorgSuchFelder.DataSource = ComboBoxWert.GetComboBoxDataTable("0;SuchName;1;Suchname und Name1")
        cmbVorgSuchFelder.DisplayMember = "Display"
        cmbVorgSuchFelder.ValueMember = "Value"

        cmbAdressbaumeigenschaften.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Alle Adresseigenschaften;1;Nur verwendete Eigenschaften")
        cmbAdressbaumeigenschaften.DisplayMember = "Display"
        cmbAdressbaumeigenschaften.ValueMember = "Value"

        cmbAdrBaumSortierung.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Nummer;1;Suchname;2;Name1")
        cmbAdrBaumSortierung.DisplayMember = "Display"
        cmbAdrBaumSortierung.ValueMember = "Value"

    End Sub

    Private Sub btnRoutAdrSuchen_Click(sender As Object, e As EventArgs) Handles btnRoutAdrSuchen.Click
        Dim adr As Adresse
        adr = Adresse.Suchen(AdrGruppe.Kunde)
        ' A cancelled search returns Nothing, leaving the number field unchanged.
        If adr Is Nothing Then Exit Sub
        txtRoutAdrNummer.Text = adr.Nummer
    End Sub

    Private Sub btneTelKonfiguration_Click(sender As Object, e As EventArgs) Handles btneTelKonfiguration.Click
        Dim eTel As AdreTelProvider

        eTel = New AdreTelProvider
        ' Configuration runs on a new provider instance that is not kept afterwards.
        eTel.eTelPfadKonfigurieren()
    End Sub
End Class
