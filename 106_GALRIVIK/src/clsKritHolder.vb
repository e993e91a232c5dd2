''' <summary>
''' Collects search criteria as string properties, with the empty string meaning "not set", and
''' turns the filled ones into one query string whose terms are joined by " UND ". getFinalKrit
''' first calls isEmpty, which scans every readable property by reflection, and returns an empty
''' string when nothing is set. Otherwise it appends one prefixed term per set single value, then
''' one range term per Von/Bis pair, and turns an age range into publication years. Each term starts
''' with a prefix member such as kritAutor. getFinalKrit only reads the properties, so it can be
''' called any number of times after they are filled, in any order.
''' </summary>
Public Class clsKritHolder
    ''' <summary>
    ''' Every string criterion defaults to the empty string, which getFinalKrit skips and isEmpty
    ''' treats as unset. Values are stored exactly as given; numbers and dates are not checked or
    ''' converted when they are set.
    ''' </summary>
    Public Property Meldeschluessel As String = ""
    Public Property KOENr As String = ""
    Public Property KNVNr As String = ""
    Public Property EAN As String = ""
    Public Property ReihenKZL As String = ""
    Public Property Untertitel As String = ""
    Public Property Autorteile As String = ""
    Public Property AutorPhonetisch As String = ""
    Public Property StichwortPhonetisch As String = ""
    Public Property Schlagwortkette As String = ""
    Public Property BestellNr As String = ""
    Public Property Auslieferung As String = ""
    Public Property AllgemeineSuche As String = ""
    Public Property Sprachschluessel As String = ""
    Public Property Laenderkennschluessel As String = ""
    Public Property Band As String = ""
    Public Property Titelart As String = ""
    Public Property Einband As String = ""
    Public Property Titelkategorisierung As String = ""
    Public Property DDCSachgruppe As String = ""
    Public Property Teilschlagwort As String = ""
    Public Property Autor As String = ""
    Public Property Stichwort As String = ""
    Public Property Schlagwort As String = ""
    Public Property Verlag As String = ""
    Public Property Reihe As String = ""
    Public Property Titel As String = ""
    Public Property Sprache As String = ""
    Public Property ISBN As String = ""
    Public Property Sachgruppe As String = ""
    Public Property Warengruppe As String = ""
    Public Property Sortierung As String = ""
    Public Property Sortierrichtung As String = ""
    ''' <summary>
    ''' PreisVon through MassstabBis form Von/Bis pairs. getFinalKrit writes each pair as one
    ''' unquoted range and fills a missing bound with a fixed value.
    ''' </summary>
    Public Property PreisVon As String = ""
    Public Property PreisBis As String = ""
    Public Property JahrVon As String = ""
    Public Property JahrBis As String = ""
    Public Property AlterVon As String = ""
    Public Property AlterBis As String = ""
    Public Property WarengruppeVon As String = ""
    Public Property WarengruppeBis As String = ""
    Public Property ErscheinungsjahrVon As String = ""
    Public Property ErscheinungsjahrBis As String = ""
    Public Property AenderungsdatumVon As String = ""
    Public Property AenderungsdatumBis As String = ""
    Public Property ZugangsdatumVon As String = ""
    Public Property ZugangsdatumBis As String = ""
    Public Property MassstabVon As String = ""
    Public Property MassstabBis As String = ""
    Public Property Erscheinungsjahr As String = ""
    Public Property Volltext As String = ""
    Public Property MusikFormat As String = ""
    Public Property FilmFormat As String = ""
    Public Property Produkttyp As String = ""
    Public Property Suchindex As String = ""
    Public Property Kondition As String = ""
    Public Property Marke As String = ""
    Public Property Stadt As String = ""
    Public Property Komponist As String = ""
    Public Property Konduktor As String = ""
    Public Property Hersteller As String = ""
    Public Property Musiklabel As String = ""
    Public Property Nutzerwertung As String = ""
    Public Property Regisseur As String = ""
    Public Property Kuenstler As String = ""
    Public Property Schulbuchnummer As String = ""
    ''' <summary>
    ''' The two list properties are not strings, so isEmpty checks their Count separately rather
    ''' than through its reflection loop.
    ''' </summary>
    Public Property Einschränkung As List(Of String) = New List(Of String)
    Public Property Produktform As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Builds the query string. Each set single-value criterion becomes its prefix, the value in
    ''' double quotes, and a trailing " UND ". For example, Titel "Prozess" and Sprache "ger" give
    ''' kritTitel &amp; "Prozess" in quotes, then " UND ", then kritSprache &amp; "ger" in quotes,
    ''' after the last separator is trimmed.
    ''' </summary>
    Public Function getFinalKrit() As String
        Dim result As String = ""

        If Me.isEmpty = True Then Return ""

        ' Terms are appended in this fixed order, so their order in the result does not depend on
        ' the order in which the properties were set. Values are inserted between the quotes
        ' unchanged.
        If Me.Meldeschluessel <> "" Then result &= kritMeldeschlüssel & """" & Me.Meldeschluessel & """ UND "
        If Me.KOENr <> "" Then result &= kritKOENr & """" & Me.KOENr & """ UND "
        If Me.KNVNr <> "" Then result &= kritKNVNr & """" & Me.KNVNr & """ UND "
        If Me.EAN <> "" Then result &= kritEAN & """" & Me.EAN & """ UND "
        If Me.ReihenKZL <> "" Then result &= kritReihenkzl & """" & Me.ReihenKZL & """ UND "
        If Me.Untertitel <> "" Then result &= kritUntertitel & """" & Me.Untertitel & """ UND "
        If Me.Autorteile <> "" Then result &= kritAutorteile & """" & Me.Autorteile & """ UND "
        If Me.AutorPhonetisch <> "" Then result &= kritAutorPhonetisch & """" & Me.AutorPhonetisch & """ UND "
        If Me.StichwortPhonetisch <> "" Then result &= kritStichwortPhonetisch & """" & Me.StichwortPhonetisch & """ UND "
        If Me.Schlagwortkette <> "" Then result &= KritSchlagwortkette & """" & Me.Schlagwortkette & """ UND "
        If Me.BestellNr <> "" Then result &= kritBSBestellNr & """" & Me.BestellNr & """ UND "
        If Me.Auslieferung <> "" Then result &= kritAuslieferung & """" & Me.Auslieferung & """ UND "
        If Me.AllgemeineSuche <> "" Then result &= kritAllgemeineSuche & """" & Me.AllgemeineSuche & """ UND "
        If Me.Sprachschluessel <> "" Then result &= kritSprachschluessel & """" & Me.Sprachschluessel & """ UND "
        If Me.Laenderkennschluessel <> "" Then result &= kritLaenderkennschluessel & """" & Me.Laenderkennschluessel & """ UND "
        If Me.Band <> "" Then result &= kritBand & """" & Me.Band & """ UND "
        If Me.Titelart <> "" Then result &= kritTitelArt & """" & Me.Titelart & """ UND "
        If Me.Einband <> "" Then result &= kritEinband & """" & Me.Einband & """ UND "
        If Me.Titelkategorisierung <> "" Then result &= kritTitelkategorisierung & """" & Me.Titelkategorisierung & """ UND "
        If Me.DDCSachgruppe <> "" Then result &= kritDDCSachgruppe & """" & Me.DDCSachgruppe & """ UND "
        If Me.Teilschlagwort <> "" Then result &= kritTeilschlagwort & """" & Me.Teilschlagwort & """ UND "
        If Me.Autor <> "" Then result &= kritAutor & """" & Me.Autor & """ UND "
        If Me.Stichwort <> "" Then result &= kritStichwort & """" & Me.Stichwort & """ UND "
        If Me.Schlagwort <> "" Then result &= kritSchlagwort & """" & Me.Schlagwort & """ UND "
        If Me.Verlag <> "" Then result &= kritVerlag & """" & Me.Verlag & """ UND "
        If Me.Reihe <> "" Then result &= kritReihe & """" & Me.Reihe & """ UND "
        If Me.Titel <> "" Then result &= kritTitel & """" & Me.Titel & """ UND "
        If Me.Sprache <> "" Then result &= kritSprache & """" & Me.Sprache & """ UND "
        If Me.ISBN <> "" Then result &= kritISBN & """" & Me.ISBN & """ UND "
        If Me.Sachgruppe <> "" Then result &= kritSachgruppe & """" & Me.Sachgruppe & """ UND "
        If Me.Warengruppe <> "" Then result &= kritWarengruppe & """" & Me.Warengruppe & """ UND "
        If Me.Sortierung <> "" Then result &= kritSortierung & """" & Me.Sortierung & """ UND "
        If Me.Sortierrichtung <> "" Then result &= kritSortierRichtung & """" & Me.Sortierrichtung & """ UND "

        ' Range terms carry no quotes. PreisVon 10 alone gives 10-9999, PreisBis 20 alone gives
        ' 0-20, and both together give 10-20.
        If Me.PreisVon <> "" And Me.PreisBis <> "" Then
            result &= kritPreis & Me.PreisVon & "-" & Me.PreisBis & " UND "
        ElseIf Me.PreisVon <> "" Then
            result &= kritPreis & Me.PreisVon & "-" & "9999" & " UND "
        ElseIf Me.PreisBis <> "" Then
            result &= kritPreis & "0" & "-" & Me.PreisBis & " UND "
        End If

        ' JahrVon/JahrBis, the age block, ErscheinungsjahrVon/Bis and Erscheinungsjahr all use
        ' kritErscheinungsjahr. Several year terms can therefore appear side by side, joined by
        ' UND.
        If Me.JahrVon <> "" And Me.JahrBis <> "" Then
            result &= kritErscheinungsjahr & Me.JahrVon & "-" & Me.JahrBis & " UND "
        ElseIf Me.JahrVon <> "" Then
            result &= kritErscheinungsjahr & Me.JahrVon & "-" & "9999" & " UND "
        ElseIf Me.JahrBis <> "" Then
            result &= kritErscheinungsjahr & "0" & "-" & Me.JahrBis & " UND "
        End If

        'Alter -> Jahr
        Try
            ' Both ages pass through CLng before the comparison with 1000, and And evaluates both
            ' sides. Text that CLng cannot convert, including an empty string, raises an exception
            ' that the empty Catch discards, and then no age term is added.
            If nz(CLng(Me.AlterBis), 0) < 1000 And nz(CLng(Me.AlterVon), "") < 1000 Then

                If Me.AlterVon <> "" And Me.AlterBis <> "" Then
                    ' Subtraction binds tighter than &, so each bound is computed as a year before
                    ' it is concatenated. The older age gives the lower year: in year Y, AlterVon
                    ' 6 and AlterBis 10 give (Y-10)-(Y-6).
                    result &= kritErscheinungsjahr & System.DateTime.Now.Year - CLng(Me.AlterBis) & "-" & System.DateTime.Now.Year - CDbl(Me.AlterVon) & " UND "
                ElseIf Me.AlterVon <> "" Then
                    result &= kritErscheinungsjahr & System.DateTime.Now.Year - CDbl(Me.AlterVon) & "-" & "9999" & " UND "
                ElseIf Me.AlterBis <> "" Then
                    ' With only an upper age, the range runs from that many years before the
                    ' current year up to the current year itself.
                    result &= kritErscheinungsjahr & System.DateTime.Now.Year - CDbl(Me.AlterBis) & "-" & System.DateTime.Now.Year.ToString & " UND "
                End If
            End If
        Catch ex As Exception

        End Try

        ' This range reuses kritWarengruppe, so it can appear next to the single Warengruppe term
        ' in the same query.
        If Me.WarengruppeVon <> "" And Me.WarengruppeBis <> "" Then
            result &= kritWarengruppe & Me.WarengruppeVon & "-" & Me.WarengruppeBis & " UND "
        ElseIf Me.WarengruppeVon <> "" Then
            result &= kritWarengruppe & Me.WarengruppeVon & "-" & "9999" & " UND "
        ElseIf Me.WarengruppeBis <> "" Then
            result &= kritWarengruppe & "0" & "-" & Me.WarengruppeBis & " UND "
        End If

        If Me.ErscheinungsjahrVon <> "" And Me.ErscheinungsjahrBis <> "" Then
            result &= kritErscheinungsjahr & Me.ErscheinungsjahrVon & "-" & Me.ErscheinungsjahrBis & " UND "
        ElseIf Me.ErscheinungsjahrVon <> "" Then
            ' Unlike the other pairs, a missing upper publication year is filled with the current
            ' year instead of 9999.
            result &= kritErscheinungsjahr & Me.ErscheinungsjahrVon & "-" & System.DateTime.Now.Year.ToString & " UND "
        ElseIf Me.ErscheinungsjahrBis <> "" Then
            result &= kritErscheinungsjahr & "0" & "-" & Me.ErscheinungsjahrBis & " UND "
        End If

        If Me.AenderungsdatumVon <> "" And Me.AenderungsdatumBis <> "" Then
            result &= kritAenderungsdatumVonBis & Me.AenderungsdatumVon & "-" & Me.AenderungsdatumBis & " UND "
        ElseIf Me.AenderungsdatumVon <> "" Then
            result &= kritAenderungsdatumVonBis & Me.AenderungsdatumVon & "-" & "9999" & " UND "
        ElseIf Me.AenderungsdatumBis <> "" Then
            result &= kritAenderungsdatumVonBis & "0" & "-" & Me.AenderungsdatumBis & " UND "
        End If

        If Me.ZugangsdatumVon <> "" And Me.ZugangsdatumBis <> "" Then
            result &= KritZugangsdatumVonBis & Me.ZugangsdatumVon & "-" & Me.ZugangsdatumBis & " UND "
        ElseIf Me.ZugangsdatumVon <> "" Then
            result &= KritZugangsdatumVonBis & Me.ZugangsdatumVon & "-" & "9999" & " UND "
        ElseIf Me.ZugangsdatumBis <> "" Then
            result &= KritZugangsdatumVonBis & "0" & "-" & Me.ZugangsdatumBis & " UND "
        End If

        If Me.MassstabVon <> "" And Me.MassstabBis <> "" Then
            result &= kritMassstab & Me.MassstabVon & "-" & Me.MassstabBis & " UND "
        ElseIf Me.MassstabVon <> "" Then
            result &= kritMassstab & Me.MassstabVon & "-" & "9999" & " UND "
        ElseIf Me.MassstabBis <> "" Then
            result &= kritMassstab & "0" & "-" & Me.MassstabBis & " UND "
        End If

        If Me.Erscheinungsjahr <> "" Then result &= kritErscheinungsjahr & """" & Me.Erscheinungsjahr & """ UND "
        If Me.Volltext <> "" Then result &= kritVolltext & """" & Me.Volltext & """ UND "
        If Me.MusikFormat <> "" Then result &= kritMusicFormat & """" & Me.MusikFormat & """ UND "
        If Me.FilmFormat <> "" Then result &= kritFilmFormat & """" & Me.FilmFormat & """ UND "
        If Me.Produkttyp <> "" Then result &= kritProduktform & """" & Me.Produkttyp & """ UND "
        If Me.Suchindex <> "" Then result &= kritSuchIndex & """" & Me.Suchindex & """ UND "
        If Me.Kondition <> "" Then result &= kritKondition & """" & Me.Kondition & """ UND "
        If Me.Marke <> "" Then result &= kritBrand & """" & Me.Marke & """ UND "
        If Me.Stadt <> "" Then result &= kritCity & """" & Me.Stadt & """ UND "
        If Me.Komponist <> "" Then result &= kritComposer & """" & Me.Komponist & """ UND "
        If Me.Konduktor <> "" Then result &= kritConductor & """" & Me.Konduktor & """ UND "
        If Me.Hersteller <> "" Then result &= kritManufacturer & """" & Me.Hersteller & """ UND "
        If Me.Musiklabel <> "" Then result &= kritMusicLabel & """" & Me.Musiklabel & """ UND "
        If Me.Nutzerwertung <> "" Then result &= kritAudienceRating & """" & Me.Nutzerwertung & """ UND "
        If Me.Regisseur <> "" Then result &= kritDirector & """" & Me.Regisseur & """ UND "
        If Me.Kuenstler <> "" Then result &= kritArtist & """" & Me.Kuenstler & """ UND "
        If Me.Schulbuchnummer <> "" Then result &= kritSchulbuchnummer & """" & Me.Schulbuchnummer & """ UND "

        ' Every appended term ends in " UND ", so removing the last five characters drops only the
        ' final separator. If no term was added, the result stays empty.
        If Microsoft.VisualBasic.Right(result, 5) = " UND " Then
            result = Microsoft.VisualBasic.Left(result, Len(result) - 5)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns True only when no criterion is set. Each readable property value is compared with
    ''' the empty string. A value that cannot be compared that way, such as a List property, throws
    ''' inside the Try and is skipped, which is why the lists are checked by Count afterwards.
    ''' </summary>
    Public Function isEmpty() As Boolean

        ' New public readable string properties are covered by this loop without any change here.
        ' Reflection makes this check slower than comparing the fields directly.
        For Each p As Reflection.PropertyInfo In Me.GetType().GetProperties
            If p.CanRead = True Then
                Try
                    ' Any non-empty string ends the scan at once with False.
                    If p.GetValue(Me, Nothing) <> "" Then Return False
                Catch ex As Exception

                End Try
            End If
        Next

        ' One entry in either list is enough to mark the holder as non-empty.
        If Me.Einschränkung.Count > 0 Then Return False
        If Me.Produktform.Count > 0 Then Return False

        Return True
    End Function


End Class
