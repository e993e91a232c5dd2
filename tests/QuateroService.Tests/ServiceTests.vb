' Runs the service clients against local SOAP test servers. Each test starts a server, stores its
' Url in the Lokal registry section and the other values it needs as Vorgaben, then calls a
' provider. It checks both what the provider answers and what the server received or now reports.
' Settings and database rows persist between tests, so each test writes the values it relies on
' before the provider is used. Dialogs the providers open modally are closed by a Windows Forms
' timer, whose ticks still run on the test's thread while the modal loop waits.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Service
Imports QuateroSoapServices
Imports Xunit

''' <summary>
''' The web-service clients of 076 against the local SOAP stand-ins, which the local settings
''' (registry section Lokal) point at; the database is the SQL Server stand-in.
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for every test, so the flag is set before any provider in that
    ''' test is created.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        App.IsTest = True
    End Sub

    <Fact>
    Public Sub NewOrdersAreParkedAndConfirmedSoTheyAreNoLongerNew()
        Using server As New AuftraegeServer("M1", "anna", "geheim")
            ' The provider finds the server through this setting, so it must be written before the
            ' provider is used below.
            RegistryStr.SaveSetting(RegistrySection.Lokal, "EvrovanService_Url", server.Url)
            ' These are the same three values the server was created with.
            VorgabeStr.SaveVorgabewert("EvrovanService_EvrovanMandant", "M1")
            VorgabeStr.SaveVorgabewert("EvrovanService_BenutzerName", "anna")
            VorgabeStr.SaveVorgabewert("EvrovanService_Passwort", "geheim")
            Dim cmd = Quatero.Basis.Datenbank.SqlConnect.CreateSqlCommand()
            ' A time window whose Von and Bis carry only a time of day on the base date for
            ' time-only values. The order's LieferZeit 08.30 lies between 8:00 and 12:00, so the
            ' parked row is expected with Zeitspanne Vormittag.
            cmd.CommandText = "INSERT INTO KT_ABA_ZEITRAUM (Von, Bis, Beschreibung) VALUES (@v, @b, 'Vormittag')"
            cmd.Parameters.AddWithValue("@v", #12/30/1899 8:00:00 AM#)
            cmd.Parameters.AddWithValue("@b", #12/30/1899 12:00:00 PM#)
            cmd.ExecuteNonQuery()
            ' The order is given as number 7 and customer 4711, followed by pairs of field name
            ' and value.
            server.AddAuftrag(7, 4711, "AnlagenStraße", "Hafenweg 3", "AnlagenPLZ", "89073", "AnlagenOrt", "Ulm",
                              "LieferDatum", "01.07.2025", "LieferZeit", "08.30", "AuftragsBemerkung", "Heizung prüfen", "BestellNummer", "B-17")

            Dim provider As New ServiceProvider
            Assert.Equal(1, provider.GetNeueAufträgeCount())
            ' Before processing, one order is waiting as new, and processing it returns True.
            Assert.True(provider.NeueAufträgeVerarbeiten())

            Dim park = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT KundenNummer, B_KundenNummer, B_Strasse, B_Ort, Termin, Zeitspanne, ArbeitsauftragBemerkung, Erteilt_Wie FROM KT_AuftragsAnnahme_Park").Rows(0)
            ' Customer, site street and town, delivery date, remark and order number come from the
            ' order's fields, and B_KundenNummer is expected as 0.
            Assert.Equal({"4711", "0", "Hafenweg 3", "Ulm", "01.07.2025", "Vormittag", "Heizung prüfen", "B-17"}, park.ItemArray.Select(Function(v) CStr(v)).ToArray())
            ' Processing confirms the order on the server, whose status becomes Eingegangen, so no
            ' new order is counted afterwards.
            Assert.Equal("Eingegangen", server.GetStatus(7))
            Assert.Equal(0, provider.GetNeueAufträgeCount())
        End Using
    End Sub

    <Fact>
    Public Sub NoticesForThisCustomerAreLoadedAndCountedUntilRead()
        Using server As New WebserviceManagerServer()
            RegistryStr.SaveSetting(RegistrySection.Lokal, "EvrovanWebserviceManager_Url", server.Url)
            VorgabeInt.SaveVorgabewert("EvrovanKundenNr", 4711)
            ' Of the four notices, two are for customer 4711 and added with True. The one added
            ' with False and the one for customer 815 stay out, which gives the count of 2.
            server.AddMeldung(4711, 1, 1, "Wartung am Sonntag", True)
            server.AddMeldung(4711, 2, 2, "Der Server zieht um", True)
            server.AddMeldung(4711, 3, 2, "Alte Warnung", False)
            server.AddMeldung(815, 4, 2, "Für einen anderen Kunden", True)

            ' The counts are read through Shared members, so the loaded notices outlive this
            ' throwaway instance.
            Call New WebserviceManagerProvider().LoadWebServiceInformation()

            Assert.Equal(2, WebserviceManagerProvider.GetAnzahlMeldungen())
            Assert.Equal(2, WebserviceManagerProvider.GetAnzahlUngelesenMeldungen())
            ' Notice 2 is returned as the newest unread warning. Once it is marked read, no unread
            ' warning is left to show and the unread count drops to 1.
            Assert.Equal("Der Server zieht um", WebserviceManagerProvider.GetNeusteUngeleseneWarnung())
            Call New WebserviceMeldung(2).SetGelesen()
            Assert.Equal(1, WebserviceManagerProvider.GetAnzahlUngelesenMeldungen())
            Assert.Equal("", WebserviceManagerProvider.GetNeusteUngeleseneWarnung())
        End Using
    End Sub

    <Fact>
    Public Sub TheSupportRecordIsSentWithTheCompanyDataAndAnUnknownKeyIsRefused()
        Using server As New SupportInfoServer("YOUR_APPLICATION_KEY")
            RegistryStr.SaveSetting(RegistrySection.Lokal, "EvrovanSupportInfo_Url", server.Url)
            VorgabeInt.SaveVorgabewert("EvrovanKundenNr", 4711)
            VorgabeStr.SaveVorgabewert("FIRMA_Name", "Berg Haustechnik")
            Dim provider As New SupportInfoProvider

            ' The first send uses the key the server accepts. After ApplicationKey is changed, the
            ' server refuses and the call returns False.
            Assert.True(provider.SendSupportInformation())
            provider.ApplicationKey = "anders"
            Assert.False(provider.SendSupportInformation())

            ' Single shows that only the accepted send was recorded. Its XML values include the
            ' company name and customer number from the settings.
            Dim empfangen = server.Empfangen.Single().Descendants().Select(Function(e) e.Value).ToList()
            Assert.Contains("Berg Haustechnik", empfangen)
            Assert.Contains("4711", empfangen)
        End Using
    End Sub

    <Fact>
    Public Sub TheRegistrationServiceRefusesAndTheLicenceStaysMissing()
        Using server As New RegistrierungServer()
            RegistryStr.SaveSetting(RegistrySection.Lokal, "EvrovanRegService_Url", server.Url)
            VorgabeInt.SaveVorgabewert("EvrovanRegService_KdNr", 4711)
            VorgabeStr.SaveVorgabewert("EvrovanRegService_KdKey", "AAAAA-BBBBB-CCCCC-DDDDD-EEEEE")
            Dim provider As New RegServiceProvider

            ' The status report at the program's start, then the registration dialog's load, whose
            ' refusal is shown in a message box (closed here).
            Assert.False(provider.StatusMelden())
            ' The refusal opens a message box. The timer closes the most recently opened form so
            ' that LoadRegistrierung can return.
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form)().LastOrDefault()?.Close()
            timer.Start()
            Assert.False(provider.LoadRegistrierung())
            timer.Stop()
            ' Each of the two calls sent the customer number once.
            Assert.Equal({"4711", "4711"}, server.Anfragen)

            ' What the main program's licence check reads: no registration key, no workplaces.
            Dim reg As New RegistrierungOnline
            ' After both refusals, no registration key is stored and the customer information
            ' reports zero workplaces.
            Assert.True(Datentypen.UtilString.IsStringLeer(reg.GetRegKey()))
            Assert.Equal(0, reg.GetKundenInformation().Arbeitsplätze)
        End Using
    End Sub

    <Fact>
    Public Sub AfterLoginTheUserIsAskedOnceAndAnUnansweredQuestionWaitsUntilTomorrow()
        VorgabeInt.SaveVorgabewert("EvrovanKundenNr", 4711)
        Dim provider As New SupportInfoProvider
        Dim gefragt As New List(Of String)
        ' Every 100 ms, each open modal form is recorded by its type name and closed without an
        ' answer.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       gefragt.Add(f.GetType().Name)
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        ' The question window (closed without an answer: ask tomorrow), then nothing on the same day.
        Assert.False(provider.CheckSendInformationNow())
        ' The second call on the same day returns False without opening a form, so gefragt holds a
        ' single name.
        Assert.False(provider.CheckSendInformationNow())
        timer.Stop()
        Assert.Equal({"SupportInfoFrage"}, gefragt)
    End Sub
End Class
