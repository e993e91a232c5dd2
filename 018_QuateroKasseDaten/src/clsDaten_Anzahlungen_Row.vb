' Editable wrapper for a single down-payment row that writes changes back through a table adapter
' supplied by the caller. Löschen marks the row deleted and sends it to the database at once, and
' Speichern sends any pending changes.
Imports Quatero.Basis
Public Class clsDaten_Anzahlungen_Row
    Inherits clsDaten_Anzahlungen_Row_Definition

#Region "Properties"

    Private BeimSpeichern As Boolean = False

    Private objAnzahlungenTableAdapter As Kasse_AnzahlungenTableAdapters.Kasse_AnzahlungenTableAdapter

#End Region

#Region "Methoden"
    Public Sub Löschen()
        Row.Delete()
        objAnzahlungenTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub


#End Region

    Public Sub Speichern()
        ' A call arriving while an Update is still running returns without saving a second time.
        If BeimSpeichern = False Then
            BeimSpeichern = True

            objAnzahlungenTableAdapter.Update(Row)

            BeimSpeichern = False
        End If
    End Sub
    Public Sub New(ByVal R As Kasse_Anzahlungen.Kasse_AnzahlungenRow, ByVal objAnzahlungenTableAdapter As Kasse_AnzahlungenTableAdapters.Kasse_AnzahlungenTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objAnzahlungenTableAdapter = objAnzahlungenTableAdapter
    End Sub


    Public Sub New()
        ' The parameterless form leaves both the row and the adapter as Nothing.
        Me.New(Nothing, Nothing)
    End Sub

End Class
