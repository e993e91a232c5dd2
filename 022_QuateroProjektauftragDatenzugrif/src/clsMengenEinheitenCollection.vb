' Keeps the designation text of every quantity-unit row as a bindable string list. The constructor
' fills it once, and Reload can refresh it later.
Imports System.Collections.ObjectModel
Imports Quatero.Projektauftrag.Datenzugriff.tblMengenEinheitenTableAdapters
Imports Quatero.Basis.DataSets

Public Class clsMengenEinheitenCollection

    Inherits ObservableCollection(Of String)

    Public Sub Reload()
        Dim Ad As Quatero.Basis.DataSets.tblMengeneinheitenTableAdapters.MengenEinheitenTableAdapter = New Quatero.Basis.DataSets.tblMengeneinheitenTableAdapters.MengenEinheitenTableAdapter()
        Dim Data As tblMengenEinheiten.MengenEinheitenDataTable = Ad.GetData()
        ' The data is fetched before the list is cleared, so if GetData throws, the old entries
        ' stay. Clear raises one reset notification, and each Add raises its own.
        Me.Clear()
        For Each Row As tblMengenEinheiten.MengenEinheitenRow In Data.Rows
            Me.Add(Row.Bezeichnung.ToString)
        Next
    End Sub

    Public Sub New()
        Reload()
    End Sub

End Class
