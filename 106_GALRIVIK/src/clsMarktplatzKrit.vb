''' <summary>
''' Search criteria of the market places (Amazon, Booklooker, Buchfreund): turns the combined
''' search phrase ("AU:Mann UND TI:Zauberberg") into the URL parameters of the place, in the
''' same way as clsAbeBooksKrit, and sets the filter fields that the place can search.
''' </summary>
Public MustInherit Class clsMarktplatzKrit

    ''' <summary>Parameter names of the place for author, title, keyword, ISBN/EAN, publisher and year.</summary>
    Protected MustOverride ReadOnly Property Parameter As Dictionary(Of String, String)

    ''' <summary>
    ''' suchenin must be a clsBaseBibliographieAPI, or CType throws. The "#" signs are removed from
    ''' the service's own SucheStichwort, and the phrase is upper-cased before parsing, so the
    ''' values go out in upper case.
    ''' </summary>
    Public Function getSuchKrit(ByVal suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As String
        Dim api As clsBaseBibliographieAPI = CType(suchenin, clsBaseBibliographieAPI)
        If api.SucheStichwort = "" Then Return ""
        api.SucheStichwort = api.SucheStichwort.Replace("#", "")
        Return checkStichwort(UCase(api.SucheStichwort))
    End Function

    Private Function checkStichwort(ByVal Stichwort As String) As String
        ' A phrase entirely in quotes becomes one keyword without its quotes; with the Amazon
        ' names, "DER ZAUBERBERG" in quotes gives "&Keywords=DER ZAUBERBERG".
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then
            Return InsertCriteria("", Parameter("Stichwort"), Replace(Stichwort, """", ""))
        End If
        Dim ergebnis As String = ""
        ' Each part between " UND " goes to the first marker it contains in the order below, so a
        ' part with two markers takes the earlier one.
        For Each teil As String In Split(Stichwort, " UND ")
            If teil.Contains(SuchArt.kritStichwort) Then
                ergebnis = InsertCriteria(ergebnis, Parameter("Stichwort"), Replace(teil, SuchArt.kritStichwort, ""))
            ElseIf teil.Contains(SuchArt.kritAutor) Then
                ergebnis = InsertCriteria(ergebnis, Parameter("Autor"), Replace(teil, SuchArt.kritAutor, ""))
            ElseIf teil.Contains(SuchArt.kritISBN) Or teil.Contains(SuchArt.kritEAN) Then
                ergebnis = InsertCriteria(ergebnis, Parameter("ISBN"), Replace(teil, SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""))
            ElseIf teil.Contains(SuchArt.kritVerlag) Then
                ergebnis = InsertCriteria(ergebnis, Parameter("Verlag"), Replace(teil, SuchArt.kritVerlag, ""))
            ElseIf teil.Contains(SuchArt.kritTitel) Then
                ergebnis = InsertCriteria(ergebnis, Parameter("Titel"), Replace(teil, SuchArt.kritTitel, ""))
            ElseIf teil.Contains(SuchArt.kritErscheinungsjahr) Then
                ' Only the text before the separator is kept as the year.
                ergebnis = InsertCriteria(ergebnis, Parameter("Jahr"), Replace(teil, SuchArt.kritErscheinungsjahr, "").Split(SuchArt.trennzeichen)(0))
            ElseIf ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                ergebnis = InsertCriteria(ergebnis, Parameter("Stichwort"), teil)
            End If
        Next
        ' Starts with "&", and is empty when no part was used.
        Return ergebnis
    End Function

    ''' <summary>"&amp;name=value"; a second value for the same name joins the first with a space.</summary>
    Private Function InsertCriteria(ByVal strBase As String, ByVal name As String, ByVal criteria As String) As String
        ' The new value goes in front of the existing one: "&author=MANN" plus "THOMAS" gives
        ' "&author=THOMAS MANN". Names shared by several keys, such as "Keywords" for keyword,
        ' ISBN and year at Amazon, thus gather into one value.
        Dim marke As String = "&" & name & "="
        If Not strBase.Contains(marke) Then Return strBase & marke & Trim(criteria)
        Return strBase.Insert(strBase.IndexOf(marke) + marke.Length, Trim(criteria) & " ")
    End Function

    ''' <summary>The filter fields of the place: full text, author, title, ISBN.</summary>
    Public Overridable Sub setControls(ByVal frm As Artikel_Filter)
        ' Tab indexes are given in the order of display, so the tab key follows the panel.
        frm.FlowPanelKrit.Controls.AddRange(New Control() {frm.lblVolltext, frm.Volltext_filter, frm.lblAutor, frm.Autor_Filter, frm.lblTitel, frm.Titel_Filter, frm.lblISBN, frm.ISBN_Filter})
        For Each ctl As Control In New Control() {frm.Volltext_filter, frm.Autor_Filter, frm.Titel_Filter, frm.ISBN_Filter}
            ctl.TabIndex = frm.getTabIndex(True)
        Next
    End Sub

End Class

Public Class clsAmazonKrit
    Inherits clsMarktplatzKrit

    Protected Overrides ReadOnly Property Parameter As Dictionary(Of String, String)
        Get
            ' A new dictionary is built on each access.
            Return New Dictionary(Of String, String) From {{"Autor", "Author"}, {"Titel", "Title"}, {"Stichwort", "Keywords"}, {"ISBN", "Keywords"}, {"Verlag", "Publisher"}, {"Jahr", "Keywords"}}
        End Get
    End Property

    ''' <summary>The book search of Amazon: the general fields and the publisher.</summary>
    Public Sub setControlsAMAZON_BOOK(ByVal frm As Artikel_Filter)
        ' The general fields come first, and the publisher field continues their tab order.
        setControls(frm)
        frm.FlowPanelKrit.Controls.AddRange(New Control() {frm.lblVerlag, frm.Verlag_Filter})
        frm.Verlag_Filter.TabIndex = frm.getTabIndex(True)
    End Sub
End Class

Public Class clsBooklookerKrit
    Inherits clsMarktplatzKrit

    Protected Overrides ReadOnly Property Parameter As Dictionary(Of String, String)
        Get
            Return New Dictionary(Of String, String) From {{"Autor", "author"}, {"Titel", "title"}, {"Stichwort", "keywords"}, {"ISBN", "isbn"}, {"Verlag", "publisher"}, {"Jahr", "year"}}
        End Get
    End Property
End Class

Public Class clsBuchfreundKrit
    Inherits clsMarktplatzKrit

    Protected Overrides ReadOnly Property Parameter As Dictionary(Of String, String)
        Get
            Return New Dictionary(Of String, String) From {{"Autor", "autor"}, {"Titel", "titel"}, {"Stichwort", "stichwort"}, {"ISBN", "isbn"}, {"Verlag", "verlag"}, {"Jahr", "jahr"}}
        End Get
    End Property
End Class
