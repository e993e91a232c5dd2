' View model that holds a fixed list of booking periods, from day through year, for the LGBuch
' settings view to bind to. The list is built once in the constructor.
Imports Quatero.Basis.WPF

Public Class ModelLGBuch
    Inherits ViewModelNotifyPropertyChanged

    Private _Periode As List(Of TestObjekt)

    Public Sub New()

        Dim listPeriode As New List(Of TestObjekt)
        Dim test1 As New TestObjekt With {
           .Bezeichnung = "Tag"}
        listPeriode.Add(test1)
        Dim test2 As New TestObjekt With {
          .Bezeichnung = "Woche"}
        listPeriode.Add(test2)
        Dim test3 As New TestObjekt With {
          .Bezeichnung = "Monat"}
        listPeriode.Add(test3)
        Dim test4 As New TestObjekt With {
          .Bezeichnung = "Vierteljahr"}
        listPeriode.Add(test4)
        Dim test5 As New TestObjekt With {
         .Bezeichnung = "Halbjahr"}
        listPeriode.Add(test5)
        Dim test6 As New TestObjekt With {
         .Bezeichnung = "Jahr"}
        listPeriode.Add(test6)

        ' Assigned through the property rather than the field so that listeners are notified of
        ' the new list.
        Periode = listPeriode
    End Sub

    Public Property Periode() As List(Of TestObjekt)
        Get
            Return _Periode
        End Get
        Set
            ' Compares references, so only a different list instance raises a notification;
            ' changing items inside the same list does not.
            If _Periode Is Value Then Return
            Me.SetAndNotify(_Periode, Value, Function() Periode)
        End Set
    End Property

End Class
