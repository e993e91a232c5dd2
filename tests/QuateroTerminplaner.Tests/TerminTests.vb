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
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (" & AngestelltenNr & ", 4, '" & Name & "', '" & Name & "')")
        tpConnect.MonteurAnpassen(AngestelltenNr, True)
        Return tpConnect.GetRessIdToAngestelltenNr(AngestelltenNr)
    End Function

    Private Shared Function Termin(Anfang As Date, Stunden As Double, RessourceId As Integer, Objekte() As tpObjekt, Optional Erinnerung As tpErinnerung = Nothing) As tpTermin
        Dim Tm As New tpTermin With {.Anfang = Anfang, .Ende = Anfang.AddHours(Stunden), .Dauer = Stunden, .RessourceId = RessourceId,
                                     .ProjektId = 1, .Beschreibung = "Wartung Therme", .KdNr = 0}
        Tm.LfdNr = Tm.NeueLfdNr
        If Erinnerung IsNot Nothing Then Erinnerung.LfdNr = Tm.LfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, Objekte, Erinnerung))
        Return Tm
    End Function

    <Fact>
    Public Sub AStaffMemberBecomesOneMechanicResource()
        Dim RessId = Monteur(31, "Huber")
        Assert.True(tpConnect.MonteurAnpassen(31, True))   ' a second call finds it
        Dim Objekt = tpObjekt.GetObjekt(RessId)
        Assert.Equal({"Huber", CStr(tpObjekttypId.Monteur), "31"}, {Objekt.Bezeichnung, CStr(Objekt.TypId), CStr(Objekt.AngestelltenNr)})
        Assert.Equal(1, SqlConnect.GetData("SELECT RessourceID FROM pm_Objekte WHERE AngestelltenNr=31").Rows.Count)
    End Sub

    <Fact>
    Public Sub AnAppointmentIsSavedAndShownInTheDayView()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4711, 1, 'MEIER', 'Karl Meier', 'Kassel')")
        Dim RessId = Monteur(32, "Schulz")
        Dim Tm As New tpTermin With {.Anfang = #3/10/2026 9:00:00 AM#, .Ende = #3/10/2026 11:30:00 AM#, .Dauer = 2.5, .RessourceId = RessId,
                                     .ProjektId = 1, .Beschreibung = "Heizung entlüften", .KdNr = 4711}
        Tm.LfdNr = Tm.NeueLfdNr
        Assert.True(Tm.TerminAnlegen(Nothing, {tpObjekt.GetObjekt(RessId)}, Nothing))

        ' The planner's main window on that day (mechanics, all appointment types).
        Dim Planer = tpMain.Create()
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
        For Each Tag In {#3/20/2026#, #3/21/2026#}
            Assert.Contains(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, Tag), Function(t) t.LfdNr = Tm.LfdNr)
        Next
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 0, #3/22/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Monteur, 2, #3/20/2026#), Function(t) t.LfdNr = Tm.LfdNr)
        Assert.DoesNotContain(tpConnect.GetTagesTermine(tpObjekttypId.Fahrzeug, 0, #3/20/2026#), Function(t) t.LfdNr = Tm.LfdNr)
    End Sub

    <Fact>
    Public Sub AGroupAppointmentIsBookedOnEachMember()
        Dim Mitglieder = {Monteur(33, "Lang"), Monteur(34, "Kurz")}
        Dim Gruppe As New tpObjekt With {.RessourceId = tpObjekt.GetNextNummer, .Bezeichnung = "Team Nord", .TypId = tpObjekttypId.Gruppe}
        Gruppe.Anlegen()
        Allgemein.tpObjekt.GruppenZuordnungAnlegen(Gruppe.RessourceId, Mitglieder.Select(Function(id) CType(New tpObjekt(id), Allgemein.tpObjekt)).ToList)

        Dim Tm = Termin(#3/12/2026 8:00:00 AM#, 4, Gruppe.RessourceId, tpObjekt.GetGruppe(Gruppe.RessourceId).ToArray)

        Dim Gebucht = tpConnect.GetTagesTermine(tpObjekttypId.Alle, 0, #3/12/2026#).Where(Function(t) t.LfdNr = Tm.LfdNr).Select(Function(t) t.RessourceId)
        Assert.Equal({Mitglieder(0), Mitglieder(1), Gruppe.RessourceId}, Gebucht.OrderBy(Function(id) id))
        ' The members' bookings name the group as their parent, the group's own row none.
        Dim Eltern = SqlConnect.GetData("SELECT RessDADID FROM pm_RessourcenBelegung WHERE TeilaufgabeNr=" & Tm.LfdNr & " ORDER BY RessourceID")
        Assert.Equal({Gruppe.RessourceId, Gruppe.RessourceId, -1}, Eltern.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub

    <Fact>
    Public Sub AReminderIsDueAfterItsOffsetUntilPostponed()
        Dim RessId = Monteur(35, "Vogel")
        Dim Anfang = Date.Now.AddHours(-1)
        Dim Tm = Termin(Anfang, 2, RessId, {tpObjekt.GetObjekt(RessId)}, New tpErinnerung(1, 0, 0.5, "Kunde anrufen", 0))
        Assert.True(tpErinnerung.CheckFälligeErinnerungen())   ' start + 30 minutes has passed

        Dim Erinnerung = Tm.GetErinnerung()
        Assert.Equal("Kunde anrufen", Erinnerung.Meldung)
        Assert.True(Erinnerung.ErneutErinnern(Anfang, 60))       ' again in an hour
        Assert.False(tpErinnerung.CheckFälligeErinnerungen())
    End Sub

End Class
