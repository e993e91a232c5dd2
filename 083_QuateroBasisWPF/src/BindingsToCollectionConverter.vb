' Packs every bound value of a multi-binding into one Microsoft.VisualBasic Collection, so a
' single target receives them all as one object; ConvertBack returns Nothing.
Imports System.Globalization
Imports System.Windows.Data

Public Class BindingsToCollectionConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As Type,
              ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements _
              IMultiValueConverter.Convert
        ' Items are added without keys in binding order and are read back from index 1.
        Dim oColl As New Collection
        For Each oObj In values
            oColl.Add(oObj)
        Next

        Return oColl
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type,
      ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements _
      IMultiValueConverter.ConvertBack
        Return Nothing
    End Function

End Class
