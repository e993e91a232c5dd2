' Turns a mode flag into the DataGrid row-details setting: 1 shows the details of selected rows,
' and anything else hides them.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Controls
Imports System.Windows.Data

Public Class RowDetailsTemplateMultiSelectConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        If value IsNot Nothing Then
            ' The comparison is late-bound, so both 1 and "1" give VisibleWhenSelected; values
            ' such as 0 or 2 give Collapsed, and Nothing gives Collapsed through the outer check.
            If value = 1 Then
                Return DataGridRowDetailsVisibilityMode.VisibleWhenSelected
            Else
                Return DataGridRowDetailsVisibilityMode.Collapsed
            End If
        End If
        Return DataGridRowDetailsVisibilityMode.Collapsed
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
