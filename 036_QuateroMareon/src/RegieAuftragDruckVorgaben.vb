' Gathers the print settings for Regie orders into one object. LoadVorgaben fills every property
' from the Regie section of the settings store, and the third argument of each call serves as the
' fallback when a key is absent. Only Para35aTextDrucken comes from the Vorgabe values instead.
' Until LoadVorgaben runs, the flags read False, both multipliers read 1.0 and the counts read 0,
' so callers should load before reading.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry


Public Class RegieAuftragDruckVorgaben

    Public Property BestellNrUnter As Boolean
    Public Property LangtextDrucken As Boolean
    Public Property ÜberträgeDrucken As Boolean

    Public Property MengenEinheitDrucken As Boolean
    Public Property MengenEinheitExtraZeile As Boolean
    Public Property RabattTextDrucken As Boolean
    Public Property VorgangsNrUnter As Boolean
    Public Property VorDruckPositionieren As Boolean
    Public Property LSMitPreise As Boolean
    Public Property AbAdresseImmerDrucken As Boolean
    Public Property LeerzeilenImPaket As Boolean
    Public Property ExterneBemerkungDrucken As Boolean
    Public Property Para35aTextDrucken As Boolean

    ''' <summary>
    ''' The 1.0 initial values last only until LoadVorgaben runs, which replaces them with the
    ''' stored value, or with -1 when none is stored.
    ''' </summary>
    Public Property ZuschlagMulti As Double = 1.0
    Public Property ListeMulti As Double = 1.0

    Public Property Leerzeilen As Integer
    Public Property Druckvorlage As Integer


    ''' <summary>
    ''' Several keys differ from the property names: NeuPos feeds VorDruckPositionieren and
    ''' BaustelleImmerDrucken feeds AbAdresseImmerDrucken, so search by key when tracing a setting.
    ''' </summary>
    Public Sub LoadVorgaben()
        BestellNrUnter = RegistryBool.GetSetting(RegistrySection.Regie, "BestellUnter", True)
        LangtextDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "MitLangText", False)
        ÜberträgeDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "Uebertraege", True)
        MengenEinheitDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "MengenEinheitDrucken", False)
        MengenEinheitExtraZeile = RegistryBool.GetSetting(RegistrySection.Regie, "MengenEinheitExtraZeile", False)
        RabattTextDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "RabatttextDrucken", True)
        VorgangsNrUnter = RegistryBool.GetSetting(RegistrySection.Regie, "VorgangUnter", False)
        VorDruckPositionieren = RegistryBool.GetSetting(RegistrySection.Regie, "NeuPos", True)
        LSMitPreise = RegistryBool.GetSetting(RegistrySection.Regie, "LS_MitPreis", False)
        AbAdresseImmerDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "BaustelleImmerDrucken", False)
        LeerzeilenImPaket = RegistryBool.GetSetting(RegistrySection.Regie, "LeerzeilenImPaket", False)
        ExterneBemerkungDrucken = RegistryBool.GetSetting(RegistrySection.Regie, "ExterneBemerkungDrucken", True)
        Para35aTextDrucken = VorgabeBool.GetVorgabewert("Regie_Para35Drucken", True)
        ZuschlagMulti = RegistryDouble.GetSetting(RegistrySection.Regie, "MultiVorgabe", -1)
        ListeMulti = RegistryDouble.GetSetting(RegistrySection.Regie, "MultiListeVorgabe", -1)

        ' Leerzeilen falls back to -1 when no count is stored, and Druckvorlage falls back to 1.
        Leerzeilen = RegistryInt.GetSetting(RegistrySection.Regie, "AnzLeerZeilen", -1)
        Druckvorlage = RegistryInt.GetSetting(RegistrySection.Regie, "DruckVorlage", 1)
    End Sub
End Class
