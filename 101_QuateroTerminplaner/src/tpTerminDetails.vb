' Lets the user create, edit or copy one planner appointment in a form built entirely in code.
' Every public constructor ends in one private constructor, which stores the mode, the appointment
' and (when editing) its stored state, lays out the fields and hands them to
' tpTerminDetailsProvider. Load fills the lists first and the selected values after them.
' Speichern writes the fields back into the same tpTermin, books it, optionally sends it to
' Outlook and then refreshes or prints through tpMain.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein

''' <summary>
''' The planner's appointment window: creates a new appointment (from the calendar, for a customer
''' or for a handed-over Regie order), edits a stored one or saves a copy. Times, customer and
''' project go through tpTerminDetailsProvider as in tpParkDetails; saving books the appointment
''' on the chosen resource (all members for a group) and reloads the planner's view.
''' </summary>
Public Class tpTerminDetails
    Inherits EvrovanForm

    Private ReadOnly _Main As tpMain
    ''' <summary>
    ''' _Status picks the branch in Speichern. Bearbeiten updates the appointment against
    ''' _TerminAlt, while Anlegen and Kopieren both get a new LfdNr and are created.
    ''' </summary>
    Private ReadOnly _Status As tpTerminDetailsStatus
    Private ReadOnly _Termin As tpTermin
    Private ReadOnly _TerminAlt As tpTermin
    ''' <summary>
    ''' Only the Regie constructor sets this. When it is True, a successful save opens the
    ''' confirmation print view instead of reloading the planner.
    ''' </summary>
    Private ReadOnly _BestätigungDrucken As Boolean
    Private ReadOnly _Provider As tpTerminDetailsProvider

    Friend dtpVon, dtpBis As New EvrovanDateTimePicker
    Friend cmbZeitVon, cmbZeitBis, cmbTerminart, cmbPersonal As New ComboBox
    Friend chkGanztägig As New CheckBox With {.Text = "ganztägig"}
    Friend txtDauer As New TextBox
    Friend txtKunde As New EvrovanTextBox
    Friend txtKundeName As New TextBox With {.ReadOnly = True, .Width = 250}
    Friend KundeBonitätPictureBox As New Adressen.Allgemein.BonitätPictureBox
    Friend btnKunde, btnProjekt As New Button With {.Text = "...", .Width = 30}
    Friend cmbProjekt As New EvrovanMCComboBox
    Friend txtBeschreibung As New TextBox With {.Multiline = True, .Width = 420, .Height = 90}
    Friend WithEvents btnSpeichern As New Button With {.Text = "Speichern"}
    Friend WithEvents btnAbbrechen As New Button With {.Text = "Abbrechen"}

