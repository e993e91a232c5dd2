' Moves article master data between the local Artikel table and an XML transfer file, and maps
' received address records onto database fields. Sending reads the rows for the device number in
' m_Geräte_Nummer and drops rows that fail the checks. It fills an ArtikelListe, writes it as
' Artikel.xml, packs it into Artikel.7z and passes it to the Stammdaten instance given to the
' constructor. Receiving lets that same instance fetch the file and unpacks it when needed. It
' then inserts or updates each article through ArtikelDatenFelderSetzen, matched by HKZ and order
' number.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen

Partial Public Class EvrovanWarenKorb

#Region "Stammdaten"

    Partial Public Class Stammdaten

#Region "Artikel"


        Partial Public Class NotebookArtikel


            Private Function Zeichen_Check(ByVal st As String) As Boolean

                ' The flag starts True and turns False only in the final Else branch, which also
                ' ends the loop; an empty string returns True.
                Dim bZeichen_Check As Boolean = True
                For Each C_loop As Char In st
                    If Asc(C_loop) >= 32 Or Asc(C_loop) <= 126 Then

                    ElseIf Asc(C_loop) >= 128 Or Asc(C_loop) <= 175 Then

                    Else
                        bZeichen_Check = False
                        Exit For
                    End If
                Next

                Return bZeichen_Check

            End Function

            ''' <summary>
            ''' All text fields and the long text are joined into one string, so one Zeichen_Check
            ''' call covers every field; HKZ is not checked but appears in the message.
            ''' </summary>
            Private Function ArtikelPlausiChecken(r As DataRow, Langtext As String) As Boolean

                Dim StrCheck As String = NZ(Langtext) & NZ(r("BestellNr")) & NZ(r("ArtikelNummer")) & NZ(r("Text1")) & NZ(r("Text2")) & NZ(r("Text3")) & NZ(r("MengenEinheit"))

                If Me.Zeichen_Check(StrCheck) = False Then
                    ' One dialog is shown per rejected article, so a send with many bad rows stops
                    ' the user once for each of them.
                    EvrovanMsgBox.Show("Beim Artikel HKZ: " & NZ(r("HKZ")) & ", BestellNr:" & NZ(r("BestellNr")) & " wurden ungültige Zeichen gefunden, der Artikel wird nicht gesendet", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return False
                End If

                ' When the setting sends ArtikelNummer as ArtikelNr, a row without one is skipped
                ' silently, with no message.
                If VorgabenVerwalten.globalVorgaben.Web_ABA_Artikel_MitArtikelnummer Then
                    If UtilString.IsStringLeer(r("ArtikelNummer")) Then
                        Return False
                    End If
                End If


                Return True

            End Function
            ''' <summary>
            ''' sqlShort is Object, so AddFeldWithValue and Execute are late-bound; the receive loop
            ''' passes in either a SqlShortInsert or a SqlShortUpdate, and both get the same field
            ''' list.
            ''' </summary>
            Private Sub ArtikelDatenFelderSetzen(sqlShort As Object, WEBartikel As WebService.TelbeNia.EvrovanPadXML.ArtikelTyp)

                sqlShort.AddFeldWithValue("HKZ", NZ(WEBartikel.HKZ))

                ' strBestellNr keeps the order number actually written, for the long-text lookup
                ' below. Example: BestellNr empty and ArtikelNr "A1" gives BestellNr "A1" and no
                ' ArtikelNummer. BestellNr "B7" and ArtikelNr "A1" gives BestellNr "B7" and
                ' ArtikelNummer "A1".
                Dim strBestellNr As String = ""
                If UtilString.IsStringLeer(NZ(WEBartikel.BestellNr)) Then
                    sqlShort.AddFeldWithValue("BestellNr", NZ(WEBartikel.ArtikelNr))
                    strBestellNr = NZ(WEBartikel.ArtikelNr)
                Else
                    sqlShort.AddFeldWithValue("BestellNr", NZ(WEBartikel.BestellNr))
                    strBestellNr = NZ(WEBartikel.BestellNr)
                    If NZ(WEBartikel.BestellNr) <> NZ(WEBartikel.ArtikelNr) Then
                        If UtilString.IsStringLeer(WEBartikel.ArtikelNr) = False Then
                            sqlShort.AddFeldWithValue("ArtikelNummer", NZ(WEBartikel.ArtikelNr))
                        End If
                    End If
                End If

                sqlShort.AddFeldWithValue("Text1", NZ(WEBartikel.KurzText1))
                sqlShort.AddFeldWithValue("Text2", NZ(WEBartikel.KurzText2))
                sqlShort.AddFeldWithValue("Text3", NZ(WEBartikel.KurzText3))
                sqlShort.AddFeldWithValue("Brutto", UtilDouble.NZ(WEBartikel.Verkaufspreis))
                sqlShort.AddFeldWithValue("MengenEinheit", NZ(WEBartikel.MengenEinheit))


                ' Kennung uses the same values the sender reads back: Material is 0 and Lohn is
                ' 60. For any other kind, or when no kind is given, this call does not write
                ' Kennung.
                If WEBartikel.ArtikelArtSpecified Then
                    If WEBartikel.ArtikelArt = WebService.TelbeNia.EvrovanPadXML.ArtikelArtTyp.Material Then
                        sqlShort.AddFeldWithValue("Kennung", 0)

                    ElseIf WEBartikel.ArtikelArt = WebService.TelbeNia.EvrovanPadXML.ArtikelArtTyp.Lohn Then
                        sqlShort.AddFeldWithValue("Kennung", 60)

                    End If
                End If

                ' The row must exist before the long text is written, because the lookup below
                ' finds its Nummer by HKZ and order number.
                sqlShort.Execute()

                If UtilString.IsStringLeer(WEBartikel.Langtext) = False Then


                    ' Apostrophes are doubled for the SQL string literal. This lookup uses the
                    ' same HKZ and strBestellNr values written above, so it works after both an
                    ' insert and an update.
                    Dim numArtikel As Integer = RegieAuftrag.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & NZ(WEBartikel.HKZ).Replace("'", "''") & "' AND BestellNr='" & NZ(strBestellNr).Replace("'", "''") & "'")
                    Dim sucharaggy As New Sätze.ArtikelSuchSatz
                    sucharaggy.ArtikelID = UtilInt.NZ(numArtikel)

                    sucharaggy.Text1 = NZ(WEBartikel.KurzText1)
                    sucharaggy.Text2 = NZ(WEBartikel.KurzText2)
                    sucharaggy.Text3 = NZ(WEBartikel.KurzText3)
                    sucharaggy.Langtext = NZ(WEBartikel.Langtext)
                    sucharaggy.BestellNr = NZ(strBestellNr)
                    Dim chk As New ArtikelSatzVerarbeiten
                    chk.m_ArtikelSatz = sucharaggy

                    ' The search record carries the article ID and short texts with the long text,
                    ' so EigenenLangTextSchreiben can store the text for the row just written.
                    chk.EigenenLangTextSchreiben(sucharaggy)

                End If

            End Sub

            Public Function ArtikelDatenEmpfangen() As Boolean

                Dim ArtikelListe As New WebService.TelbeNia.EvrovanPadXML.ArtikelListe

                ArtikelDatenEmpfangen = True

                Try

                    Dim strEmpfangsVerzeichnis As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)

                    If FileIO.FileSystem.DirectoryExists(strEmpfangsVerzeichnis) = False Then
                        FileIO.FileSystem.CreateDirectory(strEmpfangsVerzeichnis)
                    End If

                    ' The name is cleared and then set to Artikel.xml. If it is empty once
                    ' EmpfangeStammDaten returns, the method returns False without reading
                    ' anything.
                    m_clsStammdaten.strStammZipDateiName = ""

                    m_clsStammdaten.Bezeichnung = "Artikel"
                    m_clsStammdaten.EmpfangsVerzeichnis = strEmpfangsVerzeichnis

                    m_clsStammdaten.strStammZipDateiName = "Artikel.xml"

                    ' An old Artikel.xml is deleted first, so the FileExists check after the
                    ' transfer sees only a freshly received or unpacked file.
                    If FileIO.FileSystem.FileExists(strEmpfangsVerzeichnis & "Artikel.xml") Then
                        FileIO.FileSystem.DeleteFile(strEmpfangsVerzeichnis & "Artikel.xml")
                    End If

                    If m_clsStammdaten.EmpfangeStammDaten Then
                        If UtilString.IsStringLeer(m_clsStammdaten.strStammZipDateiName) = False Then

                            ' For PackTyp 2 or 3 the received file is unpacked in the transfer
                            ' directory; for any other value it is read as it stands.
                            If m_clsStammdaten.PackTyp = 2 OrElse m_clsStammdaten.PackTyp = 3 Then

                                UtilDienst.DateiEntpacken(strEmpfangsVerzeichnis & m_clsStammdaten.strStammZipDateiName, "")

                            End If

                            If FileIO.FileSystem.FileExists(strEmpfangsVerzeichnis & "Artikel.xml") Then

                                Dim Artikel As New WebService.TelbeNia.EvrovanPadXML.ArtikelListe

                                Artikel = WebService.TelbeNia.EvrovanPadXML.ArtikelListe.LoadFromFile(strEmpfangsVerzeichnis & "Artikel.xml")
                                Dim iZahl As Integer = 0

                                If Artikel IsNot Nothing Then

                                    ' With this setting all articles are physically deleted before
                                    ' import. Every later lookup then misses, and each incoming
                                    ' article is inserted.
                                    If VorgabenVerwalten.globalVorgaben.WEB_ABA_Note_ArtikelLöschen Then

                                        Dim [class] As New Artikel_DatenHandling
                                        [class].AlleArtikelLöschen = True
                                        [class].PhysikalischLöschen = True
                                        [class].ArtikelLöschen(False, False)

                                    End If

                                    For Each Business As WebService.TelbeNia.EvrovanPadXML.ArtikelTyp In Artikel.Artikel

                                        ' The incoming ArtikelNr is compared against the BestellNr
                                        ' column; the sender puts BestellNr into ArtikelNr unless
                                        ' the ArtikelNummer setting is on.
                                        Dim objNummer As Object = RegieAuftrag.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & NZ(Business.HKZ).Replace("'", "''") & "' AND BestellNr='" & NZ(Business.ArtikelNr).Replace("'", "''") & "'")

                                        If UtilInt.NumLeer(objNummer) Then

                                            Dim clp As New SqlShortInsert("Artikel")
                                            Me.ArtikelDatenFelderSetzen(clp, Business)


                                        Else


                                            Dim clp1 As New SqlShortUpdate("Artikel", "Nummer=" & UtilInt.NZ(objNummer))
                                            Me.ArtikelDatenFelderSetzen(clp1, Business)
                                        End If

                                        ' Inserted and updated articles are counted alike.
                                        iZahl += 1

                                    Next


                                End If

                                ' The message also appears when the file loaded as Nothing, and
                                ' then it reports 0.
                                EvrovanMsgBox.Show(iZahl.ToString & " Artikeldaten wurden verarbeitet - Auftragserfassung bitte neu starten", EvrovanMsgBoxStyle.ButtonOKOnly)

                                Return True

                            Else

                                Return False

                            End If


                        Else

                            Return False

                        End If
                    Else

                        Return False

                    End If

                Catch ex As Exception
                    ' Any exception is shown with its full text and the method returns False;
                    ' articles written before it are not rolled back here.
                    MsgBox(ex.ToString)
                    Return False
                End Try

            End Function

            Public Function ArtikelDatenSenden() As Boolean

                Dim ArtikelListeWebService As New WebService.TelbeNia.EvrovanPadXML.ArtikelListe

                Dim rowArtikel As DataTable
                Dim strLangtext As String = ""

                ArtikelDatenSenden = True

                Try
                    ' m_Geräte_Nummer is set to -1 in the constructor, so unless it is changed
                    ' elsewhere this query filters on PDA_Nummer=-1.
                    rowArtikel = RegieAuftrag.SqlConnector.GetData("SELECT * FROM Artikel_Mobile_View WHERE PDA_Nummer=" & m_Geräte_Nummer & " ORDER BY Text1,Text2")

                    Dim iZahl As Integer = 0
                    For Each row As DataRow In rowArtikel.Rows

                        strLangtext = ""

                        ' The long text is read only when this setting is on, by a record search
                        ' on the article number; if no record is found, it stays empty.
                        If VorgabenVerwalten.globalVorgaben.Web_ABA_ArtikelMitLangText Then

                            Dim clock As New Suche(UtilInt.NZ(row("Nummer")))
                            clock.LangTextLesen = True

                            clock.StartSatzSuche(False)

                            If clock.AnzahlSaetze > 0 Then
                                strLangtext = NZ(clock.ArtikelSatz.Langtext)
                            End If

                        End If

                        ' Rejected rows are neither added nor counted, so iZahl, which goes to
                        ' SendeStammDaten, is the number of articles actually sent.
                        If Me.ArtikelPlausiChecken(row, strLangtext) Then

                            iZahl += 1

                            Dim ArtikelWebService As New WebService.TelbeNia.EvrovanPadXML.ArtikelTyp

                            ArtikelWebService.HKZ = NZ(row("HKZ"))
                            ArtikelWebService.ArtikelID = UtilInt.NZ(row("Nummer"))

                            ' Under this setting ArtikelPlausiChecken has already ensured that
                            ' ArtikelNummer is not empty.
                            If VorgabenVerwalten.globalVorgaben.Web_ABA_Artikel_MitArtikelnummer Then
                                ArtikelWebService.ArtikelNr = NZ(row("ArtikelNummer"))
                            Else
                                ArtikelWebService.ArtikelNr = NZ(row("BestellNr"))
                            End If


                            ArtikelWebService.BestellNr = NZ(row("BestellNr"))

                            ' Kennung 0 maps to Material and 60 to Lohn. For any other value
                            ' ArtikelArtSpecified is False and the kind is left out of the XML.
                            If UtilInt.NZ(row("Kennung")) = 0 Then
                                ArtikelWebService.ArtikelArt = WebService.TelbeNia.EvrovanPadXML.ArtikelArtTyp.Material
                                ArtikelWebService.ArtikelArtSpecified = True
                            ElseIf UtilInt.NZ(row("Kennung")) = 60 Then
                                ArtikelWebService.ArtikelArt = WebService.TelbeNia.EvrovanPadXML.ArtikelArtTyp.Lohn
                                ArtikelWebService.ArtikelArtSpecified = True
                            Else
                                ArtikelWebService.ArtikelArtSpecified = False
                            End If

                            ArtikelWebService.KurzText1 = NZ(row("Text1"))
                            ArtikelWebService.KurzText2 = NZ(row("Text2"))
                            ArtikelWebService.KurzText3 = NZ(row("Text3"))
                            ' Brutto is rounded to two decimals before sending, so 12.3456 is sent
                            ' as 12.35.
                            ArtikelWebService.Verkaufspreis = NZ(Math.Round(row("Brutto"), 2))
                            ArtikelWebService.MengenEinheit = NZ(row("Mengeneinheit"))
                            ArtikelWebService.Langtext = NZ(strLangtext)

                            ' The XML serializer writes the optional price element only when its
                            ' Specified flag is True.
                            ArtikelWebService.VerkaufspreisSpecified = True

                            ArtikelListeWebService.Artikel.Add(ArtikelWebService)

                        End If

                    Next


                    Dim strWrapped As String = ArtikelListeWebService.Serialize

                    Dim strDateiName As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Artikel.xml"
                    m_strArtikelZipDateiName = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Artikel.7z"

                    ' Files from an earlier run are deleted, so neither a stale XML nor a stale
                    ' archive is left for packing or sending.
                    If FileIO.FileSystem.FileExists(strDateiName) Then
                        FileIO.FileSystem.DeleteFile(strDateiName)
                    End If

                    If FileIO.FileSystem.FileExists(m_strArtikelZipDateiName) Then
                        FileIO.FileSystem.DeleteFile(m_strArtikelZipDateiName)
                    End If

                    ArtikelListeWebService.SaveToFile(strDateiName)

                    UtilDienst.DateiPacken(strDateiName, m_strArtikelZipDateiName)

                    m_clsStammdaten.Bezeichnung = "Artikel"
                    ' The file was written through the VomClient view of the transfer directory,
                    ' but Stammdaten gets the path built from the VomServer view.
                    m_clsStammdaten.strStammZipDateiName = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Artikel.7z"

                    ' The return value of SendeStammDaten is not checked; True is returned
                    ' whenever no exception was raised.
                    m_clsStammdaten.SendeStammDaten(iZahl, "")

                    Return True

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try

            End Function
            ''' <summary>
            ''' The shared Stammdaten instance is used both for receiving and for sending.
            ''' </summary>
            Public Sub New(clsStammdaten As Stammdaten)
                m_clsStammdaten = clsStammdaten
                m_Geräte_Nummer = -1
            End Sub
        End Class

#End Region


#Region "Adressen"

        Partial Public Class NotebookAdressen

            Public Property StammdatenTyp As Integer
            Public Property Bezeichnung As String
            Public Property Dateiname As String

            Private m_rc As Long, m_FehlerTxt As String


            Private Function AdressenPlausiChecken(r As DataRow) As Boolean

                'Es gibt keine Plausichecks

                Return True

            End Function
            ''' <summary>
            ''' AdressNr becomes the record key and Gruppe is always set to Kunde. Name3 goes into
            ''' zuHänden and Mobil into Handy; Execute runs the insert or update passed in, as with
            ''' articles.
            ''' </summary>
            Private Sub AdressDatenFelderSetzen(sqlShort As Object, adr As WebService.TelbeNia.EvrovanPadXML.AdressTyp)

                sqlShort.AddFeldWithValue("Nummer", NZ(adr.AdressNr))
                sqlShort.AddFeldWithValue("Gruppe", NZ(Adressen.Allgemein.AdrGruppe.Kunde))
                sqlShort.AddFeldWithValue("Suchname", NZ(adr.Suchname))
                sqlShort.AddFeldWithValue("Anrede", NZ(adr.Anrede))
                sqlShort.AddFeldWithValue("Name1", NZ(adr.Name1))
                sqlShort.AddFeldWithValue("Name2", NZ(adr.Name2))
                sqlShort.AddFeldWithValue("zuHänden", NZ(adr.Name3))
                sqlShort.AddFeldWithValue("Straße", NZ(adr.Strasse))
                sqlShort.AddFeldWithValue("PLZ", NZ(adr.PLZ))
                sqlShort.AddFeldWithValue("Ort", NZ(adr.Ort))
                sqlShort.AddFeldWithValue("Land", NZ(adr.Land))
                sqlShort.AddFeldWithValue("Handy", NZ(adr.Mobil))
                sqlShort.AddFeldWithValue("Telefon", NZ(adr.Telefonnummer))
                sqlShort.AddFeldWithValue("Fax", NZ(adr.Fax))


                sqlShort.Execute()


            End Sub

        End Class

#End Region


    End Class

#End Region

End Class
