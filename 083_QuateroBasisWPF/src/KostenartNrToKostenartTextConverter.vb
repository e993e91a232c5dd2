' Turns a cost-type number into its display text. The constructor loads the cost-type table once
' per converter instance. Convert searches that table first and only then falls back to a built-in
' list of texts for the numbers 0 to 15. ConvertBack returns Nothing.
Imports System.Globalization
Imports System.Windows.Data

Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblKostenartenTableAdapters

Public Class KostenartNrToKostenartTextConverter
    Implements IValueConverter
    ''' <summary>
    ''' Filled by the constructor; stays Nothing if loading fails.
    ''' </summary>
    Private objDT As Quatero.Basis.DataSets.tblKostenarten.KostenartenDataTable

    Function Convert(ByVal values As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            ' Late-bound conversion of the bound value: Nothing becomes 0, and a value that cannot
            ' be converted throws, after which the outer Catch makes the method return True.
            Dim intKNr As Integer = values
            ' If the table is missing, For Each throws; the exception is swallowed so that the
            ' built-in list still answers.
            Try
                For Each objRow In objDT
                    ' A table entry overrides the built-in text for the same number.
                    If objRow.KostArtID = intKNr Then Return objRow.Bezeichnung
                Next
            Catch ex As Exception
            End Try
            Select Case intKNr
                Case 0
                    Return "Lohn"
                Case 1
                    Return "Material"
                Case 2
                    Return "Ausgangsrechnung"
                Case 3
                    Return "Urlaub"
                Case 4
                    Return "Krankheit"
                Case 5
                    Return "Sonderleistung"
                Case 6
                    Return "Überstunden"
                Case 7
                    Return "produktive Stunden"
                Case 8
                    Return "unproduktive Stunden"
                Case 9
                    Return "Zulagen"
                Case 10
                    Return "Garantie"
                Case 11
                    Return "Kulanz"
                Case 12
                    Return "Überstunden (Ü1)"
                Case 13
                    Return "Überstunden (Ü2)"
                Case 14
                    Return "Überstunden (Ü3)"
                Case 15
                    Return "Überstunden (Ü4)"
                ' Numbers outside 0 to 15 that are not in the table, e.g. 16 or -1, get a generic
                ' text.
                Case Else
                    Return "n.def. Kostenart"
            End Select
        Catch ex As Exception
        End Try

        Return True
    End Function

    Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function

    Sub New()
        ' Loading errors are swallowed so the converter can still be created; Convert then relies
        ' on the built-in list alone.
        Try
            Dim objAdp = New KostenartenTableAdapter
            objDT = objAdp.GetData
            objAdp = Nothing
        Catch ex As Exception
        End Try
    End Sub
End Class
