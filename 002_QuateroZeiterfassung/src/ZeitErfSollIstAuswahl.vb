' Builds its three top-docked controls in code and hands every choice to ZeitErfSollIstMain. On
' load the employee list is filled and the main window's employee is preselected. The button loads
' target and actual times for employee, address group and date. Every date change, with or without
' the button, shows that day's bookings.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' The choice of the Soll/Ist view: an employee (address group 4) and a month. Showing loads the
''' target and actual times into ZeitErfSollIstMain; picking another day shows its bookings.
''' </summary>
Public Class ZeitErfSollIstAuswahl
    Inherits EvrovanForm

    Private Const AdrGrPersonal As Integer = 4
    Private ReadOnly frmSollIstMain As ZeitErfSollIstMain
    Private ReadOnly frmZeiterfMain As ZeitErfMain
    Private WithEvents cmbMitarbeiter As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    Private WithEvents dtpDatum As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Dock = DockStyle.Top}
    Private WithEvents btnAnzeigen As New Button With {.Text = "Anzeigen", .Dock = DockStyle.Top}

    Public Sub New(ByVal _SollIstMain As ZeitErfSollIstMain, ByVal _ZeiterfMain As ZeitErfMain)
        frmSollIstMain = _SollIstMain
        frmZeiterfMain = _ZeiterfMain
        ' With Dock = Top, the control added last ends up topmost: the employee combo first, then
        ' the date, then the button.
        Controls.AddRange({btnAnzeigen, dtpDatum, cmbMitarbeiter})
    End Sub

    Private Sub ZeitErfSollIstAuswahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbMitarbeiter.DisplayMember = "Name"
        cmbMitarbeiter.ValueMember = "Nummer"
        ' DisplayMember and ValueMember are set before the DataSource, so the binding uses them at
        ' once.
        cmbMitarbeiter.DataSource = ZeitErfConnect.SqlConnector.GetData("SELECT Nummer, Name1 AS Name FROM Adressen WHERE Gruppe = " & AdrGrPersonal & " ORDER BY Name1")
        ' Only a positive number is preselected. Otherwise the combo keeps the row the binding
        ' selected.
        If frmZeiterfMain IsNot Nothing AndAlso frmZeiterfMain.PersonalNr > 0 Then cmbMitarbeiter.SelectedValue = frmZeiterfMain.PersonalNr
    End Sub

    Private Sub btnAnzeigen_Click(sender As Object, e As EventArgs) Handles btnAnzeigen.Click
        ' Without a selected employee nothing is loaded.
        If cmbMitarbeiter.SelectedValue Is Nothing Then Return
        frmSollIstMain.LoadSollist(UtilInt.NZ(cmbMitarbeiter.SelectedValue), AdrGrPersonal, dtpDatum.Value.Date)
    End Sub

    Private Sub dtpDatum_ValueChanged(sender As Object, e As EventArgs) Handles dtpDatum.ValueChanged
        ' Reacts to every date change independently of btnAnzeigen, including changes before
        ' anything was loaded.
        frmSollIstMain.BuchungenAnzeigen(dtpDatum.Value.Date)
    End Sub

End Class
