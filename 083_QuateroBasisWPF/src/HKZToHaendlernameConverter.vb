' Translates a dealer number into the dealer's name for display. The whole dealer table is loaded
' once per converter instance, and later calls are answered from an in-memory Collection.
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.DataSets.tblHaendlerTableAdapters
Public Class HKZToHaendlernameConverter
    Implements IValueConverter

    Private objColH As Collection

    Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            ' The lookup is filled on the first Convert call only; later calls reuse it even if
            ' the table has changed since.
            If objColH Is Nothing Then
                Dim objA As HändlerTableAdapter = New HändlerTableAdapter()
                Dim objDT As Quatero.Basis.DataSets.tblHaendler.HändlerDataTable = objA.GetData()
                objColH = New Collection
                For Each dr As Quatero.Basis.DataSets.tblHaendler.HändlerRow In objDT.Rows
                    ' Keys get the "K" prefix because Collection treats numeric arguments as
                    ' positions, not keys; with the prefix every number becomes a string key, e.g.
                    ' 17 becomes "K17".
                    objColH.Add(dr.Name.ToString, "K" & dr.Nummer)
                Next
            End If
            ' Unknown numbers, and any exception while loading or looking up, give an empty
            ' string.
            If objColH.Contains("K" & value) Then
                Return objColH.Item("K" & value)
            Else
                Return ""
            End If
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class
