' Supplies the SCM import view with a supplier list, fetched once in the constructor as the
' addresses of group 3, and exposes it as a property that notifies only when a different list
' object is assigned.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ScmImportViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    Sub New()
        Dim oLiefAuswahl As New clsLieferantenAuswahl

        LieferantenList = oLiefAuswahl.GetAdressenByGruppe(3)

    End Sub

    Private _LieferantenList As IEnumerable
    Public Property LieferantenList() As IEnumerable
        Get
            Return _LieferantenList
        End Get
        Set(ByVal value As IEnumerable)
            If _LieferantenList IsNot value Then
                SetAndNotify(_LieferantenList, value, Function() Me.LieferantenList)
            End If
        End Set
    End Property


End Class
