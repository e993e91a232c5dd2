' Exercises the planner on the database. Mechanics are made from address rows, and appointments
' are created through tpTermin. They are then read back through tpConnect's day, week and month
' queries, the planner window and its dialogs. The helper Monteur turns an address into a resource
' and returns its ID, and Termin builds and stores an appointment on given objects. Tests use
' distinct staff numbers, mostly separate days, and filter by LfdNr, so rows left by other tests
' do not disturb them. Modal boxes are handled by Windows Forms timers, which tick on the test's
' thread while the modal loop runs.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Terminplaner
Imports Quatero.Terminplaner.Allgemein
Imports Xunit
Imports tpObjekt = Quatero.Terminplaner.tpObjekt
Imports tpTermin = Quatero.Terminplaner.tpTermin

''' <summary>The scheduler's resources, appointments and reminders on the SQL Server stand-in.</summary>
Public Class TerminTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")   ' the day goes to the procedures as the program writes it
        App.IsTest = True
    End Sub

    ''' <summary>A staff member (address group 4) taken into the planner as a mechanic, as the staff screen does.</summary>
    Private Shared Function Monteur(AngestelltenNr As Integer, Name As String) As Integer
        ' SuchName and Name1 both get the name, so views that show either column show it.
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (" & AngestelltenNr & ", 4, '" & Name & "', '" & Name & "')")
        ' True takes the staff member in as a mechanic. The resource ID is looked up by staff
        ' number only afterwards, so the two calls must come in this order.
        tpConnect.MonteurAnpassen(AngestelltenNr, True)
        Return tpConnect.GetRessIdToAngestelltenNr(AngestelltenNr)
    End Function

    ''' <summary>
    ''' Builds an appointment ending Stunden hours after Anfang, for project type 1 and no customer,
    ''' and stores it on the given objects.
    ''' </summary>
    Private Shared Function Termin(Anfang As Date, Stunden As Double, RessourceId As Integer, Objekte() As tpObjekt, Optional Erinnerung As tpErinnerung = Nothing) As tpTermin
        Dim Tm As New tpTermin With {.Anfang = Anfang, .Ende = Anfang.AddHours(Stunden), .Dauer = Stunden, .RessourceId = RessourceId,
                                     .ProjektId = 1, .Beschreibung = "Wartung Therme", .KdNr = 0}
        ' The running number is drawn before saving and copied to the reminder, so the reminder
        ' row refers to this appointment.
        Tm.LfdNr = Tm.NeueLfdNr
        If Erinnerung IsNot Nothing Then Erinnerung.LfdNr = Tm.LfdNr
        ' A failed creation fails the calling test here rather than in a later lookup.
        Assert.True(Tm.TerminAnlegen(Nothing, Objekte, Erinnerung))
        Return Tm
    End Function

    <Fact>
    Public Sub AStaffMemberBecomesOneMechanicResource()
        Dim RessId = Monteur(31, "Huber")
        ' A second call for the same staff number still returns True and, as the count below
        ' checks, adds no second pm_Objekte row.
        Assert.True(tpConnect.MonteurAnpassen(31, True))   ' a second call finds it
        Dim Objekt = tpObjekt.GetObjekt(RessId)
        Assert.Equal({"Huber", CStr(tpObjekttypId.Monteur), "31"}, {Objekt.Bezeichnung, CStr(Objekt.TypId), CStr(Objekt.AngestelltenNr)})
        Assert.Equal(1, SqlConnect.GetData("SELECT RessourceID FROM pm_Objekte WHERE AngestelltenNr=31").Rows.Count)
    End Sub

    <Fact>
    Public Sub AnAppointmentIsSavedAndShownInTheDayView()
        ' The day view is expected to show this customer's SuchName as KdName and Ort as KdOrt.
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4711, 1, 'MEIER', 'Karl Meier', 'Kassel')")
        Dim RessId = Monteur(32, "Schulz")
        Dim Tm As New tpTermin With {.Anfang = #3/10/2026 9:00:00 AM#, .Ende = #3/10/2026 11:30:00 AM#, .Dauer = 2.5, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Heizung entlüften", .KdNr = 4711}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        ' The planner's main window on that day (mechanics, all appointment types).
        Dim Planer = tpMain.Create()
        ' ShowDay is called on the shown window. The appointment is picked from the calendar's
        ' list by LfdNr, and Single fails if it appears twice or not at all.
        Planer.Show()
        Planer.ShowDay(#3/10/2026#)
        Dim Tag = Planer.GetKalender().Termine.Single(Function(t) t.LfdNr = Tm.LfdNr)
        Planer.Close()
        Assert.Equal({"Heizung entlüften", "MEIER", "Kassel", CStr(RessId)}, {Tag.Beschreibung, Tag.KdName, Tag.KdOrt, CStr(Tag.RessourceId)})
        Assert.Equal({#3/10/2026 9:00:00 AM#, #3/10/2026 11:30:00 AM#}, {Tag.Anfang, Tag.Ende})
    End Sub

    <Fact>
    Public Sub TheDayListKeepsToItsDayTypeAndResourceKind()
        Dim RessId = Monteur(36, "Roth")
        Dim Tm = Termin(#3/20/2026 10:00:00 PM#, 3, RessId, {tpObjekt.GetObjekt(RessId)})   ' until 1 o'clock the next day
        ' Starting at 22:00 and lasting 3 hours, the appointment crosses midnight. Both day lists
        ' must hold it, and the third day's list must not.
        For Each Tag In {#3/20/2026#, #3/21/2026#}
            Assert.Contains(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, Tag), Function(t) t.LfdNr = Tm.LfdNr)
        Next
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, #3/22/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        ' With 2 instead of 0 as the second argument, or with the vehicle type instead of
        ' mechanics, the same day's list leaves it out.
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 2, #3/20/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Fahrzeug, 0, #3/20/2026#), Function(t) t.LfdNr = Tm.LfdNr)
    End Sub

    <Fact>
    Public Sub AGroupAppointmentIsBookedOnEachMember()
        Dim Mitglieder = {Monteur(33, "Lang"), Monteur(34, "Kurz")}
        ' The group's ID is drawn after both members exist, and the ordered comparison below
        ' expects it to sort after theirs.
        Dim Gruppe As New tpObjekt With {.RessourceId = tpObjekt.GetNextNummer, .Bezeichnung = "Team Nord", .TypId = tpObjekttypId.Gruppe}
        Gruppe.Anlegen()
        ' The members are linked to the group as Allgemein.tpObjekt items built from their
        ' resource IDs.
        Allgemein.tpObjekt.GruppenZuordnungAnlegen(Gruppe.RessourceId, Mitglieder.Select(Function(id) CType(New tpObjekt(id), Allgemein.tpObjekt)).ToList)

        ' The appointment is created on the group, with the group's members as its objects.
        Dim Tm = Termin(#3/12/2026 8:00:00 AM#, 4, Gruppe.RessourceId, tpObjekt.GetGruppe(Gruppe.RessourceId).ToArray)

        Dim Gebucht = tpConnect.GetTagesTermine(tpObjekttypId.Alle, 0, #3/12/2026#).Where(Function(t) t.LfdNr = Tm.LfdNr).Select(Function(t) t.RessourceId)
        ' Across all types, this LfdNr has three bookings: one for each member and one for the
        ' group itself.
        Assert.Equal({Mitglieder(0), Mitglieder(1), Gruppe.RessourceId}, Gebucht.OrderBy(Function(id) id))
        ' The members' bookings name the group as their parent, the group's own row none.
        Dim Eltern = SqlConnect.GetData("SELECT RessDADID FROM pm_RessourcenBelegung WHERE TeilaufgabeNr=" & Tm.LfdNr & " ORDER BY RessourceID")
        ' Ordered by RessourceID, each member booking carries the group's ID in RessDADID, and the
        ' group's own booking carries -1.
        Assert.Equal({Gruppe.RessourceId, Gruppe.RessourceId, -1}, Eltern.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub

    <Fact>
    Public Sub AReminderIsDueAfterItsOffsetUntilPostponed()
        Dim RessId = Monteur(35, "Vogel")
        Dim Anfang = Date.Now.AddHours(-1)
        ' The appointment started an hour ago, and the reminder's 0.5 is its offset in hours, so
        ' it fell due half an hour ago.
        Dim Tm = Termin(Anfang, 2, RessId, {tpObjekt.GetObjekt(RessId)}, New tpErinnerung(1, 0, 0.5, "Kunde anrufen", 0))
        Assert.True(tpErinnerung.CheckFälligeErinnerungen())   ' start + 30 minutes has passed

        Dim Erinnerung = Tm.GetErinnerung()
        Assert.Equal("Kunde anrufen", Erinnerung.Meldung)
        Assert.True(Erinnerung.ErneutErinnern(Anfang, 60))       ' again in an hour
        ' After postponing, no reminder is due, so the check returns False.
        Assert.False(tpErinnerung.CheckFälligeErinnerungen())
    End Sub

    <Fact>
    Public Sub AnAppointmentIsShownInTheWeekAndMonthViewsOfItsDays()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4712, 1, 'KRAUSE', 'Eva Krause', 'Fulda')")
        Dim RessId = Monteur(37, "Beck")
        Dim Tm As New tpTermin With {.Anfang = #3/25/2026 2:00:00 PM#, .Ende = #3/25/2026 4:00:00 PM#, .Dauer = 2, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Kessel reinigen", .KdNr = 4712}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        Dim Planer = tpMain.Create()
        Planer.Show()
        ' The week view is opened on the Monday of the appointment's week. The following week's
        ' query and April's month query leave it out. A month query given any day of its month
        ' includes it.
        Planer.ShowWeek(#3/23/2026#)
        Dim Woche = Planer.GetKalender().Termine.Single(Function(t) t.LfdNr = Tm.LfdNr)
        Planer.Close()
        Assert.Equal({"Kessel reinigen", "KRAUSE", "Fulda", CStr(RessId)}, {Woche.Beschreibung, Woche.KdName, Woche.KdOrt, CStr(Woche.RessourceId)})
        Assert.DoesNotContain(tpConnect.GetWochenTermine(tpObjekttypId.Monteur, 0, #3/30/2026#, #4/5/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.Contains(tpConnect.GetMonatsTermine(tpObjekttypId.Monteur, 0, #3/9/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.DoesNotContain(tpConnect.GetMonatsTermine(tpObjekttypId.Monteur, 0, #4/9/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        ' GetTermin looks the appointment up by project type and running number.
        Assert.Equal("KRAUSE", tpConnect.GetTermin(Tm.ProjektId, Tm.LfdNr).KdName)
    End Sub

    <Fact>
    Public Sub AnOverlapIsFoundOnlyOnTheSameResourceAndNotWithItself()
        Dim RessA = Monteur(38, "Adler")
        Dim RessB = Monteur(39, "Bauer")
        ' Belegt holds resource A from 9:00 to 11:00, and Neu from 10:00 to 12:00 overlaps it by
        ' one hour.
        Dim Belegt = Termin(#3/26/2026 9:00:00 AM#, 2, RessA, {tpObjekt.GetObjekt(RessA)})
        Dim Neu As New tpTermin With {.Anfang = #3/26/2026 10:00:00 AM#, .Ende = #3/26/2026 12:00:00 PM#, .ProjektId = 1}
        Assert.False(Neu.CheckFrei({tpObjekt.GetObjekt(RessA)}))
        ' The same times on resource B are free, since only bookings of the given objects are
        ' checked.
        Assert.True(Neu.CheckFrei({tpObjekt.GetObjekt(RessB)}))
        Neu.Anfang = #3/26/2026 11:00:00 AM#   ' starts when the other one ends
        ' Only the start moves, so Neu now runs from 11:00 to 12:00. That touches Belegt's end
        ' without overlapping it and counts as free.
        Assert.True(Neu.CheckFrei({tpObjekt.GetObjekt(RessA)}))
        ' Checked with the flags False and True, the stored appointment does not collide with its
        ' own booking.
        Assert.True(Belegt.CheckFrei({tpObjekt.GetObjekt(RessA)}, False, True))
    End Sub

    <Fact>
    Public Sub TheSearchWindowFindsAnAppointmentByTextAndCustomer()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4713, 1, 'WOLF', 'Jan Wolf', 'Hanau')")
        Dim RessId = Monteur(40, "Kern")
        ' Seven days from today always falls in the next calendar week, which the date choice set
        ' below selects.
        Dim Tm As New tpTermin With {.Anfang = Date.Today.AddDays(7).AddHours(10), .Ende = Date.Today.AddDays(7).AddHours(12), .Dauer = 2,
                                     .RessourceId = RessId, .ProjektId = 1, .Beschreibung = "Dachrinne prüfen", .KdNr = 4713}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        ' The search window reads its date choice from this registry value.
        Quatero.Basis.Registry.RegistryStr.SaveSetting(Quatero.Basis.Registry.RegistrySection.Suche, "Suche_SuchDatumAuswahl", "Nächste Woche")
        Using Suche As New tpSuche
            Suche.Show()
            ' Types the words, clicks search and returns the LfdNr of each result row, skipping
            ' the grid's new-row placeholder.
            Dim Treffer = Function(Wort As String)
                              CType(Suche.Controls.Find("txtSuchwort", True)(0), TextBox).Text = Wort
                              CType(Suche.Controls.Find("btnSuchen", True)(0), Button).PerformClick()
                              Return CType(Suche.Controls.Find("grdSuche", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).
                                  Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("LfdNr").Value)).ToList()
                          End Function
            ' Description and customer town together find the appointment. The same description
            ' with a town it lacks does not, so every word must match.
            Assert.Contains(Tm.LfdNr, Treffer("Dachrinne Hanau"))
            Assert.DoesNotContain(Tm.LfdNr, Treffer("Dachrinne Fulda"))
        End Using
    End Sub

    <Fact>
    Public Sub ADeletedAppointmentLeavesTheDayWithItsCustomerLink()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (4714, 1, 'FUCHS', 'Ina Fuchs')")
        Dim RessId = Monteur(41, "Engel")
        Dim Tm As New tpTermin With {.Anfang = #3/27/2026 8:00:00 AM#, .Ende = #3/27/2026 9:00:00 AM#, .Dauer = 1, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Zähler tauschen", .KdNr = 4714}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        ' After deleting, neither the day list nor GetTermin finds the appointment, and the
        ' customer link rows for its LfdNr are gone too.
        Assert.True(Tm.TerminLoeschen(False))
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, #3/27/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.Null(tpConnect.GetTermin(Tm.ProjektId, Tm.LfdNr))
        Assert.Equal(0, SqlConnect.GetData("SELECT * FROM pm_TeilaufgabenKundenVerknüpfung WHERE ProjektLfdNr=" & Tm.LfdNr).Rows.Count)
    End Sub

    <Fact>
    Public Sub TheDeleteWindowOffersTodaysAppointments()
        Dim RessId = Monteur(43, "Winter")
        ' Starting at 7:00 today, it lies in the window's default range.
        Dim Tm = Termin(Date.Today.AddHours(7), 1, RessId, {tpObjekt.GetObjekt(RessId)})
        Using Fenster As New tpVorgabeTermineLoeschen   ' today to tomorrow, all resources and types
            Fenster.Show()
            Dim Zeile = CType(Fenster.Controls.Find("grdAuswahl", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells("LfdNr").Value) = Tm.LfdNr)
            ' The Ressource column shows the mechanic's name.
            Assert.Equal("Winter", CStr(Zeile.Cells("Ressource").Value))
            Assert.False(CBool(Zeile.Cells("Auswahl").Value))   ' nothing is ticked for deletion yet
        End Using
    End Sub

    <Fact>
    Public Sub OfTwinAppointmentsTheNewerOneIsDeleted()
        Dim RessId = Monteur(44, "Zwilling")
        Dim Älter = Termin(#3/30/2026 8:00:00 AM#, 1, RessId, {tpObjekt.GetObjekt(RessId)})
        ' Both appointments have the same start, length and resource. Neuer is stored second and
        ' is expected to get the higher running number.
        Dim Neuer = Termin(#3/30/2026 8:00:00 AM#, 1, RessId, {tpObjekt.GetObjekt(RessId)})
        Using Fenster As New tpVorgabeDoppelte
            Fenster.Show()
            Dim Liste = Function() CType(Fenster.Controls.Find("grdAuswahl", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).
                            Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("LfdNr").Value)).ToList()
            ' The window may list other pairs as well, so only these two numbers are compared.
            Assert.Equal({Älter.LfdNr, Neuer.LfdNr}, Liste().Where(Function(n) n = Älter.LfdNr OrElse n = Neuer.LfdNr).OrderBy(Function(n) n))

            Dim Ja As New System.Windows.Forms.Timer With {.Interval = 50}   ' answers the question before deleting
            AddHandler Ja.Tick, Sub()
                                    ' Each tick clicks btnJa on any visible modal form that has
                                    ' one and closes the others.
                                    For Each Frage In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                        Dim Knopf = Frage.Controls.Find("btnJa", True).FirstOrDefault()
                                        If Knopf IsNot Nothing Then CType(Knopf, Button).PerformClick() Else Frage.Close()
                                    Next
                                End Sub
            Ja.Start()
            CType(Fenster.Controls.Find("btnNeuereLoeschen", True)(0), Button).PerformClick()
            ' Dispose stops the timer once the click has returned, so it cannot close forms opened
            ' later.
            Ja.Dispose()
            ' The refreshed list holds no twins any more, and the day keeps only the older
            ' appointment.
            Assert.Empty(Liste())
        End Using
        Dim Tag = tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, #3/30/2026#).Where(Function(t) t.RessourceId = RessId).Select(Function(t) t.LfdNr)
        Assert.Equal({Älter.LfdNr}, Tag)
    End Sub

    <Fact>
    Public Sub AParkedAppointmentIsListedAndLeavesTheParkWhenDroppedOnADay()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (4715, 1, 'HAHN', 'Olaf Hahn')")
        Dim RessId = Monteur(45, "Lenz")
        ' The parked appointment has a description, a customer and a project type, but no day or
        ' resource yet.
        Call New ParkplatzTermin With {.Beschreibung = "Rohrbruch orten", .KundenNr = 4715, .ProjektID = 1}.Anlegen()
        ' The view filters by text, so Rohrbruch finds exactly this row and Dachrinne finds
        ' nothing. The row has origin T and shows the customer's SuchName.
        Dim Zeile = ParkplatzProvider.GetParkplatzView("Rohrbruch", False).Rows.Cast(Of DataRow).Single()
        Assert.Equal({"T", "HAHN"}, {CStr(Zeile("Herkunft")), CStr(Zeile("Kunde"))})
        Assert.Empty(ParkplatzProvider.GetParkplatzView("Dachrinne", False).Rows)

        Dim Geparkt As New ParkplatzTermin(CInt(Zeile("ID")))
        ' Nachlesen loads the stored park row into the object built from its ID before it is
        ' processed.
        Geparkt.Nachlesen()
        ' Processing puts the appointment on the given day and resource and removes it from the
        ' park.
        Assert.True(ParkplatzProvider.ParkTerminVerarbeiten(Geparkt, #3/31/2026 10:00:00 AM#, RessId))
        Assert.Contains(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, #3/31/2026#), Function(t) t.KdNr = 4715 AndAlso t.RessourceId = RessId)
        Assert.Empty(ParkplatzProvider.GetParkplatzView("Rohrbruch", False).Rows)
    End Sub

    <Fact>
    Public Sub AnEditedAppointmentTakesItsNewTypeAndTextWithItsComments()
        ' ToArray runs both inserts at once. Each ID is read as the highest ProjektID right after
        ' its insert; a lazy Select would insert again on every use of Arten.
        Dim Arten = {"Wartung", "Montage"}.Select(Function(a)
                                                      SqlConnect.RunSql("INSERT INTO pm_Projekte (Bezeichnung) VALUES ('" & a & "')")
                                                      Return CInt(SqlConnect.GetOneValue("SELECT MAX(ProjektID) FROM pm_Projekte"))
                                                  End Function).ToArray()
        Dim RessId = Monteur(46, "Sommer")
        Dim Tm As New tpTermin With {.Anfang = #4/1/2026 8:00:00 AM#, .Ende = #4/1/2026 10:00:00 AM#, .Dauer = 2, .RessourceId = RessId,
                                     .ProjektId = Arten(0), .Beschreibung = "Brenner warten", .KdNr = 0}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))
        ' A comment row keyed by the old type and running number, which the edit must carry over
        ' to the new type.
        SqlConnect.RunSql("INSERT INTO pm_TerminKommentar (ProjektID, LfdNr) VALUES (" & Arten(0) & ", " & Tm.LfdNr & ")")

        ' As the appointment window saves it: the stored appointment read twice, the new type and text set on one.
        Dim Neu = tpConnect.GetTermin(Arten(0), Tm.LfdNr)
        Neu.ProjektId = Arten(1)
        Neu.Beschreibung = "Brenner tauschen"
        Dim Zu As New System.Windows.Forms.Timer With {.Interval = 50}   ' an error box would fail the edit, not block it
        AddHandler Zu.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList().ForEach(Sub(f) f.Close())
        Zu.Start()
        ' The first read carries the new values. The second read is passed as the stored state the
        ' edit starts from.
        Assert.True(Neu.TerminBearbeiten(tpConnect.GetTermin(Arten(0), Tm.LfdNr), Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))
        Zu.Dispose()

        ' Changing the type moves the appointment: the old key finds nothing, the new key finds
        ' the new text, and the comment row now holds the new type.
        Assert.Null(tpConnect.GetTermin(Arten(0), Tm.LfdNr))
        Assert.Equal("Brenner tauschen", tpConnect.GetTermin(Arten(1), Tm.LfdNr).Beschreibung)
        Assert.Equal(Arten(1), CInt(SqlConnect.GetOneValue("SELECT ProjektID FROM pm_TerminKommentar WHERE LfdNr=" & Tm.LfdNr)))
    End Sub

    <Fact>
    Public Sub TheAppointmentWindowShowsAStoredAppointmentWithItsCustomersOrders()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (4716, 1, 'KOCH', 'Udo Koch')")
        ' This customer's project has an order of status 40. The window's order list is expected
        ' to show that order with the status text Auftrag.
        SqlConnect.RunSql("INSERT INTO Projekte (ProjektNr, Bezeichnung, AdrKunde) VALUES ('A-4716', 'Bad Koch', 4716)")
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr, Status) VALUES ('A-4716', 40)")
        Dim RessId = Monteur(47, "Graf")
        Dim Tm As New tpTermin With {.Anfang = #4/2/2026 9:00:00 AM#, .Ende = #4/2/2026 10:00:00 AM#, .Dauer = 1, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Armatur montieren", .KdNr = 4716}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        Dim Boxen As New List(Of String)   ' an error box is recorded and closed
        Dim Zu As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Zu.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList().ForEach(Sub(f)
                                                                                                                                   Boxen.Add(f.Text)
                                                                                                                                   f.Close()
                                                                                                                               End Sub)
        Zu.Start()
        Dim Planer = tpMain.Create()
        Planer.Show()
        Planer.TerminBearbeiten(Tm.ProjektId, Tm.LfdNr)   ' as a reminder or the search opens it
        Zu.Dispose()
        ' The details window stays open after TerminBearbeiten returns and is found among the open
        ' forms.
        Dim Fenster = Application.OpenForms.OfType(Of tpTerminDetails).Single()
        ' Declared as Nothing first so the lambda can call itself. It yields every control below
        ' c, depth first.
        Dim Alle As Func(Of Control, IEnumerable(Of Control)) = Nothing
        Alle = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Alle(k)))
        Dim Texte = Alle(Fenster).Select(Function(c) c.Text).ToList()
        Dim Aufträge = Alle(Fenster).OfType(Of Quatero.Controls.EvrovanMCComboBox).Single().SourceDataTable
        Fenster.Close()
        Planer.Close()
        ' No modal box opened while the window loaded, and it shows the description and the
        ' customer's Name1.
        Assert.Empty(Boxen)
        Assert.Contains("Armatur montieren", Texte)
        Assert.Contains("Udo Koch", Texte)
        Assert.Equal({"A-4716", "Auftrag"}, {CStr(Aufträge.Rows(0)("Projekt")), CStr(Aufträge.Rows(0)("Aktueller Status"))})
    End Sub

    <Fact>
    Public Sub TheConfirmationWindowListsTheAppointmentWithItsMechanicAndCustomerForPrinting()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4817, 1, 'BERG', 'Eva Berg', 'Ulm')")
        Dim RessId = Monteur(48, "Brandt")
        Dim Tm As New tpTermin With {.Anfang = #4/8/2026 9:00:00 AM#, .Ende = #4/8/2026 10:00:00 AM#, .Dauer = 1, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Heizung entlüften", .KdNr = 4817}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))
        Termin(#4/8/2026 11:00:00 AM#, 1, RessId, {tpObjekt.GetObjekt(RessId)})   ' another one, not asked for

        ' Built for one project type and running number, the window lists only that appointment.
        ' Single fails if the other one shows up.
        Using Fenster As New tpDruckenBestaetigung(Tm.ProjektId, Tm.LfdNr)
            Fenster.Show()
            Dim Zeile = CType(Fenster.Controls.Find("grdAuswahl", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow)
            ' Here the customer column shows Name1, not SuchName.
            Assert.Equal({"Brandt", "Eva Berg", "Heizung entlüften"}, {CStr(Zeile.Cells("Monteur").Value), CStr(Zeile.Cells("KdName1").Value), CStr(Zeile.Cells("Beschreibung").Value)})
        End Using
        ' The print takes the ticked rows of this computer.
        Dim Druck = tpConnect.SqlConnector.GetData("SELECT LfdNr FROM pm_BestaetigungDrucken WHERE Auswahl = 1 AND RechnerId = '" & tpConnect.SqlConnector.GetSqlComputerId().Replace("'", "''") & "'")
        ' Opening the window stored one ticked row for this computer, holding the requested
        ' appointment. The computer ID's apostrophes are doubled inside the SQL literal.
        Assert.Equal(Tm.LfdNr, CInt(Druck.Rows.Cast(Of DataRow).Single()("LfdNr")))
    End Sub

    <Fact>
    Public Sub AProjectShownInThePlannerIsBookedOnItsAppointments()
        Dim RessId = Monteur(49, "Vogt")
        Dim Tm As New tpTermin With {.Anfang = #4/9/2026 8:00:00 AM#, .Ende = #4/9/2026 12:00:00 PM#, .Dauer = 4, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Rohbau", .KdNr = 0, .ProjektNr = "P-4901"}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))
        Termin(#4/9/2026 1:00:00 PM#, 1, RessId, {tpObjekt.GetObjekt(RessId)})   ' of no project

        ' Shows project P-4901 in the planner as a resource named by its number and the given
        ' text, here P-4901 Halle.
        tpProjektObjektProvider.ProjektInTerminplanerEinblenden("P-4901", tpProjektObjektProvider.ProjektArt.P, "Halle")
        Dim Projekt = tpProjektObjektProvider.GetObjektToProjekt("P-4901", tpProjektObjektProvider.ProjektArt.P)
        Assert.Equal("P-4901 Halle", Projekt.Bezeichnung)
        Dim Gebucht = tpConnect.GetTagesTermine(tpObjekttypId.Projekt, 0, #4/9/2026#)
        ' On the project's resource, only the appointment carrying its ProjektNr is booked. The
        ' other appointment on the same day is not.
        Assert.Equal({Tm.LfdNr}, Gebucht.Where(Function(t) t.RessourceId = Projekt.RessourceId).Select(Function(t) t.LfdNr))
    End Sub

End Class
