' Wraps one typed start-key row together with the table adapter that loaded it. The parameterless
' constructor passes Nothing for both.
Imports Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters
Imports BelleTra.Adressen.Allgemein

Public Class cls_Daten_Kasse_StartTasten_Row
    Inherits cls_Daten_Kasse_StartTasten_Row_Definition

    Public Sub New(R As Kasse_StartTasten.Kasse_StartTastenRow, objStartTastenTableAdapter As Kasse_StartTastenTableAdapter)
        MyBase.New(R, objStartTastenTableAdapter)
        Row = R
        Me.objStartTastenTableAdapter = objStartTastenTableAdapter
    End Sub

    Public Sub New()
         Me.New(Nothing, Nothing)

    End Sub

End Class 'cls_Daten_Kasse_StartTasten_Row
