Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class ObjectHandler
        Partial Public Class Verbindung
            ''' <summary>The field of the first row of the table that the where clause selects; Standard where there is none or it is empty.</summary>
            Public Function getValueFromRow(Tabelle As String, Feld As String, Standard As Object, WhereKlausel As String) As Object
                Dim Wert = Quatero.Basis.Datenbank.SqlConnect.DLookUpResultObject(Feld, Tabelle, WhereKlausel)
                If Wert Is Nothing OrElse IsDBNull(Wert) Then Return Standard
                Return Wert
            End Function
        End Class
    End Class
End Namespace
