Imports Quatero.Basis.Registry

''' <summary>Whose times a booking screen shows: an employee is address group 4.</summary>
Public Enum MitarbeiterKolonne
    Mitarbeiter = 4
End Enum

Partial Public Class ZeitErfBuchungenEingabe

#Region "Eingabefelder ein- und ausblenden"
    Private Enum ctlFeldname
        Lohnkosten
        Lohnart
        Kostenstelle
        Multi
        Typen
        Bemerkung
        ÜstKat
    End Enum

    ''' <summary>The setting that holds whether the field is hidden.</summary>
    Private Enum ctlFeldthema
        FeldAusbLohnkosten
        FeldAusbLA
        FeldAusbKST
        FeldAusbMulti
        FeldAusbTyp
        FeldAusbBem
        FeldAusbUeKat
    End Enum

    ''' <summary>
    ''' Keeps the choice of the field menu (read there from ZeiterfassungEingabeFelder, by
    ''' FelderAnpassen from ZeiterfassungBuchungen) and applies it to the fields.
    ''' </summary>
    Private Sub FeldAusblenden(ByVal feld As ctlFeldname, ByVal thema As ctlFeldthema, ByVal ausblenden As Boolean)
        RegistryBool.SaveSetting(RegistrySection.ZeiterfassungEingabeFelder, thema.ToString, ausblenden)
        RegistryBool.SaveSetting(RegistrySection.ZeiterfassungBuchungen, thema.ToString, ausblenden)
        FelderAnpassen()
    End Sub
#End Region

End Class
