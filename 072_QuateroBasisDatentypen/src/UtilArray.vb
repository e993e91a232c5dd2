''' <summary>
''' Helferklasse für Arrayfunktionen
''' </summary>
Public Class UtilArray
    ''' <summary>
    ''' Prüft ob die Werte der Array identisch sind.
    ''' Das Ergebnis ist identisch zu =, oder Sequence equal (LINK)
    ''' </summary>
    ''' <param name="objArray1">Array 1</param>
    ''' <param name="objArray2">Array 2</param>
    ''' <returns>Boolean indicating equality.</returns>
    Public Overloads Shared Function HaveByteArraysSameValues(ByVal objArray1() As Byte, ByVal objArray2() As Byte) As Boolean
        'check if arrays have same lenght. If not, they cannot be indentical, return false
        If Not objArray1.Count = objArray2.Count Then Return False

        'check if every byte matches
        Dim counter As Integer = 0
        ' Both arrays must be non-null. Equal lengths were checked above, so counter stays within
        ' objArray2. Two empty arrays count as equal.
        For Each byteValue As Byte In objArray1
            If Not (byteValue = objArray2(counter)) Then Return False
            counter += 1
        Next

        'if both arrays are identical, return true
        Return True
    End Function

    ''' <summary>
    ''' Alle Elemente des Arrays auf NULL setzen
    ''' </summary>
    ''' <param name="objArray">Einzudampfender Array</param>
    Public Overloads Shared Sub SetElementsNothing(ByRef objArray() As Object)
        Dim Index As Integer

        ' Only the elements are cleared, and the array keeps its length. An empty array is left as
        ' is.
        For Index = 0 To objArray.Length - 1
            objArray(Index) = Nothing
        Next Index
    End Sub

    ''' <summary>
    ''' Funktion, prüft ob ein Wert in Array enthalten ist
    ''' </summary>
    ''' <param name="objArray">Zu durchlaufender Array</param>
    ''' <param name="obj">Value, welcher zu suchen ist</param>
    ''' <returns>Kennzeichen, ob Value im Array enthalten</returns>
    Public Overloads Shared Function IsElementInArray(ByVal objArray() As Object, ByVal obj As Object) As Boolean
        Dim tmpObj As Object
        If objArray Is Nothing Then Return False

        For Each tmpObj In objArray
            ' Late-bound = compares by value and converts mixed types, so "1" matches 1. Types
            ' without an = operator raise an exception instead of returning False.
            If obj = tmpObj Then Return True
        Next

        Return False
    End Function
End Class
