' Loads the measurement unit table from the database on first access and keeps it in a shared
' field. Every later call returns the default view of that same cached table without querying
' again.
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis
Public Class clsMengenEinheiten
    Private Shared objMengenEinheiten As Basis.DataSets.tblMengeneinheiten.MengenEinheitenDataTable

    Public Shared ReadOnly Property EinheitenListe() As DataView
        Get
            ' The table is filled only while the shared field is Nothing, so changes made in the
            ' database later are not picked up.
            If objMengenEinheiten Is Nothing Then
                Dim objMengenEinheiten_Adapter As New Basis.DataSets.tblMengeneinheitenTableAdapters.MengenEinheitenTableAdapter()
                objMengenEinheiten = New Basis.DataSets.tblMengeneinheiten.MengenEinheitenDataTable
                objMengenEinheiten_Adapter.Fill(objMengenEinheiten)
            End If

            Return objMengenEinheiten.DefaultView
        End Get
    End Property

 
End Class
