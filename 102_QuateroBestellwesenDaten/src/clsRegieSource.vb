' Reads all Regie small-order headers and turns each into a comboStru, which holds the number,
' description, search name and total amount. The resulting Collection is suitable as a list
' source.
Imports Quatero.Regieauftrag
Imports Quatero.Basis
Imports quatero.RegieDaten
Imports Quatero.Basis.Datentypen
Imports Quatero.Regieauftrag.Datenzugriff.DBConnect
Imports Quatero.Basis.Datenbank

Public Class comboStru
    Public Property Vorgang() As String
    Public Property Bezeichnung() As String
    Public Property Name() As String
    Public Property Betrag() As Double
End Class

Public Class clsRegieSource
    Public Function GetDaten() As Collection
        Dim colReturn As New Collection
        ' Hands the current connection string to the Regie data layer before its table adapter is
        ' created, so the adapter connects to the same database.
        SetDBConnectString(SqlConnect.GetConnectionString())
        Dim objTA As New Quatero.Regieauftrag.Datenzugriff.tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
        Dim dt As Regieauftrag.Datenzugriff.tblKleinteilKopf.KleinteilKopfDataTable = objTA.GetData
        For Each r As Regieauftrag.Datenzugriff.tblKleinteilKopf.KleinteilKopfRow In dt.Rows
            Dim s As New comboStru
            With s
                ' UtilDouble.NZ and UtilString.NZ give each field a value even when the column is
                ' empty.
                .Betrag = UtilDouble.NZ(r.GesamtBetrag, 0)
                .Bezeichnung = UtilString.NZ(r.Bezeichnung)
                .Name = UtilString.NZ(r.Suchname)
                .Vorgang = UtilString.NZ(r.Nummer)
            End With
            colReturn.Add(s)
        Next
        Return colReturn
    End Function
End Class
