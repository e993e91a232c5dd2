' Handles supplier orders for articles: it puts a single article on an open order or instant
' inquiry, copies bundle components onto order positions, and turns delivery lines into rows for
' quick goods receipt. BestelleArtikel finds the target supplier through GetZiellieferant, gets a
' header with the matching open status code, appends a detail row with the next running number and
' then calls CopyArtikelBundleInfoToBestVorgang. ELSAlsSchnellwareneingang reads lines from a file
' or from stored detail rows, filters them with ValidELSZeile, and matches each line to an order
' position through FindBestellvorgangFürWareneingang or a matchcode lookup. It then adds one row
' per accepted line to the caller's table. Option Compare Text makes the string comparisons here,
' such as status codes and line prefixes, case-insensitive.
Option Compare Text

Imports LiBraS.Artikel.Datenzugriff
Imports LiBraS.Artikel.Datenzugriff.tblAdressen
Imports LiBraS.Artikel.Datenzugriff.tblArtikel

Imports Quatero.Basis.Datentypen.UtilString
Imports Belletra.Basis.Variables.GlobalVar


Namespace Global.LiBraS.Artikel.Datenzugriff
Public Class ArtikelBestellungen

    ''' <summary>
    ''' Status values 0 to 9 map by position onto the codes returned by GetBestellStatusString, so
    ''' the order of members and the order of the Choose arguments must stay in step.
    ''' </summary>
    Public Enum TypArtikelBestellStatus
        AnfrageOffen = 0
        AnfrageBestellt = 1
        LieferungRechnung = 2
        LieferungLieferschein = 3
        Teillieferung = 4
        Archiviert = 5
        RemissionOffen = 6
        RemissionAbgeschlossen = 7
        SofortanfrageOffen = 8
        SofortanfrageAbgeschlossen = 9
    End Enum
    ''' <summary>
    ''' Two-letter status codes stored in an order header's Status field. BestelleArtikel uses them
    ''' to request an open header, and FindBestellvorgangFürWareneingang uses them to decide whether
    ''' a header accepts goods receipt.
    ''' </summary>
    Public Const AnfrageOffen = "AO"
    Public Const AnfrageBestellt = "BE"
    Public Const SofortAnfrageOffen = "SO"
    Public Const SofortAnfrageAbgeschlossen = "SA"

    ''' <summary>
    ''' Field markers beginning with "*". The part after the star is compared with OptionaleWerte
    ''' keys, as the matchcode lookup in ELSAlsSchnellwareneingang does with cBWA_MatchcodeZentrale.
    ''' </summary>
    Public Const cBWA_AdrGruppe_Lieferant = "*4B00"
    Public Const cBWA_AdrNr_Lieferant = "*4B01"
    Public Const cBWA_Suchname_Lieferant = "*4B02"
    Public Const cBWA_Name1_Lieferant = "*4B03"
    Public Const cBWA_Name2_Lieferant = "*4B04"
    Public Const cBWA_Anrede_Lieferant = "*4B05"
    Public Const cBWA_Strasse_Lieferant = "*4B06"
    Public Const cBWA_Land_Lieferant = "*4B07"
    Public Const cBWA_PLZ_Lieferant = "*4B08"
    Public Const cBWA_Ort_Lieferant = "*4B09"
    Public Const cBWA_Telefon_Lieferant = "*4B10"
    Public Const cBWA_Fax_Lieferant = "*4B11"
    Public Const cBWA_MatchcodeZentrale = "*4B12"

    ''' <summary>
    ''' Marker searched for in a raw delivery line. The article ident is the text between the end of
    ''' this four-character marker and the next "*".
    ''' </summary>
    Public Const cBWA_Artikelident = "*B13"
    Public Const cBWA_Abholername = "*4B14"
    Public Const cBWA_Abteilung = "*4B15" 'Nur Bestellung, kein Bestellvorgangs-BWL
    Public Const cBWA_UnserZeichen = "*4B16" 'Nur Bestellvorgang-Kopf, kein Detail-BWL
    Public Const cBWA_DORDERELPartiemenge = "*4B28"


    Public Const cBWA_AdrNr_Kunde = "*4B17"
    Public Const cBWA_Suchname_Kunde = "*4B18"
    Public Const cBWA_Name1_Kunde = "*4B19"
    Public Const cBWA_Name2_Kunde = "*4B20"
    Public Const cBWA_Anrede_Kunde = "*4B21"
    Public Const cBWA_Strasse_Kunde = "*4B22"
    Public Const cBWA_Land_Kunde = "*4B23"
    Public Const cBWA_PLZ_Kunde = "*4B24"
    Public Const cBWA_Ort_Kunde = "*4B25"
    Public Const cBWA_Telefon_Kunde = "*4B26"
    Public Const cBWA_Fax_Kunde = "*4B27"

    ''' <summary>
    ''' Choose is 1-based, so the enum value is shifted by one. For example, Teillieferung (4)
    ''' selects the fifth argument, "LT". A value outside 0 to 9 makes Choose return Nothing.
    ''' </summary>
    Shared Function GetBestellStatusString(TypArtikelBestellStatus As TypArtikelBestellStatus)
        Return Choose(TypArtikelBestellStatus + 1, AnfrageOffen, AnfrageBestellt, "LR", "LL", "LT", "XX", "RO", "RA", SofortAnfrageOffen, SofortAnfrageAbgeschlossen)
    End Function

    ''' <summary>
    ''' A line is accepted only if it starts with L101 or M101, has something other than eight zeros
    ''' in characters 29 to 36, and lacks the *9007 marker. In every other case the function falls
    ''' through and returns False.
    ''' </summary>
    Shared Function ValidELSZeile(ByVal Z As String) As Boolean
        If Left(Z, 4) = "L101" Or Left(Z, 4) = "M101" Then
            If Mid(Z, 29, 8) <> "00000000" Then
                If InStr(Z, "*9007", vbTextCompare) = 0 Then 'Ich nutze *9007,um nicht DORDEREL angelegte Bestellinformationen(zB EAN-Anlieferung, Partie, andere Gemeinsamkeiten mit DORDEREL-Bestellung) zu senden
                    Return True
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' Outside batch ordering, a supplier can be redirected to another supplier through the
    ''' assignment table. The first matching row's BestBeiLieferant is used when it is positive, and
    ''' otherwise the original supplier is kept. In batch ordering the table is never read.
    ''' </summary>
    Private Shared Function GetZiellieferant(ByVal LieferantNr As Integer) As Integer
        Dim LT As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable
        Dim Rw As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenRow
        Dim Ziellieferant As Integer

        If Not Belletra.Basis.Variables.GlobalVar.BestellungInStapelbestellung Then
            Using RsZuordung As New tblArtikel_BestellungLieferantZuordnenTableAdapters.Artikel_BestellungLieferantZuordnenTableAdapter
                LT = RsZuordung.GetDataByLieferantNr(LieferantNr)
                If LT.Rows.Count > 0 Then
                    Rw = LT.Rows(0)
                    Ziellieferant = Rw.BestBeiLieferant
                End If
            End Using
            If Not Ziellieferant > 0 Then
                Ziellieferant = LieferantNr
            End If
        Else
            Ziellieferant = LieferantNr
        End If
        Return Ziellieferant
    End Function


    ''' <summary>
    ''' Empty text gives -1 and "U" gives 10. Anything else goes through Val, so "3" gives 3, "12x"
    ''' gives 12 and non-numeric text gives 0.
    ''' </summary>
    Shared Function GetVersandwegNr(ByVal VersandwegText As String) As Integer
        Dim m_VersandWegNr As Integer = -1
        If VersandwegText = "" Then
        ElseIf VersandwegText = "U" Then
            m_VersandWegNr = 10
        Else
            m_VersandWegNr = Val(VersandwegText)
        End If
        Return m_VersandWegNr
    End Function


    ''' <summary>
    ''' Adds one article as a new position on an order header for the resolved supplier. It returns
    ''' the header number and position number through the ByRef parameters. With
    ''' SofortanfrageErzeugen the header is requested with status SO, otherwise with AO.
    ''' </summary>
    Shared Function BestelleArtikel(ByVal Artikelident As Integer, ByVal LieferantNr As Integer, ByVal BestellMenge As Double _
                      , ByRef Result_BestVorgangNr As Integer, ByRef Result_BestLfdNr As Integer, Optional ByVal Abholername As String = "", Optional ByVal Verlagsauslieferung As Boolean = False, Optional ByVal Vormerken As Boolean = False _
                      , Optional ByVal SofortanfrageErzeugen As Boolean = False, Optional ByVal intAdressat As Integer = 0, Optional ByVal intVersandweg As Integer = 0 _
                      , Optional ByVal ParentBestellVorgang As Integer = 0, Optional ByVal ParentBestellLfdNr As Integer = 0 _
                      , Optional ByVal LieferantVorgabenÜbernehmen As Boolean = False, Optional PartieExemplar As Integer = 0, Optional ByVal MAKürzel As String = "")

        Dim rwKopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow
        Dim rwdetail As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow
        Dim ltDetail As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable
        Dim neueLaufendeNummerBei_Artikel_LieferantBestellungen_Details As Integer
        Dim zielLieferant As Integer
        Dim mwstSatz As Double

        ' Every runtime error below jumps to L0, which adjusts or reports it and then resumes with
        ' the following statement, so the routine continues after a failure.
        On Error GoTo L0

        ' The header is looked up for the redirected supplier, while the original supplier number
        ' is kept on the position as UrLieferantNr.
        zielLieferant = GetZiellieferant(LieferantNr)

        If SofortanfrageErzeugen Then
            rwKopf = DBDaten.AppDaten.CheckBestellvorgangBei( _
                                            zielLieferant, SofortAnfrageOffen, Belletra.Basis.Variables.GlobalVar.BestellungInStapelbestellung)
        Else
            rwKopf = DBDaten.AppDaten.CheckBestellvorgangBei( _
                                            zielLieferant, AnfrageOffen, Belletra.Basis.Variables.GlobalVar.BestellungInStapelbestellung)
            Result_BestLfdNr = neueLaufendeNummerBei_Artikel_LieferantBestellungen_Details

        End If
        Result_BestVorgangNr = rwKopf.VorgangNr

        'Neuen Dateinzeiger einrichten und MWSTSatz kopieren
        '*************************************************************************
        ltDetail = New tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable
        rwdetail = ltDetail.NewArtikel_LieferantBestellungen_DetailsRow
        With rwdetail
            .VorgangNr = Result_BestVorgangNr
            .LfdNr = Result_BestLfdNr
            .Artikelident = Artikelident

            .Einzelpreis = 0
            .MWSTSatz = mwstSatz
            .Menge = BestellMenge
            .Vormerken = Vormerken
            .Verlagsauslieferung = Verlagsauslieferung
            .ErfasstDatum = Date.Now
            .UnserZeichen = Left(MAKürzel, 20)
            ' When supplier defaults are requested, address group 3 with the target supplier
            ' number supplies shipping way, addressee, Vormerken and Verlagsauslieferung. These
            ' replace the values set from the parameters just above. If no address row exists,
            ' Versandart and Adressat are not set at all, because the parameter branch is skipped.
            If LieferantVorgabenÜbernehmen Then
                Using rw As New tblAdressenTableAdapters.AdressenTableAdapter
                    Dim lt As tblAdressen.AdressenDataTable
                    lt = rw.GetDataByGruppeNummer(3, zielLieferant)
                    If lt.Rows.Count > 0 Then
                        Dim ltLieferant As tblAdressen.AdressenRow
                        ltLieferant = lt.Rows(0)
                        rwdetail.Versandart = GetVersandwegNr(ltLieferant.VersandArt)
                        rwdetail.Adressat = ltLieferant.BAG
                        rwdetail.Vormerken = ltLieferant.Vormerken
                        rwdetail.Verlagsauslieferung = IIf(ltLieferant.Bestell_Verlagsauslieferung, "J", "")
                        ltLieferant = Nothing
                    End If
                End Using
            Else
                rwdetail.Versandart = intVersandweg

                rwdetail.Adressat = intAdressat
            End If


            If Not Abholername = "" Then
                ' The picker name is cut only when the column reports a positive maximum length;
                ' otherwise it is stored in full.
                rwdetail.Abholername = If(ltDetail.AbholernameColumn.MaxLength > 0, Left(Abholername, ltDetail.AbholernameColumn.MaxLength), Abholername)
            End If

            rwdetail.UrLieferantNr = LieferantNr
            ' The parent reference is written only when a parent order number is given.
            ' ParentBestellLfdNr alone is ignored.
            If Not ParentBestellVorgang = 0 Then
                rwdetail.ParentVorgangNr = ParentBestellVorgang
                rwdetail.ParentLfdNr = ParentBestellLfdNr
            End If

            rwdetail.Partie = PartieExemplar
            rwdetail.Rabatt = 0
            rwdetail.Abteilung = 0

            Using rsDetail As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
                ' The running number is the highest existing number on this header plus one. A
                ' header without positions yields Nothing, which GetValueOrDefault turns into 0,
                ' so the first position gets 1. The number is computed right before the update so
                ' that the row is saved with it.
                rwdetail.LfdNr = rsDetail.MaxLfdNr(rwdetail.VorgangNr).GetValueOrDefault + 1
                Result_BestLfdNr = rwdetail.LfdNr
                ltDetail.AddArtikel_LieferantBestellungen_DetailsRow(rwdetail)
                rsDetail.Update(ltDetail)
            End Using
        End With


        ' Runs after the detail row is saved, because the bundle insert joins on the stored
        ' position row.
        CopyArtikelBundleInfoToBestVorgang(Artikelident, Result_BestVorgangNr, Result_BestLfdNr)
        Exit Function


