Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry

Namespace Global.Belletra.Basis.Variables
    ''' <summary>The order book's settings that the settings program (010) shows and writes.</summary>
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>Wholesaler orders are shown highlighted in the order book.</summary>
        Public Shared Property Bestellbuch_BarsortimentAnzeigeHervorheben As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Bestellbuch_BarsortimentAnzeigeHervorheben", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("Bestellbuch_BarsortimentAnzeigeHervorheben", value)
            End Set
        End Property

        ''' <summary>Background of highlighted wholesaler orders, kept as a Win32 colour value.</summary>
        Public Shared Property Bestellbuch_BarsortimentAnzeigeBackground As System.Windows.Media.Brush
            Get
                Dim c = System.Drawing.ColorTranslator.FromWin32(VorgabeInt.GetVorgabewert("Bestellbuch_BarsortimentAnzeigeBackground", 8454143))
                Return New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(c.R, c.G, c.B))
            End Get
            Set(value As System.Windows.Media.Brush)
                Dim b = TryCast(value, System.Windows.Media.SolidColorBrush)
                If b Is Nothing Then Exit Property
                VorgabeInt.SaveVorgabewert("Bestellbuch_BarsortimentAnzeigeBackground", System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.FromArgb(b.Color.R, b.Color.G, b.Color.B)))
            End Set
        End Property

        ''' <summary>Seconds between the order book's checks for changed order positions (this workstation).</summary>
        Public Shared ReadOnly Property Bestellbuch_AOs_CheckForUpdateSekunden As Integer
            Get
                Return RegistryInt.GetSetting(RegistrySection.Schnittstellen_Kopfdaten, "BestPosCheckUpdateIntervallSekunden", 30)
            End Get
        End Property

        ''' <summary>Customer notifications run as the WPF part.</summary>
        Public Shared ReadOnly Property DotNetAktiv_KundenBenachrichtigungenWPF As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_KundenBenachrichtigungenWPF", False)
            End Get
        End Property
    End Class
End Namespace
