''' <summary>
''' Minimal order selection row that adds only a save operation to the inherited column wrapper,
''' writing Row back through the adapter it was given. The parameterless constructor leaves both Row
''' and the adapter Nothing, so both must be supplied before any column access or Speichern.
''' </summary>
Public Class clsDaten_BestellElementeAuswahl_Row
    Inherits clsDaten_BestellElementeAuswahl_Row_Definition
    Dim BeimSpeichern As Boolean = False
    Dim objElementeTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
#Region "Funktionen"
    Public Sub Speichern()
        If BeimSpeichern Then
            Exit Sub
        End If
        BeimSpeichern = True
        objElementeTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub
#End Region


#Region "Konstruktor"
    Public Sub New(ByVal R As Quatero.Bestellwesen.Daten.BestellElementeAuswahl.BestellElementeAuswahlRow, ByVal objElementeTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objElementeTableAdapter = objElementeTableAdapter
    End Sub
    Public Sub New()
        MyClass.New(Nothing, Nothing)
    End Sub
#End Region

End Class