L0:
        ' For error number 3022 the running number is raised by one and written into the row.
        ' Resume Next then carries on after the failing statement. Any other error is only shown
        ' in a message box before execution continues.
        If Err.Number = 3022 Then
            Result_BestLfdNr = Result_BestLfdNr + 1
            rwdetail.LfdNr = Result_BestLfdNr
        Else
            MsgBox(Err.Description)
        End If
        Resume Next
    End Function

    ''' <summary>
    ''' Pads the header number to at least six digits and the position to at least four. For
    ''' example, 123 and 7 give "000123" &amp; "0007" = "0001230007". A header number over six
    ''' digits is written in full, so the result length is not fixed.
    ''' </summary>
    Shared Function FormatVorgang_LfdNr(ByVal VorgangNr As Integer, ByVal LfdNr As Integer) As String
        Return Format(VorgangNr, "######000000") & Format(LfdNr, "####0000")
    End Function

    ''' <summary>
    ''' Replaces the bundle component rows of an order with fresh copies from Artikel_Bundle. LfdNr
    ''' = 0 means the whole order, and any other value means one position.
    ''' </summary>
    Shared Sub CopyArtikelBundleInfoToBestVorgang(ByVal Artikelident As Integer, ByVal VorgangNr As Integer, ByVal LfdNr As Integer)
        Dim Cmd As SqlClient.SqlCommand = Quatero.Basis.Datenbank.SqlConnect.CreateSqlCommand
        ' The "0=LfdNr OR" condition makes LfdNr 0 delete the rows of every position on the order.
        ' Any other value deletes only that position's rows. The delete always runs before the
        ' inserts below, so repeated calls do not duplicate components.
        Cmd.CommandText = "DELETE FROM Artikel_LieferantBestellungen_Details_Bundles WHERE VorgangNr=" & VorgangNr & " AND (0=" & LfdNr & " OR LfdNr=" & LfdNr & ")"
        Cmd.ExecuteNonQuery()
        ' Whole order: the join copies the bundle lines of each position's article, takes the
        ' position's Rabatt, and computes MWSTSatz in SQL through GetMWSTFaktor.
        If LfdNr = 0 Then
            Cmd.CommandText = _
        "INSERT INTO Artikel_LieferantBestellungen_Details_Bundles(" _
        & "VorgangNr,LfdNr,EAN,Anzahl,MWST,MWSTSatz,VK,Rabatt,Bezeichnung) " _
        & "SELECT Best.VorgangNr,Best.LfdNr,B.EAN,B.Anzahl,B.MWST,GetMWSTFaktor(B.MWST),B.VK,Best.Rabatt,B.Bezeichnung FROM Artikel_Bundle AS B " _
        & "INNER JOIN Artikel_LieferantBestellungen_Details AS Best ON B.KopfArtikelident=Best.Artikelident " _
        & "WHERE Best.VorgangNr=" & VorgangNr
            Cmd.ExecuteNonQuery()
        ElseIf Not (VorgangNr = 0) And Not (LfdNr = 0) Then

            Cmd.CommandText =
            "INSERT INTO Artikel_LieferantBestellungen_Details_Bundles(" _
            & "VorgangNr,LfdNr,EAN,Anzahl,MWST,MWSTSatz,VK,Rabatt,Bezeichnung) " _
            & "SELECT Best.VorgangNr,Best.LfdNr,B.EAN,B.Anzahl,B.MWST,GetMWSTFaktor(B.MWST),B.VK,Best.Rabatt,B.Bezeichnung FROM Artikel_Bundle AS B " _
            & "INNER JOIN Artikel_LieferantBestellungen_Details AS Best ON B.KopfArtikelident=Best.Artikelident " _
            & "WHERE Best.VorgangNr=" & VorgangNr & " AND Best.LfdNr=" & LfdNr
            Cmd.ExecuteNonQuery()
        ElseIf Not Artikelident = 0 Then

            Cmd.CommandText = "INSERT INTO Artikel_LieferantBestellungen_Details_Bundles(" _
                            & "VorgangNr,LfdNr,EAN,Anzahl,MWST,MWSTSatz,VK,Bezeichnung) " _
                            & "SELECT " & VorgangNr & " AS VorgangNr," & LfdNr & " AS LfdNr" _
                            & ", EAN,Anzahl,MWST,GetMWSTFaktor(MWST),VK,Bezeichnung FROM Artikel_Bundle WHERE KopfArtikelident=" & Artikelident
            Cmd.ExecuteNonQuery()


        End If
    End Sub

    ''' <summary>
    ''' Reads delivery lines either from the file named by FileName or, when NVELSID is non-zero,
    ''' from the stored ELS detail rows of that ID. Each accepted line becomes one new row in
    ''' ZielTabelle. The optional field names choose extra columns to fill, and
    ''' WarEingangZuordnungSpeicher, when given, receives the order assignment for each delivered
    ''' quantity.
    ''' </summary>
    Shared Sub ELSAlsSchnellwareneingang(ByVal FileName As String, ByVal ZielTabelle As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungDataTable _
                                         , Optional ByVal NVELSID As Integer = 0, Optional ByVal FeldFürOrigELSZeile As String = "", Optional ByVal FeldFürDateiname As String = "" _
                                         , Optional ByVal NurWirklichGelieferteImportieren As Boolean = True, Optional ByVal FeldFürAnzeigeBestVorgang As String = "" _
                                         , Optional WarEingangZuordnungSpeicher As clsArtikelELSPosBestPosZuordnung = Nothing)
        Dim FNr As Integer
        Dim Zeile As String
        Dim Ch As Byte
        Dim ConStr As SqlClient.SqlConnection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
        Dim rwArtikel As tblArtikel.ArtikelRow
        Dim ltArtikel As tblArtikel.ArtikelDataTable
        Dim rsArtikel As New tblArtikelTableAdapters.ArtikelTableAdapter
        Dim rwArtikelELS_Detail As tblArtikel_ELS_Detail.Artikel_ELS_DetailDataTable = Nothing
        Dim rsBestKopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow = Nothing
        Dim rwBestDetail As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow = Nothing
        Dim rwTMPArtikel_Bestellung_Schnellerfassung As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow = Nothing
        Dim Lfd, ArtikelIdentELS, BestVorgangNr, BestLfdNr, iBest As Integer
        Dim ArtikelNichtDaBzwNichtZugeordbar As Boolean
        Dim intZeileNr As Integer
        Dim ELSPos As ELSPosition
        Dim MatchCode, OrigELSZeile, DateiName, BestVorgangText As String
        Dim valDetail As Boolean
        Dim bestellvorgangsListe As New Collection

        ' A non-zero integer counts as True here, so stored detail rows are loaded only for a real
        ' ID. In that case FNr stays 0 and no file is opened.
        If NVELSID Then
            Using Rs As New tblArtikel_ELS_DetailTableAdapters.Artikel_ELS_DetailTableAdapter
                rwArtikelELS_Detail = Rs.GetDataByELSID(NVELSID)
            End Using
        End If

        DateiName = CutBeforeChar(FileName, ";", "l")

        ' In file mode the whole read repeats while the file still exists after being closed. In
        ' stored-row mode valDetail stays False, so there is exactly one pass.
        Do
            If NVELSID = 0 Then
                FNr = FreeFile()
                'MATCHCode und alle anderen Variablen intialisieren!!
                FileOpen(FNr, DateiName, OpenMode.Binary)
            End If


            ' New rows continue the caller's numbering: highest existing LfdNr plus one, or 1 for
            ' an empty table. For example, existing numbers 1, 2 and 5 make the next row 6.
            Lfd = (From s As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow In ZielTabelle.Rows Select s
                           Order By s.LfdNr Descending).ToList.Count
            If Lfd > 0 Then
                Lfd = (From Bst As tblTMPArtikel_Bestellung_Schnellerfassung.TMPArtikel_Bestellung_SchnellerfassungRow _
                    In ZielTabelle.Rows Select Bst
                       Order By Bst.LfdNr Descending).ToList.First.LfdNr + 1
            Else
                Lfd = 1
            End If

            intZeileNr = 0
            Do While (FNr <> 0 AndAlso Not EOF(FNr)) OrElse (rwArtikelELS_Detail IsNot Nothing AndAlso intZeileNr < rwArtikelELS_Detail.Rows.Count)
                Ch = 0
                Zeile = ""
                rwArtikel = Nothing
                If FNr Then
                    ' Reads the file byte by byte up to a line feed. Carriage returns and line
                    ' feeds are dropped, so lines ending in CR LF or just LF give the same text.
                    Do While Not EOF(FNr) And Not Ch = 10
                        FileGet(FNr, Ch)
                        If Not Ch = 10 And Not Ch = 13 Then
                            Zeile = Zeile & (Chr(Ch))
                        End If
                    Loop
                    ArtikelIdentELS = 0 'ELS wird eingelesen und nur diejenige Position akzeptiert, die dem Artikelstamm zugeordnet ist
                Else
                    Zeile = rwArtikelELS_Detail.Rows(intZeileNr).Item("ELSText")
                    ' Stored rows bring their own article ident, which a *B13 marker in the text
                    ' can still replace.
                    ArtikelIdentELS = rwArtikelELS_Detail.Rows(intZeileNr).Item("ArtikelIdent")
                End If
                OrigELSZeile = Zeile
                MatchCode = ""
                If ValidELSZeile(Zeile) Then
                    iBest = InStr(Zeile, cBWA_Artikelident, vbTextCompare)
                    If iBest > 0 Then
                        ' The ident is parsed only if a closing "*" follows the marker. For
                        ' example, "*B1312345*" yields 12345. An ident with no article row is
                        ' reset to 0 so the later lookups try again.
                        If InStr(iBest + 4, Zeile, "*", vbTextCompare) Then
                            ArtikelIdentELS = Val(Mid(Zeile, iBest + 4, InStr(iBest + 4, Zeile, "*", vbTextCompare) - iBest - 4))
                            If ArtikelIdentELS Then
                                rwArtikel = rsArtikel.GetDataByArtikelident(ArtikelIdentELS).FirstOrDefault
                                If Not rwArtikel Is Nothing Then
                                    ArtikelNichtDaBzwNichtZugeordbar = False
                                Else
                                    ArtikelIdentELS = 0
                                End If
                            End If
                        End If
                    End If
                    ELSPos = New ELSPosition(Zeile)
                    BestVorgangNr = 0
                    BestLfdNr = 0
                    BestVorgangText = ""


                    ' A line with an order reference is resolved to an order position. When the
                    ' lookup fails, both numbers are cleared and the line is treated as
                    ' unassignable.
                    If Not ELSPos.ReferenzNummerBestellung = "" Then
                        BestVorgangNr = ELSPos.BestellVorgangNr
                        BestLfdNr = ELSPos.BestellLfdNr
                        If BestVorgangNr <> 0 And BestLfdNr <> 0 Then 'Bestellvorgangsinfo vorhanden
                            If Not FindBestellvorgangFürWareneingang(BestVorgangNr, BestLfdNr, rsBestKopf, rwBestDetail) Then 'Bestellposition nicht gefunden
                                BestVorgangNr = 0
                                BestLfdNr = 0
                                ArtikelNichtDaBzwNichtZugeordbar = True
                            Else
                                ' The article and header number come from the found position, so
                                ' they replace the ident parsed from the line. The header number
                                ' can differ from the reference when the position was found inside
                                ' a collective inquiry.
                                ArtikelIdentELS = rwBestDetail.Artikelident
                                BestVorgangNr = rwBestDetail.VorgangNr
                                ltArtikel = rsArtikel.GetDataByArtikelident(ArtikelIdentELS)

                                If ltArtikel.Rows.Count = 0 Then
                                    ArtikelNichtDaBzwNichtZugeordbar = True
                                    ArtikelIdentELS = 0
                                    BestVorgangNr = 0
                                    BestLfdNr = 0
                                Else
                                    rwArtikel = ltArtikel.Rows(0)
                                    If Not FeldFürAnzeigeBestVorgang = "" Then
                                        BestVorgangText = GetBestVorgangText(rsBestKopf)
                                        ' TypeName returns "Nothing" for an empty reference, so
                                        ' this checks whether the caller supplied an assignment
                                        ' store.
                                        If Not TypeName(WarEingangZuordnungSpeicher) = "Nothing" Then
                                            If ELSPos.MengeGeliefert > 0 Then
                                                WarEingangZuordnungSpeicher.AddZuordnung(ArtikelIdentELS, BestVorgangNr, BestLfdNr, ELSPos.MengeGeliefert, True)
                                            End If
                                        End If

                                    End If
                                End If
                            End If

                        Else
                            BestLfdNr = 0
                            BestVorgangNr = 0
                        End If
                    End If
                    ' By default only lines with a positive delivered quantity are imported.
                    ' Passing False for NurWirklichGelieferteImportieren also keeps zero-quantity
                    ' lines.
                    If ELSPos.MengeGeliefert > 0 Or Not NurWirklichGelieferteImportieren Then

                        If ArtikelIdentELS = 0 And Not ELSPos.BestellNr = "" Then
                            Dim AnzahlBestellnummern = ELSPos.OptionaleWerte.Count()
                            iBest = 1
                            Do While iBest <= AnzahlBestellnummern
                                ' Mid(cBWA_MatchcodeZentrale, 2, 4) gives "4B12", the key form
                                ' used in OptionaleWerte. The first entry with that key decides
                                ' the matchcode, and NUL characters are removed before the search.
                                If ELSPos.OptionaleWerte.Items(iBest).Key = Mid(cBWA_MatchcodeZentrale, 2, 4) Then
                                    MatchCode = ELSPos.OptionaleWerte.Items(iBest).Wert
                                    MatchCode = Replace(MatchCode, Chr(0), "", , , vbTextCompare)
                                    Using rsArtikelSuche As New tblArtikelTableAdapters.ArtikelTableAdapter
                                        'Hier sollten mittlerweile alle in der ERP enthaltenen  Artikel auf der lokalen DB eingetragen sein
                                        'Sollte es hier nicht geben
                                        ltArtikel = rsArtikelSuche.GetDataByMatchcode(MatchCode)
                                        If ltArtikel.Rows.Count = 0 Then
                                            ' With no article under that matchcode, a new article
                                            ' row is created from the trimmed order number and
                                            ' marked for completion below.
                                            rwArtikel = DBDaten.AppDaten.CreateArtikelRow(Trim(ELSPos.BestellNr), "Bestellung", 0)
                                            ArtikelNichtDaBzwNichtZugeordbar = True
                                        Else
                                            ArtikelNichtDaBzwNichtZugeordbar = False
                                            rwArtikel = ltArtikel.Rows(0)
                                        End If
                                        ArtikelIdentELS = rwArtikel.Artikelident
                                    End Using
                                    Exit Do
                                End If
                                iBest = iBest + 1
                            Loop
                            ' With no matchcode entry at all, a blank article row is created so
                            ' the line can still be imported.
                            If ArtikelIdentELS = 0 Then
                                rwArtikel = DBDaten.AppDaten.CreateArtikelRow("", "Bestellung", 0)
                                ArtikelNichtDaBzwNichtZugeordbar = True
                            End If
                        End If

                        ' New or unassignable articles take price and VAT class from the line:
                        ' class 1 when the line's rate equals the full rate, otherwise class 2.
                        If ArtikelNichtDaBzwNichtZugeordbar Then
                            rwArtikel.VK = ELSPos.Einzelpreis
                            If ELSPos.MWSTSatz = Belletra.Basis.Variables.GlobalVar.Mwst_Voll Then
                                rwArtikel.Item("Mwst") = 1
                            Else
                                rwArtikel.Item("Mwst") = 2
                            End If
                            If Not MatchCode = "" Then
                                rwArtikel.Item("MatchCode") = MatchCode
                            End If
                            rsArtikel.Update(rwArtikel)
                            ' The order number goes into the ISBN stack only if it passes the ISBN
                            ' check or, failing that, the EAN check. Any other number jumps past
                            ' the insert.
                            If Not ELSPos.BestellNr.Trim = "" Then
                                Dim rsBarcode As New LiBraSBiblio.clsEAN
                                If Not rsBarcode.ISBN_Ok(ELSPos.BestellNr) Then
                                    If rsBarcode.EAN_Ok(ELSPos.BestellNr) Then
                                    Else
                                        GoTo SkipISBNAusELS
                                    End If
                                End If
                                Using Rs As New Artikel_ISBN_StapelTableAdapters.Artikel_ISBN_StapelTableAdapter
                                    'Untestet, Prüfung mit Änderungen von 3.0.41
                                    Rs.Insert(ELSPos.BestellNr, 0, 0, "", 0, New Date(1899, 12, 31), False)
                                End Using
