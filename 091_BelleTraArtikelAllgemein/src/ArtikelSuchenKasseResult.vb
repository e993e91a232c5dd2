''' <summary>
''' resultobject for a SearchArtikel call. Containing all informations an searchobject needs
''' Attention: at the beginning VonArtikel und BisArtikel starts by 0 -> see FromArtikel property (begins by 1). 
''' </summary>
Public Class ArtikelSuchenKasseResult

	Private m_ArtikelCount As Integer
	Private m_ArtikelCollection As New ArtikelCollection
	Private m_VonArtikel As Long
	Private m_BisArtikel As Long

	Public Sub New(MaxArtikelCount As Integer, objArtikelCollection As ArtikelCollection, VonArtikel As Long, BisArtikel As Long)
		m_ArtikelCount = MaxArtikelCount
		m_ArtikelCollection = objArtikelCollection
	End Sub
	Public Sub New()

	End Sub

	Public Property ArtikelCount() As Integer
		Get
			Return m_ArtikelCount
		End Get
		Set(value As Integer)
			m_ArtikelCount = value
		End Set
	End Property
	Public Property Artikel As ArtikelCollection
		Get
			' Replaces Nothing so callers of this property always get a collection.
			If m_ArtikelCollection Is Nothing Then m_ArtikelCollection = New ArtikelCollection
			Return m_ArtikelCollection
		End Get
		Set(value As ArtikelCollection)
			m_ArtikelCollection = value
		End Set
	End Property

	Public ReadOnly Property ArtikelList As List(Of ArtikelBase)
		Get
			Return m_ArtikelCollection.toList()
		End Get
	End Property

	''' <summary>
	''' same value like VonArtikel. Only if VonArtikel already raised (+= pagesize), then FromArtikel += pagesize 
	''' </summary>
	Public Property FromArtikel As Long
		Get
			' Stored start index is zero-based and the getter adds one, so writing 20 reads back
			' as 21.
			Return m_VonArtikel + 1
		End Get
		Set(value As Long)
			m_VonArtikel = value
		End Set
	End Property

	''' <summary>
	''' same value like BisArtikel. Only if BisArtikel already raised (+= pagesize), then ToArtikel += pagesize 
	''' </summary>
	Public Property ToArtikel As Long
		Get
			' Same offset as FromArtikel: a page ending at index 19 reads back as 20.
			Return m_BisArtikel + 1
		End Get
		Set(value As Long)
			m_BisArtikel = value
		End Set
	End Property

	''' <summary>
	''' true if ArtikelCount > ToArtikel
	''' </summary>
	Public ReadOnly Property CanSearchForward As Boolean
		Get
			' One-based comparison: 45 hits with ToArtikel 20 leaves more pages; 20 hits with
			' ToArtikel 20 does not.
			Return ArtikelCount > ToArtikel
		End Get
	End Property

	''' <summary>
	''' true if FromArtikel > 1
	''' </summary>
	Public ReadOnly Property CanSearchBackward As Boolean
		Get
			' Any stored start index above 0 means an earlier page exists.
			Return (FromArtikel > 1)
		End Get
	End Property

End Class
