' Describes a work order by number, date and title, and builds its file folder path as
' Regieauftrag\Nummer\FILES\ below the data path.
Imports Quatero.Basis.Datentypen

Public Class KDBaumVorgang

    Public Property Nummer As String
    Public Property Datum As DateTime
    Public Property Bezeichnung As String

    Public Function GetDokumentenPfad() As String
        Return UtilString.BackslashAnhängen(Quatero.Basis.App.ProgPfad.DatenPfad) & "Regieauftrag\" & _
               UtilString.NZ(Nummer) & "\FILES\"
    End Function
End Class
