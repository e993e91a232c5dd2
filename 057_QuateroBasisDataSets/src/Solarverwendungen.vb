' Maps the XML solar-use codes both, water and heating to IDs 1 to 3 by a case-insensitive scan,
' and gives 0 for an unknown code.
Option Compare Text

Public Class HeatingLabel_Solarverwendungen
    Inherits Collections.ObjectModel.Collection(Of HeatingLabelConst)

    Public Sub New()
        MyBase.New()
        Add(New HeatingLabelConst(1, "both", "Solaranlage wird für Warmwasser und Heizung verwendet"))
        Add(New HeatingLabelConst(2, "water", "Solaranlage wird für Warmwasser verwendet"))
        Add(New HeatingLabelConst(3, "heating", "Solaranlage wird für Heizung verwendet"))

    End Sub

    Public Function GetIDFromXMLWert(ByVal XMLWert As String) As Integer
        For Each Verw As HeatingLabelConst In Me
            If Verw.Code = XMLWert Then
                Return Verw.ID
            End If
        Next
        Return 0
    End Function

End Class

Public Class HeatingLabel_Solarverwendungen_InklNull
    Inherits HeatingLabel_Solarverwendungen

    Public Sub New()
        MyBase.New()
        ' Runs after the base list is filled, so the ID 0 placeholder becomes the first entry.
        Insert(0, New HeatingLabelConst(0, "", "<Solarverwendung wählen>"))
    End Sub
End Class
