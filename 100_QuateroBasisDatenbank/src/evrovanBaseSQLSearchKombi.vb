' Acts as a node in a search tree that holds field searches and nested combinations and joins
' their SQL fragments with its own join word. The join word is "AND" by default and "OR" in the OR
' subclass. The owning search reaches nested nodes through SearchParent, whose setter pushes the
' value down to the current children. Fields can be created here with this combination's bit mask,
' or grouped into an OR or AND sub-combination that counts as one child.
Option Explicit On 
Imports System.Data.SqlClient


Public Class evrovanBaseSQLSearchKombi
	Private objColSearchValues As New Collection
	Private objSearchParent As evrovanBaseSQLSearch
	''' <summary>
	''' The join word goes between child fragments, and its length also decides how much trailing
	''' text is cut off.
	''' </summary>
	Friend strKombiArt As String = "AND"

	Private intSucheBitMuster As Integer

	Property SuchBitMaske() As Integer
		Get
			Return intSucheBitMuster
		End Get
		Set(value As Integer)
			intSucheBitMuster = value
		End Set
	End Property
	''' <summary>
	''' Setting this reaches each child present at that moment, and child combinations pass it
	''' further down through this same setter. Fields added afterwards through AddSearchField are
	''' not updated by it.
	''' </summary>
	Property SearchParent As evrovanBaseSQLSearch
		Get
			Return objSearchParent
		End Get
		Set(ByVal value As evrovanBaseSQLSearch)
			Dim i As Int16

            For i = 1 To objColSearchValues.Count
                objColSearchValues(i).searchParent = value
            Next i
			objSearchParent = value
		End Set
	End Property

	Function SQLString_WhereClause() As String
		Return SQLString_WhereClause("")
	End Function
	Function SQLString_WhereClause(ByVal FürZielFeld As String) As String
        Dim i As Int16
		Dim strWhere As String = "("
		Dim strSubWhere As String
        Dim obj As Object

        ' With "OR" and children "x" and "y", the text is "((x) OR (y) OR ". Removing Len("OR")+2
        ' characters cuts " OR " and gives "((x) OR (y))". An empty result means no child
        ' contributed, so a parent skips this node.
        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubWhere = obj.SQLString_WhereClause(FürZielFeld)
            If strSubWhere <> "" Then
                strWhere = strWhere & "(" & strSubWhere & ") " & strKombiArt & " "
            End If
        Next i
		If strWhere <> "(" Then
            Return Left(strWhere, Len(strWhere) - Len(strKombiArt) - 2) & ")"
		End If
		Return ""
	End Function

	Function SQLString_SaveFoundFieldValue(ByVal FürZielFeld As String) As String
        Dim i As Int16
		Dim strWhere As String = "("
		Dim strSubWhere As String
        Dim obj As Object

        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubWhere = obj.SQLString_SaveFoundFieldValue(FürZielFeld)
            If strSubWhere <> "" Then
                strWhere = strWhere & "(" & strSubWhere & ") " & strKombiArt & " "
            End If
        Next i
		If strWhere <> "(" Then
            Return Left(strWhere, Len(strWhere) - Len(strKombiArt) - 2) & ")"
		End If
		Return ""
	End Function
	Function SQLString_AddValueFound() As String
		Return SQLString_AddValueFound("")
	End Function
	Function SQLString_AddValueFound(ByVal FürZielfeld As String) As String
        Dim i As Int16
		' The text starts with "0|" so the result is never bare: children "x" and "y" give
		' "(0|x|y)", and no children give "(0)".
		Dim strWhere As String = "(0|"
		Dim strSubField As String
        Dim obj As Object

        For i = 1 To objColSearchValues.Count
            obj = objColSearchValues(i)
            strSubField = obj.SQLString_AddValueFound(FürZielfeld)
            If strSubField <> "" Then
                strWhere = strWhere & strSubField & "|"
            End If
        Next i
		If strWhere <> "(" Then
			Return Left(strWhere, Len(strWhere) - 1) & ")"
		End If
		Return ""
	End Function

	''' <summary>
	''' The constructor receives Integer.MaxValue as the mask, which is then replaced by this
	''' combination's SuchBitMaske, so a new field takes the current mask value.
	''' </summary>
	Function CreatesykaBaseSQLFieldSearch(ByVal KeyFoundField As String, ByVal IndexKeyFoundField As Integer, _
		ByVal SearchInField As String, ByVal SearchInFieldTyp As SqlDbType, ByVal VergleichArt As evrovanSearchFeldVergleich, _
		ByVal Suchbegriff As String, ByVal SaveInFieldFoundValue As String) As evrovanBaseSQLFieldSearch
		Dim fSearch As New evrovanBaseSQLFieldSearch(KeyFoundField, IndexKeyFoundField, SearchInField, SearchInFieldTyp, VergleichArt, Integer.MaxValue, Suchbegriff, SaveInFieldFoundValue)
		objColSearchValues.Add(fSearch)
		fSearch.SuchBitMaske = SuchBitMaske
		Return fSearch
	End Function
	Function CreatesykaBaseSQLFieldSearch(ByVal KeyFoundField As String, ByVal IndexKeyFoundField As Integer, _
ByVal SearchInField As String, ByVal SearchInFieldTyp As SqlDbType, ByVal VergleichArt As evrovanSearchFeldVergleich, _
ByVal SuchBitMaske As Integer, ByVal SuchBegriff As String, ByVal SaveInFieldFoundValue As String) As evrovanBaseSQLFieldSearch
		Dim fSearch As New evrovanBaseSQLFieldSearch(KeyFoundField, IndexKeyFoundField, SearchInField, SearchInFieldTyp, VergleichArt, SuchBitMaske, SuchBegriff, SaveInFieldFoundValue)
		objColSearchValues.Add(fSearch)
		' The parameter SuchBitMaske shadows the property here, so the given mask is assigned
		' again.
		fSearch.SuchBitMaske = SuchBitMaske
		Return fSearch
	End Function

	Sub AddSearchKombi(ByVal K As evrovanBaseSQLSearchKombi)
		objColSearchValues.Add(K)
		' Hands the nested combination this node's current parent, which its setter passes on to
		' its own children.
		K.SearchParent = SearchParent
	End Sub
	Sub AddSearchField(ByVal F As evrovanBaseSQLFieldSearch)
		objColSearchValues.Add(F)
	End Sub
	''' <summary>
	''' Wraps the given fields in one OR combination that is added as a single child, so the group
	''' as a whole is joined with this node's join word. With no arguments, UBound is -1 and an
	''' empty group is added, which adds nothing to WHERE clauses.
	''' </summary>
	Sub AddSearchFieldsOR(ByVal ParamArray F() As evrovanBaseSQLFieldSearch)
		Dim i As Int16
		Dim fK As New evrovanBaseSQLSearchKombiOR

		For i = CShort(0) To CShort(UBound(F))
			fK.AddSearchField(F(i))
		Next i
		Me.AddSearchKombi(fK)
	End Sub
	''' <summary>
	''' Works like AddSearchFieldsOR, but the fields inside the group are joined by AND.
	''' </summary>
	Sub AddSearchFieldsAND(ByVal ParamArray F() As evrovanBaseSQLFieldSearch)
		Dim i As Int16
		Dim KombiAND As New evrovanBaseSQLSearchKombiAND

		For i = 0 To CShort(UBound(F))
			KombiAND.AddSearchField(F(i))
		Next i
		AddSearchKombi(KombiAND)
	End Sub
	''' <summary>
	''' Every argument must be an evrovanBaseSQLSearchKombi, or CType throws InvalidCastException.
	''' </summary>
	Sub New(ByVal ParamArray SearchValues() As Object)
		Dim i As Int16
		For i = 0 To CShort(UBound(SearchValues))
            AddSearchKombi(CType(SearchValues(i), evrovanBaseSQLSearchKombi))
			SearchValues(i).SearchParent = SearchParent
		Next i
	End Sub
End Class
Public Class evrovanBaseSQLSearchKombiOR
	Inherits evrovanBaseSQLSearchKombi
	Sub New(ByVal ParamArray SearchValues() As Object)
        Dim i As Int16
		For i = 0 To CShort(UBound(SearchValues))
            AddSearchKombi(CType(SearchValues(i), evrovanBaseSQLSearchKombi))
		Next i
		' Replaces the "AND" set by the field initializer. The join word is read only when strings
		' are built, so setting it after the children are added still applies to them.
		strKombiArt = "OR"
	End Sub
End Class
Public Class evrovanBaseSQLSearchKombiAND
	Inherits evrovanBaseSQLSearchKombi
	Sub New(ByVal ParamArray SearchValues() As Object)
		Dim i As Int16
		For i = 0 To CShort(UBound(SearchValues))
            AddSearchKombi(CType(SearchValues(i), evrovanBaseSQLSearchKombi))
			SearchValues(i).SearchParent = SearchParent
		Next i
		strKombiArt = "AND"
	End Sub

End Class
