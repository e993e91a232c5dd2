' Creates or updates one article row from an imported article object and then records its supplier
' links. The existing row is looked up by EAN, then by any further ISBNs, then by the title number
' in the supplier purchase table, and, without an EAN, by a matchcode prefix whose row must match
' field by field. Only when none of these yields an ident does a stored procedure create a new
' row. That row is read back, and one UPDATE is assembled from it under the block flags. Then
' keywords, bundles, prices, further ISBNs, the last-imported list and supplier entries follow,
' and failures are logged and shown as a push notice.
Imports Quatero.Basis
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Partial Public Module modArtikel

    ''' <summary>
    ''' CurIdent is only reset to zero here, and the resolved ident ends up in Artikel.Artikelident.
    ''' Artikel.EAN.Value, Artikel.EbookFormat and, between steps, Artikel.TitelNr are changed on
    ''' the caller's object. TitelNr is restored before the method returns normally.
    ''' </summary>
    Sub ArtikelEintragen(ByRef ProgID As String, ByRef KönemannKunde As Boolean, ByVal LieferantNr As Integer, ByRef Artikel As clsBaseLiBraSArtikel, ByRef CurIdent As Integer, Optional ByRef LetztImportiertEintragen As Boolean = True)
        Dim ArtikelNr As String = ""
        Dim ArtikelNeu As Boolean
        Dim TitelNrGefunden As Boolean
        Dim AnleitungNr As String
        Dim AnzahlDatensätze As Long = 0
        Dim Titelnummer As String
        Dim Artikelident As Integer
        Dim cmd As New SqlCommand
        Dim Artikel_blockieren As Boolean
        Dim VK_blockieren As Boolean
        Dim VerkaufspreisBlockieren As Boolean
        Dim Warengruppe_blockieren As Boolean
        Dim Matchcode_blockieren As Boolean
        Dim Verlag_blockieren As Boolean
        Dim blockieren_Matchcode As Boolean


        System.GC.Collect()
        Try
            ' In image-download-only mode nothing is looked up or written, and CurIdent keeps its
            ' incoming value.
            If NurBildDownload = True Then Exit Sub
            ' The same command and connection serve the stored procedure that creates the article
            ' and the final UPDATE. The connection is closed after that UPDATE.
            cmd.Connection = SQLConnect.GetSqlCon

            CurIdent = 0
            Artikelident = 0

            Dim rstL As DataSet
            Dim rstArt As DataRow
            Dim rst2 As DataRow
            Dim sEan As String = Artikel.EAN.Value
            ' A valid ISBN is stored back in formatted form, so every later lookup and the ISBN
            ' columns use the formatted value.
            If Artikel.EAN.ISBN_Ok("") Then
                Artikel.EAN.Value = FormatISBN(Artikel.EAN.GetEAN)
                sEan = Artikel.EAN.Value
            End If
            ' The delivered group and publisher are cut to column length before the object can
            ' change. They are written to WarengruppeGeliefert and VerlagGeliefert further down.
            Dim WarengruppeGeliefert As String = Left(Artikel.Warengruppe, cLenEinheitText)
            Dim VerlagGeliefert As String = Left(Artikel.Verlag, 50)
            Dim Untertitel_geändert As Boolean = False
            Dim ArtikelnrNeu As Boolean = False

            If Not Artikel.EAN.StringLeer Then

                Dim lArtIdGefunden As Boolean
                ' The boolean result decides whether the fallbacks run. Artikelident, as it stands
                ' after the whole lookup chain, later chooses between creating and updating.
                lArtIdGefunden = ArtikelSucheSQL(ProgID, Artikel.EAN.Value, Artikelident, True, False, False, False, False, False, Artikel_blockieren, VK_blockieren, Warengruppe_blockieren, Matchcode_blockieren, False)
                ' Further ISBNs are tried only when edition entry is enabled. The loop is 1-based
                ' and stops at the first ISBN that finds an article.
                If Not lArtIdGefunden And Artikel.AnzahlWeitereISBN > 0 And get_AuflagenEintragen() Then
                    Dim i As Int16
                    For i = 1 To Artikel.AnzahlWeitereISBN
                        lArtIdGefunden = ArtikelSucheSQL(ProgID, Artikel.WeitereISBN(i), Artikelident, True, False, False, False, False, False, Artikel_blockieren, VK_blockieren, Warengruppe_blockieren, Matchcode_blockieren, False)
                        If lArtIdGefunden Then
                            Exit For
                        End If
                    Next i
                End If

                ' Picks the number used for the supplier lookup. KNONr wins when set. BratavanNr
                ' and UmbreitNr replace it only if TitelNr is already non-empty at that point.
                ' Example: TitelNr "", KNONr "", BratavanNr "B1" leaves TitelNr "", so no lookup
                ' runs.
                If Not lArtIdGefunden Then
                    Dim art As String
                    art = Artikel.TitelNr
                    If Artikel.KNONr <> "" Then
                        Artikel.TitelNr = Artikel.KNONr
                    End If
                    If Artikel.BratavanNr <> "" And Artikel.TitelNr <> "" Then
                        Artikel.TitelNr = Artikel.BratavanNr
                    End If
                    If Artikel.UmbreitNr <> "" And Artikel.TitelNr <> "" Then
                        Artikel.TitelNr = Artikel.UmbreitNr
                    End If

                    If Trim(Artikel.TitelNr) <> "" Then
                        ' Only the first row is used when several articles share the title number
                        ' for this supplier.
                        rstL = OpenRecordset("SELECT Artikel.* FROM [Artikel Einkauf]" &
                                             " INNER JOIN Artikel ON [Artikel Einkauf].Artikelident=Artikel.Artikelident" &
                                             " WHERE LieferantNr=" & LieferantNr & " AND TitelNr='" & Replace(Artikel.TitelNr, "'", "''") & "'")
                        If rstL.Tables(0).Rows.Count > 0 Then
                            TitelNrGefunden = True
                            rstArt = rstL.Tables(0).Rows(0)
                            Artikelident = rstArt("Artikelident")
                            ' If any block column cannot be read, every flag falls back to False,
                            ' and blockieren_Matchcode is set to True.
                            Try
                                Artikel_blockieren = rstArt("Artikel_blockieren")
                                VK_blockieren = rstArt("VK_blockieren")
                                Warengruppe_blockieren = rstArt("Warengruppe_blockieren")
                                Matchcode_blockieren = rstArt("Matchcode_blockieren")
                                Verlag_blockieren = rstArt("Verlag_Blockieren")
                            Catch ex As Exception
                                Artikel_blockieren = False
                                VK_blockieren = False
                                Warengruppe_blockieren = False
                                Matchcode_blockieren = False
                                Verlag_blockieren = False
                                blockieren_Matchcode = True
                            End Try
                        End If
                        rstArt = Nothing
                        ArtikelnrNeu = True
                    End If
                    ' Restores the caller's title number, because the swap above was only for the
                    ' lookup.
                    Artikel.TitelNr = art
                End If
            Else 'Artikel wird nich über EAN identifiziert
                ' Without an EAN, the article is matched by the same title-number rule as above,
                ' and then by matchcode.
                TitelNrGefunden = False
                Dim art As String
                art = Artikel.TitelNr
                If Artikel.KNONr <> "" Then
                    Artikel.TitelNr = Artikel.KNONr
                End If
                If Artikel.BratavanNr <> "" And Artikel.TitelNr <> "" Then
                    Artikel.TitelNr = Artikel.BratavanNr
                End If
                If Artikel.UmbreitNr <> "" And Artikel.TitelNr <> "" Then
                    Artikel.TitelNr = Artikel.UmbreitNr
                End If

                If Trim(Artikel.TitelNr) <> "" Then
                    rstL = OpenRecordset("SELECT Artikel.* FROM [Artikel Einkauf]" &
                                         " INNER JOIN Artikel ON [Artikel Einkauf].Artikelident=Artikel.Artikelident" &
                                         " WHERE LieferantNr=" & LieferantNr & " AND TitelNr='" & Replace(Artikel.TitelNr, "'", "''") & "'")
                    If rstL.Tables(0).Rows.Count > 0 Then
                        TitelNrGefunden = True
                        rstArt = rstL.Tables(0).Rows(0)
                        Artikelident = rstArt("Artikelident")
                        Try
                            Artikel_blockieren = rstArt("Artikel_blockieren")
                            VK_blockieren = rstArt("VK_blockieren")
                            Warengruppe_blockieren = rstArt("Warengruppe_blockieren")
                            Matchcode_blockieren = rstArt("Matchcode_blockieren")
                            Verlag_blockieren = rstArt("Verlag_Blockieren")
                        Catch ex As Exception
                            Artikel_blockieren = False
                            VK_blockieren = False
                            Warengruppe_blockieren = False
                            Matchcode_blockieren = False
                            Verlag_blockieren = False
                            blockieren_Matchcode = True
                        End Try
                    End If
                    rstArt = Nothing
                    ArtikelnrNeu = True
                End If
                Artikel.TitelNr = art

                ' The matchcode fallback runs only when the title number found nothing. It uses a
                ' LIKE prefix search and inspects only the first returned row.
                If Not TitelNrGefunden And Artikel.Matchcode <> "" Then
                    rstL = OpenRecordset("SELECT * FROM Artikel WHERE" &
                                         " Matchcode LIKE '" & Artikel.Matchcode.Replace("'", "''") & "%'")
                    If rstL.Tables(0).Rows.Count > 0 Then
                        rst2 = rstL.Tables(0).Rows(0)
                        ' Every listed field must equal the supplied value, cut to the column
                        ' length. One difference, such as another Einband, leaves Artikelident at
                        ' 0, and a new article is created.
                        If rst2("Bezeichnung").ToString = Artikel.Titel And
                            rst2("Autor").ToString = Mid(Artikel.Autor, 1, cLenAutor) And
                            rst2("Verlag").ToString = Mid(Artikel.Verlag, 1, 50) And
                            rst2("BandNr") = Artikel.BandNr And
                            rst2("MWST") = Artikel.MWST And
                            (rst2("ErschJahr").ToString = Mid(Artikel.Erscheinung, 1, cLenErschJahr)) And
                            (rst2("Auflage").ToString = Mid(Artikel.Auflage, 1, 50)) And
                            (rst2("Einband").ToString = Mid(Artikel.Einband, 1, 5)) Then

                            Artikelident = rst2("ArtikelIdent")
                        End If
                    End If
                    rst2 = Nothing
                End If

            End If
            ' With no ident, the stored procedure returns a new article number, and the row is
            ' read back by that number. Otherwise the row is read by ident.
            If Artikelident = 0 Then
                AnleitungNr = "Artikel01"
                ArtikelNeu = True
                cmd.CommandText = "Artikel_NeuenArtikelErzeugen"
                cmd.CommandType = CommandType.StoredProcedure
                ArtikelNr = cmd.ExecuteScalar
                Titelnummer = "SELECT * FROM Artikel WHERE Artikelnummer='" & ArtikelNr & "'"
            Else
                Titelnummer = "SELECT * FROM Artikel WHERE Artikelident=" & Artikelident
            End If

            rstL = OpenRecordset(Titelnummer)
            ' Rows(0) throws if the row does not exist. The outer Catch then logs the error, and
            ' nothing further is written.
            rst2 = rstL.Tables(0).Rows(0)

            ' Artikel.Artikelident is set from the row actually read. It drives the UPDATE's WHERE
            ' clause, the keywords and every supplier entry.
            Artikel.Artikelident = rst2("Artikelident")
            ' The block flags are re-read from the final row, each defaulting to False on its own.
            ' This overrides what the lookup stage found. Artikel_blockieren is not re-read and
            ' keeps its lookup value.
            Try
                Matchcode_blockieren = rst2("Matchcode_blockieren")
            Catch
                Matchcode_blockieren = False
            End Try
            Try
                Warengruppe_blockieren = rst2("Warengruppe_Blockieren")
            Catch
                Warengruppe_blockieren = False
            End Try
            Try
                VerkaufspreisBlockieren = rst2("VK_Blockieren")
            Catch
                VerkaufspreisBlockieren = False
            End Try
            Try
                Verlag_blockieren = rst2("Verlag_Blockieren")
            Catch
                Verlag_blockieren = False
            End Try

            ' A blocked article gets no field update, keywords, bundles or price changes. It is
            ' still added to the last-imported list and to the supplier entries.
            If Not Artikel_blockieren Then
                Dim cSql As String
                ' Each fragment ends with a comma, and the last one is cut off before the WHERE.
                ' ISBN is stored without hyphens (3-12-345678-9 becomes 3123456789), and ISBN_Text
                ' keeps them.
                cSql = "UPDATE Artikel SET Artikelart=1,ISBN='" & Replace(Replace(Artikel.EAN.Value, "-", ""), "'", "''") & "',ISBN_Text='" & Replace(Artikel.EAN.Value, "'", "''") & "',"

                'Bezeichnung
                Try
                    ' Reading the column succeeds and yields False. Only a failed read sets
                    ' blockieren_Matchcode to True, and that suppresses the title fields below.
                    blockieren_Matchcode = rst2("matchcode_Blockieren") And False
                Catch
                    blockieren_Matchcode = True
                End Try
                ' The title is only filled in when the stored one is empty or the
                ' matchcode-rebuild setting is on, and neither matchcode flag is set.
                If StringLeer(rst2("Bezeichnung").ToString) Or GlobalVar.Artikel_MatchcodeNeuAufbauen() Then
                    If Not blockieren_Matchcode And Not Matchcode_blockieren Then
                        cSql = cSql & "Bezeichnung='" & Replace(Artikel.Titel, "'", "''") & "',"
                    End If
                End If
                If StringLeer(rst2("Untertitel").ToString) Or Untertitel_geändert Or GlobalVar.Artikel_MatchcodeNeuAufbauen() Then
                    If Not blockieren_Matchcode And Not Matchcode_blockieren Then
                        cSql = cSql & "Untertitel='" & Replace(Artikel.Untertitel, "'", "''") & "',"
                    End If
                End If
                ' The author is written only when supplied. The phrase "Herausgegeben von" is
                ' removed before cutting to cLenAutor.
                If Not StringLeer(Artikel.Autor) Or GlobalVar.Artikel_MatchcodeNeuAufbauen() Then
                    If Not StringLeer(Artikel.Autor) Then cSql = cSql & "Autor='" & SqlText(Artikel.Autor.Replace("Herausgegeben von", ""), cLenAutor) & "',"
                End If

                ' Both publisher columns come from helper lookups on the EAN and the
                ' quote-doubled, 50-character publisher. They are written regardless of
                ' Verlag_blockieren.
                cSql = cSql & "Verlag='" & Left(GetVerlagsBezeichnung(Artikel.EAN.Value, Left(Replace(Artikel.Verlag, "'", "''"), 50)), 50) & "',"
                cSql = cSql & "VerlagzusammenschlussBezeichnung='" & Left(GetAuslieferungBezeichnung(Artikel.EAN.Value, Left(Replace(Artikel.Verlag, "'", "''"), 50)), 50) & "',"

                ' The column check lets the statement run against databases without Verlag_org.
                ' Only this column honours Verlag_blockieren.
                If DoesFieldExist("Artikel", "Verlag_org") Then
                    'zusätzlich Verlag_org aktualisieren
                    If Not Verlag_blockieren Then cSql = cSql & "Verlag_org='" & SqlText(Artikel.Verlag, 50) & "',"
                End If

                If Not StringLeer(Trim(Artikel.BandNr)) Then cSql = cSql & "Bandnr='" & SqlText(Artikel.BandNr, cLenBandNr) & "',"
                If Not StringLeer(Artikel.Barsortiment) Then cSql = cSql & "Barsortiment='" & SqlText(Artikel.Barsortiment, cLenBarsortiment) & "',"

                ' With full VAT (MWST 1) and the matching setting, the sales price is treated as
                ' blocked.
                If Artikel.MWST = 1 Then
                    If Variables.GlobalVar.Artikel_MwstVoll_VKImmerBlockieren Then VerkaufspreisBlockieren = True
                End If
                If rst2("VK") > 0 And (Not VerkaufspreisBlockieren) Then
                    If rst2("VK") <> Artikel.VK Then
                    End If
                End If

                ' Str always formats with a period, and the Replace guards the decimal separator.
                ' MWST values other than 1 or 2 are stored as 1, so 3 becomes 1.
                If Not VerkaufspreisBlockieren Then 'für Preisimporte
                    cSql = cSql & "VK=" & Replace(Str(Artikel.VKBerechnen(SQLConnect.GetSqlCon)), ",", ".") & ","
                    If Artikel.MWST = 1 Or Artikel.MWST = 2 Then
                        cSql = cSql & "MWST=" & Artikel.MWST & ","
                    Else
                        cSql = cSql & "MWST=1,"
                    End If
                Else
                    ' A price blocked only by the setting above is still calculated while the
                    ' stored VK is 0. Otherwise VK keeps its value, with NULL turned into 0.
                    If (rst2("VK") = 0 And Artikel.MWST = 1) AndAlso Variables.GlobalVar.Artikel_MwstVoll_VKImmerBlockieren Then
                        cSql = cSql & "VK=" & Replace(Str(Artikel.VKBerechnen(SQLConnect.GetSqlCon)), ",", ".") & ","
                    Else
                        cSql = cSql & "VK=ISNULL(VK,0),"
                    End If
                End If

                ' Optional text fields are only overwritten when supplied. SqlText cuts each one
                ' to its column length.
                If Not StringLeer(Artikel.Erscheinung) Then cSql = cSql & "Erschjahr='" & SqlText(Artikel.Erscheinung, cLenErschJahr) & "',"
                If Not StringLeer(Artikel.PreisInfo) Then cSql = cSql & "Preisinfo='" & SqlText(Artikel.PreisInfo, 50) & "',"
                If Not StringLeer(Artikel.Auflage) Then cSql = cSql & "Auflage='" & SqlText(Artikel.Auflage, 50) & "',"
                If Not StringLeer(Artikel.Einband) Then cSql = cSql & "Einband='" & SqlText(Artikel.Einband, 5) & "',"

                If Not StringLeer(Artikel.Gewicht) Then cSql = cSql & "Gewicht=" & Replace(Str(Artikel.Gewicht), ",", ".") & ","
                ' Val turns a non-numeric Preisbindung into 0.
                cSql = cSql & "Preisbindung=" & Val(Artikel.Preisbindung) & ","
                ' E-books are flagged with -1 in both columns. Known format codes are mapped to
                ' names, and any other code is stored unchanged.
                If Artikel.isEbook Then
                    cSql = cSql & "isEbook=-1,"
                    cSql = cSql & "AnzahlungsArtikel=-1,"
                    Select Case Artikel.EbookFormat
                        Case "001" : Artikel.EbookFormat = "HTML"
                        Case "002" : Artikel.EbookFormat = "PDF"
                        Case "004" : Artikel.EbookFormat = "ADOBE"
                        Case "022" : Artikel.EbookFormat = "MOBIPOCKET"
                        Case "023" : Artikel.EbookFormat = "OPENEBOOK"
                        Case "025" : Artikel.EbookFormat = "TXT"
                        Case "029" : Artikel.EbookFormat = "EPUB"
                    End Select
                    cSql = cSql & "EbookFormat='" & Replace(Artikel.EbookFormat, "'", "''") & "',"
                End If


                ' Stock limits, discount eligibility and the reset of both date columns apply only
                ' to a newly created article.
                If ArtikelNeu Then
                    'neue Vorgaben vom 01.09.2006
                    cSql = cSql & "[Min Bestand]=" & Replace(Str(Artikel.MinBestand), ",", ".") & ","
                    cSql = cSql & "[Max Bestand]=" & Replace(Str(Artikel.MaxBestand), ",", ".") & ","
                    cSql = cSql & "SkontoFähig=" & Val(Artikel.SkontoFähig) & ","
                    cSql = cSql & "LetztEKDatum= '01.01.1900',"
                    cSql = cSql & "LetztVKDatum= '01.01.1900'," 'Datum auf 1.1.1900 zurücksetzen, wird sonst dann gesetzt, wenn EK-Preisänderungen vorgenommen werden
                End If


                ' Einheit
                cSql = cSql & "VerpackEinh=" & Replace(Str(Artikel.VerpackMenge), ",", ".") & ","
                ' EinheitText is only overwritten when a packaging unit is supplied.
                If Not StringLeer(Artikel.VerpackEinheit) Then cSql = cSql & "EinheitText='" & SqlText(Str(Artikel.VerpackEinheit), cLenEinheitText) & "',"

                'Matchcode
                Dim FirstMatchcode As Boolean
                ' A stored matchcode that starts with one of these markers is always replaced. For
                ' "Bestellung" the first cLenEinheitText characters are compared. Example: a
                ' stored matchcode "Inv. 12" gets the supplied one.
                If Left(Nz(rst2("Matchcode"), ""), 9) = "Inventur:" Then
                    FirstMatchcode = True
                ElseIf Nz(rst2("Matchcode"), "") = "$Filialbestellung$" Then
                    FirstMatchcode = True
                ElseIf Left(Nz(rst2("Matchcode"), ""), 4) = "Inv." Then
                    FirstMatchcode = True
                ElseIf Left(Nz(rst2("Matchcode"), ""), cLenEinheitText) = "Bestellung" Then
                    FirstMatchcode = True
                Else
                    ' Otherwise the matchcode is rebuilt when the rebuild setting is on, or filled
                    ' when the stored one is empty.
                    Try
                        If blockieren_Matchcode Then
                            If GlobalVar.Artikel_MatchcodeNeuAufbauen() Then
                                FirstMatchcode = True
                            Else
                                FirstMatchcode = StringLeer(rst2("Matchcode").ToString) Or Untertitel_geändert
                            End If
                        Else
                            If GlobalVar.Artikel_MatchcodeNeuAufbauen() And Not blockieren_Matchcode Then
                                FirstMatchcode = True
                            Else
                                FirstMatchcode = StringLeer(rst2("Matchcode").ToString) Or Untertitel_geändert
                            End If
                        End If
                    Catch ex As Exception
                        If GlobalVar.Artikel_MatchcodeNeuAufbauen() Then
                            FirstMatchcode = True
                        Else
                            FirstMatchcode = StringLeer(rst2("Matchcode").ToString) Or Untertitel_geändert
                        End If
                    End Try
                End If

                ' The matchcode has quotes removed rather than doubled and is cut to 50
                ' characters. Matchcode_blockieren prevents any change.
                If FirstMatchcode And Not Matchcode_blockieren Then
                    cSql = cSql & "Matchcode='" & Left(Replace(Artikel.Matchcode, "'", ""), 50) & "',"
                End If

                If Not StringLeer(Artikel.Reihe) Then cSql = cSql & "Reihe='" & SqlText(Artikel.Reihe, 50) & "',"

                'Warengruppe nur setzen, wenn Warengruppe nicht aus eigener Abfrage kommt
                'deshalb nicht bei der Wg Struktur neu.
                '---------------------------------------------------------------------------------------------------
                If blockieren_Matchcode OrElse rst2("Warengruppe_Blockieren") = False Then
                    ' Without own product groups, the group mapped through the classification
                    ' system always overwrites the stored one. With own groups, only new articles
                    ' get here, and only an empty stored group is filled from a non-empty supplied
                    ' one.
                    If ArtikelNeu Or Not GlobalVar.Eigen_WarenGruppen() Then
                        If Not GlobalVar.Eigen_WarenGruppen() Then
                            If GlobalVar.WarGrMitIndexZuweisung() Then
                                cSql = cSql & "Warengruppe='" & SqlText(GetWarengruppeLautSystematikMitIndex(Artikel.Warengruppe, Artikel.WarGrIndex, Artikel.WarGrIndex), 6) & "',"
                            Else
                                cSql = cSql & "Warengruppe='" & SqlText(GetWarengruppeLautSystematik(Artikel.Warengruppe), 6) & "',"
                            End If

                            If Not StringLeer(Artikel.WarGrIndex) Then cSql = cSql & "WarGrIndex='" & SqlText(Artikel.WarGrIndex, 1) & "',"
                        Else 'nur, wenn Warengruppe nicht vorhanden
                            'andere Warengruppe nur übernehmen, wenn Artikel_blockieren_Warengruppe=False
                            If StringLeer(Nz(rst2("Warengruppe"), "")) And Not StringLeer(Artikel.Warengruppe) Then
                                If GlobalVar.WarGrMitIndexZuweisung() Then
                                    cSql = cSql & "Warengruppe='" & SqlText(GetWarengruppeLautSystematikMitIndex(Artikel.Warengruppe, Artikel.WarGrIndex, Artikel.WarGrIndex), 6) & "',"
                                    cSql = cSql & "WarGrIndex='" & SqlText(Artikel.WarGrIndex, 1) & "',"
                                Else
                                    'nur, wenn Warengruppe nicht vorhanden
                                    cSql = cSql & "Warengruppe='" & SqlText(GetWarengruppeLautSystematik(Artikel.Warengruppe), 6) & "',"
                                    If StringLeer(Nz(rst2("WarGrIndex"), "")) Then
                                        If Not StringLeer(Artikel.WarGrIndex) Then cSql = cSql & "WarGrIndex='" & SqlText(GetWarengruppeLautSystematik(Artikel.WarGrIndex), 1) & "',"
                                    End If
                                End If
                            End If
                        End If
                    End If
                ElseIf Not blockieren_Matchcode Then

                End If
                '---------------------------------------------------------------------------------------------------

                Dim blnwarengruppegeliefert As Boolean
                Try
                    ' The delivered columns are handled when warengruppegeliefert is NULL or holds
                    ' "alteDB". If the column cannot be read, they are skipped.
                    blnwarengruppegeliefert = (Nz(rst2("warengruppegeliefert"), "alteDB") = "alteDB")
                Catch ex As Exception
                    blnwarengruppegeliefert = False
                End Try
                If Not blockieren_Matchcode And blnwarengruppegeliefert Then
                    If Not rst2("Warengruppe_blockieren") Then cSql = cSql & "WarengruppeGeliefert='" & Replace(WarengruppeGeliefert, "'", "''") & "',"
                    cSql = cSql & "VerlagGeliefert='" & Replace(VerlagGeliefert, "'", "''") & "',"
                End If


                ' LastUpdate is stamped only when the article was just created.
                If ArtikelNeu Then cSql = cSql & "LastUpdate=GetDate(),"

                cmd.CommandType = CommandType.Text

                ' The SET list always starts with Artikelart, so cutting the last character
                ' removes only the trailing comma.
                cmd.CommandText = Left(cSql, Len(cSql) - 1) & " WHERE Artikelident=" & Artikel.Artikelident
                rst2 = Nothing
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()

                'Schlagworte eintragen
                If Artikel.Artikelident <> 0 Then
                    If Not Artikel.Schlagworte Is Nothing Then
                        If Artikel.Schlagworte.Count > 0 Then
                            insertSchlagworte(Artikel.Artikelident, Artikel)
                        End If
                    End If
                    InsertBundleArtikel(Artikel)
                End If


                ' Other prices are saved only when the price is not blocked and the sales-price
                ' calculation setting is off.
                If Not VerkaufspreisBlockieren Then 'für Preisimporte
                    If GlobalVar.VK_kalkulieren() Then
                    Else
                        Artikel.SonstPreisSpeichern(SQLConnect.GetSqlCon)
                    End If
                End If
                ' Further ISBNs are saved for every article that is not blocked, even when the
                ' price is blocked.
                Artikel.WeitereISBNSpeichern(SQLConnect.GetSqlCon)
            End If

            AnleitungNr = ""
            ' The article is queued in the last-imported list under ProgID unless the caller
            ' passes False.
            If LetztImportiertEintragen Then
                AddToLetztImportierte(ProgID, Artikel.Artikelident)
            End If

            ' For each supplier-specific number, TitelNr is swapped in temporarily so
            ' LieferantEintragen records that number. Without a KOENr, customers of that supplier
            ' get the EAN as their number, with the last argument True. The original number is
            ' restored afterwards.
            Titelnummer = Artikel.TitelNr
            If Artikel.KNONr <> "" Then
                Artikel.TitelNr = Artikel.KNONr
                LieferantEintragen(Artikel.Artikelident, GlobalVar.KNO_AdressNr(), Artikel, False)
            End If

            If Artikel.BratavanNr <> "" Then
                Artikel.TitelNr = Artikel.BratavanNr
                LieferantEintragen(Artikel.Artikelident, GlobalVar.Bratavan_AdressNr(), Artikel, False)
            End If
            If Artikel.KOENr <> "" Then
                Artikel.TitelNr = Artikel.KOENr
                LieferantEintragen(Artikel.Artikelident, GlobalVar.KOE_AdressNr(), Artikel, False)
            Else
                If KönemannKunde Then
                    If Artikel.EAN.Value <> "" Then
                        Artikel.TitelNr = Artikel.EAN.Value
                        LieferantEintragen(Artikel.Artikelident, GlobalVar.KOE_AdressNr(), Artikel, True)
                    End If
                End If
            End If
            Artikel.TitelNr = Titelnummer

            ' The importing supplier is entered last, with the original title number.
            If LieferantNr <> 0 Then
                LieferantEintragen(Artikel.Artikelident, LieferantNr, Artikel, False)
                Artikel.TitelNr = Titelnummer
            End If

            ' A failure here is only logged, so the article and supplier entries already written
            ' stay as they are.
            Try
                LieferantenZuweisung(Artikel)
            Catch ex As Exception
                writeLog("Fehler beim Zuweisen des Lieferanten", "Exception", "ArtikelEintragen", ex.Message)
            End Try
        Catch ex As Exception

            ' The nested Try keeps a failing push notice from escaping. Its own error is logged
            ' separately.
            Try
                writeLog("Fehler beim Eintragen des Artikels in die Datenbank (ISBN: " & Artikel.EAN.Value & ")", "Exception", "ArtikelEintragen", ex.Message)
                clsPushNotification.showPushInfo("Fehler beim Eintragen des Artikels in die Datenbank (ISBN: " & Artikel.EAN.Value & ")", 120)
            Catch ex2 As Exception
                writeLog("Fehler beim erstellen der PushInfo", "Exception", "PushInfo", ex2.Message)
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Cuts the value before doubling quotes, so the result can exceed Laenge. Example: "O'Neil"
    ''' with Laenge 3 gives "O'N", which becomes "O''N".
    ''' </summary>
    Private Function SqlText(ByVal Wert As String, ByVal Laenge As Integer) As String
        Return Replace(Left(Wert, Laenge), "'", "''")
    End Function


End Module
