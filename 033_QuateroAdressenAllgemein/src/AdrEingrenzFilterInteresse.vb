' Holds one interest criterion for narrowing an address selection: an interest ID plus the AND/OR
' option that links it to the neighbouring conditions. GetFilterVerknüpfungSql turns that option
' into a SQL keyword, and GetBaseInteressenID reduces the ID to its first two characters.
Imports Quatero.Basis.Datentypen

'--------------------------------------------------------------------------------
Public Class AdrEingrenzFilterInteresse
	Private m_FilterVerknüpfung As AdrEingrenzFilterVerknüpfungOption
	Private m_InteressenID As String

	Public Sub New()
	End Sub

	Public Sub New(ByVal nFilterVerknüpfung As AdrEingrenzFilterVerknüpfungOption, _
			 ByVal nInteressenID As String)
		m_FilterVerknüpfung = nFilterVerknüpfung
		m_InteressenID = nInteressenID
	End Sub

	Public Function GetFilterVerknüpfungSql() As String
		Select Case m_FilterVerknüpfung
			Case AdrEingrenzFilterVerknüpfungOption.Und
				Return "AND"
			Case AdrEingrenzFilterVerknüpfungOption.Oder
				Return "OR"
			' Any option other than Und or Oder yields an empty string, so no connector keyword is
			' produced.
			Case Else
				Return ""
		End Select
	End Function

	''' <summary>
	''' Returns "0" for an unset ID, a two-character ID unchanged, and otherwise the leftmost two
	''' characters, e.g. "0512" gives "05".
	''' </summary>
	Public Function GetBaseInteressenID() As String
		If m_InteressenID Is Nothing Then
			Return "0"
		Else
			If m_InteressenID.Length = 2 Then
				Return m_InteressenID
			Else
				Return UtilString.Left(m_InteressenID, 2)
			End If
		End If
	End Function

	Public Property FilterVerknüpfung() As AdrEingrenzFilterVerknüpfungOption
		Get
			Return m_FilterVerknüpfung
		End Get
		Set(ByVal Value As AdrEingrenzFilterVerknüpfungOption)
			m_FilterVerknüpfung = Value
		End Set
	End Property

	Public Property InteressenID() As String
		Get
			Return m_InteressenID
		End Get
		Set(ByVal Value As String)
			m_InteressenID = Value
		End Set
	End Property

End Class 'AdrEingrenzFilterInteresse
