' Fills the settings form's combo boxes from the project and object-type tables and from fixed
' value lists, and guards two numeric text fields. The constructor loads all data after
' InitializeComponent has created the controls, so the queries run once for each instance. The
' Load handler clears m_IsOpening, which is True from construction until the form first loads.
' Each text-change handler replaces non-numeric input with that field's default value.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class tpVorgabe

    ''' <summary>
    ''' True while the constructor runs and until Load fires; only tpVorgabe_Load sets it to False.
    ''' </summary>
    Private m_IsOpening As Boolean = True

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        Dim tblProjekte As DataTable
        ' Lists every project except the one named 'Alle', sorted by name. It feeds both default
        ' Terminart combos, so neither of them can offer 'Alle'.
        Dim strCmd As String = "SELECT pm_Projekte.ProjektID, pm_Projekte.Bezeichnung " &
                               "FROM pm_Projekte " &
                               "WHERE (((pm_Projekte.Bezeichnung)<>'Alle')) " &
                               "ORDER BY pm_Projekte.Bezeichnung"

        ' Standard Terminart
        cmbStandardTerminart.DataSource = tpConnect.SqlConnector.GetData(strCmd)
        cmbStandardTerminart.DisplayMember = "Bezeichnung"
        cmbStandardTerminart.ValueMember = "ProjektID"
        cmbStandardTerminart.DropDownWidth = 200
        ' Zweite Terminart
        cmbFälligkeitenTerminart.DataSource = tpConnect.SqlConnector.GetData(strCmd)
        cmbFälligkeitenTerminart.DisplayMember = "Bezeichnung"
        cmbFälligkeitenTerminart.ValueMember = "ProjektID"
        cmbFälligkeitenTerminart.DropDownWidth = 200

        ' Start Filter Terminart Projekte
        tblProjekte = tpConnect.SqlConnector.GetData("SELECT ProjektID, Bezeichnung, Farbe FROM pm_Projekte ORDER BY Bezeichnung")
        cmbStartTerminart.DataSource = tblProjekte
        cmbStartTerminart.DisplayMember = "Bezeichnung"
        cmbStartTerminart.ValueMember = "ProjektID"
        cmbStartTerminart.DropDownWidth = 200

        ' Start Filter Terminart Obekttypen
        Dim tblTypen As DataTable = tpConnect.SqlConnector.GetData("SELECT TypID, Bezeichnung FROM pm_Objekttypen ORDER BY TypID")
        cmbTypen.DataSource = tblTypen
        cmbTypen.DisplayMember = "Bezeichnung"
        cmbTypen.ValueMember = "TypID"

        ' Erinnerungen Vorgaben
        cmbErinnerung.DataSource = ComboBoxWert.GetComboBoxWerte("0;keine;" & _
                                                                 "-0,25;15 Minuten;" &
                                                                 "-0,5;1/2 Stunde;" &
                                                                 "-1;1 Stunde;" &
                                                                 "-2;2 Stunden;" &
                                                                 "-4;4 Stunden;" &
                                                                 "-8;8 Stunden;" &
                                                                 "-24;1 Tag;" &
                                                                 "-48;2 Tage;" &
                                                                 "-72;3 Tage;" &
                                                                 "-96;4 Tage;" &
                                                                 "-120;5 Tage;" &
                                                                 "-144;6 Tage;" &
                                                                 "-168;7 Tage")
        cmbErinnerung.DisplayMember = "Display"
        cmbErinnerung.ValueMember = "Value"

        ' Terminanzeigen KdNr oder Beschreibung
        cmbTerminAnzeigeText.DataSource = ComboBoxWert.GetComboBoxDataTable("0;KundenNummer;" &
                                                                            "1;VorgangNummer;" &
                                                                            "2;ABANummer/WartNummer;" &
                                                                            "3;Nur Beschreibung;" &
                                                                            "4;Beschreibung & Terminart")
        cmbTerminAnzeigeText.DisplayMember = "Display"
        cmbTerminAnzeigeText.ValueMember = "Value"
    End Sub

    Private Sub tpVorgabe_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        m_IsOpening = False
    End Sub

    Private Sub txtVorgabeTermindauer_TextWurdeGeaendert(sender As Object, e As System.EventArgs) _
        Handles txtVorgabeTermindauer.TextWurdeGeaendert
        ' IsNumeric returns False for an empty string as well as for text like "abc", so clearing
        ' the field also restores VorgabeDefaultValue.
        If Not IsNumeric(txtVorgabeTermindauer.Text) Then
            txtVorgabeTermindauer.EvrovanText = txtVorgabeTermindauer.VorgabeDefaultValue
        End If
    End Sub

    Private Sub txtGanztägigTermin_TextWurdeGeaendert(sender As Object, e As System.EventArgs) Handles txtGanztägigTermin.TextWurdeGeaendert
        ' Same rule as for the Termindauer field: any non-numeric text, including an empty one, is
        ' replaced by VorgabeDefaultValue.
        If Not IsNumeric(txtGanztägigTermin.Text) Then
            txtGanztägigTermin.EvrovanText = txtGanztägigTermin.VorgabeDefaultValue
        End If
    End Sub
End Class
