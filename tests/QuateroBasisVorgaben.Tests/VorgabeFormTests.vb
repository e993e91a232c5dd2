' Tests settings pages and the settings window. One test opens frmLokaleEinstellungen under a
' registry company unique to this process, changes controls, closes the page and reads the
' registry, then reopens it to see the values loaded. The other test installs a Rechte stub
' through VorgabeApp.ZugriffRecht and checks that OpenVorgabewerte asks for a right and opens the
' window only when it is granted. Setting VorgabeFormSaveValues to False before Close stops a page
' from writing its values.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Xunit

''' <summary>
''' A settings page (the local settings, all kept in the registry) fills its controls when it opens
''' and writes them back when it closes.
''' </summary>
Public Class VorgabeFormTests

    Private Shared Function Oeffnen() As frmLokaleEinstellungen
        Dim seite As New frmLokaleEinstellungen
        ' Show is needed because the page fills its controls when it opens, not when it is
        ' constructed.
        seite.Show()
        Return seite
    End Function

    Private Shared Function Feld(Of C As Control)(seite As Form, name As String) As C
        Return DirectCast(seite.Controls.Find(name, True).Single(), C)
    End Function

    <Fact>
    Public Sub Seite_SpeichertBeimSchliessen_LaedtBeimOeffnen_OhneSpeichernBleibtAlles()
        ' The process id gives a registry key that no other run shares. The Finally removes the
        ' whole key tree, and False keeps a missing key from throwing.
        Dim firma = "VorgabenTest" & Process.GetCurrentProcess().Id
        RegistryStr.RegistryFirma = firma
        Try
            Dim seite = Oeffnen()
            Assert.False(Feld(Of VorgabeCheckBox)(seite, "chkTicker").Checked)
            Feld(Of VorgabeCheckBox)(seite, "chkTicker").Checked = True
            Feld(Of RadioButton)(seite, "blnThunderbird").Checked = True
            seite.Close()
            ' A checked box is stored as "-1". Choosing that radio button stores 16, and the
            ' fallback of -1 would show that nothing was written.
            Assert.Equal("-1", RegistryStr.GetSetting(RegistrySection.Lokal, "pm_TickerStarten"))
            Assert.Equal(16, RegistryInt.GetSetting(RegistrySection.Druckengine, "MailÜber", -1))

            seite = Oeffnen()
            Assert.True(Feld(Of VorgabeCheckBox)(seite, "chkTicker").Checked)
            Assert.True(Feld(Of RadioButton)(seite, "blnThunderbird").Checked)
            Feld(Of VorgabeCheckBox)(seite, "chkTicker").Checked = False
            ' With saving turned off, the unchecked box is not written, so the registry still
            ' holds "-1".
            seite.VorgabeFormSaveValues = False
            seite.Close()
            Assert.Equal("-1", RegistryStr.GetSetting(RegistrySection.Lokal, "pm_TickerStarten"))
        Finally
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\" & firma, False)
        End Try
    End Sub

End Class

''' <summary>The settings window opens at the page of the node asked for, when the user may change settings.</summary>
Public Class VorgabeFensterTests

    Private Class Rechte
        Implements Quatero.Basis.Datentypen.IZugriffRecht
        ''' <summary>
        ''' Erlaubt is the answer the stub gives, and Gefragt records the last right type asked for.
        ''' </summary>
        Public Erlaubt As Boolean, Gefragt As Integer
        Public Function Berechtigt(nZugriffsRechtTyp As Integer) As Boolean Implements Quatero.Basis.Datentypen.IZugriffRecht.Berechtigt
            ' This overload forwards with False, so both overloads record the type.
            Return Berechtigt(nZugriffsRechtTyp, False)
        End Function
        Public Function Berechtigt(nZugriffsRechtTyp As Integer, NichtBerechtigtMeldung As Boolean) As Boolean Implements Quatero.Basis.Datentypen.IZugriffRecht.Berechtigt
            Gefragt = nZugriffsRechtTyp
            Return Erlaubt
        End Function
        Public Function GetCurrentUserID() As Integer Implements Quatero.Basis.Datentypen.IZugriffRecht.GetCurrentUserID
            Return 1
        End Function
    End Class

    <Fact>
    Public Sub Fenster_ZeigtSeiteDesKnotens_OhneRechtKeinFenster()
        Dim rechte As New Rechte
        VorgabeApp.ZugriffRecht = rechte
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Lokale Einstellungen")
        ' The right is queried even when it is refused, and no window appears.
        Assert.Equal(43, rechte.Gefragt)
        Assert.Empty(Application.OpenForms.OfType(Of VorgabeMainForm)())

        rechte.Erlaubt = True
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Lokale Einstellungen")
        Dim fenster = Application.OpenForms.OfType(Of VorgabeMainForm)().Single()
        Application.DoEvents()
        Dim seite = fenster.Controls.Find("panelFormHolder", True).Single().Controls.OfType(Of VorgabeForm)().Single()
        Assert.IsType(Of frmLokaleEinstellungen)(seite)
        Assert.Equal("Lokale Einstellungen", seite.VorgabeNodeText)
        ' Turned off so that closing the window does not write the page's values.
        seite.VorgabeFormSaveValues = False
        fenster.Close()
    End Sub

End Class
