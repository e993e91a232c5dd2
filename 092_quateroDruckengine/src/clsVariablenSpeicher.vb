''' <summary>
''' Collects rows of named variables. SetVariable writes into the current row under the key "K"
''' &amp; name, replacing an earlier entry of that name; AddNew starts an empty row, and Save
''' appends the current row by reference. The order is therefore AddNew, then the SetVariable calls,
''' then Save, and a change made after Save without AddNew alters the saved row. The object is its
''' own enumerator, so its position is shared across loops: Reset rewinds it, and Current also makes
''' the fetched row the current one.
''' </summary>
Public Class clsVariablenSpeicher
    Implements Collections.IEnumerable, Collections.IEnumerator
    Private intCurRow As Integer = -1
    Private objColRows As New Collection
    Private objCurRow As New Collection

    Public Sub Init()
        objColRows = New Collection
        objCurRow = New Collection
    End Sub

    Public Sub SetVariable(VariablenName As String, Wert As String, Typ As Integer)
        Try
            objCurRow.Remove("K" & VariablenName)
        Catch ex As Exception
        End Try
        objCurRow.Add(New clsDataVariableField(VariablenName, Wert, Typ), "K" & VariablenName, Nothing, Nothing)
    End Sub

    Public Sub AddNew()
        objCurRow = New Collection
    End Sub

    Public Sub Save()
        objColRows.Add(objCurRow, , , )
    End Sub
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Me
    End Function

    Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
        Get
            objCurRow = objColRows.Item(intCurRow)
            Return objCurRow
        End Get
    End Property

    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        If intCurRow < objColRows.Count Then
            intCurRow += 1
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        intCurRow = -1
    End Sub
End Class