#Region "Konstruktoren"

    Public Sub New(ByVal Main As tpMain, ByVal BeginDate As Date, ByVal RessId As Integer)
        Me.New(Main, BeginDate, RessId, 0, "", 0)
    End Sub

    Public Sub New(ByVal Main As tpMain, ByVal BeginDate As Date, ByVal RessId As Integer, ByVal KdNr As Integer, ByVal Beschreibung As String, ByVal ProjektId As Integer)
        Me.New(Main, tpTerminDetailsStatus.Anlegen, NeuerTermin(BeginDate, RessId, KdNr, Beschreibung, ProjektId), Nothing)
    End Sub

    ''' <summary>An appointment for a Regie order; without a date it takes the order's own appointment date.</summary>
    Public Sub New(ByVal Main As tpMain, ByVal RegieVorgNr As String, ByVal RegieTerminLfdNr As String, ByVal BeginDate As Date, ByVal RessId As Integer, ByVal BestätigungDrucken As Boolean)
        ' BeginDate = Nothing compares with the Date default (1 January of year 1, midnight). Only
        ' that value makes the order's own date from GetDatumZuRegieTermin take its place.
        Me.New(Main, tpTerminDetailsStatus.Anlegen, NeuerTermin(If(BeginDate = Nothing, tpConnect.GetDatumZuRegieTermin(RegieVorgNr, RegieTerminLfdNr), BeginDate), RessId, 0, "", 0), Nothing)
        ' _Termin is ReadOnly only as a reference, so its properties can still be set here after
        ' the chained constructor built it. A non-empty VorgangNr later makes Speichern create the
        ' Regie link.
        _Termin.VorgangNr = RegieVorgNr & RegieTerminLfdNr
        _BestätigungDrucken = BestätigungDrucken
    End Sub

    Public Sub New(ByVal Main As tpMain, ByVal ProjektId As Integer, ByVal LfdNr As Integer)
        ' GetTermin is called twice: _Termin receives the edits, and _TerminAlt goes to
        ' TerminBearbeiten as the stored state. If _Termin is Nothing, Load reports it and closes
        ' the window.
        Me.New(Main, tpTerminDetailsStatus.Bearbeiten, tpConnect.GetTermin(ProjektId, LfdNr), tpConnect.GetTermin(ProjektId, LfdNr))
    End Sub

    Public Sub New(ByVal Main As tpMain, ByVal Kopie As tpTermin)
        Me.New(Main, tpTerminDetailsStatus.Kopieren, Kopie, Nothing)
    End Sub

    Private Sub New(ByVal Main As tpMain, ByVal Status As tpTerminDetailsStatus, ByVal Termin As tpTermin, ByVal TerminAlt As tpTermin)
        _Main = Main
        _Status = Status
        _Termin = Termin
        _TerminAlt = TerminAlt
        Me.Text = "Termin " & If(Status = tpTerminDetailsStatus.Bearbeiten, "bearbeiten", "anlegen")
        Me.Owner = Main
        Me.StartPosition = FormStartPosition.CenterParent
        Me.AutoSize = True
        Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' Each Zeile call adds a label and a row panel to this two-column table. The calls below
        ' therefore fill one row each, label on the left and controls on the right, in the order
        ' shown.
        Dim Felder As New TableLayoutPanel With {.ColumnCount = 2, .AutoSize = True, .Dock = DockStyle.Fill}
        Zeile(Felder, "Von", dtpVon, cmbZeitVon)
        Zeile(Felder, "Bis", dtpBis, cmbZeitBis)
        Zeile(Felder, "Dauer", txtDauer, chkGanztägig)
        Zeile(Felder, "Personal/Arbeitsmittel", cmbPersonal)
        Zeile(Felder, "Terminart", cmbTerminart)
        Zeile(Felder, "Kunde", txtKunde, btnKunde, KundeBonitätPictureBox, txtKundeName)
        Zeile(Felder, "Projekt", cmbProjekt, btnProjekt)
        Zeile(Felder, "Beschreibung", txtBeschreibung)
        Zeile(Felder, "", btnSpeichern, btnAbbrechen)
        Me.Controls.Add(Felder)
        ' The provider is built last because it receives the finished controls. Load and Speichern
        ' rely on it for projects, customer name, duration and the times, so it must exist before
        ' the form loads.
        _Provider = New tpTerminDetailsProvider(Me, dtpVon, dtpBis, cmbZeitVon, cmbZeitBis, chkGanztägig, txtDauer, txtKunde, _
                                                txtKundeName, KundeBonitätPictureBox, btnKunde, cmbProjekt, btnProjekt, cmbTerminart)
    End Sub

    Private Shared Function NeuerTermin(ByVal BeginDate As Date, ByVal RessId As Integer, ByVal KdNr As Integer, ByVal Beschreibung As String, ByVal ProjektId As Integer) As tpTermin
        ' ProjektId carries the appointment type, since cmbTerminart's value member is ProjektID.
        ' A value of 0 or less falls back to tpTermin.VorgabeTerminart.
        Dim Tm As New tpTermin With {.Anfang = BeginDate, .RessourceId = RessId, .KdNr = KdNr, .Beschreibung = Beschreibung, _
                                     .ProjektId = If(ProjektId > 0, ProjektId, tpTermin.VorgabeTerminart)}
        ' VorgabeTerminDauer counts in hours. With 1.5 the end is 90 minutes after the begin, e.g.
        ' 08:00 to 09:30.
        Tm.Ende = Tm.Anfang.AddMinutes(60 * tpTermin.VorgabeTerminDauer)
        Return Tm
    End Function

    Private Shared Sub Zeile(ByVal Felder As TableLayoutPanel, ByVal Bezeichnung As String, ByVal ParamArray Ctls() As Control)
        Dim Reihe As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        Reihe.Controls.AddRange(Ctls)
        Felder.Controls.Add(New Label With {.Text = Bezeichnung, .AutoSize = True})
        Felder.Controls.Add(Reihe)
    End Sub

#End Region

#Region "Laden"

    Private Sub tpTerminDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Nothing appointment is reported and the window closed before any list is loaded or
        ' field set.
        If _Termin Is Nothing Then
            MsgBox("Der Termin existiert nicht mehr!", MsgBoxStyle.Exclamation, "Termin")
            Me.Close()
            Return
        End If

        cmbPersonal.DataSource = tpConnect.SqlConnector.GetData("SELECT RessourceId, Bezeichnung FROM pm_Objekte WHERE Aktiviert=1 ORDER BY SortID")
        cmbPersonal.DisplayMember = "Bezeichnung"
        cmbPersonal.ValueMember = "RessourceId"
        cmbTerminart.DataSource = tpConnect.SqlConnector.GetData("SELECT ProjektID, Bezeichnung FROM pm_Projekte WHERE Bezeichnung<>'Alle' ORDER BY Bezeichnung")
        cmbTerminart.DisplayMember = "Bezeichnung"
        cmbTerminart.ValueMember = "ProjektID"
        ' Projects load for the stored customer number, before txtKunde is filled below.
        _Provider.LoadProjekt(_Termin.KdNr)

        ' Half-hour steps over the planner's scale, as in tpParkDetails.
        cmbZeitVon.FormatString = "HH:mm"
        cmbZeitBis.FormatString = "HH:mm"
        ' The bounds come from the planner's scale settings, with the upper one capped at 23 so
        ' the hour stays valid for Date. With the defaults 6 and 22, the loop adds 33 times, from
        ' 06:00 to 22:00, to both lists.
        For h As Double = Vorgabe.GetVorgabewert("TerminScalaVon", 6) To Math.Min(23, CInt(Vorgabe.GetVorgabewert("TerminScalaBis", 22))) Step 0.5
            cmbZeitVon.Items.Add(New Date(1899, 12, 31, Math.Floor(h), UtilDouble.GetNachkomma(h) * 60, 0))
            cmbZeitBis.Items.Add(New Date(1899, 12, 31, Math.Floor(h), UtilDouble.GetNachkomma(h) * 60, 0))
        Next

        ' Dates go into the pickers and times into the combo texts, so a time not on the half-hour
        ' list, such as 08:15, still shows as text. SetDauer runs only after both pairs are set.
        dtpVon.Value = _Termin.Anfang.Date
        dtpBis.Value = _Termin.Ende.Date
        cmbZeitVon.Text = _Termin.Anfang.ToShortTimeString
        cmbZeitBis.Text = _Termin.Ende.ToShortTimeString
        _Provider.SetDauer()
        cmbPersonal.SelectedValue = _Termin.RessourceId
        cmbTerminart.SelectedValue = _Termin.ProjektId
        cmbProjekt.Text = UtilString.NZ(_Termin.ProjektNr)
        txtBeschreibung.Text = _Termin.Beschreibung
        If _Termin.KdNr <> 0 Then
            txtKunde.Text = _Termin.KdNr
            _Provider.SetAdrname()
        End If
    End Sub

#End Region

#Region "Speichern/Abbrechen"

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        If Speichern() Then Me.Close()
    End Sub

    ''' <summary>
    ''' Takes the fields into the appointment and stores it; False leaves the window open.
    ''' </summary>
    Friend Function Speichern() As Boolean
        Dim Ressource As tpObjekt = tpObjekt.GetObjekt(UtilInt.NZ(cmbPersonal.SelectedValue))
        If Ressource Is Nothing Then
            MsgBox("Bitte Personal/Arbeitsmittel auswählen!", MsgBoxStyle.Exclamation, "Termin")
            Return False
        End If

        ' Anfang and Ende are written into _Termin before the check below. A refused save
        ' therefore leaves the edited times in the object while the window stays open.
        _Termin.Anfang = _Provider.GetTerminVon
        _Termin.Ende = _Provider.GetTerminBis
        If _Termin.Ende <= _Termin.Anfang Then
            MsgBox("Das Ende muss nach dem Anfang liegen!", MsgBoxStyle.Exclamation, "Termin")
            Return False
        End If
        ' Dauer is in hours: 08:00 to 09:30 gives 90 minutes, which divided by 60 is 1.5.
        _Termin.Dauer = DateDiff(DateInterval.Minute, _Termin.Anfang, _Termin.Ende) / 60
        _Termin.RessourceId = Ressource.RessourceId
        _Termin.ProjektId = UtilInt.NZ(cmbTerminart.SelectedValue, tpTermin.VorgabeTerminart)
        _Termin.KdNr = UtilInt.NZ(txtKunde.Text)
        _Termin.ProjektNr = UtilString.NZ(cmbProjekt.Text)
        _Termin.Beschreibung = UtilString.NZ(txtBeschreibung.Text)
        If UtilString.IsStringLeer(_Termin.Sachbearbeiter) Then _Termin.Sachbearbeiter = ZugriffRecht.GetCurrentUserName

        ' A group books all its members, any other resource itself.
        Dim Objekte() As tpObjekt = {Ressource}
        ' A group with no members falls back to booking the group itself.
        If tpObjekt.GetTypId(Ressource.RessourceId) = tpObjekttypId.Gruppe Then
            Dim Mitglieder As List(Of tpObjekt) = tpObjekt.GetGruppe(Ressource.RessourceId)
            If Mitglieder.Count > 0 Then Objekte = Mitglieder.ToArray
        End If

        Dim Ok As Boolean
        If _Status = tpTerminDetailsStatus.Bearbeiten Then
            Ok = _Termin.TerminBearbeiten(_TerminAlt, Nothing, Objekte, Nothing)
        Else
            ' Anlegen and Kopieren both take a new LfdNr here, so a copy is stored under its own
            ' number.
            _Termin.LfdNr = _Termin.NeueLfdNr
            Ok = _Termin.TerminAnlegen(Nothing, Objekte, Nothing)
            ' The Regie link is created only after a successful booking, and only when VorgangNr
            ' is not empty.
            If Ok AndAlso Not UtilString.IsStringLeer(_Termin.VorgangNr) Then _Termin.TerminRegieVerknüpfungAnlegen()
        End If
        If Not Ok Then Return False

        ' The Outlook transfer runs only after a successful save, and only when the planner's
        ' TerminNachOutlook setting is on (it defaults to off).
        If Registry.RegistryBool.GetSetting(Registry.RegistrySection.Terminplaner, "TerminNachOutlook", False) Then
            _Termin.TerminNachOutlook(True)
        End If
        ' Main may be Nothing; in that case the form just closes without refreshing any view.
        If _Main IsNot Nothing Then
            If _BestätigungDrucken Then
                _Main.LadeDruckansicht(New tpDruckListeOption(tpDruckListe.Terminbesätigung, _Termin.ProjektId, _Termin.LfdNr))
            Else
                _Main.LadeAnsicht(True)
            End If
        End If
        Return True
    End Function

#End Region

End Class
