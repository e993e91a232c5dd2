' Builds a search fragment of XML-style elements, such as <Author>, <Title> and <AnyWords>, from a
' keyword string of marked criteria joined by " UND ". getSuchKrit strips "#" from the search
' object's keyword, uppercases it and passes it to checkStichwort. checkStichwort sorts each part
' by its marker and collects authors, titles and everything else in three separate strings.
' InsertCriteria appends each element, or merges a repeat into an element already present.
Option Explicit On

Public Class clsZVABKrit
    Dim objStrings As New clsString
    ''' <summary>
    ''' An empty keyword yields "". Otherwise the "#" removal is written back to the search object
    ''' itself before parsing.
    ''' </summary>
    Public Function getSuchKrit(ByVal suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As String

        Dim objVLB As clsAbeBooksAPI
        Dim Suchkrit As String = ""

        ' Option Strict is off, so this assignment converts at run time and throws for any object
        ' that is not a clsAbeBooksAPI.
        objVLB = suchenin
        If objVLB.SucheStichwort <> "" Then
            objVLB.SucheStichwort = objVLB.SucheStichwort.Replace("#", "")
            Suchkrit = checkStichwort(UCase(objVLB.SucheStichwort))

            Return Suchkrit
        End If

        Return Suchkrit

    End Function
    Private Function checkStichwort(ByVal Stichwort As String) As String
        Dim Gefunden As Boolean = False

        Dim SplitCrit() As String
        Dim Stichwort_bearbeitet As String = ""
        Dim teilkrit As String
        Dim kritAutor As String
        Dim kritTitel As String = ""
        Dim SplitUSK() As String
        Dim Stopp As Integer

        kritAutor = ""

        SplitCrit = Split(Stichwort, " UND ")

        ' A keyword in double quotes loses all its quotes and becomes one element, e.g. quoted A B
        ' gives <AnyWords>A B</AnyWords>, and no marker parsing happens.
        If Microsoft.VisualBasic.Left(Stichwort, 1) = Chr(34) And Microsoft.VisualBasic.Right(Stichwort, 1) = Chr(34) Then
            Return InsertCriteria(Stichwort_bearbeitet, "AnyWords", Replace(Stichwort, Chr(34), ""))
        End If

        ' The first matching marker in this ElseIf chain wins for each part. An exception inside
        ' one part skips only that part.
        For Stopp = 0 To SplitCrit.Length - 1
            Try
                If SplitCrit(Stopp).Contains(SuchArt.kritStichwort) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "AnyWords", Replace(SplitCrit(Stopp), SuchArt.kritStichwort, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSchlagwort) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "KeyWords", Replace(SplitCrit(Stopp), SuchArt.kritSchlagwort, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritAutor) Then
                    ' Authors and titles get their own strings so they come first in the result.
                    kritAutor = InsertCriteria(kritAutor, "Author", Replace(SplitCrit(Stopp), SuchArt.kritAutor, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritISBN) Or SplitCrit(Stopp).Contains(SuchArt.kritEAN) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "ISBN", Replace(SplitCrit(Stopp), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritVerlag) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "Publisher", Replace(SplitCrit(Stopp), SuchArt.kritVerlag, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritTitel) Then
                    kritTitel = InsertCriteria(kritTitel, "Title", Replace(SplitCrit(Stopp), SuchArt.kritTitel, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSprache) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "LanguageOfBook", Replace(SplitCrit(Stopp), SuchArt.kritSprache, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritAuslieferung) Then
                    Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "ShippingMethod", Replace(SplitCrit(Stopp), SuchArt.kritAuslieferung, ""))
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritPreis) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    ' A range is split on "^" into PriceFrom and PriceTo. A single value is used
                    ' only as PriceTo, the upper bound. Publication years follow the same pattern.
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.kritPreis, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    Stichwort_bearbeitet = Stichwort_bearbeitet & "<PriceFrom>" & SplitUSK(0) & "</PriceFrom><PriceTo>" & SplitUSK(1) & "</PriceTo>"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritPreis) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    Stichwort_bearbeitet = Stichwort_bearbeitet & "<PriceTo>" & Replace(SplitCrit(Stopp), SuchArt.kritPreis, "") & "</PriceTo>"
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritErscheinungsjahr) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.kritErscheinungsjahr, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    Stichwort_bearbeitet = Stichwort_bearbeitet & "<PublicationYearFrom>" & SplitUSK(0) & "</PublicationYearFrom><PublicationYearTo>" & SplitUSK(1) & "</PublicationYearTo>"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritErscheinungsjahr) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    Stichwort_bearbeitet = Stichwort_bearbeitet & "<PublicationYearTo>" & Replace(SplitCrit(Stopp), SuchArt.kritErscheinungsjahr, "") & "</PublicationYearTo>"
                Else
                    ' Unmarked parts are kept as AnyWords only when this setting is on.
                    If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                        Stichwort_bearbeitet = InsertCriteria(Stichwort_bearbeitet, "AnyWords", Replace(SplitCrit(Stopp), SuchArt.kritStichwort, ""))
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

        ' The order is fixed: authors, then titles, then all remaining elements in input order.
        Return kritAutor & kritTitel & Stichwort_bearbeitet

    End Function

    ''' <summary>
    ''' Adds criteria to the element called name. If that element is absent, a new element is
    ''' appended. If it is present, criteria plus a space goes right after its first opening tag.
    ''' Example: "&lt;Title&gt;FOO&lt;/Title&gt;" with BAR gives 1 + 7 - 1 = 7, so the result is
    ''' "&lt;Title&gt;BAR FOO&lt;/Title&gt;". Any exception makes it return "".
    ''' </summary>
    Private Function InsertCriteria(ByVal strBase As String, ByVal name As String, ByVal criteria As String) As String
        Dim strResult As String = ""
        Dim strToIns As String = ""

        Try
            If Not strBase.Contains("<" & name & ">") Then
                strToIns = "<" & name & ">" & criteria & "</" & name & ">"
                Return strBase & strToIns
            Else
                strResult = strBase
                strResult = strResult.Insert(InStr(strBase, "<" & name & ">") + Len("<" & name & ">") - 1, criteria & " ")
                Return strResult
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function
End Class
