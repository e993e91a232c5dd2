' Configuration form for time tracking, built on VorgabeForm. On load it fills the cost-center and
' wage-type combo boxes from SQL tables, restores the number of booking years from the registry,
' and aligns dependent controls with their checkboxes. The CheckedChanged handlers keep related
' labels and inputs enabled or visible in step with the option that controls them. Some handlers
' write their choice at once to a Vorgabe value or the registry instead of waiting for a separate
' save.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports System.Windows.Forms
Imports ZeitErfConnect
Imports System.Data.SqlClient
Imports System.Data

Partial Public Class ZeitErfKonfiguration
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Shared handler for the three hour-calculation radio buttons. From-to mode allows the overlap
    ''' check but disables rounding, hiding from/to and the rounding group. Any other mode first
    ''' clears the overlap checkbox and then disables it, so it does not stay checked while it
    ''' cannot be changed. Overtime booking stays enabled in every mode.
    ''' </summary>
    Private Sub Stundenberechnung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSollAZ.CheckedChanged, rbVonBis.CheckedChanged, rbStunden.CheckedChanged
        If rbVonBis.Checked Then
            chkZeitüberschneidungNichtZulassen.Enabled = True
            lblZeitüberschneidungNichtZulassen.Enabled = True
            chkTomTomÜberstundenBuchen.Enabled = True
            lblTomTomÜberstundenBuchen.Enabled = True
            chkTomTomStundenRunden.Enabled = False
            lblTomTomStundenRunden.Enabled = False
            chkTomTomVonBisAusblenden.Enabled = False
            lblTomTomVonBisAusblenden.Enabled = False
            VGBStundenrundung.Enabled = False
        Else
            chkZeitüberschneidungNichtZulassen.Checked = False
            chkZeitüberschneidungNichtZulassen.Enabled = False
            lblZeitüberschneidungNichtZulassen.Enabled = False
            chkTomTomÜberstundenBuchen.Enabled = True
            lblTomTomÜberstundenBuchen.Enabled = True
            chkTomTomStundenRunden.Enabled = True
            lblTomTomStundenRunden.Enabled = True
            chkTomTomVonBisAusblenden.Enabled = True
            lblTomTomVonBisAusblenden.Enabled = True
            VGBStundenrundung.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Combos are filled first, then the booking-year count is loaded, and the payout-threshold
    ''' fields are shown or hidden to match the current checkbox.
    ''' </summary>
    Private Sub ZeitErfKonfiguration_Load(sender As Object, e As EventArgs)
        ComboboxSetzen()
        AnzeigeJahreBuchungenLaden()
        VisibleZKWennStdGroesser(chkÜstdAusbezahlen.Checked)
        chkWarnungFreitag.Checked = True
    End Sub

    Private Sub SetTageweise()
        ' Acts only when both checkboxes agree. Both are then reset from the stored
        ' chkUrlaubKrankTageweise value, where "0" turns them off and anything else turns them on.
        If chkUrlaubTageweise.Checked = chkKrankTageweise.Checked Then
            If UtilString.NZ(Vorgabe.GetVorgabewert("chkUrlaubKrankTageweise", "0"), "0") = "0" Then
                chkKrankTageweise.Checked = False
                chkUrlaubTageweise.Checked = False
            Else
                chkKrankTageweise.Checked = True
                chkUrlaubTageweise.Checked = True
            End If
        End If
    End Sub

    Private Sub chkUrlaubKrankTageweise_CheckedChanged(sender As Object, e As EventArgs)
        If chkUrlaubTageweise.Checked = chkKrankTageweise.Checked Then
            ' Stores only when both checkboxes agree: "-1" when checked, "0" otherwise.
            ' SetTageweise treats any value other than "0" as on.
            Vorgabe.SaveVorgabewert("chkUrlaubKrankTageweise", IIf(chkKrankTageweise.Checked, "-1", "0"))
        End If
    End Sub

    Private Sub AnzeigeJahreBuchungenLaden()
        ' Uses 2 when the registry entry is missing or null.
        Dim Wert As Integer = UtilInt.NZ(RegistryInt.GetSetting(RegistrySection.ZF_Buchungen, "AnzJahrBuchungen", 2), 2)
        NUDJahreBuchung.Value = Wert
    End Sub

    Private Sub ComboboxSetzen()
        Dim cmdKostenstellen As New SqlCommand
        Dim cmdLohnarten As New SqlCommand

        cmdKostenstellen.Connection = SqlConnector.GetSqlCon
        cmdLohnarten.Connection = SqlConnector.GetSqlCon

        cmdKostenstellen.CommandText = "Select KostenStelle, Bezeichnung FROM Kostenstellen"
        cmdLohnarten.CommandText = "SELECT Lohnartnummer, Bezeichnung FROM ZF_Lohnarten Order By Lohnartnummer"

        Dim dtblKostenstellen As New DataTable
        Dim dtblLohnarten As New DataTable

        dtblKostenstellen = SqlConnector.GetData(cmdKostenstellen)
        dtblLohnarten = SqlConnector.GetData(cmdLohnarten)
        ' A blank row is inserted at index 0 of each table, so every combo bound to it offers an
        ' empty choice at the top.
        dtblKostenstellen.Rows.InsertAt(dtblKostenstellen.NewRow, 0)
        dtblLohnarten.Rows.InsertAt(dtblLohnarten.NewRow, 0)

        Dim sAttributKostenstelle() As String = {"KostenStelle", "Bezeichnung"}
        Dim sAttributLohnart() As String = {"Lohnartnummer", "Bezeichnung"}

        ' Cost-center combos show two columns, 50 and 150 wide. Wage-type combos use 50 and 200.
        cmbAnfahrZKST.MehrspaltigeComboBoxSetzen(dtblKostenstellen, 2, sAttributKostenstelle, "50;150")
        cmbArbZKST.MehrspaltigeComboBoxSetzen(dtblKostenstellen, 2, sAttributKostenstelle, "50;150")
        cmbUndefZKST.MehrspaltigeComboBoxSetzen(dtblKostenstellen, 2, sAttributKostenstelle, "50;150")
        cmbAuslöseKST.MehrspaltigeComboBoxSetzen(dtblKostenstellen, 2, sAttributKostenstelle, "50;150")

        cmbAnfahrZLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")
        cmbArbZLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")
        cmbUndefZLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")
        cmbAuslöseLohnart.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")

        cmbLSAnfahrLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")
        cmbLSArbLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")
        cmbLSUndefLa.MehrspaltigeComboBoxSetzen(dtblLohnarten, 2, sAttributLohnart, "50;200")

        VisibleZKWennStdGroesser(chkÜstdAusbezahlen.Checked)
        EnableSonstigeskMbeÜbergabe(chkZeitenInKÜ.Checked)

        ' A missing setting yields 10. The value 10 passes False to FelderEinAusBlenden for
        ' ZeitErfVorgabenMain, and any other value passes True.
        Dim iEvrovanModul As Integer = UtilInt.NZ(Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        If iEvrovanModul = 10 Then
            FelderEinAusBlenden("ZeitErfVorgabenMain", False)
        Else
            FelderEinAusBlenden("ZeitErfVorgabenMain", True)
        End If
    End Sub

    Private Sub chkÜstdAusbezahlen_CheckedChanged(sender As Object, e As EventArgs) Handles chkÜstdAusbezahlen.CheckedChanged
        VisibleZKWennStdGroesser(chkÜstdAusbezahlen.Checked)
    End Sub

    Private Sub chkZeitenInKÜ_CheckedChanged(sender As Object, e As EventArgs) Handles chkZeitenInKÜ.CheckedChanged
        EnableSonstigeskMbeÜbergabe(chkZeitenInKÜ.Checked)
    End Sub

    Private Sub VisibleZKWennStdGroesser(ByVal visible As Boolean)
        lblÜberstwenn2.Visible = visible
        lblÜberstwenn1.Visible = visible
        txtAusbezahlenAbStunden.Visible = visible
        ' When the threshold field becomes visible, focus moves to it so the user can type a value
        ' right away.
        If visible Then txtAusbezahlenAbStunden.Focus()
    End Sub

    Private Sub EnableSonstigeskMbeÜbergabe(ByVal enabled As Boolean)
        ' Disabling first unchecks the no-message option, so it cannot stay set while transfer is
        ' off. Enabling leaves its checked state as it was.
        If Not enabled Then chkKeineMeldungBeiKÜ.Checked = enabled
        chkKeineMeldungBeiKÜ.Enabled = enabled
        lblKeineMeldungBeiKÜ.Enabled = enabled
    End Sub

    Private Sub NUDJahreBuchung_ValueChanged(sender As Object, e As EventArgs) Handles NUDJahreBuchung.ValueChanged
        ' Only the singular or plural wording differs: 1 gives "Jahr", other values give "Jahren".
        ' Every change is written to the registry at once with fallback 2. When the loaded value
        ' differs, setting Value during load raises this handler too.
        If NUDJahreBuchung.Value = 1 Then
            slblBuchungenderL1.Text = "Buchungen von vor "
            slblBuchungenderL2.Text = "Jahr laden."
        Else
            slblBuchungenderL1.Text = "Buchungen von vor "
            slblBuchungenderL2.Text = "Jahren laden."
        End If
        RegistryInt.SaveSetting(RegistrySection.ZF_Buchungen, "AnzJahrBuchungen", CInt(NUDJahreBuchung.Value), 2)
    End Sub

    ''' <summary>
    ''' One checkbox enables the year selector and both of its labels together.
    ''' </summary>
    Private Sub cbBuchungenJahr_CheckedChanged(sender As Object, e As EventArgs) Handles cbBuchungenJahr.CheckedChanged
        slblBuchungenderL1.Enabled = cbBuchungenJahr.Checked
        NUDJahreBuchung.Enabled = cbBuchungenJahr.Checked
        slblBuchungenderL2.Enabled = cbBuchungenJahr.Checked
    End Sub

    Private Sub ZeitErfKonfiguration_FormClosing(sender As Object, e As FormClosingEventArgs)
        ' Writes "1" to the chkWarnungFeiertag setting on close without reading any control.
        Vorgabe.SaveVorgabewert("chkWarnungFeiertag", "1", "1")
    End Sub

End Class
