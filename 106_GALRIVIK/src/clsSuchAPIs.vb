Public Class clsSuchAPIs
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection counts positions from 1 and compares keys
    ''' case-insensitively, so "ABC" and "abc" clash.
    ''' </summary>
    Private objCol As Collection

    ''' <summary>
    ''' Erzeugt new instance of collection.
    ''' </summary>
    Sub New()
        objCol = New Collection
    End Sub

    ''' <summary>
    ''' Adds an item To the collection.
    ''' </summary>
    ''' <param name="API">Beliebiger API</param>
    ''' <remarks>
    ''' Adds a clsBaseBibliographieAPI instance to the collection.
    ''' </remarks>
    Public Sub Add(ByVal API As clsBaseBibliographieAPI)
        objCol.Add(API)
    End Sub

    ''' <summary>
    ''' Adds an item To the collection.
    ''' </summary>
    ''' <param name="API">Beliebiger API</param>
    ''' <param name="Key">Sleutel voor het collectie-element</param>
    Public Sub Add(ByVal API As clsBaseBibliographieAPI, _
                   ByVal Key As String)
        ' A key already in use raises ArgumentException and nothing is added.
        objCol.Add(API, Key)
    End Sub

    ''' <summary>
    ''' Removes an item from the collection.
    ''' </summary>
    ''' <param name="I">Zahlenkey (index)</param>
    ''' <remarks>
    ''' Removes an item by its numeric key.
    ''' </remarks>
    Public Sub Remove(ByVal I As Integer)
        objCol.Remove(I)
    End Sub

    ''' <summary>
    ''' Removes an item from the collection.
    ''' </summary>
    ''' <param name="Key">String key</param>
    ''' <remarks>
    ''' Removes an item by its string key.
    ''' </remarks>
    Public Sub Remove(ByVal Key As String)
        objCol.Remove(Key)
    End Sub

    ''' <summary>
    ''' Access to an item per Index.
    ''' </summary>
    ''' <param name="I">Zahlenkey (1..n)</param>
    ''' <remarks>
    ''' Returns an item from the collection.
    ''' </remarks>
    Public Function Item(ByVal I As Integer) As clsBaseBibliographieAPI
        Return CType(objCol.Item(I), clsBaseBibliographieAPI)
    End Function

    ''' <summary>
    ''' Access to an item per Key.
    ''' </summary>
    ''' <param name="Key">String key</param>
    ''' <remarks>
    ''' Returns an item from the collection.
    ''' </remarks>
    Public Function Item(ByVal Key As String) As clsBaseBibliographieAPI
        ' An unknown key throws instead of returning Nothing.
        Return CType(objCol.Item(Key), clsBaseBibliographieAPI)
    End Function

    ''' <summary>
    ''' Returns the number of items in the collection.
    ''' </summary>
    ''' <returns>Anzahl in Bibliographien</returns>
    Public Function Count() As Integer
        Return objCol.Count
    End Function

End Class
