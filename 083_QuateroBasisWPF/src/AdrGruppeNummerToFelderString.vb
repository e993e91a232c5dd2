Option Compare Text
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datenbank
Imports System.Data
Imports Microsoft.VisualBasic.CompilerServices

''' <summary>
''' Builds text from one row of Adressen, selected by values(0) as Gruppe and values(1) as
''' Nummer. Every later entry is either a column name or, when it starts with an apostrophe, a
''' literal text.
''' </summary>
Public Class AdrGruppeNummerToFelderString
    Implements IMultiValueConverter
    'Gruppe = values(0)
    'Nummer = values(1)
    'Variable (war: komma) falls muss ein DB-Feldname sein
    '      Begründung: Der Converter schaut nach, ob Daten mit z.B. Nachname in den Datenquellen ist, wenn nicht wird
    '      keine Variable gesetzt

    'Hier: in Klammern sind Text als Default Text
    ' Daher führendes Apostroph ggf. als Escape möglich "

    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object,
                           ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert

        ' Zahlen als Lookup-Key verwenden. Dazu musz Value() aber auch ein Integer sein.
        Dim LookupID As Integer = CInt(values(0))
        Dim Nummer As Integer = CInt(values(1))


        Dim strLayer As String = ""
        Dim strErgebnis As String = ""
        Dim i As Integer

        'Spalten sammeln um SQL-Select-Statement absetzen zu können
        For i = 2 To values.Length - 1

            ' Literals are not selected. Column names are bracketed with "]" doubled, so
            ' Nach]name becomes [Nach]]name].
            If Left(CStr(values(i)), 1) <> "'" Then
                'Default-Zeichen ausblenden werden nicht gebraucht
                strLayer = strLayer & "[" & Replace(CStr(values(i)), "]", "]]") & "],"

            End If
        Next

        ' When all entries are literals, no query runs and the result is empty. Literals are
        ' emitted only when a row was found.
        If strLayer <> "" Then

            Dim dtbTabelle As DataTable = SqlConnect.OpenDataset("SELECT " & Left(strLayer, strLayer.Length - 1) & " FROM Adressen WHERE Gruppe=" &
                      LookupID & " AND Nummer=" & Nummer).Tables(0)

            ' If no address matches, the result is an empty string.
            If dtbTabelle.Rows.Count > 0 Then

                Dim Row As DataRow
                Row = dtbTabelle.Rows(0)

                ' The output keeps the order of values, and NULL columns contribute nothing.
                For i = 2 To values.Length - 1

                    If Left(CStr(values(i)), 1) <> "'" Then 'Default-Zeichen ausblenden werden nicht gebraucht
                        If IsDBNull(Row.Item(CStr(values(i)))) = False Then
                            strErgebnis = strErgebnis & Row.Item(CStr(values(i))).ToString
                        End If
                    Else
                        ' The first and last characters are dropped, so "', '" yields ", ".
                        strErgebnis = strErgebnis & Mid(CStr(values(i)), 2, values(i).ToString.Length - 2)

                    End If
                Next
            End If
        End If

        Return strErgebnis


    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type,
                                ByVal parameter As Object,
                                ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Return Nothing
    End Function

End Class
