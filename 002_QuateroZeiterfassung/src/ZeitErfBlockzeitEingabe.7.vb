' Context menu handlers that show or hide input fields of the block time entry form. Each toggle
' writes the negation of its in-memory flag as a Boolean setting in the General registry section,
' then has the owning form run FelderAnpassen. The flags must therefore match the stored values
' before a click, and the form reference must be set, or the toggle writes the wrong value or
' fails.
Imports Commons
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.KD.Kundendienst
Imports Quatero.Projektauftrag
Imports Quatero.Zeiterfassung.Projektauftrag
Imports Quatero.Projektregieauftrag

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "benutzerdefinierte Kontextmenüs"
    Partial Friend NotInheritable Class h
        ''' <summary>
        ''' Current state behind the FeldAusbLohnkosten setting; the toggle stores its negation, so
        ''' a stale value would write the same setting again.
        ''' </summary>
        Public ej As Boolean
        ''' <summary>
        ''' Used only to reach the form for the refresh, so its Formular must be assigned before
        ''' LohnkostenAusblenden runs.
        ''' </summary>
        Public ek As ZeitErfBlockzeitEingabe.FeldAusblendung

        ''' <summary>
        ''' Event-shaped wrapper for the menu item; the work sits in a separate method so it can
        ''' also be called without an event.
        ''' </summary>
        Friend Sub LohnkostenAusblendenClick(sender As Object, e As EventArgs)
            LohnkostenAusblenden()
        End Sub

        Friend Sub LohnkostenAusblenden()
            ' If ej is True, False is stored, and the refresh that follows acts on the new
            ' setting.
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbLohnkosten", Not ej)
            ek.Formular.FelderAnpassen()
        End Sub

    End Class

    ''' <summary>
    ''' Holds one flag per field plus the owning form; every field gets a Click wrapper and a toggle
    ''' that differ only in flag and registry key.
    ''' </summary>
    Friend NotInheritable Class FeldAusblendung
        Public LAAusgeblendet As Boolean
        Public KstAusgeblendet As Boolean
        Public MultiAusgeblendet As Boolean
        Public TypAusgeblendet As Boolean
        Public BemAusgeblendet As Boolean
        Public UeKatAusgeblendet As Boolean
        ''' <summary>
        ''' Back reference used by every toggle to refresh the form; if it is Nothing, a click
        ''' raises a NullReferenceException.
        ''' </summary>
        Public Formular As ZeitErfBlockzeitEingabe

        Public Sub New()
        End Sub

#Region "Feldinfos"
        Friend Sub FeldLAAusblClick(sender As Object, e As EventArgs)
            FeldLAAusbl()
        End Sub

        Friend Sub FeldLAAusbl()
            ' With LAAusgeblendet False, True is saved under FeldAusbLA before the form refreshes.
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbLA", Not LAAusgeblendet)
            Formular.FelderAnpassen()
        End Sub

        Friend Sub FeldKstAusblClick(sender As Object, e As EventArgs)
            FeldKstAusbl()
        End Sub

        Friend Sub FeldKstAusbl()
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbKST", Not KstAusgeblendet)
            Formular.FelderAnpassen()
        End Sub

        Friend Sub FeldFractAusblClick(sender As Object, e As EventArgs)
            FeldFractAusbl()
        End Sub

        Friend Sub FeldFractAusbl()
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbMulti", Not MultiAusgeblendet)
            Formular.FelderAnpassen()
        End Sub

        Friend Sub FeldTypAusblClick(sender As Object, e As EventArgs)
            FeldTypAusbl()
        End Sub

        Friend Sub FeldTypAusbl()
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbTyp", Not TypAusgeblendet)
            Formular.FelderAnpassen()
        End Sub

        Friend Sub FeldBemAusblClick(sender As Object, e As EventArgs)
            FeldBemAusbl()
        End Sub

        Friend Sub FeldBemAusbl()
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbBem", Not BemAusgeblendet)
            Formular.FelderAnpassen()
        End Sub

        Friend Sub FeldUeKatAusblClick(sender As Object, e As EventArgs)
            FeldUeKatAusbl()
        End Sub

        Friend Sub FeldUeKatAusbl()
            RegistryBool.SaveSetting(RegistrySection.General, "FeldAusbUeKat", Not UeKatAusgeblendet)
            Formular.FelderAnpassen()
        End Sub
#End Region

    End Class

#End Region
End Class
