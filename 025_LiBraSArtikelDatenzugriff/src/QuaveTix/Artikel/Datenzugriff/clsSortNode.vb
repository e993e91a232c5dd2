' Keeps values in an unbalanced binary search tree with string keys and returns them as a Visual
' Basic Collection in ascending or descending key order. AddString and FindItemString compare keys
' as text, while AddNumeric and FindItemNumeric compare the number Val reads from each key. A tree
' should therefore be filled and searched with the same pair. Option Compare Text makes the text
' comparisons ignore case, so "abc" and "ABC" count as one key.
Option Compare Text

Imports LiBraS.Artikel.Datenzugriff
Namespace Global.LiBraS.Artikel.Datenzugriff
Public Class clsSortedCollection
    ''' <summary>
    ''' Nothing until the first AddString or AddNumeric call; nothing here resets it.
    ''' </summary>
    Dim objRoot As clsSortNode
    ''' <summary>
    ''' Traversals append into this buffer, so GetSortedCollection and count assign a new Collection
    ''' first; a collection returned earlier keeps its contents.
    ''' </summary>
    Dim objColResult As Collection
    ''' <summary>
    ''' Returns the clsSortNode objects, not their Wert values; the Collection is 1-based, so item 1
    ''' holds the smallest key, or the largest when AbsteigendSortieren is True.
    ''' </summary>
    Public Function GetSortedCollection(Optional AbsteigendSortieren As Boolean = False) As Collection
        objColResult = New Collection
        If AbsteigendSortieren = True Then
            RWL(objRoot)
        Else
            LWR(objRoot)
        End If
        Return objColResult
    End Function
    ''' <summary>
    ''' In-order walk giving ascending order; recursion depth equals tree height, which equals the
    ''' node count when keys were added already sorted.
    ''' </summary>
    Private Sub LWR(CurNode As clsSortNode)
        If TypeName(CurNode) <> "Nothing" Then
            LWR(CurNode.Kleiner)
            objColResult.Add(CurNode)
            LWR(CurNode.Größer)
        End If
    End Sub
    Private Sub RWL(CurNode As clsSortNode)
        If TypeName(CurNode) <> "Nothing" Then
            RWL(CurNode.Größer)
            objColResult.Add(CurNode)
            RWL(CurNode.Kleiner)
        End If
    End Sub

    Public Sub AddString(Wert As Object, Key As String)
        If TypeName(objRoot) = "Nothing" Then
            objRoot = CreateSortNode_String(Wert, Key)
        Else
            SubAddStringNode(objRoot, CreateSortNode_String(Wert, Key))
        End If
    End Sub
    ''' <summary>
    ''' Descends until a free child slot on the matching side is found and links the new node there;
    ''' existing nodes never move.
    ''' </summary>
    Private Sub SubAddStringNode(CurNode As clsSortNode, EinfügeNode As clsSortNode)
        If EinfügeNode.Key > CurNode.Key Then
            If TypeName(CurNode.Größer) = "Nothing" Then
                CurNode.Größer = EinfügeNode
            Else
                SubAddStringNode(CurNode.Größer, EinfügeNode)
            End If
        ElseIf EinfügeNode.Key < CurNode.Key Then
            If TypeName(CurNode.Kleiner) = "Nothing" Then
                CurNode.Kleiner = EinfügeNode
            Else
                SubAddStringNode(CurNode.Kleiner, EinfügeNode)
            End If
        Else
            'Should'nt happen, Keys must be unique
            Stop
        End If
    End Sub

    ''' <summary>
    ''' Like AddString, but keys are ordered by Val, so "10" sorts after "9", whereas as text "10"
    ''' comes first.
    ''' </summary>
    Public Sub AddNumeric(Info As Object, Key As String)
        If TypeName(objRoot) = "Nothing" Then
            objRoot = CreateSortNode_String(Info, Key)
        Else
            SubAddNumericNode(objRoot, CreateSortNode_String(Info, Key))
        End If
    End Sub
    Private Sub SubAddNumericNode(CurNode As clsSortNode, EinfügeNode As clsSortNode)
        ' Val reads only the leading number, so "12abc" counts as 12 and a key without leading
        ' digits counts as 0.
        If Val(EinfügeNode.Key) > Val(CurNode.Key) Then
            If TypeName(CurNode.Größer) = "Nothing" Then
                CurNode.Größer = EinfügeNode
            Else
                SubAddNumericNode(CurNode.Größer, EinfügeNode)
            End If
        ElseIf Val(EinfügeNode.Key) < Val(CurNode.Key) Then
            If TypeName(CurNode.Kleiner) = "Nothing" Then
                CurNode.Kleiner = EinfügeNode
            Else
                SubAddNumericNode(CurNode.Kleiner, EinfügeNode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The temporary node only carries the search key; the result is the matching node or Nothing.
    ''' </summary>
    Public Function FindItemString(Key As String) As clsSortNode
        Return FindNodeString(objRoot, CreateSortNode_String(0, Key))
    End Function
    Private Function FindNodeString(CurNode As clsSortNode, SearchForNode As clsSortNode) As clsSortNode
        If TypeName(CurNode) = "Nothing" Then
            Return Nothing
        Else
            If CurNode.Key = SearchForNode.Key Then
                Return CurNode
            ElseIf CurNode.Key > SearchForNode.Key Then
                Return FindNodeString(CurNode.Kleiner, SearchForNode)
            Else
                Return FindNodeString(CurNode.Größer, SearchForNode)
            End If
        End If
    End Function

    Public Function FindItemNumeric(Key As String) As clsSortNode
        Return FindNodeNumeric(objRoot, CreateSortNode_String(0, Key))
    End Function
    ''' <summary>
    ''' Matches by numeric value, so searching "7.0" finds a node added with key "7".
    ''' </summary>
    Private Function FindNodeNumeric(CurNode As clsSortNode, SearchForNode As clsSortNode) As clsSortNode
        If TypeName(CurNode) = "Nothing" Then
            Return Nothing
        Else
            If Val(CurNode.Key) = Val(SearchForNode.Key) Then
                Return CurNode
            ElseIf Val(CurNode.Key) > Val(SearchForNode.Key) Then
                Return FindNodeNumeric(CurNode.Kleiner, SearchForNode)
            Else
                Return FindNodeNumeric(CurNode.Größer, SearchForNode)
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns a detached node with both child links cleared; the numeric methods use it too, since
    ''' only the comparisons differ.
    ''' </summary>
    Private Function CreateSortNode_String(Wert As Object, Key As String)
        Dim objNode As New clsSortNode
        On Error Resume Next
        objNode.Wert = Wert
        If Err.Number = 450 Then
            objNode.Wert = Wert
        End If
        On Error GoTo 0
        objNode.Key = Key
        objNode.Kleiner = Nothing
        objNode.Größer = Nothing
        Return objNode
    End Function
    ''' <summary>
    ''' Counts through a full in-order walk, so each call takes time proportional to the tree size
    ''' and replaces objColResult.
    ''' </summary>
    Public Function count() As Long
        If TypeName(objRoot) = "Nothing" Then
            Return 0
        Else
            objColResult = New Collection
            LWR(objRoot)
            Return objColResult.Count
        End If
    End Function

End Class

''' <summary>
''' Kleiner holds keys that compared smaller, Größer those that compared larger; Wert is untyped and
''' carries the caller's value.
''' </summary>
Public Class clsSortNode
    Public Kleiner As clsSortNode
    Public Größer As clsSortNode
    Public Wert
    Public Key As String
End Class
Public Class clsWert
    Public dblWert As Double
    Public strWert As String
    Public lngWert As Long
    Public intWert As Integer
    Public Key As String
End Class
End Namespace
