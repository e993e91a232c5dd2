' STAND-IN (part of the Excel stand-in): a range gives its cells one by one, row by row, as the
' LiBraS import (045) walks the selected cells.
Namespace Global.Microsoft.Office.Interop.Excel

    Partial Public Class Range
        Implements IEnumerable

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim Zellen As New List(Of Range)
            For r As Integer = Row To BisZeile
                For c As Integer = Column To BisSpalte
                    Zellen.Add(New Range(Blatt, r, c))
                Next
            Next
            Return Zellen.GetEnumerator()
        End Function
    End Class

End Namespace
