' Saves and reads settings through RegistryStr and RegistryInt, keyed by section, key name and the
' company in RegistryFirma. The first test writes text and a number, reads them back, gets the
' default for a missing key, and shows that switching RegistryFirma hides the values. The second
' shows that SaveSetting stores its default when the value is empty. RegistryFirma is shared, so
' each test sets it before touching any settings.
Imports Quatero.Basis.Registry
Imports Xunit

''' <summary>Settings saved and read back through Mono's registry emulation.</summary>
Public Class RegistryTests

    <Fact>
    Public Sub SettingIsSavedAndReadBackPerFirma()
        RegistryStr.RegistryFirma = "QuateroTest"
        RegistryStr.SaveSetting(RegistrySection.Adressen, "LetzteSuche", "Müller")
        RegistryInt.SaveSetting(RegistrySection.Adressen, "Anzahl", 42)
        Assert.Equal("Müller", RegistryStr.GetSetting(RegistrySection.Adressen, "LetzteSuche"))
        Assert.Equal(42, RegistryInt.GetSetting(RegistrySection.Adressen, "Anzahl", 0))
        ' A missing key gives the default; another company does not see the value.
        Assert.Equal("leer", RegistryStr.GetSetting(RegistrySection.Adressen, "Fehlt", "leer"))
        RegistryStr.RegistryFirma = "AndereFirma"
        ' Under another company the key is missing, and without a given default GetSetting returns
        ' empty text.
        Assert.Equal("", RegistryStr.GetSetting(RegistrySection.Adressen, "LetzteSuche"))
        ' An empty company name is not kept; the property then reports a fixed default name
        ' instead.
        RegistryStr.RegistryFirma = ""
        Assert.Equal("Evrovan", RegistryStr.RegistryFirma)
    End Sub

    <Fact>
    Public Sub EmptyValueWritesTheDefault()
        RegistryStr.RegistryFirma = "QuateroTest"
        RegistryStr.SaveSetting(RegistrySection.Artikel, "Lager", "", "Hauptlager")
        Assert.Equal("Hauptlager", RegistryStr.GetSetting(RegistrySection.Artikel, "Lager"))
    End Sub

End Class
