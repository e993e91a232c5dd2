' Builds a fixed list of three copy options with IDs 0 to 2, each linked back to the list. It also
' looks up the option whose ID matches the stored setting AUFTR_PosCopyMode.
Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis

Public Class clsPositionKopieroptionen
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsPositionKopieroption)

    Public ReadOnly Property DefaultKopieroption As clsPositionKopieroption
        Get
            ' The setting is read again on every access, so a changed value takes effect at once.
            ' An ID with no matching entry yields Nothing.
            Dim id As Integer = Vorgaben.VorgabeInt.GetVorgabewert("AUFTR_PosCopyMode", 0)
            For Each it In Me
                If it.ID = id Then Return it
            Next
            Return Nothing
        End Get
    End Property


    Public Sub New()
        Add(New clsPositionKopieroption(Me, 0, CType(3050, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. entfernen, Multi+PreisProMin aus Quellauftrag"))
        Add(New clsPositionKopieroption(Me, 1, CType(3049, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. übernehmen, Multi aus Zielauftrag"))
        Add(New clsPositionKopieroption(Me, 2, CType(3057, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. übernehmen, Multi+PreisProMin aus Zielauftrag"))
    End Sub

End Class
