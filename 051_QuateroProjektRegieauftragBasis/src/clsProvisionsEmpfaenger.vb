' Loads the search name, number and commission rate of every address with a nonzero rate and
' exposes them through the table's default view.
Imports Quatero.Basis.Datenbank.SqlConnect

Public Class clsProvisionsEmpfaenger
    Dim objRows As DataView
    Public ReadOnly Property Rows As DataView
    Public Sub New()
        Dim objDT As DataTable = OpenDataset("SELECT Adressen.SuchName, Adressen.Nummer, Adressen.ProvisionsSatz FROM Adressen WHERE Adressen.ProvisionsSatz<>0").Tables(0)
        objRows = objDT.DefaultView
        _Rows = objRows
    End Sub
End Class
