' Wraps one Kasse_Gutschriften row together with the table adapter that writes it back. Löschen
' marks the row deleted, sends it through Update and then signals a change of "Row". Speichern
' sends pending changes, with BeimSpeichern skipping a call made while an update is already
' running. The parameterless constructor passes Nothing for both.
Partial Public Class clsDaten_Gutscheine_Row
    Inherits clsDaten_Gutscheine_Row_Definition

    Private BeimSpeichern As Boolean = False
    Private objGutschriftenTableAdapter As Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter

    Public Sub Löschen()
        Me.Row.Delete()
        objGutschriftenTableAdapter.Update(Me.Row)
        PropertyChanged("Row")
    End Sub

    Public Sub Speichern()
        If Not BeimSpeichern Then
            BeimSpeichern = True
            objGutschriftenTableAdapter.Update(Me.Row)
            BeimSpeichern = False
        End If
    End Sub

    Public Sub New(R As Kasse_Gutschriften.Kasse_GutschriftenRow, objGutschriftenTableAdapter As Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter)
        MyBase.New(R)
        Me.Row = R
        Me.objGutschriftenTableAdapter = objGutschriftenTableAdapter
    End Sub
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
End Class
