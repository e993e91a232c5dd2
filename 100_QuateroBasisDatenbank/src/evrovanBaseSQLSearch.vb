' Builds SQL text from a list of child searches (field searches or combinations) through
' late-bound calls that each child answers for itself. AddSearchField and AddSearchKombi register
' children and hand each one this object as its parent. The three string builders walk the 1-based
' Collection in insertion order and join the non-empty child results.
Option Explicit On 
Imports System.Data.OleDb

Public Class evrovanBaseSQLSearch
	Private objColSearchValues As New Collection
	''' <summary>
	''' Current search term, read and written only through SearchForValue in this class.
	''' </summary>
	Private strAktSuchbegriff As String

	Property SearchForValue() As String
		Get
			Return strAktSuchbegriff
		End Get
		Set(ByVal Value As String)
			strAktSuchbegriff = Value
		End Set
	End Property
	Sub AddSearchField(ByVal F As evrovanBaseSQLFieldSearch)
		objColSearchValues.Add(F)
		F.SearchParent = Me
	End Sub

    Sub AddSearchKombi(ByVal F As evrovanBaseSQLSearchKombi)
        objColSearchValues.Add(F)
        F.SearchParent = Me
    End Sub
	Function SQLString_WhereClause() As String
		Return SQLString_WhereClause("")
	End Function
	Function SQLString_WhereClause(ByVal FürZielFeld As String) As String
        Dim i As Int16
		Dim strWhere As String = "("
		Dim strSubWhere As String
        Dim obj As Object

        ' Example: children giving "a=1" and "b=2" build "((a=1) AND (b=2) AND ". Cutting four
        ' characters drops the trailing "AND ", which gives "WHERE ((a=1) AND (b=2) ) ". If every
        ' child returns empty text, the result is empty, so no WHERE keyword is emitted.
        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubWhere = obj.SQLString_WhereClause(FürZielFeld)
            If strSubWhere <> "" Then
                strWhere = strWhere & "(" & strSubWhere & ") AND "
            End If
        Next i

        If strWhere <> "(" Then
            Return "WHERE " & Left(strWhere, Len(strWhere) - 4) & ") "
        End If

        Return ""
    End Function

    Function SQLString_AddValueFound() As String
        Return SQLString_AddValueFound("")
    End Function
    Function SQLString_AddValueFound(ByVal FürZielfeld As String) As String
        Dim i As Int16
        Dim strWhere As String = "("
        Dim strSubField As String
        Dim obj As Object

        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubField = obj.SQLString_AddValueFound(FürZielfeld)
            If strSubField <> "" Then
                strWhere = strWhere & strSubField & " | "
            End If
        Next i
        ' Two characters remove the final "| ", so children "x" and "y" give "(x | y ) ".
        Return Left(strWhere, Len(strWhere) - 2) & ") "
    End Function
    ''' <summary>
    ''' Joins the child results the same way as SQLString_WhereClause, without the WHERE prefix.
    ''' </summary>
    Function SQLString_SaveFoundFieldValue(ByVal FürZielFeld As String) As String
        Dim i As Int16
        Dim strWhere As String = "("
        Dim strSubWhere As String
        Dim obj As Object

        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubWhere = obj.SQLString_SaveFoundFieldValue(FürZielFeld)
            If strSubWhere <> "" Then
                strWhere = strWhere & "(" & strSubWhere & ") AND "
            End If
        Next i

        If strWhere <> "(" Then
            Return Left(strWhere, Len(strWhere) - 4) & ") "
        End If

        Return ""
    End Function
End Class
