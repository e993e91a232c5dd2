''' <summary>
''' Observable list of two text-version choices, long text (0) and short text (1), built from the
''' public constants.
''' </summary>
Public Class clsGAEBExportTextfassungen
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Const Langtext As Integer = 0
    Public Const Kurztext As Integer = 1

    Public Sub New()
        Add(New clsZeilentyp(Langtext, "Langtext"))
        Add(New clsZeilentyp(Kurztext, "Kurztext"))
    End Sub
End Class
