' Lists the three selectable GAEB versions as code and display name in a bindable observable
' collection.
Imports System.Collections.ObjectModel

Public Class clsGAEBVersionenCollection
    Inherits ObservableCollection(Of clsGAEBVersion)



    Public Sub New()
        Add(New clsGAEBVersion("90", "GAEB 90"))
        Add(New clsGAEBVersion("00", "GAEB 2000"))
        Add(New clsGAEBVersion("01", "GAEB XML"))
    End Sub


End Class
