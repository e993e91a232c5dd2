Namespace Global.Quatero.Basis

    ''' <summary>
    ''' A Regie (service) order as other parts see it: number, work and billing address, header.
    ''' Implemented by Quatero.RegieDaten.RegieAuftrag.
    ''' </summary>
    Public Interface IRegieAuftrag
        Property VorgangsNummer As String
        Property IAdresseArbeit As IRegieAdressDaten
        Property IAdresseRechnung As IRegieAdressDaten
        Property IAuftrag As IRegieAuftragsdaten
    End Interface

    ''' <summary>
    ''' An address of a Regie order (Quatero.RegieDaten.RegieAdressDaten and its Anschrift kinds).
    ''' </summary>
    Public Interface IRegieAdressDaten
        Property KundenNummer As Integer
        Property Gruppe As Short
        Property Anrede As String
        Property Suchname As String
        Property Name1 As String
        Property Name2 As String
        Property Name3 As String
        Property Name4 As String
        Property Straße As String
        Property Land As String
        Property PLZ As String
        Property Ort As String
        Property Telefon As String
        Property Telefax As String
        Property Handy As String
        Sub Init()
    End Interface

    ''' <summary>
    ''' The header of a Regie order (Quatero.RegieDaten.Auftragsdaten), keyed by its number.
    ''' </summary>
    Public Interface IRegieAuftragsdaten
        Property Nummer As String
    End Interface

    ''' <summary>
    ''' Deletes a Regie order by number (Quatero.RegieDaten.RegieAuftragsdatenProvider, loaded by
    ''' name from 027 and 031).
    ''' </summary>
    Public Interface IRegieAuftragProvider
        Sub RegieAuftragLöschen(Nummer As String)
    End Interface

End Namespace
