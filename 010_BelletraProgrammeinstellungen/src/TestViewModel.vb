' Test view model holding three fixed sample items and a selected group-box value; the view calls
' View_Loaded, which preselects "2" each time the view loads.
Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.CodeDom

Public Class TestViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()
        Dim newTestItemsList = New List(Of TestObjekt)
        newTestItemsList.Add(New TestObjekt() With {.ID = 0, .Bezeichnung = "Text 0"})
        newTestItemsList.Add(New TestObjekt() With {.ID = 1, .Bezeichnung = "Text 1"})
        newTestItemsList.Add(New TestObjekt() With {.ID = 2, .Bezeichnung = "Text 2"})
        TestItemsList = newTestItemsList
    End Sub

    Public Sub View_Loaded(sender As Object, e As RoutedEventArgs)
        SelectedGroupBoxValue = "2"
    End Sub

    Public Property TestItemsList() As List(Of TestObjekt)
        Get
            Return _TestItemsList
        End Get
        Set(value As List(Of TestObjekt))
            ' Assigning the same list instance again is skipped, so no change notification is
            ' raised for it.
            If _TestItemsList IsNot value Then
                SetAndNotify(_TestItemsList, value, Function() TestItemsList)
            End If
        End Set
    End Property
    Private _TestItemsList As List(Of TestObjekt)

    Public Property SelectedGroupBoxValue() As String
        Get
            Return _SelectedGroupBoxValue
        End Get
        Set(value As String)
            ' IsNot compares references, so a different string instance with the same text still
            ' passes this test and raises a notification. The second clause only matters when the
            ' references are the same, and then Equals is True.
            If _SelectedGroupBoxValue IsNot value OrElse (Not String.IsNullOrEmpty(_SelectedGroupBoxValue) AndAlso Not _SelectedGroupBoxValue.Equals(value)) Then
                SetAndNotify(_SelectedGroupBoxValue, value, Function() SelectedGroupBoxValue)
            End If
        End Set
    End Property
    Private _SelectedGroupBoxValue As String
End Class
