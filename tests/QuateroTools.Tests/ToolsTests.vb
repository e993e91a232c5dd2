' Opens the unit converter and pizza forms through InteropStart's calls and drives them through
' their own controls. MitForm waits until a form of the wanted type is visible, then runs the
' fact's step on that form's own thread with Invoke and closes the form there. Feld, Texte,
' Eingeben and PizzaEingaben find controls by name, join their texts with "|" and enter values so
' that the forms' own handlers compute the results. The expected strings use German number
' formats. The pizza form's entries end up in the registry under "QuateroToolsTest", so the fact
' that changes them sets the defaults back at its end.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Tools.Access
Imports Quatero.Tools.Einheitenumrechner
Imports Quatero.Tools.Pizza
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the forms as the MS Access front end does (InteropStart) and drives their own controls
''' in the message loop that InteropStart's FormManager runs them in. The program runs under de-DE.
''' </summary>
Public Class ToolsTests

    Public Sub New()
        ' DefaultThreadCurrentCulture covers threads that set no culture of their own, which can
        ' include the thread the forms run on.
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("de-DE")
        ' The company set here decides which registry keys the pizza form saves to and loads from.
        RegistryStr.RegistryFirma = "QuateroToolsTest"
    End Sub

    ''' <summary>Opens a form through the host's call, runs a step in the form's thread, closes it.</summary>
    Private Shared Function MitForm(Of T As Form)(ByVal oeffnen As Action, ByVal schritt As Func(Of T, String),
                                                 Optional ByVal schliessen As Action(Of T) = Nothing) As String
        oeffnen()
        Dim frm As T = Nothing
        ' Polls up to 100 times at 100 ms, about ten seconds, before Assert.NotNull fails; only a
        ' visible form counts.
        For i = 1 To 100
            frm = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
            If frm IsNot Nothing Then Exit For
            Thread.Sleep(100)
        Next
        Assert.NotNull(frm)
        Dim ergebnis As String = Nothing
        ' Controls must be used from the thread that owns them, so the step runs there; Invoke
        ' waits, so ergebnis is set before it is returned.
        frm.Invoke(New MethodInvoker(Sub()
                                         ' The step's thread is set to de-DE so that parsing and
                                         ' formatting match the expected German strings whatever
                                         ' culture that thread had.
                                         Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                                         ergebnis = schritt(frm)
                                         ' Closing happens in the same call on the form's thread;
                                         ' a caller passes schliessen to close through a button,
                                         ' so the form's own closing code runs.
                                         If schliessen Is Nothing Then frm.Close() Else schliessen(frm)
                                     End Sub))
        ' The manager's loop ends with its last form; the next open then starts a new one.
        Thread.Sleep(300)
        Return ergebnis
    End Function

    Private Shared Function Feld(Of C As Control)(ByVal frm As Form, ByVal name As String) As C
        ' Single demands exactly one control of that name at any depth; DirectCast throws if it is
        ' not of type C.
        Return DirectCast(frm.Controls.Find(name, True).Single(), C)
    End Function

    Private Shared Function Texte(ByVal frm As Form, ByVal ParamArray namen As String()) As String
        ' For example two fields holding "78,50" and an empty text give "78,50|", so an empty
        ' control still keeps its place.
        Return String.Join("|", namen.Select(Function(n) Feld(Of Control)(frm, n).Text))
    End Function

    ''' <summary>Types a value into a converter field and leaves it, as the user does.</summary>
    Private Shared Sub Eingeben(ByVal frm As frmEinheitenumrechner, ByVal name As String, ByVal wert As String)
        Dim tb = Feld(Of TextBox)(frm, name)
        ' The field's parent must be a TabPage; selecting it shows the field before it takes
        ' focus.
        Feld(Of TabControl)(frm, "TabControl1").SelectedTab = DirectCast(tb.Parent, TabPage)
        frm.ActiveControl = tb
        tb.Text = wert
        ' Moving ActiveControl to another TextBox on the same page fires the field's Leave and
        ' validation events, as the user's leaving does; the page needs a second TextBox, or First
        ' throws.
        frm.ActiveControl = tb.Parent.Controls.OfType(Of TextBox)().First(Function(x) x IsNot tb)
    End Sub

    Private Shared Sub Umrechner()
        Call New InteropStart().OpenFormUmrechner()
    End Sub

    Private Shared Sub Pizza()
        Call New InteropStart().OpenFormPizza()
    End Sub

    Private Shared Sub PizzaEingaben(ByVal frm As frmPizza, ByVal ParamArray paare As String())
        ' paare alternates control name and value, so its length must be even.
        For i = 0 To paare.Length - 1 Step 2
            Feld(Of TextBox)(frm, paare(i)).Text = paare(i + 1)
        Next
        ' The calculation button is clicked only after all fields are filled, so one click
        ' computes every filled row.
        Feld(Of Button)(frm, "cmdKalk").PerformClick()
    End Sub

    <Fact>
    Public Sub Umrechner_AusAccess_RechnetMillimeterInZollUndMeter()
        ' 25,4 mm is exactly one inch, so TextBox5 reads 1,0000 and TextBox3 0,0254; the typed
        ' field keeps "25,4", while computed fields get four decimals.
        Assert.Equal("25,4|2,5400|0,0254|1,0000|0,0833",
                     MitForm(Of frmEinheitenumrechner)(AddressOf Umrechner, Function(frm)
                                                                               Eingeben(frm, "TextBox1", "25,4")
                                                                               Return Texte(frm, "TextBox1", "TextBox2", "TextBox3", "TextBox5", "TextBox6")
                                                                           End Function))
    End Sub

    <Fact>
    Public Sub Umrechner_FeldAusserhalbDerBasisRechnetZurueck_TemperaturMitVersatz()
        ' 212 in temp3 gives 100,0000 in temp1 and 373,1500 in temp2, a conversion that needs an
        ' offset added and not only a factor (212 °F is 100 °C and 373,15 K).
        Assert.Equal("25,4000|0,0254|100,0000|373,1500|745,7222|76,0425",
                     MitForm(Of frmEinheitenumrechner)(AddressOf Umrechner, Function(frm)
                                                                               Eingeben(frm, "TextBox5", "1")
                                                                               Eingeben(frm, "temp3", "212")
                                                                               Eingeben(frm, "leistung11", "1")
                                                                               Return Texte(frm, "TextBox1", "TextBox3", "temp1", "temp2", "leistung1", "leistung4")
                                                                           End Function))
    End Sub

    <Fact>
    Public Sub Umrechner_GrammInShortTons()
        ' 2 g divided by 907.184,74 g is about 0,0000022, which shows that masse7 gets more than
        ' four decimals; entering 1 there converts back to 907.184,7400 in masse1.
        Assert.Equal("0,0000022|907.184,7400",
                     MitForm(Of frmEinheitenumrechner)(AddressOf Umrechner, Function(frm)
                                                                               Eingeben(frm, "masse1", "2")
                                                                               Dim Tons = Texte(frm, "masse7")
                                                                               Eingeben(frm, "masse7", "1")
                                                                               Return Tons & "|" & Texte(frm, "masse1")
                                                                           End Function))
    End Sub

    <Fact>
    Public Sub Umrechner_N4RundetUndGruppiert_LeeresFeldGiltAlsNull()
        ' 1,5 in TextBox4 gives 1.500.000,0000 with group separators; 1 in TextBox1 rounds to
        ' 0,0000 at four places; clearing TextBox1 leaves "0" there and 0,0000 in the others.
        Assert.Equal("1.500.000,0000|0,0000|0|0,0000|0,0000",
                     MitForm(Of frmEinheitenumrechner)(AddressOf Umrechner, Function(frm)
                                                                               Eingeben(frm, "TextBox4", "1,5")
                                                                               Dim mm = Texte(frm, "TextBox1")
                                                                               Eingeben(frm, "TextBox1", "1")
                                                                               Dim km = Texte(frm, "TextBox4")
                                                                               Eingeben(frm, "TextBox1", "")
                                                                               Return String.Join("|", mm, km, Texte(frm, "TextBox1", "TextBox4", "TextBox8"))
                                                                           End Function))
    End Sub

    <Fact>
    Public Sub Pizza_AusAccess_RechnetPreisJeCm2UndJePerson()
        ' Diameter 24 gives 3,14 × 12² = 452,16 cm²; 5 € / 452,16 is about 0,0111 €, shown as 1,11
        ' cent; two people on pizza 1 get 226,08 cm² and 2,50 € each.
        Assert.Equal("452,16|1,11 cent|226,08|2,50 €",
                     MitForm(Of frmPizza)(AddressOf Pizza, Function(frm)
                                                               PizzaEingaben(frm, "txtPizza1", "24", "txtPreis1", "5", "txtPizzaNr1", "1", "txtLeute1", "2")
                                                               Return Texte(frm, "lblFläche1", "lblCent1", "lblFlächeLeute1", "lblPreisLeute1")
                                                           End Function))
    End Sub

    <Fact>
    Public Sub Pizza_PartyPizzaOhnePi_Zeilen2Und3Gruppiert_UnbekannteNummerLaesstZeile()
        ' The party pizza uses no pi: 45 × 32 = 1440,00 cm², and 12 € / 1440 is 0,83 cent. Row 2
        ' with pizza 5 and one person shows the area grouped as 1.440,00, and row 3 with number 7
        ' stays empty.
        Assert.Equal("1440,00|0,83 cent|1.440,00|12,00 €||",
                     MitForm(Of frmPizza)(AddressOf Pizza, Function(frm)
                                                               PizzaEingaben(frm, "txtParty1", "45", "txtParty2", "32", "txtPreis5", "12",
                                                                             "txtPizzaNr2", "5", "txtLeute2", "1", "txtPizzaNr3", "7")
                                                               Return Texte(frm, "lblFläche5", "lblCent5", "lblFlächeLeute2", "lblPreisLeute2", "lblFlächeLeute3", "lblPreisLeute3")
                                                           End Function))
    End Sub

    <Fact>
    Public Sub Pizza_UngueltigeEingabe_MeldetUndBehaeltSpaetereZeilen()
        Dim meldung As String = Nothing
        Dim werte = MitForm(Of frmPizza)(AddressOf Pizza, Function(frm)
                                                              ' The message box is modal and opens inside
                                                              ' PerformClick, which blocks the step; a Forms timer
                                                              ' still ticks in the box's message loop on the same
                                                              ' thread, reads its text and clicks OK, so the step
                                                              ' goes on.
                                                              Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                                                              AddHandler timer.Tick, Sub()
                                                                                         Dim box = Application.OpenForms.OfType(Of EvrovanMsgBox)().FirstOrDefault(Function(f) f.Visible)
                                                                                         If box Is Nothing Then Return
                                                                                         timer.Stop()
                                                                                         meldung = Texte(box, "LabelText")
                                                                                         Feld(Of Button)(box, "btnOK").PerformClick()
                                                                                     End Sub
                                                              timer.Start()
                                                              ' Diameter 10 gives 3,14 × 5² = 78,50 cm², and 3,14
                                                              ' € / 78,50 is 0,04 €, or 4,00 cent; the empty
                                                              ' txtParty2 brings up the message and leaves
                                                              ' lblFläche5 empty.
                                                              PizzaEingaben(frm, "txtPizza4", "10", "txtPreis4", "3,14", "txtParty2", "")
                                                              Return Texte(frm, "lblFläche4", "lblCent4", "lblFläche5")
                                                          End Function)
        Assert.Equal("Keine gültige eingabe!", meldung)
        Assert.Equal("78,50|4,00 cent|", werte)
    End Sub

    <Fact>
    Public Sub Pizza_SchliessenSpeichertEingaben_OeffnenLaedtSie()
        ' Closing through cmdClose runs the form's own close, which stores the entries that the
        ' registry check and the reopened form then read.
        MitForm(Of frmPizza)(AddressOf Pizza, Function(frm)
                                                  PizzaEingaben(frm, "txtPizza1", "30", "txtPreis6", "15,5", "txtLeute3", "4")
                                                  Return Nothing
                                              End Function, Sub(frm) Feld(Of Button)(frm, "cmdClose").PerformClick())
        Assert.Equal(30, RegistryInt.GetSetting(RegistrySection.Pizza, "Durchmesser1", 0))
        Assert.Equal("30|15,5|4", MitForm(Of frmPizza)(AddressOf Pizza, Function(frm) Texte(frm, "txtPizza1", "txtPreis6", "txtLeute3")))
        ' Back to the defaults for the other tests.
        MitForm(Of frmPizza)(AddressOf Pizza, Function(frm)
                                                  PizzaEingaben(frm, "txtPizza1", "24", "txtPreis6", "14", "txtLeute3", "2")
                                                  Return Nothing
                                              End Function, Sub(frm) Feld(Of Button)(frm, "cmdClose").PerformClick())
    End Sub

End Class
