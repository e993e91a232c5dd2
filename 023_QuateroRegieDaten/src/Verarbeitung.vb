Imports Quatero.Basis

''' <summary>
''' Finds the document folder of one program area's record (for Regie orders the order's FILES
''' folder, as GetDocVerzeichnis names it).
''' </summary>
Public Class Verarbeitung

    Public Property Programmteil As Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile
    Public Property RegieNr As String = ""

    ''' <summary>
    ''' Returns the folder plus Unterverzeichnis, created only when Anlegen is set; an area without
    ''' its own folder or an empty number gives "".
    ''' </summary>
    Public Function GetPathFromProgteil(ByVal Unterverzeichnis As String, ByVal Anlegen As Boolean) As String
        Select Case Programmteil
            Case Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.prgRegien
                If String.IsNullOrEmpty(RegieNr) Then Return ""
                Dim dir As String = App.ProgPfad.DatenPfad & "Regieauftrag\" & RegieNr & "\FILES\" & Unterverzeichnis
                If Anlegen AndAlso Not IO.Directory.Exists(dir) Then IO.Directory.CreateDirectory(dir)
                Return dir
            Case Else
                Return ""
        End Select
    End Function

End Class
