' View model that loads a supplier list once, when it is constructed, and exposes it for binding
' with change notification.
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class PBSImportViewModel
	Inherits ViewModelNotifyPropertyChanged

	Public Sub New()
		Dim objAdressen = New clsLieferantenAuswahl
		' The list is fetched by address group number 3 and is not reloaded later unless the
		' property is assigned again.
		Me.LieferantenList = objAdressen.GetAdressenByGruppe(3)

	End Sub


	Private _LieferantenList As System.Collections.IEnumerable
	Public Property LieferantenList() As System.Collections.IEnumerable
		Get
			Return _LieferantenList
		End Get
		Set(ByVal value As System.Collections.IEnumerable)
			' Assigning the same collection instance again is a reference match, so no
			' notification is raised.
			If _LieferantenList IsNot value Then
				SetAndNotify(_LieferantenList, value, Function() LieferantenList)
			End If
		End Set
	End Property


End Class
