Namespace Global.Belletra.Basis.Variables
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>
        ''' Loads the settings anew. Here every setting is read from the settings table on each use,
        ''' so nothing is held that could be stale.
        ''' </summary>
        Public Shared Sub LoadVariables()
        End Sub
    End Class
End Namespace
