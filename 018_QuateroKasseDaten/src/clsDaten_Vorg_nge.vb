' Fills rows of the KassenVorgänge till table from article records. Each ArtikelDatenInPosition
' overload copies one record into a position row, fills defaults for empty fields, works out
' prices, cost, total and stock after sale, and shows the name and price on the customer display
' through DisplayAnzeigen. KeyFelderSetzen gives a row its till number, receipt number and the
' next running number from the table adapter. Set KassenNr and BelegNr on the instance before
' calling it, because the running number is looked up for that pair. Calling it after an
' ArtikelDatenInPosition overload resets LagerBereitsGebucht and VorgangsArtikel to False and so
' undoes what the overload copied there.
Imports LiBraS.Biblio
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Belletra.Basis.Datentypen.UtilPerson
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilByte
Imports Quatero.Basis.Datentypen.UtilBool
Imports Quatero.Basis.Datentypen.Logging
Imports Quatero.Basis.Datenbank.CodeDb.SqlHelper
Imports Belletra.Basis.Variables
Imports Belletra.POS
Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Artikel.Allgemein

''' <summary>
''' Holds the till and receipt context that the row-filling methods share, together with the table
''' and the adapter that New creates.
''' </summary>
Public Class Vorgänge
    Public Property KassenNr As Int32
    Public Property BelegNr As Int32 = 0
    ''' <summary>
    ''' Each KeyFelderSetzen call overwrites this with the number it assigned, so afterwards it
    ''' matches the row's LfdNummer.
    ''' </summary>
    Public Property LfdNummer As Int32 = 0
    Public Property AdrNummer As Int32 = 0

    Public Property objVorgängeTable() As KassenVorgänge.KassenVorgängeDataTable
    Public Property objVorgängeTableAdapter() As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter

    ''' <summary>
    ''' Last first-line text sent to the display. Both overloads share it, so an article whose text
    ''' repeats the previous one is not redrawn, even when its price differs.
    ''' </summary>
    Private MerkeDisplayText As String = ""

    ''' <summary>
    ''' Returns True when no display is configured (DisplayTyp not above zero) or when the text was
    ''' written. Returns False when the text equals the last one shown or a display call throws. The
    ''' remembered text is updated before writing. The amount is right-aligned in eight characters:
    ''' 12.5 formats to five characters, so three spaces go in front. A longer formatted amount
    ''' makes Space throw, and the Catch returns False.
    ''' </summary>
    Private Function DisplayAnzeigen(ByVal Zeile1 As String, ByVal Betrag As Double) As Boolean

        Try
            If Not globalVorgaben().DisplayTyp > 0 Then Return True
            If MerkeDisplayText <> Zeile1 Then
                MerkeDisplayText = Zeile1
            Else
                Return False
            End If

            Display_Löschen()
            ' Only the first 20 characters go on the first display line; the CR-LF then moves
            ' output to the second line.
            Display_Schreiben(Left(Zeile1, 20), False)
            Display_Schreiben(vbCrLf, False)

            Dim s As Object = Format(Betrag, "standard")
            s = Space(8 - Len(s)) & s
            Display_Schreiben("Betrag: " & s & " " & HausWährung, False)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies an ArtikelSatz_DORDEREL record into the row. Unlike the other overload, an empty tax
    ''' code defaults to eMwsSatz.Halb, and the display prefers MatchCode over Bezeichnung.
    ''' </summary>
    Public Sub ArtikelDatenInPosition(ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow,
                                      ByVal ArtikelDaten As ArtikelSatz_DORDEREL)
        With objVorgängeRow

            If IsStringLeer(ArtikelDaten.ISBN) Then
                .ISBN = ""
            Else
                .ISBN = UtilString.NZ(ArtikelDaten.ISBN, "")
            End If

            ' MatchCode falls back to Bezeichnung; if both are empty, the row's MatchCode keeps
            ' its earlier value.
            If Not IsStringLeer(ArtikelDaten.Matchcode) Then
                .MatchCode = ArtikelDaten.Matchcode
            Else
                If Not IsStringLeer(ArtikelDaten.Bezeichnung) Then
                    .MatchCode = ArtikelDaten.Bezeichnung
                End If
            End If
            'Wenn Artikel von dieser Kasse verkauft wird, dann brauche ich nicht nachzubuchen, sondern es ist schon abgebucht!
            .ArtikelIdent = UtilInt.NZ(ArtikelDaten.ArtikelID, 0)
            .ArtikelNummer = UtilString.NZ(ArtikelDaten.ArtikelNummer, "")
            .Rabatt = UtilDouble.NZ(ArtikelDaten.Rabatt, 0)
            If Not IsStringLeer(ArtikelDaten.MwstKz) Then
                .MWSt = ArtikelDaten.MwstKz
            Else
                .MWSt = eMwsSatz.Halb
            End If
            .MwstSatz = globalVorgaben.GetMwstFaktor(.MWSt, False, False)
            .VK = SetNachkomma(ArtikelDaten.Vk1, 2)
            If Not UtilDouble.NumLeer(ArtikelDaten.Menge) Then
                .Menge = ArtikelDaten.Menge
            Else
                .Menge = 1
            End If
            ' Vk2 comes from the record only when both the second price and the article ID are
            ' positive; otherwise it equals the rounded VK.
            If ArtikelDaten.Vk2 > 0 And ArtikelDaten.ArtikelID > 0 Then
                .Vk2 = SetNachkomma(ArtikelDaten.Vk2, 2)
            Else
                .Vk2 = UtilDouble.NZ(.VK, 0)
            End If
            .EK = UtilDouble.NZ(ArtikelDaten.EK, 0)
            ' A zero cost price is looked up in the Artikel table by ArtikelIdent; without an
            ' ArtikelIdent it stays zero.
            If UtilDouble.NumLeer(.EK) Then
                If Not UtilInt.NumLeer(.ArtikelIdent) Then
                    .EK = UtilDouble.NZ(SqlConnector.DLookUp("EK", "Artikel", "ArtikelIdent=" & .ArtikelIdent), 0)
                End If
            End If
            ' Example: Menge 3 and VK 4.99 give a Gesamt of about 14.97, since the product is not
            ' rounded. An empty Menge has already become 1 above.
            .Gesamt = UtilDouble.NZ(.Menge) * UtilDouble.NZ(.VK)
            'hier die Variable aus ArtikelDaten nehmen ! Wenn True wurde die Buchung im Artikel schon gemacht !
            .LagerBereitsGebucht = UtilBool.NZ(ArtikelDaten.LagerBereitsGebucht, False)

            ' Stock after sale is the record's stock minus the quantity, e.g. 10 − 3 = 7. It can
            ' go below zero.
            .BestandNachVK = UtilDouble.NZ(ArtikelDaten.LagerBestand, 0) - UtilDouble.NZ(.Menge, 0)
            .BundleArtikel = UtilString.NZ(ArtikelDaten.BundleArtikel, "")
            .Gebucht = False
            .Bezeichnung = UtilString.NZ(ArtikelDaten.Bezeichnung, "")
            .LetzterAbgleich = CType("01.01.2000", Date)
            .VorgangsArtikel = UtilBool.NZ(ArtikelDaten.VorgangsArtikel, False)
            ' VorgangsArt is written only when the record holds a kind other than Artikel, and an
            ' empty value counts as Artikel. Otherwise the row keeps the kind it already had.
            If UtilInt.NZ(ArtikelDaten.VorgangsArt, clsDaten_Vorgänge.eVorgangsArt.Artikel) <> clsDaten_Vorgänge _
                .eVorgangsArt.Artikel Then
                .VorgangsArt = UtilInt.NZ(ArtikelDaten.VorgangsArt, clsDaten_Vorgänge.eVorgangsArt.Artikel)
            End If
            .ReservierungsNummer = UtilString.NZ(ArtikelDaten.ReservierungsNummer, "")
            If UtilString.NZ(.MatchCode, "") <> "" Then
                DisplayAnzeigen(UtilString.NZ(.MatchCode, ""), UtilDouble.NZ(.VK))
            ElseIf UtilString.NZ(.Bezeichnung, "") <> "" Then
                DisplayAnzeigen(UtilString.NZ(.Bezeichnung, ""), UtilDouble.NZ(.VK))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies an ArtikelSatz_Evrovan record into the row and prices it. ListenVk is treated as the
    ''' gross price when PreisIstBrutto is set or when the row's VorgangsArt is not Artikel; that
    ''' VorgangsArt is read as the caller left it. Otherwise the Kasse_KalkulationsArt setting picks
    ''' the price source.
    ''' </summary>
    Public Sub ArtikelDatenInPosition(ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow,
                                      ByVal ArtikelDaten As ArtikelSatz_Evrovan,
                                      Optional ByVal PreisIstBrutto As Boolean = False)
        With objVorgängeRow
            If IsStringLeer(ArtikelDaten.HKZ) Then
                .HKZ = "000"
            Else
                .HKZ = UtilString.NZ(ArtikelDaten.HKZ, "")
            End If
            If IsStringLeer(ArtikelDaten.BestellNr) Then
                .BestellNr = "Manuell Kasse"
            Else
                .BestellNr = UtilString.NZ(ArtikelDaten.BestellNr, "")
            End If
            ' MatchCode joins Text1 and Text2, wraps the result at 70 characters with CR-LF
            ' through FlattenString, cuts it at the line break with CutBeforeChar and caps it at
            ' 70 characters.
            Dim Splitt As String = UtilString.NZ(ArtikelDaten.Text1) & " " & UtilString.NZ(ArtikelDaten.Text2)
            Splitt = FlattenString(UtilString.NZ(Splitt), 70, vbCrLf, " ")
            If Not IsStringLeer(Splitt) Then .MatchCode = Left(CutBeforeChar(Splitt, vbCrLf, "l"), 70)
            'Wenn Artikel von dieser Kasse verkauft wird, dann brauche ich nicht nachzubuchen, sondern es ist schon abgebucht!
            .ArtikelIdent = UtilInt.NZ(ArtikelDaten.ArtikelID, 0)
            .ArtikelNummer = UtilString.NZ(ArtikelDaten.ArtikelNummer, "")
            .GutscheinVonFilialNr = UtilInt.NZ(ArtikelDaten.GutscheinVonFilialNr, 0)
            ' When Text1 is empty, Text2 and Text3 are appended after a comma to whatever
            ' Bezeichnung already held.
            If globalVorgaben.Kasse_BonMitLangText Then
                .Bezeichnung = ArtikelDaten.LangText
            Else
                If Not IsStringLeer(ArtikelDaten.Text1) Then .Bezeichnung = ArtikelDaten.Text1
                If Not IsStringLeer(ArtikelDaten.Text2) Then .Bezeichnung = .Bezeichnung & ", " & ArtikelDaten.Text2
                If Not IsStringLeer(ArtikelDaten.Text3) Then .Bezeichnung = .Bezeichnung & ", " & ArtikelDaten.Text3
            End If
            .Rabatt = UtilDouble.NZ(ArtikelDaten.Rabatt, 0)
            If Not IsStringLeer(ArtikelDaten.MwstKz) Then
                .MWSt = ArtikelDaten.MwstKz
            Else
                .MWSt = eMwsSatz.Voll
            End If
            .MwstSatz = globalVorgaben.GetMwstFaktor(.MWSt, False, False)
            '<--ShopBrutto-->
            If CDbl(objVorgängeRow.VorgangsArt) <> clsDaten_Vorgänge.eVorgangsArt.Artikel Or PreisIstBrutto Then
                .VK = UtilDouble.NZ(ArtikelDaten.ListenVk, 0)
                .NettoVK = SetNachkomma(.VK / globalVorgaben.GetMwstFaktor(.MWSt, True, False), 2)
            Else
                ' NettoVK starts as ListenVk. Only ZR and ZP replace it with the price they chose,
                ' so in case L it stays ListenVk even when ZuschlagVk is used.
                .NettoVK = ArtikelDaten.ListenVk
                ' An empty setting counts as L. In every case the chosen net price is multiplied
                ' by the tax factor when Kasse_PlusMwst is set, then rounded to two places.
                Select Case UtilString.NZ(globalVorgaben.Kasse_KalkulationsArt, "L")
                    Case "L"
                        Dim VK As Double = ArtikelDaten.ListenVk
                        If UtilDouble.NumLeer(VK) AndAlso Not UtilDouble.NumLeer(ArtikelDaten.ZuschlagVk) Then VK = ArtikelDaten.ZuschlagVk
                        If globalVorgaben.Kasse_PlusMwst Then
                            .VK = SetNachkomma(VK * globalVorgaben.GetMwstFaktor(.MWSt, True, False), 2)
                        Else
                            .VK = SetNachkomma(VK, 2)
                        End If
                    Case "ZR"
                        ' ZR tries ZuschlagVk, then ListenVk, then EK times Kasse_MultiVorgabe;
                        ' for example, EK 5.00 with a multiplier of 2 gives 10.00.
                        Dim VK As Double = ArtikelDaten.ZuschlagVk
                        If UtilDouble.NumLeer(VK) AndAlso Not UtilDouble.NumLeer(ArtikelDaten.ListenVk) Then VK = ArtikelDaten.ListenVk
                        If UtilDouble.NumLeer(VK) Then
                            VK = SetNachkomma(ArtikelDaten.EK * globalVorgaben.Kasse_MultiVorgabe, 2)
                        End If
                        .NettoVK = VK
                        If globalVorgaben.Kasse_PlusMwst Then
                            .VK = SetNachkomma(VK * globalVorgaben.GetMwstFaktor(.MWSt, True, False), 2)
                        Else
                            .VK = SetNachkomma(VK, 2)
                        End If
                    Case "ZP"
                        ' ZP uses ZuschlagVk, or else EK times the Kalkulation value looked up in
                        ' Auftrag_Druckform without a criterion. An empty lookup counts as 1, so
                        ' EK itself becomes the price.
                        Dim VK As Double = SetNachkomma(ArtikelDaten.ZuschlagVk, 2)
                        If UtilDouble.NumLeer(VK) Then
                            VK = SetNachkomma(ArtikelDaten.EK * UtilDouble.NZ(SqlConnector.DLookUp("Kalkulation", "Auftrag_Druckform", ""), 1), 2)
                        End If
                        .NettoVK = VK
                        If globalVorgaben.Kasse_PlusMwst Then
                            .VK = SetNachkomma(VK * globalVorgaben.GetMwstFaktor(.MWSt, True, False), 2)
                        Else
                            .VK = SetNachkomma(VK, 2)
                        End If
                    Case Else
                        If globalVorgaben.Kasse_PlusMwst Then
                            .VK = SetNachkomma(ArtikelDaten.ListenVk * globalVorgaben.GetMwstFaktor(.MWSt, True, False), 2)
                        Else
                            .VK = SetNachkomma(ArtikelDaten.ListenVk, 2)
                        End If
                End Select
            End If
            '<--ShopBrutto-->
            If Not UtilDouble.NumLeer(ArtikelDaten.Menge) Then
                .Menge = ArtikelDaten.Menge
            Else
                .Menge = 1
            End If
            ' VK is rounded again so that the gross path, which takes ListenVk unrounded, also
            ' ends with two places. In this overload Vk2 always equals VK.
            .VK = SetNachkomma(UtilDouble.NZ(.VK, 0), 2)
            .Vk2 = UtilDouble.NZ(.VK, 0)
            .EK = UtilDouble.NZ(ArtikelDaten.EK, 0)
            If UtilDouble.NumLeer(.EK) Then
                If Not UtilInt.NumLeer(.ArtikelIdent) Then
                    .EK = SqlConnector.DLookUp("EK", "Artikel", "ArtikelIdent=" & .ArtikelIdent)
                End If
            End If
            .Gesamt = UtilDouble.NZ(.Menge) * UtilDouble.NZ(.VK)
            .LagerBereitsGebucht = UtilBool.NZ(ArtikelDaten.LagerBereitsGebucht, False)
            ' Here the display prefers Bezeichnung, the reverse of the DORDEREL overload.
            If .Bezeichnung <> "" Then
                DisplayAnzeigen(.Bezeichnung, .VK)
            ElseIf .MatchCode <> "" Then
                DisplayAnzeigen(.MatchCode, .VK)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Creates the adapter if it is missing and stores the number from Get_NeueLfdNr both in the
    ''' LfdNummer property and in the row. The row is stamped with the current local time, Skonto
    ''' starts at zero and all booking and transfer flags start False.
    ''' </summary>
    Public Sub KeyFelderSetzen(ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow)
        With objVorgängeRow
            If objVorgängeTableAdapter Is Nothing Then objVorgängeTableAdapter = New KassenVorgängeTableAdapters _
                .KassenVorgängeTableAdapter
            LfdNummer = objVorgängeTableAdapter.Get_NeueLfdNr(KassenNr, BelegNr)
            .KassenNr = KassenNr
            .BelegNr = BelegNr
            .LfdNummer = LfdNummer
            .Datum = Date.Now
            .LagerBereitsGebucht = False
            .Gebucht = False
            .NichtImLager = False
            .Skonto = 0
            .VonVerlag = False
            .VorgangsArtikel = False
            .LG_Buch_Übertragen = False
        End With
    End Sub

    ''' <summary>
    ''' Gives each instance an empty table and its own adapter, so KeyFelderSetzen finds one ready
    ''' unless the property is later set to Nothing.
    ''' </summary>
    Private Sub Init()
        objVorgängeTable = New KassenVorgänge.KassenVorgängeDataTable
        objVorgängeTableAdapter = New KassenVorgängeTableAdapters.KassenVorgängeTableAdapter
    End Sub

    Public Sub New()
        Init()
    End Sub

End Class
