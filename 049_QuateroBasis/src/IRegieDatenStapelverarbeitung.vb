Namespace Global.Quatero.Basis

    ''' <summary>
    ''' Batch processing of the Regie data (Quatero.RegieDaten.StapelVerarbeitung, loaded by
    ''' KDRegieProviderBasis through a ClassLoader): creates the maintenance orders of a batch.
    ''' </summary>
    Public Interface IRegieDatenStapelverarbeitung
        Function WartungAnlegen(ByVal PreisArt As Byte, ByVal RechnerID As String) As Boolean
    End Interface

End Namespace
