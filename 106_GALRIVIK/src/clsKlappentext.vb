' Fetches a book blurb (Klappentext) for one article from a chain of external catalogue APIs on a
' background thread and writes it into the shared article object. The public threaded entry points
' store the article, and for the full search the update flag, in fields, then start a thread. That
' thread runs KlappentextHolen or the parameterless KlappentextHolenUmbreit, which read the fields
' and call the private per-source helpers. Most helpers put a source line such as "Quelle: KNV"
' before the text they found. When text was found and the update flag is set, the detail view is
' reloaded, and the wait indicator is closed at the end of either run.
Option Explicit On
Public Class clsKlappentext
    Private aArtikel As clsBaseArtikel
    Private aMainform As Artikel_Suchen
    Private aDetailansicht As Artikel_Suchen_Einzel
    ''' <summary>
    ''' Read by KlappentextHolen to decide whether the detail view is reloaded; it starts True, but
    ''' each getKlappenTextThreaded call overwrites it, with False unless mitUpdate is passed.
    ''' </summary>
    Private blnUpdate As Boolean = True

    ''' <summary>
    ''' Only stores references: the main form supplies the source buttons whose visibility gates
    ''' each lookup, and the detail form is reloaded after a successful lookup.
    ''' </summary>
    Public Sub New(ByRef artikel As clsBaseArtikel, ByRef mainform As Artikel_Suchen, ByRef Detailansicht As Artikel_Suchen_Einzel)
        aArtikel = artikel
        aMainform = mainform
        aDetailansicht = Detailansicht
    End Sub


    ''' <summary>
    ''' The thread starts only when the trimmed blurb is empty, so an article that already has text
    ''' causes no lookup and no WaitHandler.close; exceptions from creating or starting the thread
    ''' are swallowed.
    ''' </summary>
    Public Sub getKlappenTextThreaded(ByRef artikel As clsBaseArtikel, Optional ByVal mitUpdate As Boolean = False)
        aArtikel = artikel
        blnUpdate = mitUpdate

        If Trim(aArtikel.Klappentext) = "" Then
            Try
                Dim Thread As New Threading.Thread(Sub()
                                                       KlappentextHolen()
                                                   End Sub)


                Thread.Start()
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same gate as getKlappenTextThreaded, but asks only Umbreit and leaves blnUpdate and the
    ''' detail view alone.
    ''' </summary>
    Public Sub getKlappenTextUmbreitThreaded(ByRef artikel As clsBaseArtikel)
        aArtikel = artikel
        If Trim(aArtikel.Klappentext) = "" Then
            Try
                Dim Thread As New Threading.Thread(Sub()
                                                       KlappentextHolenUmbreit()
                                                   End Sub)


                Thread.Start()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Sources are tried in a fixed order: Umbreit, Bratavan, KNV, Amazon, VLB. Each step runs only
    ''' while the blurb is still empty, so the first source that fills it wins. A source already
    ''' named in DatenbankHerkunft is skipped, and apart from Amazon only sources whose button is
    ''' visible are asked.
    ''' </summary>
    Public Sub KlappentextHolen()
        'hole Klappentextvon Bratavan, NV, VLB etc AmazonAPI
        If aArtikel.Klappentext = "" Then
            If aMainform.cmd_Umbreit.Visible Then
                KlappentextHolenUmbreit(aArtikel)
            End If
        End If

        If aArtikel.Klappentext = "" And Not aArtikel.DatenbankHerkunft.Contains("Bratavan") Then
            If aMainform.cmd_Bratavan.Visible Then
                KlappenTextHolenBratavan(aArtikel)
            End If
        End If

        If aArtikel.Klappentext = "" And Not aArtikel.DatenbankHerkunft.Contains("KNV") Then
            If aMainform.cmd_KNV.Visible Then
                KlappenTextHolenKNV(aArtikel)
            End If
        End If

        If aArtikel.Klappentext = "" And Not aArtikel.DatenbankHerkunft.Contains("Amazon") Then
            KlappentextHolenAmazon(aArtikel)
        End If


        If aArtikel.Klappentext = "" And Not aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB) Then
            If aMainform.cmd_VLB.Visible Then
                KlappenTextHolenVLB(aArtikel)
            End If
        End If

        ' When reached from getKlappenTextThreaded this runs on the worker thread, so Invoke moves
        ' the reload onto the detail form's UI thread.
        If Not Trim(aArtikel.Klappentext) = "" And blnUpdate Then
            aDetailansicht.Invoke(New Artikel_Suchen_Einzel.Delegate_LoadArtikelData(AddressOf aDetailansicht.LoadArtikelData.Invoke), aArtikel, Grunddaten.Allgemein.RabattImmerAnzeigen, True)

        End If
        ' Runs whether or not a source delivered text, so the wait indicator also closes after a
        ' fruitless search.
        WaitHandler.close()
    End Sub

    Public Sub KlappentextHolenUmbreit()
        If aArtikel.Klappentext = "" Then
            If aMainform.cmd_Umbreit.Visible Then
                KlappentextHolenUmbreit(aArtikel)
            End If
        End If
        WaitHandler.close()
    End Sub

    Private Sub KlappenTextHolenBratavan(ByRef artikel As clsBaseArtikel)
        Dim objBratavan As New clsBratavanApi(False)
        Dim neuerArtikel As clsBaseArtikel
        ' The lookup uses the field aArtikel rather than the parameter; every caller in this class
        ' passes aArtikel, so both are the same object.
        neuerArtikel = objBratavan.getArtikelViaISBN(aArtikel)

        If Not neuerArtikel Is Nothing Then
            If Not neuerArtikel.Klappentext = "" Then
                aArtikel.Klappentext = "Quelle: Bratavan" & vbNewLine & neuerArtikel.Klappentext
            End If
            ' The publisher address is copied only when it was both fetched and found, so an empty
            ' result never replaces an existing address.
            If neuerArtikel.AdresseVerlag.DatenGeholt And neuerArtikel.AdresseVerlag.DatenVorhanden Then
                artikel.AdresseVerlag = neuerArtikel.AdresseVerlag
            End If
        End If
    End Sub

    Private Sub KlappentextHolenUmbreit(ByRef artikel As clsBaseArtikel)
        Dim objUmbreit As New clsUmbreitAPI
        ' Unlike the other helpers, this one gets no result article back and adds no source line;
        ' the article is handed to insertKlappentext directly.
        objUmbreit.insertKlappentext(artikel, True)
    End Sub

    Private Sub KlappenTextHolenKNV(ByRef artikel As clsBaseArtikel)
        Dim neuerArtikel As clsBaseArtikel
        Dim objKNV As New clsKNVAPI
        neuerArtikel = objKNV.getArtikelViaISBN(aArtikel)
        If Not neuerArtikel Is Nothing Then
            If Not neuerArtikel.Klappentext = "" Then
                aArtikel.Klappentext = "Quelle: KNV" & vbNewLine & neuerArtikel.Klappentext
            End If

        End If
    End Sub

    Private Sub KlappenTextHolenVLB(ByRef artikel As clsBaseArtikel)
        Dim objVLB As New clsVLBAPI
        Dim neuerArtikel As clsBaseArtikel
        neuerArtikel = objVLB.getArtikelViaISBN(aArtikel)
        If Not neuerArtikel Is Nothing Then
            ' VLB's blurb is taken from Zusatztext rather than Klappentext.
            If Not neuerArtikel.Zusatztext = "" Then
                aArtikel.Klappentext = "Quelle: VLB" & vbNewLine & neuerArtikel.Zusatztext
            End If

            If neuerArtikel.AdresseVerlag.DatenGeholt And neuerArtikel.AdresseVerlag.DatenVorhanden Then
                artikel.AdresseVerlag = neuerArtikel.AdresseVerlag
            End If
        End If
    End Sub

    Private Sub KlappentextHolenAmazon(ByRef artikel As clsBaseArtikel)
        Dim neuerArtikel As clsBaseArtikel

        Dim objAmazon As New clsAmazonAPI(Grunddaten.AmazonZugang.Region)
        neuerArtikel = objAmazon.getArtikelViaISBN(aArtikel)
        If Not neuerArtikel Is Nothing Then
            ' Lesermeinung is read as header and text entries: when an entry contains a known
            ' header, the entry right after it becomes the blurb.
            If Not neuerArtikel.Lesermeinung.Count > 0 Then Exit Sub
            For z As Integer = 0 To neuerArtikel.Lesermeinung.Count - 1
                If Not neuerArtikel.Lesermeinung(z) Is Nothing Then
                    ' A match on "Amazon.de" does not leave the loop, so a later description
                    ' header wins. Example: ["Amazon.de Redaktion", "A", "Product Description",
                    ' "B"] first sets "Quelle: Amazon Redaktion" with A, then at index 2 replaces
                    ' it with "Quelle: Amazon" and B and exits.
                    If neuerArtikel.Lesermeinung(z).Contains("Amazon.de") Then
                        aArtikel.Klappentext = "Quelle: Amazon Redaktion" & vbNewLine & neuerArtikel.Lesermeinung(z + 1)
                    ElseIf neuerArtikel.Lesermeinung(z).Contains("Product Description") Then
                        aArtikel.Klappentext = "Quelle: Amazon" & vbNewLine & neuerArtikel.Lesermeinung(z + 1)
                        Exit For
                    ElseIf neuerArtikel.Lesermeinung(z).Contains("Kurzbeschreibung") Then
                        aArtikel.Klappentext = "Quelle: Amazon" & vbNewLine & neuerArtikel.Lesermeinung(z + 1)
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub


End Class
