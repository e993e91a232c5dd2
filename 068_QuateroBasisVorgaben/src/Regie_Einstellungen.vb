' Settings form for Regie defaults. The constructor fills the combo boxes from a fixed value list
' and from database queries, and loads a description text joined from three stored default
' strings. When the form closes and saves its values, the description is split into parts of up to
' 200 characters and written back. A button opens a picker listing the field names Userdef1 to
' Userdef12 and appends the chosen name in brackets to the description.
Imports Quatero
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class Regie_Einstellungen

    Private Sub FormLaden()
        cboZeitRunden.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInSelectedValue
        ' The string alternates value and display text, giving four rows (0 to 3) whose Display
        ' and Value columns are bound below.
        cboZeitRunden.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;nicht runden;1;viertel Stunde;2;halbe Stunde;3;ganze Stunde")
        cboZeitRunden.DisplayMember = "Display"
        cboZeitRunden.ValueMember = "Value"

        ' Lists the addresses of group 4, sorted by Name1, with the columns Nummer and Name1.
        cboMonteur.MehrspaltigeComboBoxSetzen(
                              "SELECT Nummer, Name1 FROM Adressen WHERE Gruppe=4 Order BY Name1",
                               2,
                              {"Nummer", "Name1"},
                              "75;200",
                              False)

        ' Each query result is bound directly: the descriptive column is shown and the key column
        ' is kept as the selected value.
        cboStatusBeiRg.DataSource = DbConnect.SqlConnector.GetData("SELECT KT_ABA_Status.PK, KT_ABA_Status.Bezeichnung FROM KT_ABA_Status;")
        cboStatusBeiRg.DisplayMember = "Bezeichnung"
        cboStatusBeiRg.ValueMember = "PK"

        cboFahrtZone.DataSource = DbConnect.SqlConnector.GetData("SELECT Fahrtzone.Nummer, Fahrtzone.Bezeichnung FROM Fahrtzone ORDER BY Bezeichnung;")
        cboFahrtZone.DisplayMember = "Bezeichnung"
        cboFahrtZone.ValueMember = "Nummer"

        cboABA_HKZ.DataSource = DbConnect.SqlConnector.GetData("SELECT Nummer, Name FROM Händler ORDER BY Name;")
        cboABA_HKZ.DisplayMember = "Name"
        cboABA_HKZ.ValueMember = "Nummer"

        ' Must run after the combo boxes are set up, because the description is the last value
        ' filled before the form is shown.
        tbxBeschreibung.Text = GetVorgabeBeschreibungText()
    End Sub

    ''' <summary>
    ''' FormLaden needs the controls that InitializeComponent creates, so it must be called after
    ''' it.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormLaden()
    End Sub

    Private Shared Function GetVorgabeBeschreibungText() As String
        Dim Beschreibung As String
        ' Joining the three parts in order undoes the split in SaveBeschreibungText. A
        ' 450-character text stored as 200 + 200 + 50 characters comes back whole.
        Beschreibung = VorgabeStr.GetVorgabewert("RegieBeschreibungText_1")
        Beschreibung &= VorgabeStr.GetVorgabewert("RegieBeschreibungText_2")
        Beschreibung &= VorgabeStr.GetVorgabewert("RegieBeschreibungText_3")
        Return Beschreibung
    End Function

    Private Sub SaveBeschreibungText()
        ' Each part holds at most 200 characters, except the third, which takes the whole rest.
        ' For 300 characters, part 1 gets 0–199, part 2 gets 200–299, and part 3 is cleared. Parts
        ' a shorter text does not need are always set to "" so that an older, longer text leaves
        ' no tail behind.
        If tbxBeschreibung.Text.Length <= 200 Then

            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_1", tbxBeschreibung.Text)
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_2", "")
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_3", "")

        ElseIf tbxBeschreibung.Text.Length <= 400 Then

            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_1", tbxBeschreibung.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_2", tbxBeschreibung.Text.Substring(200, tbxBeschreibung.Text.Length - 200))
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_3", "")

        Else

            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_1", tbxBeschreibung.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_2", tbxBeschreibung.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("RegieBeschreibungText_3", tbxBeschreibung.Text.Substring(400, tbxBeschreibung.Text.Length - 400))

        End If
    End Sub

    Private Sub Regie_Einstellungem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' tbxBeschreibung is a plain EvrovanTextBox without a VorgabeKey, so its value is saved
        ' here by hand and only when the form saves its values.
        If VorgabeFormSaveValues Then
            SaveBeschreibungText()
        End If
    End Sub

    ''' <summary>
    ''' Shows a one-column list of field names in a selection dialog. If the user confirms with a
    ''' row selected, the text changes, for example "Hallo" becomes "Hallo [Userdef3]". Cancelling
    ''' or selecting no row leaves the text unchanged.
    ''' </summary>
    Private Sub Platzhalter(txtToAdd As TextBox)
        Dim AdresseAdapter As Forms.FormData
        Dim tableKunde As New DataTable
        tableKunde.Columns.Add("Felder")

        FeldHinzufügen(tableKunde, "Userdef1")
        FeldHinzufügen(tableKunde, "Userdef2")
        FeldHinzufügen(tableKunde, "Userdef3")
        FeldHinzufügen(tableKunde, "Userdef4")
        FeldHinzufügen(tableKunde, "Userdef5")
        FeldHinzufügen(tableKunde, "Userdef6")
        FeldHinzufügen(tableKunde, "Userdef7")
        FeldHinzufügen(tableKunde, "Userdef8")
        FeldHinzufügen(tableKunde, "Userdef9")
        FeldHinzufügen(tableKunde, "Userdef10")
        FeldHinzufügen(tableKunde, "Userdef11")
        FeldHinzufügen(tableKunde, "Userdef12")

        AdresseAdapter = New Forms.FormData(tableKunde, False, "Beschreibung Platzhalter (Selktionsfelder)")
        AdresseAdapter.Height = 500
        AdresseAdapter.Width = 250
        AdresseAdapter.SelectDatenSatzMode = True

        If AdresseAdapter.ShowDialog() = DialogResult.OK Then
            If AdresseAdapter.DataGridView.SelectedRows.Count > 0 Then
                txtToAdd.Text &= " [" & AdresseAdapter.DataGridView.SelectedRows(0).Cells.Item("Felder").Value & "]"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The table must already have a "Felder" column, or setting the item fails.
    ''' </summary>
    Private Sub FeldHinzufügen(dt As DataTable, FeldName As String)
        Dim NewRow As DataRow = dt.NewRow
        NewRow.Item("Felder") = FeldName
        dt.Rows.Add(NewRow)
    End Sub

    Private Sub btnPlatzhalter_Click(sender As Object, e As EventArgs) Handles btnPlatzhalter.Click
        ' The placeholder is only inserted here. It is stored later with the rest of the
        ' description when the form closes.
        Platzhalter(tbxBeschreibung)
    End Sub
End Class
