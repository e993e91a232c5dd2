''' <summary>
''' Values are not contiguous; VorgabeBaumConfigEvrovanBetaWpf is 10. Map them with
''' ConvertToNavBaum.
''' </summary>
Public Enum VorgabeBaumConfigFile
    VorgabeBaumConfigStandard = 0
    VorgabeBaumConfigDataClient = 1
    VorgabeBaumConfigAdressenTerminplaner = 2
    VorgabeBaumConfigOnlineaufträge = 3
    VorgabeBaumConfigEvrovanBetaWpf = 10
End Enum

''' <summary>
''' Type of the VorgabeComboBoxValue property on VorgabeMCComboBox, where 0, VorgabeInText, is the
''' field's initial value.
''' </summary>
Public Enum VorgabeComboBoxValue
    VorgabeInText = 0
    VorgabeInSelectedValue = 1
End Enum

''' <summary>
''' Values run from 0 to 20 without gaps, and None is 0.
''' </summary>
Public Enum VorgabeParentNode
    None = 0
    Terminplaner = 1
    Artikel = 2
    Kreditoren = 3
    Allgemein = 4
    Debitoren = 5
    Kostenüberwachung = 6
    Statistik = 7
    Kontoüberwachung = 8
    Adressen = 9
    Mareon = 10
    Adds = 11
    Regie = 12
    Kundendienst = 13
    Zeiterfassung = 14
    KIS = 15
    Chefknopf = 16
    Projektauftrag = 17
    Bestellwesen = 18
    Docbox = 19
    Onlineaufträge = 20
End Enum

''' <summary>
''' The Description attributes hold display text that differs from the member names; for example,
''' BELLETRA_GlobalLocalValue is described as GlobalLocalSetting.
''' </summary>
Public Enum VorgabeType
    <System.ComponentModel.Description("Global")>
    GlobalValue = 0
    <System.ComponentModel.Description("Lokal")>
    LocalValue = 1
    <System.ComponentModel.Description("GlobalLocalSetting")>
    BELLETRA_GlobalLocalValue = 2
End Enum
