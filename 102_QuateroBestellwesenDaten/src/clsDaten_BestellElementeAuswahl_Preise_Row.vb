''' <summary>
''' One price-comparison row of clsDaten_BestellElementeAuswahl_Preise: the row definition bound to
''' its data row and the adapter that saves it.
''' </summary>
Public Class clsDaten_BestellElementeAuswahl_Preise_Row
    Inherits clsDaten_BestellElementeAuswahl_Preise_Row_Definition

    Public Sub New(ByVal R As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow, ByVal objTableAdapter As BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter)
        MyBase.New(R, objTableAdapter)
    End Sub

    ''' <summary>Sets the property of that name (a slot's HKZ_n, Ek_n ...), if the row has one.</summary>
    Public Sub Set_Property(ByVal PropName As String, ByVal Value As Object)
        Dim PI = Me.GetType.GetProperty(PropName)
        If PI IsNot Nothing Then PI.SetValue(Me, Value, Nothing)
    End Sub
End Class
