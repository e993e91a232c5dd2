Imports LiBraS.Artikel.Datenzugriff
Imports Belletra.Basis

''' <summary>
''' The article import of outside suppliers: the records that the readers (clsBaseArtikelStammdatenImport and its
''' subclasses) hand on, and the import that writes a supplier's article file into the LiBraS articles.
''' </summary>
Namespace Global.LiBraSArtikelImport

    ''' <summary>What a price that only holds from a later date is: a list selling price or a list purchase price.</summary>
    Public Enum TypZeitabhängigerPreis
        ListenVK
        ListenEK
    End Enum

    ''' <summary>A list price that the supplier announces from a date on.</summary>
    Public Class ArtikelEmpfohlenerPreis
        Public Property Typ As TypZeitabhängigerPreis
        Public Property Preis As Double
        Public Property GueltigAb As Date

        Public Sub New(Typ As TypZeitabhängigerPreis, Preis As Double, GueltigAb As Date)
            Me.Typ = Typ
            Me.Preis = Preis
            Me.GueltigAb = GueltigAb
        End Sub
    End Class

    ''' <summary>The selling price of one LiBraS price group (Artikel Preise), per piece.</summary>
    Public Class TypArtikelGruppenVK
        Public Property GueltigAb As Date
        Public Property LiBraS_Preisgruppe As Byte
        Public Property VK As Double
    End Class

    ''' <summary>A packaging unit of the article: its EAN, unit text and the pieces it holds.</summary>
    Public Class TypArtikelVerpackungsArtikel
        Public Property EAN As String
        Public Property Bezeichnung As String
        Public Property Matchcode As String
        Public Property EinheitText As String
        Public Property VerpackEinh As Double
    End Class

    ''' <summary>Further suppliers of an article (no reader fills them yet).</summary>
    Public Class TypLieferantDaten
    End Class

    ''' <summary>The parts of a bundle article (no reader fills them yet).</summary>
    Public Class TypBundleArtikel
    End Class

    ''' <summary>A stock booking that an import brings (no reader fills them yet).</summary>
    Public Class TypBestandBuchung
    End Class

    Public Module ArtikelImport

        ''' <summary>
        ''' Imports the PBS Easy article file of a supplier (its address number, Adressen Gruppe 3) into the LiBraS
        ''' articles: the file is the ImportDatei of the supplier's import profile (VorgabewerteImport). Each line is
        ''' matched by its EAN, else by the supplier's order number, and a new article is made for a line that
        ''' matches none; the supplier's purchase row and the price-group prices are written with it. A line that
        ''' fails is logged and left; returns the number of articles written.
        ''' </summary>
        Public Function PBSEasyImport(LieferantNr As Integer) As Integer
            Dim Profil = New tblVorgabewerteImportTableAdapters.VorgabewerteImportTableAdapter().GetData().FirstOrDefault(Function(R) R.Lieferant = LieferantNr AndAlso Not String.IsNullOrEmpty(R.ImportDatei))
            If Profil Is Nothing OrElse Not IO.File.Exists(Profil.ImportDatei) Then
                Logging.Warn(Logging.LibrasModul.ArtikelStamm, "PBS Easy Import: keine Importdatei für Lieferant " & LieferantNr)
                Return 0
            End If
            Dim Leser As New clsPBSEasyImport With {.Dateiname = Profil.ImportDatei, .LieferantNr_LiBraS = LieferantNr}
            If Leser.RecordCount = 0 Then Return 0
            Dim Anzahl As Integer = 0
            Dim Satz As clsBaseArtikelStammdatenImport = Leser.MoveFirst()
            Do
                Satz.LieferantNr_LiBraS = LieferantNr
                Try
                    If ArtikelSchreiben(Satz) Then Anzahl += 1
                    Satz.Verarbeitet = True
                Catch ex As Exception
                    Satz.VerarbeitungsFehler = ex
                    Satz.AddVerarbeitungInfoFehler(ex.Message)
                    Logging.Warn(Logging.LibrasModul.ArtikelStamm, "PBS Easy Import Zeile " & Satz.Datenzeile, ex)
                End Try
                If Leser.EOF Then Exit Do
                Satz = Leser.MoveNext()
            Loop
            Leser.CloseFile()
            Return Anzahl
        End Function

        ''' <summary>Writes one record into its article, the supplier's purchase row and the price groups.</summary>
        Private Function ArtikelSchreiben(Satz As clsBaseArtikelStammdatenImport) As Boolean
            Dim EAN As String = Trim(Satz.EAN)
            Dim TA As New tblArtikelTableAdapters.ArtikelTableAdapter
            Dim DT As New tblArtikel.ArtikelDataTable
            If EAN <> "" Then DT = TA.GetDataByEAN(EAN)
            If DT.Count = 0 AndAlso Trim(Satz.BestellNr) <> "" Then DT = TA.GetDataByLieferantNr_TitelNr(Satz.LieferantNr_LiBraS, Satz.BestellNr)
            Dim A As tblArtikel.ArtikelRow
            If DT.Count = 0 Then
                If Not Satz.NichtGefundeneArtikelAnlegen Then
                    Satz.AddVerabeitungInfoWarnung("Artikel nicht gefunden")
                    Return False
                End If
                A = DT.NewArtikelRow
                A.Artikelnummer = clsArtikel.NeueArtikelnummer
                A.ArtikelArt = 0
                A.Bestand = 0
                A.Aktiv = True
                A.Bestellen = True
                DT.AddArtikelRow(A)
            Else
                A = DT(0)
                Satz.ArtikelVorhanden = True
            End If
            If EAN <> "" AndAlso (A.IsISBNNull OrElse A.ISBN = "") Then
                A.ISBN = Left(EAN, 20)
                A.ISBN_Text = EAN
            End If
            A.Bezeichnung = Satz.Bezeichnung
            If Not (Not A.IsMatchcode_BlockierenNull AndAlso A.Matchcode_Blockieren) AndAlso (Satz.MatchcodeSchreibenWennBelegt OrElse A.IsMatchcodeNull OrElse clsArtikel.MatchcodeLeer(A.Matchcode)) Then
                A.Matchcode = Left(Satz.MatchCode, 50)
            End If
            If Not Satz.WarGrBlockieren AndAlso Not (Not A.IsWarengruppe_BlockierenNull AndAlso A.Warengruppe_Blockieren) AndAlso (Satz.WarGrSchreibenWennBelegt OrElse A.IsWarengruppeNull OrElse A.Warengruppe = "") Then
                A.Warengruppe = Satz.Warengruppe
            End If
            Dim EK As Double = Satz.Ek
            If EK > 0 Then A.EK = EK
            Dim VK As Double = Satz.VKBrutto
            If VK > 0 AndAlso Not (Not A.IsVK_blockierenNull AndAlso A.VK_blockieren) Then A.VK = VK
            A.MWST = CStr(Satz.MwSt_Satz_LiBraS)
            If Satz.Unterstuetzt_Aktiv Then A.Aktiv = Satz.Aktiv
            A.Verlag = Satz.Verlag
            A.Verlag_Org = Satz.Verlag_ORG
            A.VerlagzusammenschlussBezeichnung = Satz.VerlagZusammenschlussBezeichnung
            A.EinheitText = Satz.Einheit
            A.MindestBestellMenge = CInt(Satz.MinBestellMenge)
            A.Gewicht = Satz.GewichtIn_Gramm
            A.Höhe = Satz.HöheIn_mm
            A.breite = Satz.BreiteIn_mm
            A.Tiefe = Satz.TiefeIn_mm
            A.GLN_Lieferant = Satz.GLN_Lieferant
            A.LastUpdate = Now
            TA.Update(A)
            Satz.Artikelident = A.Artikelident

            Dim TAE As New tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter
            Dim DTE = TAE.GetDataBy(A.Artikelident, Satz.LieferantNr_LiBraS)
            Dim E As tblArtikel_Einkauf.Artikel_EinkaufRow
            If DTE.Count = 0 Then
                E = DTE.NewArtikel_EinkaufRow
                E.Artikelident = A.Artikelident
                E.LieferantNr = Satz.LieferantNr_LiBraS
                DTE.AddArtikel_EinkaufRow(E)
            Else
                E = DTE(0)
            End If
            E.BestellNr = Left(Satz.BestellNr, 50)
            E.TitelNr = Left(Satz.BestellNr, 50)
            If EK > 0 Then E.EK = EK
            E.MinBestellMenge = Satz.MinBestellMenge
            E.VKBrutto = VK
            E.LetzterEintrag = Now
            TAE.Update(DTE)

            If Satz.ListePreisgruppenVKs IsNot Nothing AndAlso Satz.ListePreisgruppenVKs.Count > 0 Then
                Dim TAP As New tblArtikel_PreiseTableAdapters.Artikel_PreiseTableAdapter
                Dim DTP = TAP.GetDataByArtikelident(A.Artikelident)
                For Each G In Satz.ListePreisgruppenVKs
                    Dim P = DTP.FirstOrDefault(Function(R) R.Preisgruppe = CStr(G.LiBraS_Preisgruppe))
                    If P Is Nothing Then
                        P = DTP.NewArtikel_PreiseRow
                        P.Artikelident = A.Artikelident
                        P.Preisgruppe = CStr(G.LiBraS_Preisgruppe)
                        DTP.AddArtikel_PreiseRow(P)
                    End If
                    P.VK = G.VK
                    P.VK_fest = True
                Next
                TAP.Update(DTP)
            End If
            Return True
        End Function
    End Module
End Namespace
