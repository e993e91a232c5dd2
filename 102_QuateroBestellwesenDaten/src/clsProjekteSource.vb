' Loads every project row through a table adapter and turns each into a comboStru with amount,
' description, customer search name and project number, returning them in a Collection.
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class clsProjekteSource

    Public Function GetDaten() As Collection

        Dim ret As New Collection
        clsVorgaben.SetDBConnectString(SqlConnect.GetConnectionString())

        Dim sql As New Quatero.Projektauftrag.Datenzugriff.tblProjekteTableAdapters.ProjekteTableAdapter
        Dim d = sql.GetData()

        Dim item As tblProjekte.ProjekteRow
        For Each item In d.Rows

            Dim x As New comboStru
            x.Betrag = UtilDouble.NZ(item.AuftragBetrag, 0)
            x.Bezeichnung = UtilString.NZ(item.Bezeichnung)
            x.Name = UtilString.NZ(item.KundenSuchName)
            x.Vorgang = UtilString.NZ(item.ProjektNr)
            ' Items keep the row order from GetData, and a VB Collection indexes them from 1.
            ret.Add(x)
        Next

        Return ret
    End Function

End Class
