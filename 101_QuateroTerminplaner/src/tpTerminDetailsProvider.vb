' Binds the date, time, all-day, duration, customer, project and appointment-type controls of an
' appointment form and keeps them consistent. The owning form passes its controls to the
' constructor, and the WithEvents fields then route focus, click and check events to the handlers
' here. Those handlers either recompute the duration from start and end, or push an edited
' duration back into the end date and time. Entering a customer resolves an address by number or
' search, fills its name and credit picture, and reloads the project list for that customer.
' Choosing a project can fill an empty customer field from the project's address.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class tpTerminDetailsProvider
    ''' <summary>
    ''' Read only as a fallback source for the customer name in SetAdrname.
    ''' </summary>
    Public Property CurrentTermin As tpTermin

    Dim WithEvents _DatumVonDateTimePicker As Quatero.Controls.EvrovanDateTimePicker
    Dim WithEvents _DatumBisDateTimePicker As Quatero.Controls.EvrovanDateTimePicker
    Dim WithEvents _ZeitVonComboBox As System.Windows.Forms.ComboBox
    Dim WithEvents _ZeitBisComboBox As System.Windows.Forms.ComboBox
    Dim WithEvents _GanztägigCheckBox As System.Windows.Forms.CheckBox
    Dim WithEvents _DauerTextBox As System.Windows.Forms.TextBox
    Dim WithEvents _KundeTextBox As Quatero.Controls.EvrovanTextBox
    Dim WithEvents _KundeNameTextBox As System.Windows.Forms.TextBox
    Dim WithEvents _KundeBonitätPictureBox As Adressen.Allgemein.BonitätPictureBox
    Dim WithEvents _KundeButton As System.Windows.Forms.Button
    Dim WithEvents _ProjektComboBox As Quatero.Controls.EvrovanMCComboBox
    Dim WithEvents _ProjektButton As System.Windows.Forms.Button
    Dim WithEvents _TerminartComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Re-entry guard for the customer text handler, because SetAdrname writes back into the same
    ''' text box.
    ''' </summary>
    Dim _KundeTextBoxGeändertRunning As Boolean = False
    ''' <summary>
    ''' Kept so its TopMost flag can be lowered while an address search window is open.
    ''' </summary>
    Dim _Form As Basis.Forms.EvrovanForm

    Public Sub New(ByVal Form As Basis.Forms.EvrovanForm, ByVal DatumVonDateTimePicker As Quatero.Controls.EvrovanDateTimePicker, ByVal DatumBisDateTimePicker As Quatero.Controls.EvrovanDateTimePicker, _
                   ByVal ZeitVonComboBox As System.Windows.Forms.ComboBox, ByVal ZeitBisComboBox As System.Windows.Forms.ComboBox, ByVal GanztägigCheckBox As System.Windows.Forms.CheckBox, ByVal DauerTextBox As System.Windows.Forms.TextBox, ByVal KundeTextBox As Quatero.Controls.EvrovanTextBox, _
                   ByVal KundeNameTextBox As System.Windows.Forms.TextBox, ByVal KundeBonitätPictureBox As Adressen.Allgemein.BonitätPictureBox, ByVal KundeButton As System.Windows.Forms.Button, ByVal ProjektComboBox As Quatero.Controls.EvrovanMCComboBox, ByVal ProjektButton As System.Windows.Forms.Button, ByVal TerminartComboBox As System.Windows.Forms.ComboBox)
        ' Assigning each WithEvents field attaches the Handles methods below, so the handlers are
        ' live as soon as construction ends.
        _Form = Form
        _DatumVonDateTimePicker = DatumVonDateTimePicker
        _DatumBisDateTimePicker = DatumBisDateTimePicker

        _ZeitVonComboBox = ZeitVonComboBox
        _ZeitBisComboBox = ZeitBisComboBox

        _GanztägigCheckBox = GanztägigCheckBox
        _DauerTextBox = DauerTextBox

        _KundeTextBox = KundeTextBox
        _KundeNameTextBox = KundeNameTextBox
        _KundeBonitätPictureBox = KundeBonitätPictureBox
        _KundeButton = KundeButton

        _ProjektComboBox = ProjektComboBox
        _ProjektButton = ProjektButton

        _TerminartComboBox = TerminartComboBox
    End Sub

    ''' <summary>
    ''' Returns the start as the picker's date combined with a time of day. The picker's own time
    ''' part is ignored. If the start time text is empty, the function falls through and returns the
    ''' default Date. If an exception occurs, it shows a message box and also returns the default
    ''' Date.
    ''' </summary>
    Public Function GetTerminVon() As Date
        Try
            If _ZeitVonComboBox.Text <> "" Then
                ' For an all-day entry, the time comes from the AnfangGanzerTag setting, not from
                ' the combo box. The combo box text must still be non-empty to reach this branch.
                If _GanztägigCheckBox.Checked = True Then
                    Dim x As Integer
                    Dim y As Integer
                    Try
                        Dim Anfangszeit As String = UtilString.NZ(UtilControls.NZMaskedControl(basis.Vorgaben.Vorgabe.GetVorgabewert("AnfangGanzerTag", "06:00"), "06:00"), "06:00")

                        ' "07:30" splits into hour 7 and minute 30. "7" has no colon, so the hour
                        ' becomes 7 and the minute keeps its initial 0.
                        Dim spl() As String = Anfangszeit.Split(":")
                        If spl.Count > 1 Then
                            x = spl(0)
                            y = spl(1)
                        Else
                            x = Anfangszeit
                        End If

                        ' Out-of-range parts fall back individually: an hour above 23 becomes 6,
                        ' and a minute above 59 becomes 0.
                        If x > 23 Then
                            x = 6
                        End If

                        If y > 59 Then
                            y = 0
                        End If
                    Catch ex As Exception
                        ' If the setting cannot be parsed, the start falls back to 06:00.
                        x = 6
                        y = 0
                    End Try

                    Return New Date(_DatumVonDateTimePicker.Value.Year, _DatumVonDateTimePicker.Value.Month, _DatumVonDateTimePicker.Value.Day, x, y, 0)
                Else
                    ' CDate parses the combo box text under the current culture, and only its hour
                    ' and minute are kept.
                    Return New Date(_DatumVonDateTimePicker.Value.Year, _DatumVonDateTimePicker.Value.Month, _DatumVonDateTimePicker.Value.Day, CDate(_ZeitVonComboBox.Text).Hour, CDate(_ZeitVonComboBox.Text).Minute, 0)
                End If
            End If
        Catch ex As Exception
            MsgBox("#tpTerminDetailsProvider:GetTerminVon# " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetTerminVon for the end, using the end picker and end combo box. For all-day
    ''' entries, the end is derived as the configured day start plus the StundenGanzerTag hours.
    ''' </summary>
    Public Function GetTerminBis() As Date
        Try
            If _ZeitBisComboBox.Text <> "" Then
                If _GanztägigCheckBox.Checked = True Then
                    Dim x As Integer
                    Dim y As Integer
                    Try
                        Dim Anfangszeit As String = UtilString.NZ(UtilControls.NZMaskedControl(basis.Vorgaben.Vorgabe.GetVorgabewert("AnfangGanzerTag", "06:00"), "06:00"), "06:00")
                        ' Periods are turned into commas before parsing, so "8.5" and "8,5" reach
                        ' CDbl in the same form.
                        Dim Dauer As String = UtilString.NZ(basis.Vorgaben.Vorgabe.GetVorgabewert("StundenGanzerTag", "10").Replace(".", ","), "10")

                        Dim spl() As String = Anfangszeit.Split(":")
                        If spl.Count > 1 Then
                            ' The whole hours of the duration are added to the start hour. The
                            ' minute gains 60 times whatever UtilDouble.GetNachkomma yields for
                            ' the duration text.
                            x = CInt(spl(0)) + Math.Floor(CDbl(Dauer))
                            y = CInt(spl(1)) + (60 * UtilDouble.GetNachkomma(Dauer))
                        Else
                            x = Anfangszeit
                            y = 60 * UtilDouble.GetNachkomma(Dauer)
                        End If

                        ' An hour past 23 collapses to 20:00's hour. It is not wrapped into the
                        ' next day.
                        If x > 23 Then
                            x = 20
                        End If

                        ' Minute overflow is carried into the hour. For example, start 08:45 with
                        ' an added 30 minutes gives y=75, so Stunden=1, x becomes 9 and y becomes
                        ' 15. At hour 23 or later, the minutes are simply zeroed.
                        If y > 59 Then
                            If x < 23 Then
                                Dim Stunden As Integer = UtilInt.NZ(Fix(y / 60))
                                x = x + Stunden
                                y = y - (60 * Stunden)
                            Else
                                y = 0
                            End If
                        End If
                    Catch ex As Exception
                        ' Any parse failure makes the all-day end 20:00.
                        x = 20
                        y = 0
                    End Try

                    Return New Date(_DatumBisDateTimePicker.Value.Year, _DatumBisDateTimePicker.Value.Month, _DatumBisDateTimePicker.Value.Day, x, y, 0)
                Else
                    Return New Date(_DatumBisDateTimePicker.Value.Year, _DatumBisDateTimePicker.Value.Month, _DatumBisDateTimePicker.Value.Day, CDate(_ZeitBisComboBox.Text).Hour, CDate(_ZeitBisComboBox.Text).Minute, 0)
                End If
            End If
        Catch ex As Exception
            MsgBox("#tpTerminDetailsProvider:GetTerminBis# " & Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Duration in hours, rounded to two decimals. Both ends are converted to whole minutes since
    ''' 1899-12-31 and then subtracted. For example, 08:00 to 16:30 on the same day gives 510
    ''' minutes, which is 8.5. A default Date returned by either getter takes part in the
    ''' subtraction as it is.
    ''' </summary>
    Private Function GetDauer() As Double
        Dim x As Date = GetTerminVon()
        Dim y As Date = GetTerminBis()

        Dim DiffVon As Integer = DateDiff(DateInterval.Minute, DateSerial(1899, 12, 31), x)
        Dim DiffBis As Integer = DateDiff(DateInterval.Minute, DateSerial(1899, 12, 31), y)

        Dim res As Double = Math.Round((DiffBis - DiffVon) / 60, 2)
        Return res
    End Function

    Public Sub SetDauer()
        ' The Double is converted implicitly to text, so the decimal separator follows the current
        ' culture.
        _DauerTextBox.Text = GetDauer()
    End Sub


    ''' <summary>
    ''' Computes the end from the start plus the duration text, then writes it to the end picker and
    ''' end combo box. Whole hours are added first, then 60 times GetNachkomma of the text as
    ''' minutes. Any failure, such as non-numeric duration text, leaves the end unchanged without
    ''' notice.
    ''' </summary>
    Public Sub SetDauerToControls()
        Try
            Dim x As Date = GetTerminVon()

            Dim y As Date = x.AddHours(Math.Floor(CDbl(_DauerTextBox.Text)))
            y = y.AddMinutes(60 * UtilDouble.GetNachkomma(_DauerTextBox.Text))

            ' Leaves the controls untouched when both already show the computed end.
            If y = _DatumBisDateTimePicker.Value And _ZeitBisComboBox.Text = y.ToShortTimeString Then
                Exit Sub
            End If

            _DatumBisDateTimePicker.Value = y
            _ZeitBisComboBox.Text = y.ToShortTimeString
        Catch ex As Exception
            'nix
        End Try
    End Sub

    ''' <summary>
    ''' A checked all-day box disables the time and duration inputs, and an unchecked box enables
    ''' them.
    ''' </summary>
    Public Sub SetGangztägigStatus()
        If _GanztägigCheckBox.Checked Then
            SetGanztägig(False)
        Else
            SetGanztägig(True)
        End If
    End Sub

    ''' <summary>
    ''' The parameter is the Enabled state applied to the two time combo boxes and the duration box.
    ''' </summary>
    Private Sub SetGanztägig(ByVal value As Boolean)
        _ZeitVonComboBox.Enabled = value
        _ZeitBisComboBox.Enabled = value
        _DauerTextBox.Enabled = value
    End Sub

    ''' <summary>
    ''' A non-zero KdNr lists every order whose project has that number as its customer or site
    ''' address. Zero lists only the newest 100 orders. Both lists are sorted by descending order
    ''' number. KdNr is an Integer, so only digits enter the SQL text.
    ''' </summary>
    Public Sub LoadProjekt(Optional ByVal KdNr As Integer = 0)
        Dim sql As String
        If KdNr <> 0 Then
            sql = "SELECT Auftrag.AuftragNr AS Projekt, Projekte.Bezeichnung, Projekte.KundenSuchName AS Suchname, dbo.AB_GetStringFromStatus([Status]) As [Aktueller Status], Auftrag.RechnungNr AS Rechnung,  Projekte.AnlageDatum " & _
                  "FROM Auftrag LEFT JOIN Projekte ON Auftrag.AuftragNr = Projekte.ProjektNr  " & _
                  "WHERE Isnull(Projekte.AdrKunde,0) = " & KdNr & " OR Isnull(Projekte.AdrBaustelle, 0) = " & KdNr & " " & _
                  "ORDER BY Auftrag.AuftragNr DESC"
        Else
            sql = "SELECT TOP 100 Auftrag.AuftragNr AS Projekt, Projekte.Bezeichnung, Projekte.KundenSuchName AS Suchname, dbo.AB_GetStringFromStatus([Status]) As [Aktueller Status], Auftrag.RechnungNr AS Rechnung,  Projekte.AnlageDatum " & _
                   "FROM Auftrag LEFT JOIN Projekte ON Auftrag.AuftragNr = Projekte.ProjektNr  " & _
                   "ORDER BY Auftrag.AuftragNr DESC"
        End If
        Dim dtb = tpConnect.SqlConnector.GetData(sql)
        ' The data is fetched first. The combo box is then cleared and configured for five columns
        ' before the table is assigned. Four widths are given for the five columns.
        _ProjektComboBox.Items.Clear()
        _ProjektComboBox.LoadingType = 1
        _ProjektComboBox.SourceDataString = {"Projekt", "Bezeichnung", "Suchname", "Aktueller Status", "Rechnung"}
        _ProjektComboBox.ColumnNum = 5
        _ProjektComboBox.ColumnWidth = "100;130;130;110"
        _ProjektComboBox.SourceDataTable = dtb
    End Sub

    ''' <summary>
    ''' Prefers the project's AdrBaustelle. AdrKunde is used only when that value is missing, blank
    ''' or numerically empty. The quotes in ProjektNr are doubled for the SQL literal, and the
    ''' looked-up string is converted to Integer on return.
    ''' </summary>
    Public Function GetAdrZuProjekt(ByVal ProjektNr As String) As Integer
        Dim AdrNr As String = tpConnect.SqlConnector.DLookUp("AdrBaustelle", "Projekte", "ProjektNr='" & Replace(ProjektNr, "'", "''") & "'")
        If AdrNr Is Nothing OrElse UtilString.IsStringLeer(AdrNr) OrElse UtilInt.NumLeer(AdrNr) Then
            AdrNr = tpConnect.SqlConnector.DLookUp("AdrKunde", "Projekte", "ProjektNr='" & Replace(ProjektNr, "'", "''") & "'")
            Return AdrNr
        Else
            Return AdrNr
        End If
    End Function

    ''' <summary>
    ''' Fills the customer from the selected project only when a project is entered and the customer
    ''' field is blank or numerically empty. It then refreshes the name, credit picture and project
    ''' list through SetAdrname.
    ''' </summary>
    Public Sub ProjektAdrEintragen()
        If Not UtilString.IsStringLeer(_ProjektComboBox.Text) Then
            If UtilString.IsStringLeer(_KundeTextBox.Text) OrElse UtilInt.NumLeer(_KundeTextBox.Text) Then
                _KundeTextBox.Text = GetAdrZuProjekt(_ProjektComboBox.Text)
                SetAdrname()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same fallback pattern as GetAdrZuProjekt, applied to the KleinteilKopf row: B_KundenNummer
    ''' first, then KundenNummer.
    ''' </summary>
    Public Function GetAdrZuVorgang(ByVal VorgangsNrOhneLfdNr As String) As Integer
        Dim AdrNr As String = tpConnect.SqlConnector.DLookUp("B_KundenNummer", "KleinteilKopf", "Nummer='" & Replace(VorgangsNrOhneLfdNr, "'", "''") & "'")
        If AdrNr Is Nothing OrElse UtilString.IsStringLeer(AdrNr) OrElse UtilInt.NumLeer(AdrNr) Then
            AdrNr = tpConnect.SqlConnector.DLookUp("KundenNummer", "KleinteilKopf", "Nummer='" & Replace(VorgangsNrOhneLfdNr, "'", "''") & "'")
            Return AdrNr
        Else
            Return AdrNr
        End If
    End Function


    ''' <summary>
    ''' The silent variant, with no address message and no change to the appointment type.
    ''' </summary>
    Public Sub SetAdrname()
        SetAdrname(False)
    End Sub

    ''' <summary>
    ''' Resolves the customer field into an address and fills the dependent controls.
    ''' </summary>
    Public Sub SetAdrname(ByVal MeldungAusgeben As Boolean)
        Dim objdt As Adressen.Allgemein.Adresse

        ' The customer number -1 combined with a project takes the name from the order's group-2
        ' address row. Nothing else is changed in that case.
        If UtilInt.NZ(_KundeTextBox.Text) = -1 AndAlso Not UtilString.IsStringLeer(_ProjektComboBox.Text) Then
            _KundeNameTextBox.Text = tpConnect.SqlConnector.DLookUp("Name1", "Auftrag_Adr", "Gruppe=2 AND AuftragNr='" & Replace(_ProjektComboBox.Text, "'", "''") & "'")
        Else
            ' This path is reached for non-blank text that is either non-numeric or has a non-zero
            ' numeric value. Blank or zero text falls to the CurrentTermin name at the end.
            If Not UtilString.IsStringLeer(_KundeTextBox.Text) And (Not IsNumeric(_KundeTextBox.Text) OrElse Not UtilInt.NZ(_KundeTextBox.Text) = 0) Then
                ' A non-zero number loads that customer directly. Other text, for which UtilInt.NZ
                ' yields 0, opens a customer search seeded with the text.
                If Not UtilInt.NZ(_KundeTextBox.Text) = 0 Then
                    objdt = New Adressen.Allgemein.Adresse(UtilInt.NZ(_KundeTextBox.Text), Adressen.Allgemein.AdrGruppe.Kunde)
                    objdt.Nachlesen()
                    If MeldungAusgeben Then objdt.MeldungAusgeben()
                Else
                    ' TopMost is lowered during the search so the search window is not hidden
                    ' behind this form. It is raised again afterwards.
                    If _Form.TopMost Then
                        _Form.TopMost = False
                        objdt = Adressen.Allgemein.Adresse.Suchen(Adressen.Allgemein.AdrGruppe.Kunde, _KundeTextBox.Text)
                        _Form.TopMost = True
                    Else
                        objdt = Adressen.Allgemein.Adresse.Suchen(Adressen.Allgemein.AdrGruppe.Kunde, _KundeTextBox.Text)
                    End If
                End If


                If Not objdt Is Nothing Then
                    _KundeTextBox.Text = objdt.Nummer
                    _KundeNameTextBox.Text = objdt.Name1
                    _KundeBonitätPictureBox.Bonität = objdt.Bonität
                    ' Reloading with the resolved number limits the project list to this
                    ' customer's projects.
                    LoadProjekt(objdt.Nummer)

                    ' Only the user-typed path, which passes True, adopts the customer's default
                    ' appointment type, and only when that type is positive.
                    If MeldungAusgeben Then
                        If objdt.Terminart > 0 Then
                            _TerminartComboBox.SelectedValue = objdt.Terminart
                        End If
                    End If
                End If
            Else
                If Not CurrentTermin Is Nothing AndAlso Not UtilString.IsStringLeer(CurrentTermin.KdName1) Then
                    _KundeNameTextBox.Text = CurrentTermin.KdName1
                End If
            End If
        End If
    End Sub

    Private Sub GanztägigCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _GanztägigCheckBox.CheckedChanged
        SetGangztägigStatus()
    End Sub

    ''' <summary>
    ''' Editing the duration moves the end. Editing a time or date moves the duration.
    ''' </summary>
    Private Sub DauerTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DauerTextBox.LostFocus
        SetDauerToControls()
    End Sub

    Private Sub ZeitVonComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ZeitVonComboBox.LostFocus
        ' Normalises the typed start time through UtilString.GetTime. The default comes from the
        ' TerminScalaVon setting, which itself defaults to 6.
        Dim DefaultStartzeit As String = UtilString.GetTime(basis.Vorgaben.Vorgabe.GetVorgabewert("TerminScalaVon", 6), "00:00")
        _ZeitVonComboBox.Text = UtilString.GetTime(_ZeitVonComboBox.Text, DefaultStartzeit)

        SetDauer()
    End Sub

    Private Sub ZeitBisComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ZeitBisComboBox.LostFocus
        ' The same normalisation for the end time, using TerminScalaBis with a default of 22.
        Dim DefaultEndzeit As String = UtilString.GetTime(basis.Vorgaben.Vorgabe.GetVorgabewert("TerminScalaBis", 22), "00:00")
        _ZeitBisComboBox.Text = UtilString.GetTime(_ZeitBisComboBox.Text, DefaultEndzeit)

        SetDauer()
    End Sub

    ''' <summary>
    ''' Not attached through Handles, so the owner must wire it up. It keeps the end date from
    ''' falling before the start date by copying the start value over.
    ''' </summary>
    Public Sub DatumVonDateTimePicker_ValueChangedThreadSave(ByVal sender As Object, ByVal e As System.EventArgs)
        If _DatumVonDateTimePicker.Value > _DatumBisDateTimePicker.Value Then
            _DatumBisDateTimePicker.Value = _DatumVonDateTimePicker.Value
        End If
    End Sub

    Private Sub DatumVonDateTimePicker_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DatumVonDateTimePicker.LostFocus
        SetDauer()
    End Sub

    Private Sub DatumBisDateTimePicker_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DatumBisDateTimePicker.LostFocus
        SetDauer()
    End Sub

    Private Sub ProjektComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ProjektComboBox.Leave
        ProjektAdrEintragen()
    End Sub

    ''' <summary>
    ''' The flag makes a nested raise during SetAdrname return at once instead of resolving the
    ''' address again.
    ''' </summary>
    Private Sub KundeTextBox_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles _KundeTextBox.TextDurchEingabeGeaendert
        If _KundeTextBoxGeändertRunning Then
            Exit Sub
        Else
            _KundeTextBoxGeändertRunning = True
            SetAdrname(True)
            _KundeTextBoxGeändertRunning = False
        End If
    End Sub

    ''' <summary>
    ''' Opens an unfiltered customer search. A chosen customer fills the number, name and credit
    ''' picture, always applies a positive default appointment type, and reloads that customer's
    ''' projects.
    ''' </summary>
    Private Sub KundeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _KundeButton.Click
        Dim objdt As Adressen.Allgemein.Adresse
        If _Form.TopMost Then
            _Form.TopMost = False
            objdt = Adressen.Allgemein.Adresse.Suchen(Adressen.Allgemein.AdrGruppe.Kunde)
            _Form.TopMost = True
        Else
            objdt = Adressen.Allgemein.Adresse.Suchen(Adressen.Allgemein.AdrGruppe.Kunde)
        End If

        If Not objdt Is Nothing Then
            _KundeTextBox.Text = objdt.Nummer
            _KundeNameTextBox.Text = objdt.Name1
            _KundeBonitätPictureBox.Bonität = objdt.Bonität
            If objdt.Terminart > 0 Then
                _TerminartComboBox.SelectedValue = objdt.Terminart
            End If
            LoadProjekt(objdt.Nummer)
        End If
    End Sub


    ''' <summary>
    ''' Outside test mode, this runs GetProjektRegieauftragSuche through
    ''' basis.App.AccessApplication. A non-blank result is turned into an object by ObjectGenerator,
    ''' and its VorgangNr becomes the project text, which may then fill the customer.
    ''' </summary>
    Private Sub ProjektButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ProjektButton.Click
        If Not basis.App.IsTest Then
            Dim Result As String = basis.App.AccessApplication.Run("GetProjektRegieauftragSuche", "", True, False)

            If Not UtilString.IsStringLeer(Result) Then
                Dim objid = ObjectGenerator.GenerateObjectInctance(Result)
                If Not objid Is Nothing Then
                    _ProjektComboBox.Text = objid.VorgangNr
                    ProjektAdrEintragen()
                End If
            End If
        Else
            MsgBox("Diese Funktion steht nur in der Quatero Vollversion zur Verfügung.")
        End If
    End Sub
End Class
