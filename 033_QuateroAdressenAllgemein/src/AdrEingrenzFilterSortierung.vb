'--------------------------------------------------------------------------------
Public Class AdrEingrenzFilterSortierung
	Private m_SortiertNach As String
	''' <summary>
	''' -1 stays in place when the parameterless constructor is used and no number is assigned
	''' later.
	''' </summary>
	Private m_SortiertNachUserDefNummer As Integer = -1
	Private m_SortierRichtung As SortierRichtungOption

	''' <summary>
	''' After this constructor, SortiertNach is Nothing, the number is -1, and the direction is
	''' Aufsteigend, the enum's zero value.
	''' </summary>
	Public Sub New()
	End Sub

	Public Sub New(ByVal nSortiertNach As String, ByVal nSortiertNachUserDefNummer As Integer, _
			ByVal nSortierRichtung As SortierRichtungOption)
		m_SortiertNach = nSortiertNach
		m_SortiertNachUserDefNummer = nSortiertNachUserDefNummer
		m_SortierRichtung = nSortierRichtung
	End Sub

	''' <summary>
	''' Only Aufsteigend maps to ASC; Absteigend or any other value that is not Aufsteigend yields
	''' DESC.
	''' </summary>
	Public Function GetSortierrichtungSql() As String
		If m_SortierRichtung = SortierRichtungOption.Aufsteigend Then
			Return "ASC"
		Else
			Return "DESC"
		End If
	End Function

	Public Property SortiertNach() As String
		Get
			Return m_SortiertNach
		End Get
		Set(ByVal Wert As String)
			m_SortiertNach = Wert
		End Set
	End Property

	Public Property SortiertNachUserDefNummer() As Integer
		Get
			Return m_SortiertNachUserDefNummer
		End Get
		Set(ByVal Value As Integer)
			m_SortiertNachUserDefNummer = Value
		End Set
	End Property

	Public Property SortierRichtung() As SortierRichtungOption
		Get
			Return m_SortierRichtung
		End Get
		Set(ByVal Wert As SortierRichtungOption)
			m_SortierRichtung = Wert
		End Set
	End Property

	''' <summary>
	''' Aufsteigend is declared first and so has value 0, which makes ascending the default
	''' direction for a new instance.
	''' </summary>
	Public Enum SortierRichtungOption
		Aufsteigend
		Absteigend
	End Enum
End Class 'AdrEingrenzFilterSortierung
