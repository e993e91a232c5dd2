' Exposes the Docbox integration settings as shared read-only properties, and each one is re-read
' from its backing store on every access rather than cached. Some values come from RegistryInt,
' RegistryBool or RegistryStr under RegistrySection.System. Others come from the VorgabeStr or
' VorgabeInt lookups. Each lookup supplies a built-in default for when nothing is stored. Integer
' settings are handed back as the enums declared here. GetEingangsfachPfad combines an option
' value with two path properties to pick the inbox folder.
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry

Public Class DocboxConfig
    Inherits Allgemein.DocboxConfigBase
    Public Enum RegisterAblage
        Name1 = 0
        Name2 = 1
        SuchName = 2
    End Enum

    Public Enum ArchivierungFrageOption
        VorArchivierungFragen = 0
        AutomatischeArchivierung = 1
    End Enum

    Private Enum EingangsfachPfadOption
        GlobalerPfad = 0
        LokalerPfad = 1
    End Enum

    Enum SucheAuswahlOption
        DokumentEnthält
        Schlagwörter
    End Enum

    Public Enum SucheNummernVorgabeOption
        StatusNummernVorgabe
        ProjektRegieNummernVorgabe
    End Enum

    ''' <summary>
    ''' Member values are ordered numbers, so versions can be compared with &lt; and &gt;.
    ''' Version45x and Version5xx sit one above Version451 and Version522, so a check such as
    ''' Version &gt;= 451 also admits Version45x.
    ''' </summary>
    Public Enum DocboxVersion
        Version44 = 440
        Version45 = 450
        Version451 = 451
        Version45x = 452
        Version522 = 522
        Version5xx = 523
        Version640OderNeuer = 640
    End Enum

    'hier die indizes definieren, wie sie "seit Docbox Version..." bekannt sind
    Public Const DocboxVersionAaxmlFiles As Integer = 451
    ''' <summary>
    ''' These thresholds equal the DocboxVersion members 451, 522 and 640, so the Version property
    ''' can be compared directly against them as integers.
    ''' </summary>
    Public Const DocboxVersionNeuerArchivAufruf As Integer = 522
    Public Const DocboxVersionKwArrayParameterSuche As Integer = 640

    '46Multi
    Public Shared ReadOnly Property BenutzerID As Integer
        Get
            ' Read from the registry section System rather than the Vorgabe store, and 0 is
            ' returned when no value is stored there.
            Return RegistryInt.GetSetting(RegistrySection.System, "Docbox_BenutzerID", 0)
        End Get
    End Property

    '46Multi
    Public Shared ReadOnly Property ArchivName As String
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_ArchivName", "Quatero")
        End Get
    End Property

    Public Shared ReadOnly Property Mandant As String
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_Mandant", "")
        End Get
    End Property

    Public Shared ReadOnly Property ArchivOrdnerID As Integer ' 46beta 06.01.2012
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_ArchivOrdnerID", 0)
        End Get
    End Property

    '4.1
    Public Shared ReadOnly Property AutoArchivePfad As String
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_AutoArchivePfad", "\\Server\autoarchive")
        End Get
    End Property

    '46
    Public Shared ReadOnly Property LogsPfad As String
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_LogsPfad", "\\Server\logs")
        End Get
    End Property

    '4.1
    Public Shared ReadOnly Property PortalUrl As String
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_PortalUrl", "http://Server/docbox.webapp/")
        End Get
    End Property

    ''' <summary>
    ''' Shows a modal warning and returns False when IsStringLeer treats the URL as empty. Any
    ''' non-empty text passes without a format check. The parameter shadows the shared PortalUrl
    ''' property, so callers must pass the value in themselves.
    ''' </summary>
    Public Shared Function CheckPortalUrl(ByVal PortalUrl As String) As Boolean
        If IsStringLeer(PortalUrl) Then
            MsgBox("Sie haben keine 'Docbox Webapp Url' in den Quatero Docbox Einstellungen eingetragen.", MsgBoxStyle.Exclamation, "Quatero Docbox - Achtung")
            Return False
        End If
        Return True
    End Function

    Public Shared ReadOnly Property RegisterAblageOption As RegisterAblage
        Get
            ' Defaults to SuchName, value 2, when nothing is configured.
            Return VorgabeInt.GetVorgabewert("Docbox_RegisterAblage", RegisterAblage.SuchName)
        End Get
    End Property

    Public Shared ReadOnly Property Version As DocboxVersion
        Get
            ' Defaults to 640, the same number as Version640OderNeuer, so an unconfigured
            ' installation is treated as the highest version this enum knows.
            Return VorgabeInt.GetVorgabewert("Docbox_Version", DocboxVersionKwArrayParameterSuche)
        End Get
    End Property

    Public Shared ReadOnly Property ArchivierungFrage() As ArchivierungFrageOption
        Get
            ' Stored under the registry name bytConfig. 0 means ask before archiving, and 1
            ' archives automatically.
            Return RegistryInt.GetSetting(RegistrySection.System, "bytConfig", ArchivierungFrageOption.VorArchivierungFragen)
        End Get
    End Property

    Public Shared ReadOnly Property ArchiviertMeldungAusgeben As Boolean
        Get
            Return RegistryBool.GetSetting(RegistrySection.System, "Docbox_ArchiviertMeldung", False)
        End Get
    End Property

    Public Shared ReadOnly Property AufDocboxBestätigungWarten As Boolean
        Get
            Return RegistryBool.GetSetting(RegistrySection.System, "Docbox_AufBestätigungWarten", False)
        End Get
    End Property

    Public Shared ReadOnly Property SucheStandardAuswahl As SucheAuswahlOption
        Get
            Return VorgabeInt.GetVorgabewert("Docbox_SucheAuswahlOption", SucheAuswahlOption.DokumentEnthält)
        End Get
    End Property

    Public Shared ReadOnly Property SucheStandardAuswahlModulAufruf As SucheAuswahlOption
        Get
            Return VorgabeInt.GetVorgabewert("Docbox_SucheAuswahlOptionModuleAufruf", SucheAuswahlOption.Schlagwörter)
        End Get
    End Property

    Public Shared ReadOnly Property SucheNummernVorgabe As SucheNummernVorgabeOption
        Get
            Return VorgabeInt.GetVorgabewert("Docbox_SucheNummernOption", SucheNummernVorgabeOption.ProjektRegieNummernVorgabe)
        End Get
    End Property

    'Default value is <local Path\Eingangsfach\>
    Public Shared Function GetEingangsfachLokalerPfadDefaultValue() As String
        Return BackslashAnhängen(App.ProgPfad.LokalerPfad) & "Eingangsfach\"
    End Function

    Private Shared ReadOnly Property EingangsfachlLokalerPfad As String
        Get
            ' The local inbox path is kept in the registry, so the default below the program's
            ' local path applies until a value is written there.
            Return RegistryStr.GetSetting(RegistrySection.System, "Docbox_EingangsfachPfadLokal", GetEingangsfachLokalerPfadDefaultValue)
        End Get
    End Property

    'Default value is <globaler Pfad\Eingangsfach\>
    Public Shared Function GetEingangsfachGlobalerPfadDefaultValue() As String
        Return BackslashAnhängen(App.ProgPfad.DatenPfad) & "Eingangsfach\"
    End Function

    Private Shared ReadOnly Property EingangsfachGlobalerPfad As String
        Get
            ' The global inbox path comes from the Vorgabe store, and its default sits below the
            ' program's data path.
            Return VorgabeStr.GetVorgabewert("Docbox_EingangsfachPfadGlobal", GetEingangsfachGlobalerPfadDefaultValue)
        End Get
    End Property

    Private Shared ReadOnly Property EingangsfachPfadOpt As EingangsfachPfadOption
        Get
            Return VorgabeInt.GetVorgabewert("Docbox_EingangsfachPfadOption", EingangsfachPfadOption.GlobalerPfad)
        End Get
    End Property

    Public Shared Function GetEingangsfachPfad() As String
        ' Only the stored value 1 (LokalerPfad) selects the local path. 0, or any other number
        ' such as 2, falls through to the global path.
        If Not EingangsfachPfadOpt = EingangsfachPfadOption.LokalerPfad Then
            Return EingangsfachGlobalerPfad
        Else
            Return EingangsfachlLokalerPfad
        End If
    End Function

    Public Shared ReadOnly Property DateinameImDokumentenname As Boolean
        Get
            Return VorgabeStr.GetVorgabewert("Docbox_DateinameImDokumentenname", False)
        End Get
    End Property
End Class
