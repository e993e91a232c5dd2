Namespace Global.Belletra.Basis.Interfaces
    ''' <summary>
    ''' The branch module (Belletra.Filialmodul2.Events, loaded by name at run time) as the address
    ''' screens call it: it sends changed interests to the branches.
    ''' </summary>
    Public Interface IBelletraFilialmodul
        Sub SendeEinzelneAdresseInteressenDaten(ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer)
        Sub SendeInteressenDaten()
        Sub InteressensbaumDatenAnfordern()
    End Interface
End Namespace
