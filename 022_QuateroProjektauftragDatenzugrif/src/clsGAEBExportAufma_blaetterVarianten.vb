''' <summary>
''' Observable list of two export choices, one file per measurement sheet (1) or all chosen sheets
''' in one file (2), each a clsZeilentyp built from the public constants.
''' </summary>
Public Class clsGAEBExportAufmaßblaetterVarianten
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Const JedesBlattEineDatei As Integer = 1
    Public Const AlleInEinerDatei As Integer = 2

    Public Sub New()
        Add(New clsZeilentyp(JedesBlattEineDatei, "für jedes Aufmaßblatt eine GAEB Datei"))
        Add(New clsZeilentyp(AlleInEinerDatei, "gewählte Aufmaßblätter in einer GAEB Datei zusammenfassen"))
    End Sub
End Class
