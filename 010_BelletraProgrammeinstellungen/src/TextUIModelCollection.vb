' Observable collection of text models that also produces the next free Kürzel for new entries,
' with a letter prefix chosen from the collection's Kennung.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen.UtilString

Public Class TextUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of TextUIModel)

    Public Property Kennung As Int16

    ''' <summary>
    ''' Finds the highest Num1 value among the Kürzel of the non-null items, adds one, and puts the
    ''' Kennung letter in front. Example: Kennung 2 with a highest value of 7 gives "S08".
    ''' </summary>
    Public Function GetNewKürzel() As String
        Dim ilfd As Integer = 0
        For Each itm In Items
            If itm IsNot Nothing AndAlso
                Num1(itm.Kürzel) > ilfd Then
                ilfd = Num1(itm.Kürzel)
            End If
        Next
        ilfd += 1
        Dim zeichenkketteBuchstabe = ""
        ' Kennung 1 gives V, 2 gives S and 3 gives Z; any other value gives no letter, only the
        ' number.
        Select Case Kennung
            Case 1
                zeichenkketteBuchstabe = "V"

            Case 2
                zeichenkketteBuchstabe = "S"

            Case 3
                zeichenkketteBuchstabe = "Z"

        End Select
        ' The format "##00" pads to at least two digits, so 8 becomes "08" and 123 stays "123".
        Return NZLeft(String.Format("{0}{1:##00}", zeichenkketteBuchstabe, ilfd), 5)
    End Function

End Class
