Namespace Global.Belletra.Basis
    ''' <summary>The company data as the Belletra parts read it: taken from Quatero.Basis.Firmendaten when made.</summary>
    Public Class Firmierung
        Public ReadOnly Property Name As String = Quatero.Basis.Firmendaten.Name
        Public ReadOnly Property Straße As String = Quatero.Basis.Firmendaten.Straße
        Public ReadOnly Property PLZ As String = Quatero.Basis.Firmendaten.PLZ
        Public ReadOnly Property Ort As String = Quatero.Basis.Firmendaten.Ort
        Public ReadOnly Property Land As String = Quatero.Basis.Firmendaten.Land
        Public ReadOnly Property Umsatzsteuernummer As String = Quatero.Basis.Firmendaten.UStIdNr
        Public ReadOnly Property Steuernummer As String = Quatero.Basis.Firmendaten.Steuernummer
        Public ReadOnly Property GLN As String = Quatero.Basis.Firmendaten.ILN
    End Class
End Namespace

Namespace Global.Belletra.Basis.Variables
    ''' <summary>Program-wide values the Belletra parts read as Variables.X.</summary>
    Public Module Variablen
        ''' <summary>The base currency (ISO code).</summary>
        Public ReadOnly Property HausWährung As String
            Get
                Return Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("HausWährung", "EUR")
            End Get
        End Property

        Public ReadOnly Property ProgrammVersion As String
            Get
                Return Application.ProductVersion
            End Get
        End Property

        ''' <summary>The company data (Quatero.Basis.Firmendaten) as one object.</summary>
        Public Function getFirmierung() As Firmierung
            Return New Firmierung
        End Function
    End Module
End Namespace
