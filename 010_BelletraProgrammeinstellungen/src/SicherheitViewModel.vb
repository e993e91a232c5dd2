' View model that exposes the PasswortAbfragen setting, with one SQLConnector shared by every
' instance through a Shared property.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Public Class SicherheitViewModel
    Inherits ViewModelNotifyPropertyChanged


    Public Shared Property SqlConnector As New SQLConnector


    Private _PasswortAbfragen As Boolean

    Public Property PasswortAbfragen() As Boolean
        Get
            Return _PasswortAbfragen
        End Get
        Set
            ' Unchanged values return early, so no notification is raised.
            If Equals(_PasswortAbfragen, Value) Then Return
            Me.SetAndNotify(_PasswortAbfragen, Value, Function() PasswortAbfragen)
        End Set
    End Property


End Class
