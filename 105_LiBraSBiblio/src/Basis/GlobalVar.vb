' Exposes program-wide settings as shared read-only properties. Each property asks VorgabeDouble
' or VorgabeBool for a named setting and passes a fallback value, and the VAT percentages are
' turned into fractions. GetMWSTFaktor builds on the two VAT properties. The licence object is
' created on first access and reused after that.
Imports Quatero.Basis.Vorgaben

Namespace Variables
    ''' <summary>
    ''' Program-wide LiBraS settings from the settings table (Vorgaben), read on first use.
    ''' </summary>
    Public NotInheritable Class GlobalVar
        Private Shared s_Registrierung As Registrierung

        ''' <summary>
        ''' Private, so no instance can be created; every member is shared.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>Full VAT rate as a fraction (setting MwSt_voll in percent, 19 gives 0.19).</summary>
        Public Shared ReadOnly Property Mwst_Voll As Double
            Get
                Return VorgabeDouble.GetVorgabewert("MwSt_voll", 19.0#) / 100
            End Get
        End Property

        Public Shared ReadOnly Property Mwst_Halb As Double
            Get
                Return VorgabeDouble.GetVorgabewert("MwSt_halb", 7.0#) / 100
            End Get
        End Property

        ''' <summary>
        ''' VAT of a type (1 full, 2 reduced, others none); with MitEins the factor to add it (1.19).
        ''' </summary>
        Public Shared Function GetMWSTFaktor(ByVal MWST As Byte, ByVal MitEins As Boolean) As Double
            ' Stays 0 for any type other than full or reduced, so MitEins then yields 1.
            Dim Satz As Double
            Select Case MWST
                Case clsBaseLiBraSArtikelImport.TypMWSTArt.Voll : Satz = Mwst_Voll
                Case clsBaseLiBraSArtikelImport.TypMWSTArt.Halb : Satz = Mwst_Halb
            End Select
            ' Example: the reduced type with the setting at 7 gives 0.07, or 1.07 with MitEins.
            Return If(MitEins, 1 + Satz, Satz)
        End Function

        Public Shared ReadOnly Property LiBraSRegistierung As Registrierung
            Get
                If s_Registrierung Is Nothing Then s_Registrierung = New Registrierung
                Return s_Registrierung
            End Get
        End Property

        Public Shared ReadOnly Property SerienNrVerarbeitung As Boolean
            Get
                ' These flags pass False as the fallback.
                Return VorgabeBool.GetVorgabewert("SerienNrVerarbeitung", False)
            End Get
        End Property

        Public Shared ReadOnly Property Artikel_ReservierungOhnePräfix As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Artikel_ReservierungOhnePräfix", False)
            End Get
        End Property

        Public Shared ReadOnly Property ArtikelSuche_ISSNSucheDeaktiviert As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("ArtikelSuche_ISSNSucheDeaktiviert", False)
            End Get
        End Property

        Public Shared ReadOnly Property Artikel_MwstVoll_VKImmerBlockieren As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Artikel_MwstVoll_VKImmerBlockieren", False)
            End Get
        End Property
    End Class
End Namespace
