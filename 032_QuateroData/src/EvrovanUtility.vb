Imports Quatero.Basis

''' <summary>
''' Runs a procedure of the MS Access front end when one hosts this process. Without it, and in
''' test mode, there is no macro to run.
''' </summary>
Friend Class EvrovanUtility

    Public Function MacroAufrufen(ByVal MacroName As String) As Object
        If App.AccessApplication Is Nothing OrElse App.IsTest Then Return Nothing
        Return App.AccessApplication.Run(MacroName)
    End Function

End Class
