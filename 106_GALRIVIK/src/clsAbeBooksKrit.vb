''' <summary>
''' Turns the search text of a clsAbeBooksAPI object into a query-string fragment of &amp;name=value
''' pairs. getSuchKrit cleans and upper-cases the text. checkStichwort splits it on " UND " and
''' routes each part by its criterion marker. InsertCriteria merges repeated criteria of the same
''' name into one parameter.
''' </summary>
Public Class clsAbeBooksKrit

    ''' <summary>
    ''' Returns an empty string when SucheStichwort is empty; otherwise the '#'-stripped text is
    ''' also written back into the API object before it is converted.
    ''' </summary>
    Public Function getSuchKrit(ByVal suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As String

        Dim ab As clsAbeBooksAPI
        Dim StichwortRückg As String = ""

        ' CType throws if suchenin is not a clsAbeBooksAPI, and nothing here catches it.
        ab = CType(suchenin, clsAbeBooksAPI)
        'STICHWORT
        '**********************************
        If ab.SucheStichwort <> "" Then
            ab.SucheStichwort = ab.SucheStichwort.Replace("#", "")
            StichwortRückg = checkStichwort(UCase(ab.SucheStichwort))
            Return StichwortRückg
        End If

        Return StichwortRückg
    End Function


    Private Function checkStichwort(ByVal Stichwort As String) As String

        Dim UNDflg As Boolean = False

        Dim teile() As String = Split(Stichwort, " UND ")
        Dim tmpKeyword As String = ""
        Dim tmpAuthor As String
        Dim tmpTitel As String = ""
        tmpAuthor = ""
        ' A fully quoted input bypasses splitting: all quotes are removed and the whole text
        ' becomes one KeyWord parameter.
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then
            Return InsertCriteria(tmpKeyword, "KeyWord", Replace(Stichwort, """", ""))
        Else
            Dim intL As Integer = 0
            For intL = intL To teile.Length - 1
                Try
                    ' The first matching marker wins in this order, so a part containing two
                    ' markers is routed by the earlier branch. An error in one part is swallowed
                    ' and only drops that part.
                    If teile(intL).Contains(SuchArt.kritStichwort) Then
                        tmpKeyword = InsertCriteria(tmpKeyword, "keyword", Replace(teile(intL), SuchArt.kritStichwort, ""))
                    ElseIf teile(intL).Contains(SuchArt.kritAutor) Then
                        tmpAuthor = InsertCriteria(tmpAuthor, "author", Replace(teile(intL), SuchArt.kritAutor, ""))
                    ElseIf teile(intL).Contains(SuchArt.kritISBN) Or teile(intL).Contains(SuchArt.kritEAN) Then
                        tmpKeyword = InsertCriteria(tmpKeyword, "isbn", Replace(teile(intL), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""))
                    ElseIf teile(intL).Contains(SuchArt.kritVerlag) Then
                        tmpKeyword = InsertCriteria(tmpKeyword, "pubname", Replace(teile(intL), SuchArt.kritVerlag, ""))
                    ElseIf teile(intL).Contains(SuchArt.kritTitel) Then
                        tmpTitel = InsertCriteria(tmpTitel, "title", Replace(teile(intL), SuchArt.kritTitel, ""))
                    ElseIf teile(intL).Contains(SuchArt.kritErscheinungsjahr) And teile(intL).Contains(SuchArt.trennzeichen) Then
                        ' A range is split on '^' into a minimum and a maximum year; if no '^' is
                        ' present, reading tempErsch(1) throws and the catch skips the part.
                        Dim tempErsch() As String = Replace(teile(intL), SuchArt.kritErscheinungsjahr, "").Split("^"c)
                        tmpKeyword = tmpKeyword & "&minpubyear=" & tempErsch(0) & "&maxpubyear=" & tempErsch(1)
                        tempErsch = Nothing
                    ElseIf teile(intL).Contains(SuchArt.kritErscheinungsjahr) And Not teile(intL).Contains(SuchArt.trennzeichen) Then
                        tmpKeyword = tmpKeyword & "&minpubyear=" & Replace(teile(intL), SuchArt.kritErscheinungsjahr, "")
                    Else
                        If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                            tmpKeyword = InsertCriteria(tmpKeyword, "keyword", Replace(teile(intL), SuchArt.kritStichwort, ""))
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
        ' Author comes first, then title, then the remaining keyword, ISBN, publisher and year
        ' parameters.
        Return tmpAuthor & tmpTitel & tmpKeyword
    End Function

    ''' <summary>
    ''' Appends &amp;name=criteria when that name is absent, otherwise inserts the criteria right
    ''' after the existing "=". Example: strBase "&amp;author=SMITH", name "author", criteria
    ''' "JONES": InStr gives 1, plus 8 for "&amp;author=", minus 1 gives index 8, so the result is
    ''' "&amp;author=JONES SMITH". The Contains test is case-sensitive.
    ''' </summary>
    Private Function InsertCriteria(ByVal strBase As String, ByVal name As String, ByVal criteria As String) As String
        Dim sBuild As String = ""
        Try

            If Not strBase.Contains("&" & name & "=") Then
                sBuild = "&" & name & "=" & criteria
                Return strBase & sBuild
            End If

            sBuild = strBase
            sBuild = sBuild.Insert((InStr(strBase, "&" & name & "=") + Len("&" & name & "=") - 1), criteria & " ")
            Return sBuild
        Catch ex As Exception
            ' On any error, such as a Nothing base, an empty string is returned, which discards
            ' what had been built for that group.
            Return ""
        End Try
    End Function
End Class
