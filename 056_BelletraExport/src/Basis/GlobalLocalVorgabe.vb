Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' A setting kept per installation of the program (ProgID), section and key, in the settings
    ''' table of the database, so that it follows the installation and not the Windows user.
    ''' </summary>
    Public NotInheritable Class GlobalLocalVorgabe
        Private Sub New()
        End Sub

        Private Shared Function Name(ProgID As String, Section As String, Key As String) As String
            Return ProgID & "|" & Section & "|" & Key
        End Function

        Public Shared Function GetSetting(ProgID As String, Section As String, Key As String, DefaultWert As String) As String
            Return VorgabeStr.GetVorgabewert(Name(ProgID, Section, Key), VorgabeStr.GetVorgabewert(Name("*", Section, Key), DefaultWert))
        End Function

        Public Shared Sub SubSaveSetting(ProgID As String, Section As String, Key As String, Wert As String)
            VorgabeStr.SaveVorgabewert(Name(ProgID, Section, Key), Wert)
        End Sub

        ''' <summary>For all installations (ProgID "*", read where an installation has no value of its own) or for this one.</summary>
        Public Shared Sub SaveSetting(AlleArbeitsplaetze As Boolean, Section As String, Key As String, Wert As String)
            SubSaveSetting(If(AlleArbeitsplaetze, "*", Variables.GlobalVar.ProgID), Section, Key, Wert)
        End Sub
    End Class
End Namespace
