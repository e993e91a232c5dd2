' Turns a free-text search string held on a clsBelletraWebserviceAPI object into lists of typed
' search items: one list for offers (Angebote) and one for requests (Gesuche). Each public getter
' clears its list, strips "#" from the caller's SucheStichwort and writes it back, upper-cases it
' and passes it to a check routine. That routine classifies each word by the marker it contains
' and appends items through the add helpers. The lists are instance fields returned by reference,
' so a later call on the same instance clears and refills a list the caller already holds. For
' offers, fixed customer criteria chosen by curDB follow the word items.
Imports BelleTra.WebService.SOAP
Imports Quatero.Artikel
Public Class clsBelletraWebserviceKrit
    Private objStrings As New clsString
    ''' <summary>
    ''' Result list shared by all offer paths; getSuchKritAngebote clears it first but
    ''' getSuchKritTopArtikel does not, so items left by an earlier call stay in front of the new
    ''' ones.
    ''' </summary>
    Private SuchListeAngebot As New List(Of AngebotsSuchItemStruct)
    Private SuchListeGesuche As New List(Of GesuchsSuchItemStruct)
    ''' <summary>
    ''' Set by the offer getters from their argument and read afterwards by checkStichwortAngebote
    ''' for curDB; the request getter uses its own local variable instead.
    ''' </summary>
    Private objWeb As clsBelletraWebserviceAPI

    ''' <summary>
    ''' suchenin must be a clsBelletraWebserviceAPI, since the assignment converts it and any other
    ''' type throws. An empty keyword returns the cleared, empty list, without the curDB criteria
    ''' that checkStichwortAngebote would add.
    ''' </summary>
    Public Function getSuchKritAngebote(suchenin As Object, ErweiterteSuche As Boolean) As List(Of AngebotsSuchItemStruct)
        objWeb = suchenin
        SuchListeAngebot.Clear()
        If Not objWeb.SucheStichwort = "" Then
            objWeb.SucheStichwort = objWeb.SucheStichwort.Replace("#", "")
            checkStichwortAngebote(UCase(objWeb.SucheStichwort), ErweiterteSuche)
            Return SuchListeAngebot
        Else
            Return SuchListeAngebot
        End If

    End Function

    ''' <summary>
    ''' Builds criteria without a user keyword: one full-text item, then the fixed curDB items,
    ''' appended to whatever the list already holds.
    ''' </summary>
    Public Function getSuchKritTopArtikel(suchenin As Object) As List(Of AngebotsSuchItemStruct)
        objWeb = suchenin
        Dim suchbuchstaben_Liste As New List(Of String)
        suchbuchstaben_Liste.Add("e")

        Dim random = New Random(DateTime.Now.Millisecond)
        ' The upper bound of Next is exclusive, so with one letter the call is Next(0, 0), which
        ' returns 0 and picks "e" every time.
        addKritAngebote(suchbuchstaben_Liste(random.Next(0, suchbuchstaben_Liste.Count - 1)), AngebotsSuchEnum.Volltext)

        Select Case objWeb.curDB

            Case SuchArt.DB_BELLETRA_LIBRASANGEBOTE
                addKritAngebote("434", AngebotsSuchEnum.KdNummer)
                addKritAngebote("2", AngebotsSuchEnum.KdGruppe)

            Case SuchArt.DB_BELLETRA_ANGEBOTE
                addKritAngebote("2", AngebotsSuchEnum.KdGruppe)
        End Select
        Return SuchListeAngebot
    End Function

    ''' <summary>
    ''' Splitting on " UND " turns "A UND B" into two words that are checked separately. Each word
    ''' goes to the first branch whose marker it contains; that marker is removed and the rest
    ''' becomes an item of the matching type. A word containing both the keyword marker and a later
    ''' marker therefore counts only as a keyword.
    ''' </summary>
    Private Sub checkStichwortAngebote(Stichwort As String, erweiterteSuche As Boolean)
        Dim mitSchlagwortErweiterung As Boolean = False
        Dim wortliste() As String
        Dim Kriterien As String = ""

        wortliste = Split(Stichwort, " UND ")

        ' A string wrapped in double quotes is added whole, without its quotes, as a full-text
        ' item; the word loop below still runs over the same text.
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then

            addKritAngebote(Replace(Stichwort, """", ""), AngebotsSuchEnum.Volltext)
        End If
        For i = 0 To wortliste.Length - 1
            Try
                ' erweiterteSuche widens a keyword-marked word from a title search to a full-text
                ' search.
                If wortliste(i).Contains(SuchArt.kritStichwort) Then
                    If erweiterteSuche = True Then
                        addKritAngebote(Replace(wortliste(i), SuchArt.kritStichwort, ""), AngebotsSuchEnum.Volltext)

                    Else

                        addKritAngebote(Replace(wortliste(i), SuchArt.kritStichwort, ""), AngebotsSuchEnum.Titel)
                    End If
                ElseIf wortliste(i).Contains(SuchArt.kritVolltext) Then
                    addKritAngebote(Replace(wortliste(i), SuchArt.kritVolltext, ""), AngebotsSuchEnum.Volltext)

                ElseIf wortliste(i).Contains(SuchArt.kritAutor) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritAutor, ""), AngebotsSuchEnum.Autor)
                ElseIf wortliste(i).Contains(SuchArt.kritISBN) Or wortliste(i).Contains(SuchArt.kritEAN) Then

                    ' Both the ISBN and the EAN marker are removed, so either prefix yields the
                    ' same isbn item.
                    addKritAngebote(Replace(wortliste(i), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""), AngebotsSuchEnum.isbn)
                ElseIf wortliste(i).Contains(SuchArt.kritVerlag) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritVerlag, ""), AngebotsSuchEnum.Verlag)
                ElseIf wortliste(i).Contains(SuchArt.kritTitel) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritTitel, ""), AngebotsSuchEnum.Titel)
                ElseIf wortliste(i).Contains(SuchArt.kritBesonderheiten) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritBesonderheiten, ""), AngebotsSuchEnum.Besonderheiten)
                ElseIf wortliste(i).Contains(SuchArt.kritArtikelNr) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritArtikelNr, ""), AngebotsSuchEnum.ArtikelNummer)
                ElseIf wortliste(i).Contains(SuchArt.kritOrt) Then

                    addKritAngebote(Replace(wortliste(i), SuchArt.kritOrt, ""), AngebotsSuchEnum.Ort)
                ElseIf wortliste(i).Contains(SuchArt.kritKundengruppe) Or wortliste(i).Contains(SuchArt.kritKundenNr) Then


                Else
                    ' Words without any marker are kept as full-text items only when the
                    ' AngehangenAlsStichwort setting is on; otherwise they are dropped.
                    If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                        addKritAngebote(Replace(wortliste(i), SuchArt.kritStichwort, ""), AngebotsSuchEnum.Volltext)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
        ' LIBRASANGEBOTE adds a customer-number and a customer-group item, ANGEBOTE adds only the
        ' group item, and any other curDB adds none.
        Select Case objWeb.curDB

            Case SuchArt.DB_BELLETRA_LIBRASANGEBOTE
                addKritAngebote("434", AngebotsSuchEnum.KdNummer)
                addKritAngebote("2", AngebotsSuchEnum.KdGruppe)

            Case SuchArt.DB_BELLETRA_ANGEBOTE
                addKritAngebote("2", AngebotsSuchEnum.KdGruppe)
        End Select
    End Sub

    Private Sub addKritAngebote(Suchbegriff As String, typ As AngebotsSuchEnum)
        Dim tmpStruct As New AngebotsSuchItemStruct
        tmpStruct.SuchTyp = typ
        tmpStruct.SuchString = Suchbegriff
        SuchListeAngebot.Add(tmpStruct)
    End Sub
    ''' <summary>
    ''' Unlike the offer getter, an empty keyword here still yields one customer-group item with
    ''' value "2".
    ''' </summary>
    Public Function getSuchKritGesuche(suchenin As Object, erweiterteSuche As Boolean) As List(Of GesuchsSuchItemStruct)
        Dim objWeb As clsBelletraWebserviceAPI = suchenin
        SuchListeGesuche.Clear()
        If Not objWeb.SucheStichwort = "" Then
            objWeb.SucheStichwort = objWeb.SucheStichwort.Replace("#", "")
            checkStichwortGesuche(UCase(objWeb.SucheStichwort), erweiterteSuche)
            Return SuchListeGesuche
        Else
            Dim tmpStruct As New GesuchsSuchItemStruct
            tmpStruct.SuchString = "2"
            tmpStruct.SuchTyp = GesuchsSuchEnum.KdGruppe
            SuchListeGesuche.Add(tmpStruct)
            Return SuchListeGesuche
        End If

    End Function
    ''' <summary>
    ''' Splits on every single space rather than " UND ", so a marker value containing spaces is cut
    ''' into separate words. Words without a marker are dropped regardless of settings, and
    ''' customer-group and customer-number markers do produce items here.
    ''' </summary>
    Private Sub checkStichwortGesuche(Stichwort As String, erweiterteSuche As Boolean)
        Dim mitSchlagwortErweiterung As Boolean = False
        Dim wortliste() As String
        Dim Kriterien As String = ""

        wortliste = Stichwort.Split(" ")

        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then

            addKritGesuche(Replace(Stichwort, """", ""), GesuchsSuchEnum.Volltext)
        End If
        For i = 0 To wortliste.Length - 1
            Try
                If wortliste(i).Contains(SuchArt.kritStichwort) Then

                    If erweiterteSuche Then
                        addKritGesuche(Replace(wortliste(i), SuchArt.kritStichwort, ""), GesuchsSuchEnum.VollText)
                    Else
                        addKritGesuche(Replace(wortliste(i), SuchArt.kritStichwort, ""), GesuchsSuchEnum.Titel)
                    End If
                ElseIf wortliste(i).Contains(SuchArt.kritVolltext) Then
                    addKritGesuche(Replace(wortliste(i), SuchArt.kritVolltext, ""), GesuchsSuchEnum.VollText)
                ElseIf wortliste(i).Contains(SuchArt.kritISBN) Or wortliste(i).Contains(SuchArt.kritEAN) Then

                    addKritGesuche(Replace(wortliste(i), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""), GesuchsSuchEnum.ISBN)
                ElseIf wortliste(i).Contains(SuchArt.kritTitel) Then

                    addKritGesuche(Replace(wortliste(i), SuchArt.kritTitel, ""), GesuchsSuchEnum.Titel)
                ElseIf wortliste(i).Contains(SuchArt.kritBesonderheiten) Then

                    addKritGesuche(Replace(wortliste(i), SuchArt.kritBesonderheiten, ""), GesuchsSuchEnum.Beschreibung)
                ElseIf wortliste(i).Contains(SuchArt.kritKundengruppe) Then

                    addKritGesuche(Replace(wortliste(i), SuchArt.kritKundengruppe, ""), GesuchsSuchEnum.KdGruppe)
                ElseIf wortliste(i).Contains(SuchArt.kritKundenNr) Then

                    addKritGesuche(Replace(wortliste(i), SuchArt.kritKundenNr, ""), GesuchsSuchEnum.KdNummer)

                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub addKritGesuche(Suchbegriff As String, typ As GesuchsSuchEnum)
        Dim tmpStruct As New GesuchsSuchItemStruct
        tmpStruct.SuchTyp = typ
        tmpStruct.SuchString = Suchbegriff
        SuchListeGesuche.Add(tmpStruct)
    End Sub

End Class
