Option Compare Text

''' <summary>
''' Several codes map to one ID. The English and German codes for IDs 1, 3 and 4 both resolve, while
''' ID 2 has only "NotFound".
''' </summary>
Public Class HeatingLabel_Status
    Inherits Collections.ObjectModel.Collection(Of HeatingLabelConst)

    Public Sub New()
        MyBase.New()
        Add(New HeatingLabelConst(1, "NotUsed", "Position nicht verwendet"))
        Add(New HeatingLabelConst(2, "NotFound", "Position nicht im Datenpool vorhanden"))
        Add(New HeatingLabelConst(3, "Used", "Position in der Verbundanlage verwendet"))
        Add(New HeatingLabelConst(4, "New", "Position wird verwendet und wurde über die Web-Oberfläche hinzugefügt"))

        'Hier wurden unglücklicherweise die falschen Codes verwendet. Sie mussten mit einer anderen BDE-Version übertragen werden
        'und die hatte noch die Codes von der Testphase.
        Add(New HeatingLabelConst(1, "Nicht Benutzt", "Position nicht verwendet"))
        Add(New HeatingLabelConst(3, "Benutzt", "Position in der Verbundanlage verwendet"))
        Add(New HeatingLabelConst(4, "Neu", "Position wird verwendet und wurde über die Web-Oberfläche hinzugefügt"))

    End Sub

    ''' <summary>
    ''' Option Compare Text makes the match ignore case. Unknown codes give 0, which no status here
    ''' uses.
    ''' </summary>
    Public Function GetIDFromXMLWert(ByVal XMLWert As String) As Integer
        For Each Status As HeatingLabelConst In Me
            If Status.Code = XMLWert Then
                Return Status.ID
            End If
        Next
        Return 0
    End Function

End Class
