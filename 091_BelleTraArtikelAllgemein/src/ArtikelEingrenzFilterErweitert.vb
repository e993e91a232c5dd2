''' <summary>
''' The extended filter of the article batch (ArtikelConnect.DatenSucheStapel in BelleTra.Artikel):
''' field criteria and up to two sort criteria, turned into the SQL pieces the batch procedure
''' ArtikelGetStapel takes (conditions, extra select columns, ORDER BY) on its MasterTable.
''' </summary>
Public Class ArtikelEingrenzFilterErweitert
    Public Property FilterFelder As New List(Of ArtikelEingrenzFilterFeldEingrenzung)
    Public Property SortierenFirstSortCrit As ArtikelEingrenzFilterSortierung
    Public Property SortierenSecondSortCrit As ArtikelEingrenzFilterSortierung

    ''' <summary>
    ''' The field criteria as " AND ( ... ) ", joined by their connectives; the first criterion after
    ''' the first one without a connective ends the list. Empty without criteria.
    ''' </summary>
    Public Function GetSQLFelder() As String
        If FilterFelder Is Nothing OrElse FilterFelder.Count = 0 Then Return ""
        Dim SqlKrit As String = " AND ("
        For i = 0 To FilterFelder.Count - 1
            Dim Krit = FilterFelder(i)
            If i > 0 AndAlso Krit.FilterVerknüpfung = ArtikelEingrenzFilterVerknüpfungOption.Nix Then Exit For
            Dim Feld As String = "MasterTable.[" & Krit.GetFeldNameInclUserDef().Replace("]", "]]") & "]"
            SqlKrit &= " " & Krit.GetFilterVerknüpfungSql & " "
            Select Case Krit.FilterVergleich
                Case ArtikelEingrenzFilterVergleichOption.Leer
                    SqlKrit &= " (" & Feld & " IS NULL OR Len(" & Feld & ")<=0) "
                Case ArtikelEingrenzFilterVergleichOption.NichtLeer
                    SqlKrit &= " (" & Feld & " IS NOT NULL AND Len(" & Feld & ")>0) "
                Case ArtikelEingrenzFilterVergleichOption.VonBis
                    SqlKrit &= " (" & Feld & ">='" & (Krit.FilterVergleichVon & "").Replace("'", "''") & "' AND " & Feld & "<='" & (Krit.GetFilterVergleichBis() & "").Replace("'", "''") & "') "
                Case Else
                    SqlKrit &= " (" & Feld & Krit.GetFiterVergleichZeichen() & "'" & (Krit.GetVergleichMit() & "").Replace("'", "''") & "') "
            End Select
        Next
        ' A * typed by the user is the SQL wildcard %.
        Return (SqlKrit & ") ").Replace("*", "%")
    End Function

    ''' <summary>The criteria's fields as extra select columns, each with a leading comma.</summary>
    Public Function GetSQLFelderSelect() As String
        Dim SqlSelect As String = ""
        For Each Krit In FilterFelder
            SqlSelect &= ", MasterTable.[" & Krit.GetFeldNameInclUserDef().Replace("]", "]]") & "]"
        Next
        Return SqlSelect
    End Function

    ''' <summary>" ORDER BY " with the first and, if set, the second sort criterion; empty without a first one.</summary>
    Public Function GetSQLSortierung() As String
        If SortierenFirstSortCrit Is Nothing OrElse String.IsNullOrEmpty(SortierenFirstSortCrit.SortiertNach) Then Return ""
        Dim Sortierung As String = " ORDER BY " & SortSql(SortierenFirstSortCrit)
        If SortierenSecondSortCrit IsNot Nothing AndAlso Not String.IsNullOrEmpty(SortierenSecondSortCrit.SortiertNach) Then
            Sortierung &= ", " & SortSql(SortierenSecondSortCrit)
        End If
        Return Sortierung
    End Function

    ''' <summary>The named column, or UserDef plus its number when one is given (-1: none).</summary>
    Private Shared Function SortSql(Krit As ArtikelEingrenzFilterSortierung) As String
        Dim Feld As String = If(Krit.SortiertNachUserDefNummer = -1, Krit.SortiertNach, "UserDef" & Krit.SortiertNachUserDefNummer)
        Return "[" & Feld.Replace("]", "]]") & "] " & Krit.GetSortierrichtungSql
    End Function
End Class