SkipISBNAusELS:
                            End If
                        End If

                        If Not TypeName(WarEingangZuordnungSpeicher) = "Nothing" Then
                            ' Without a known order, the store is asked for the first possible
                            ' assignment of this quantity. The header text is then cached in
                            ' bestellvorgangsListe under "K" plus the header number. A missing key
                            ' raises an exception, and the Catch branch loads the header and adds
                            ' it, so each header is read once per call.
                            If BestVorgangNr = 0 And BestLfdNr = 0 Then

                                If ELSPos.MengeGeliefert > 0 Then
                                    If WarEingangZuordnungSpeicher.ErsteMöglicheZuordnung(ArtikelIdentELS, ELSPos.MengeGeliefert, True, BestVorgangNr, BestLfdNr, ELSPos.BestellVorgangNr, ELSPos.BestellLfdNr) Then
                                        'bestellvorgangsListe beinhaltet mehrere Bestellvorgänge. Wenn diese sich nicht unterscheiden darf der BestellvorgangsText nicht mit dem gleichen BestVorgang erzeugt werden
                                        Try
                                            BestVorgangText = bestellvorgangsListe.Item("K" & BestVorgangNr)
                                        Catch ex As Exception
                                            Using rsKopf As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
                                                Dim ltKopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable
                                                ltKopf = rsKopf.GetDataByVorgangNr(BestVorgangNr)
                                                BestVorgangText = GetBestVorgangText(ltKopf.Rows(0))
                                                ltKopf = Nothing
                                            End Using
                                            bestellvorgangsListe.Add(BestVorgangText, "K" & BestVorgangNr)
                                        End Try
                                    End If
                                End If
                            Else
                                ' With a known order, the assignment is registered directly with
                                ' the delivered quantity.
                                WarEingangZuordnungSpeicher.AddZuordnung(ArtikelIdentELS, BestVorgangNr, BestLfdNr, ELSPos.MengeGeliefert, True)
                            End If
                        End If

                        rwTMPArtikel_Bestellung_Schnellerfassung = ZielTabelle.NewTMPArtikel_Bestellung_SchnellerfassungRow

                        rwTMPArtikel_Bestellung_Schnellerfassung.ProgID = ProgID
                        rwTMPArtikel_Bestellung_Schnellerfassung.ISBN = rwArtikel.ISBN
                        rwTMPArtikel_Bestellung_Schnellerfassung.Artikelident = rwArtikel.Artikelident
                        rwTMPArtikel_Bestellung_Schnellerfassung.Warengruppe = rwArtikel.Warengruppe
                        rwTMPArtikel_Bestellung_Schnellerfassung.WarGrIndex = rwArtikel.WarGrIndex
                        rwTMPArtikel_Bestellung_Schnellerfassung.Matchcode = rwArtikel.Matchcode
                        rwTMPArtikel_Bestellung_Schnellerfassung.VK = ELSPos.Einzelpreis
                        rwTMPArtikel_Bestellung_Schnellerfassung.MWST = rwArtikel.MWST
                        rwTMPArtikel_Bestellung_Schnellerfassung.LfdNr = Lfd
                        rwTMPArtikel_Bestellung_Schnellerfassung.BruttoEK = rwTMPArtikel_Bestellung_Schnellerfassung.VK
                        ' NettoEK removes VAT from the gross price by division. For example, if
                        ' GetMWSTFaktor returned 1.19, a BruttoEK of 11.90 would give 10.00.
                        rwTMPArtikel_Bestellung_Schnellerfassung.NettoEK = rwTMPArtikel_Bestellung_Schnellerfassung.BruttoEK / Belletra.Basis.Variables.GlobalVar.GetMWSTFaktor(rwArtikel.MWST, True)
                        rwTMPArtikel_Bestellung_Schnellerfassung.Rabatt = ELSPos.Rabatt

                        rwTMPArtikel_Bestellung_Schnellerfassung.Menge = ELSPos.MengeGeliefert

                        ' Lines without an order reference get "ohne" as delivery note number. The
                        ' position number is padded to four digits, so 7 becomes "0007", and the
                        ' reference is cut to 10 characters.
                        If ELSPos.ReferenzNummerBestellung = "" Then
                            rwTMPArtikel_Bestellung_Schnellerfassung.LSNr = "ohne"
                        Else
                            rwTMPArtikel_Bestellung_Schnellerfassung.LSNr = ELSPos.ReferenzNummerBestellung
                        End If
                        rwTMPArtikel_Bestellung_Schnellerfassung.LSNr_PosNr = Format(ELSPos.LieferscheinPosNr, "0000")
                        rwTMPArtikel_Bestellung_Schnellerfassung.BestVorgangNr = BestVorgangNr
                        rwTMPArtikel_Bestellung_Schnellerfassung.BestLfdNr = BestLfdNr
                        rwTMPArtikel_Bestellung_Schnellerfassung.Referenznummer = Left(ELSPos.ReferenzNummerBestellung, 10)
                        If ELSPos.IsMeldeSatz Then
                            rwTMPArtikel_Bestellung_Schnellerfassung.Meldenummer = ELSPos.Rueckmeldung
                        End If
                        ' An optional value with key "1023" overrides the message number taken
                        ' from a message record; the first match wins.
                        Dim IndexISBN13 As Integer
                        IndexISBN13 = ELSPos.OptionaleWerte.Items.Count
                        iBest = 1
                        Do While iBest <= IndexISBN13
                            If ELSPos.OptionaleWerte.Items(iBest).Key = "1023" Then
                                rwTMPArtikel_Bestellung_Schnellerfassung.Item("Meldenummer") = ELSPos.OptionaleWerte.Items(iBest).Wert
                                Exit Do
                            End If
                            iBest = iBest + 1
                        Loop

                        ' These columns are written by name only when the caller passes a column
                        ' name, so ZielTabelle must contain those columns.
                        If Not FeldFürOrigELSZeile = "" Then
                            rwTMPArtikel_Bestellung_Schnellerfassung.Item(FeldFürOrigELSZeile) = OrigELSZeile
                        End If
                        If Not FeldFürDateiname = "" Then
                            rwTMPArtikel_Bestellung_Schnellerfassung.Item(FeldFürDateiname) = DateiName
                        End If

                        If Not FeldFürAnzeigeBestVorgang = "" Then
                            rwTMPArtikel_Bestellung_Schnellerfassung.Item(FeldFürAnzeigeBestVorgang) = BestVorgangText
                        End If
                        rwTMPArtikel_Bestellung_Schnellerfassung.VerkehrsNr_Absender = ELSPos.VKNAbsender


                        ZielTabelle.AddTMPArtikel_Bestellung_SchnellerfassungRow(rwTMPArtikel_Bestellung_Schnellerfassung)

                    End If
                End If
                ' Only stored-row mode advances by index. In file mode the file position moves
                ' forward by itself. Lfd rises for every line read, including rejected ones, so
                ' the row numbers can have gaps.
                If Not NVELSID = 0 Then
                    intZeileNr = intZeileNr + 1
                End If
                Lfd = Lfd + 1
            Loop

            If NVELSID = 0 Then
                FileClose(FNr)
                FNr = 0
                DateiName = CutBeforeChar(FileName, ";", "l")
                valDetail = IO.File.Exists(DateiName)
            End If
        Loop Until Not valDetail
    End Sub
    ''' <summary>
    ''' Builds "Status VorgangNr Date SupplierName", with the order date as dd.MM.yy (or empty when
    ''' null) and the name looked up in address group 4. With On Error Resume Next, a failing part
    ''' leaves the text as far as it was assigned.
    ''' </summary>
    Private Shared Function GetBestVorgangText(ByVal rskopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow) As String
        If rskopf Is Nothing Then
            Return "unbekannter Bestellvorgang"
        Else
            On Error Resume Next


            GetBestVorgangText = rskopf.Status & " " & rskopf.VorgangNr & " " & IIf(rskopf.IsBestellDatumNull, "", Format(rskopf.BestellDatum, "dd.MM.yy")) & " " _
                         & NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=4 AND Nummer=" & rskopf.LieferantNr), "")
        End If
    End Function
    ''' <summary>
    ''' Looks up the order position for a delivery reference and returns the header and position
    ''' through the ByRef parameters. The result is True only when a position row was found.
    ''' RsBestKopf is set from the first lookup even when the result is False.
    ''' </summary>
    Private Shared Function FindBestellvorgangFürWareneingang(ByVal VorgangNr As Integer, ByVal LfdNr As Integer, ByRef RsBestKopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow _
                                        , ByRef RsBestPosition As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow) As Boolean
        Dim RsKopf As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
        Dim RsDetail As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
        Dim ltBestKopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable
        Dim ltBestPosition As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable = Nothing


        ltBestKopf = RsKopf.GetDataByVorgangNr(VorgangNr)

        'ArtikelIdentBestVorgang als unsichere Identifikation, ob ein Artikel bestellt bzw geliefert wurde,wird nicht mehr verwendet

        If ltBestKopf.Rows.Count > 0 Then
            RsBestKopf = ltBestKopf.Rows(0)
            ' A header accepts the position directly only with status BE, SO or SA and when no
            ' auto-receipt date later than 1 January 1900 is set.
            If (RsBestKopf.Status = AnfrageBestellt Or RsBestKopf.Status = SofortAnfrageOffen Or RsBestKopf.Status = SofortAnfrageAbgeschlossen) _
                        AndAlso (RsBestKopf.IsAutoWareneingangAbDemNull OrElse Not RsBestKopf.AutoWareneingangAbDem > DateSerial(1900, 1, 1)) Then
                ltBestPosition = RsDetail.GetDataBy_VorgangNr_LfdNr(VorgangNr, LfdNr)
            Else
                'Sammelanfrage zuordnen und darin nach der bestellten Position suchen
                ltBestKopf = RsKopf.GetDataByAnfrageNr(VorgangNr)
                If ltBestKopf.Rows.Count > 0 Then
                    For Each rwkopf As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow In ltBestKopf.Rows
                        If rwkopf.Status = AnfrageBestellt AndAlso (rwkopf.IsAutoWareneingangAbDemNull OrElse Not rwkopf.AutoWareneingangAbDem > DateSerial(1900, 1, 1)) Then
                            ltBestPosition = RsDetail.GetDataBy_VorgangNr_LfdNr(rwkopf.VorgangNr, LfdNr)
                            Exit For
                        End If
                    Next
                End If

            End If

            If Not ltBestPosition Is Nothing AndAlso ltBestPosition.Rows.Count > 0 Then
                RsBestPosition = ltBestPosition.Rows(0)
                Return True
            End If
        End If
        Return False
    End Function

    Public Sub ATest()

    End Sub

End Class
End Namespace
