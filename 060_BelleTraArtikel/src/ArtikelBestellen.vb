' Starts article orders and reservations, either by running routines in an already active Access
' application or through the WPF access-call bridge otherwise. Before doing so, Bestellen and
' Reservieren ask the user to confirm subscription/continuation articles and inactive articles.
' After the order routine, Bestellen asks whether position editing was cancelled; if so, it
' removes the staged batch reservation rows of the current ProgID. AutomatischerBestellvorschlag
' clears old forwarding rows of the current ProgID, builds new ones through
' CreateFilialWeiterleitungRow, saves them in one Update, and then starts the routine that
' processes them as orders.
Imports BelleTra.Artikel.Allgemein

Public Class ArtikelBestellen

    ''' <summary>
    ''' Bestellung starten
    ''' </summary>
    ''' <param name="Artikelident">Artikelident des zu bestellenden Artikels</param>
    ''' <param name="Menge">Bestellmenge</param>
    ''' <param name="Abholername">Abholername, ohne wird automatisch Adressen.Kurzname zugewiesen</param>
    ''' <param name="AufrufLieferantNr">direkt zu Lieferant mit dieser Nummer verzweigen, ohne vorheriges Dialogfenster</param>
    ''' <param name="AufrufVorgangNr"> Lieferbegleitschein mit diesem Vorgang automatisch vorbereiten</param>
    ''' <param name="AboArtikel">Ist dies ein Abo Artikel</param>
    ''' <param name="StapelReservierungProStück">nur für Interne Zwecke</param>
    ''' <param name="FürReservierungBestellen">Ware zur Reservierung bestellen und nach Erscheinen mit Vorgangsdaten für diese vorbereiten</param>
    Public Function Bestellen(Artikelident As Long, Optional ByVal Menge As Integer = 1, Optional ByVal Abholername As String = "", Optional ByVal AufrufLieferantNr As Long = 0, Optional ByVal AufrufVorgangNr As Long = 0,
                           Optional ByVal AboArtikel As Boolean = False, Optional ByVal StapelReservierungProStück As Boolean = False, Optional ByVal FürReservierungBestellen As Boolean = False,
                           Optional ByVal AufKeinenFallInBestellStapel As Boolean = False) As Boolean

        ' A process number is passed on only if its supplier order has status "AO". If there is no
        ' matching record, NZ yields "" and the number is also reset to 0, so the order routine
        ' opens without preparing a delivery note.
        If AufrufVorgangNr > 0 Then
            Dim sStat As String = Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("Status", "Artikel_LieferantBestellungen", $"VorgangNr={AufrufVorgangNr.ToString()}"), "")
            If sStat <> "AO" Then
                AufrufVorgangNr = 0
            End If
        End If

        Dim objArtikel As New Artikel(Artikelident)
        ' Each confirmation dialog can end the order: answering No returns False before any
        ' routine is started.
        If objArtikel.isAboArtikel Then
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung: Dies ist ein Abo / Fortsetzungs Artikel. Möchten Sie die Bestellung fortsetzen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Bestellung fortsetzen", "Bestellung abbrechen", "ArtikelBestellen", "", "Bestellung fortseten") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                Return False
            End If
        End If
        If objArtikel.isArtikelDeaktiv Then
            'Deaktiv, warnen aber trotz allem Bestellen
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Dieser Artikel wurde als inaktiv markiert. Soll er trotzdem bestellt werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Inaktiven Artikel trotzdem bestellen", "Nicht bestellen", "ArtikelBestellen", "", "Inaktiver Artikel") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                Return False
            End If
        End If

        ' With Access active, the routine is run directly in it after activation. Otherwise the
        ' same routine name and argument order go through the WPF bridge.
        If ArtikelConnect.isAccessAktiv Then
            'einfach die Funktion ausführen
            ArtikelConnect.ActivateAccess()
            Quatero.Basis.App.AccessApplication.Run("CallArtikelBestellen", Artikelident, AufrufLieferantNr, AufrufVorgangNr, StapelReservierungProStück, Menge, AboArtikel, Abholername, FürReservierungBestellen, AufKeinenFallInBestellStapel)

            ' The cancel flag is queried only after the order routine has run. Single quotes in
            ' ProgID are doubled so the SQL literal stays intact.
            If Quatero.Basis.App.AccessApplication.Run("BestPosBearb_Canceled") = True Then
                ArtikelConnect.SqlConnector.RunSql("DELETE FROM L_SQL_ArtikelStapelReservierung_Neu WHERE ProgID='" + Replace(GlobalVar.ProgID, "'", "''") + "'", True, True, 30)
            End If
        Else
            'Function aufrufen, die unter Belletra.Basis.WPF nach einem Wert sucht, der die zu öffnende Form beinhaltet und ansonsten festlegt, was zu tun ist.
            Dim objAufruf As New Quatero.Basis.WPF.EvrovanWpfAccessAufruf
            objAufruf.RunFunctionWithArgs("CallArtikelBestellen", Artikelident, AufrufLieferantNr, AufrufVorgangNr, StapelReservierungProStück, Menge, AboArtikel, Abholername, FürReservierungBestellen, AufKeinenFallInBestellStapel)

            ' The bridge may return the flag as text. The German "WAHR" (any case) becomes "1" and
            ' "FALSE" becomes "0" so CBool can convert it; for example "Wahr" → "WAHR" → "1" →
            ' True. Other values reach CBool unchanged.
            Dim vErg As Object = objAufruf.RunFunctionWithArgs("BestPosBearb_Canceled")
            If vErg.ToString().ToUpper() = "WAHR" Then
                vErg = "1"
            ElseIf vErg.ToString().ToUpper() = "FALSE" Then
                vErg = "0"
            End If

            ' A failed conversion or a failing delete is swallowed here. The staged rows then stay
            ' in place and no exception reaches the caller.
            Try
                If CBool(vErg) = True Then
                    ArtikelConnect.SqlConnector.RunSql("DELETE FROM L_SQL_ArtikelStapelReservierung_Neu WHERE ProgID='" + Replace(GlobalVar.ProgID, "'", "''") + "'", True, True, 30)
                End If
            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' Artikel zur Reservierung vorbereiten
    ''' </summary>
    ''' <param name="Artikelident">Artikelident des zu bestellenden Artikels</param>
    Public Sub Reservieren(Artikelident As Long)
        ' Uses the same two confirmations as Bestellen; a No ends the method before the
        ' reservation routine starts.
        Dim objArtikel As New Artikel(Artikelident)
        If objArtikel.isAboArtikel Then
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung: Dies ist ein Abo / Fortsetzungs Artikel. Möchten Sie die Bestellung fortsetzen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Bestellung fortsetzen", "Bestellung abbrechen", "ArtikelBestellen", "", "Bestellung fortseten") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                Return
            End If
        End If
        If objArtikel.isArtikelDeaktiv Then
            'Deaktiv, warnen aber trotz allem Bestellen
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Dieser Artikel wurde als inaktiv markiert. Soll er trotzdem bestellt werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Inaktiven Artikel trotzdem bestellen", "Nicht bestellen", "ArtikelBestellen", "", "Inaktiver Artikel") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                Return
            End If
        End If

        If ArtikelConnect.isAccessAktiv Then
            'einfach die Funktion ausführen
            ArtikelConnect.ActivateAccess()
            ' The ident read back from the loaded article is passed, not the parameter.
            Quatero.Basis.App.AccessApplication.Run("CallReservierungStart", objArtikel.ArtikelIdent)
        Else
            'Function aufrufen, die unter Belletra.Basis.WPF nach einem Wert sucht, der die zu öffnende Form beinhaltet und ansonsten festlegt, was zu tun ist.
            Dim objAufruf As New Quatero.Basis.WPF.EvrovanWpfAccessAufruf
            objAufruf.RunFunctionWithArgs("CallReservierungStart", objArtikel.ArtikelIdent)
        End If
    End Sub

    ''' <summary>
    ''' Read-only input record for AutomatischerBestellvorschlag: one article with quantity and
    ''' optional supplier number (0 or less means none).
    ''' </summary>
    Public Class BestellvorschlagPosition
        Public ReadOnly ArtikelIdent As String
        Public ReadOnly Bestellmenge As Double
        Public ReadOnly LieferantNr As Long


        Public Sub New(ArtikelIdent As String, Bestellmenge As Double, LieferantNr As Long)
            Me.ArtikelIdent = ArtikelIdent
            Me.Bestellmenge = Bestellmenge
            Me.LieferantNr = LieferantNr
        End Sub
    End Class


    Public Sub AutomatischerBestellvorschlag(BestellPositionen As List(Of BestellvorschlagPosition))
        ' The current ProgID marks this session's rows in the forwarding table; only these are
        ' loaded, checked and replaced.
        Dim ARTINSTCOMMENT As String = Belletra.Basis.Variables.GlobalVar.ProgID
        Dim daFilialBestWeiterleitung As New Belletra.Basis.tbl_Artikel_FilialBest_WeiterleitungTableAdapters.Artikel_FilialBest_WeiterleitungTableAdapter()
        Dim tblFilialBestWeiterleitung As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungDataTable = daFilialBestWeiterleitung.GetDataByProgID(ARTINSTCOMMENT)
        If tblFilialBestWeiterleitung.Count > 0 Then
            ' Leftover rows are deleted only when the dialog returns 6. Any other result returns
            ' at once, leaving the old rows and creating no new ones.
            If Quatero.Basis.Forms.EvrovanMsgBox.Show($"Es sind noch Daten in der Bestellvorschlagsliste enthalten.{vbCrLf}Alte Daten löschen und fortfahren oder abbrechen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "vorhandene Daten löschen", "nicht löschen und abbrechen", "ArtikelBestellen", "", "FiliaBest_Weiterleitung leeren") = 6 Then
                For Each row As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungRow In tblFilialBestWeiterleitung
                    row.Delete()
                Next

                ' Delete only marks the rows; this Update removes them in the database. The same
                ' table object then receives the new rows.
                daFilialBestWeiterleitung.Update(tblFilialBestWeiterleitung)
            Else
                Return
            End If
        End If


        'Bestellungen erzeugen
        Dim daAdressenLieferanten As New LiBraS.Artikel.Datenzugriff.tblAdressenTableAdapters.AdressenTableAdapter()
        ' All supplier addresses are loaded once and then filtered per position through the
        ' DefaultView.
        Dim tblAdressenLieferanten As LiBraS.Artikel.Datenzugriff.tblAdressen.AdressenDataTable = daAdressenLieferanten.GetDataLieferanten()

        For Each FilialBestellPos As BestellvorschlagPosition In BestellPositionen
            ' Positions with quantity 0 or less are skipped entirely.
            If FilialBestellPos.Bestellmenge > 0 Then
                Dim bestVerlagsauslieferung As Boolean = False

                ' The publisher-delivery flag is looked up only for a positive supplier number
                ' found in the list. For example, LieferantNr 0 or an unknown number leaves it
                ' False.
                If FilialBestellPos.LieferantNr > 0 Then
                    tblAdressenLieferanten.DefaultView.RowFilter = $"Nummer={FilialBestellPos.LieferantNr}"
                    If tblAdressenLieferanten.DefaultView.Count > 0 Then
                        bestVerlagsauslieferung = Quatero.Basis.Datentypen.UtilBool.NZ(tblAdressenLieferanten.DefaultView(0)("Bestell_Verlagsauslieferung"), False)
                    End If
                End If

                ' Branch number 0 marks a non-branch order. The row is added to the table by the
                ' call itself, so the returned row is not needed here.
                Dim NewRow As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungRow =
                    CreateFilialWeiterleitungRow(tblFilialBestWeiterleitung, 0, FilialBestellPos.ArtikelIdent, FilialBestellPos.Bestellmenge, FilialBestellPos.LieferantNr,
                                                 VerlagBest:=bestVerlagsauslieferung)
            End If
        Next

        ' One Update saves all rows created in the loop.
        daFilialBestWeiterleitung.Update(tblFilialBestWeiterleitung)

        Dim objAufruf As New Quatero.Basis.WPF.EvrovanWpfAccessAufruf
        ' The processing routine is always started through the WPF bridge, whether or not Access
        ' is active and even if no position was added.
        objAufruf.RunFunctionWithArgs("FilialBest_AlsBestellungBearbeiten")
        objAufruf = Nothing
    End Sub

    ''' <summary>
    ''' Builds one forwarding row from the arguments and adds it to the given table without saving
    ''' it; the caller must run the table adapter's Update. Optional fields left at their defaults
    ''' keep the column defaults, except the fixed values set at the end.
    ''' </summary>
    Public Function CreateFilialWeiterleitungRow(dataTable As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungDataTable, FilialNr As Long, Artikelident As Long, Menge As Double,
                                                 LieferantNr As Long, Optional ByVal JetztBestellen As Boolean = True, Optional ByVal VerlagBest As Boolean = False, Optional ByVal Vormerken As Boolean = False,
                                                 Optional Abholername As String = "", Optional ByVal UrLieferantNr As Long = 0,
                                                 Optional ByVal UrBestAnfrageNr As Long = 0, Optional ByVal UrBestLfdNr As Long = 0, Optional ByVal UrBestVorgangNr As Long = 0,
                                                 Optional ByVal Adressat As Long = -1, Optional ByVal VersandArt As String = "",
                                                 Optional LieferantNrÜbernehmen As Boolean = False, Optional SpezielleProgID As String = "", Optional ByVal Partie As Double = 0, Optional ByVal UnserZeichen As String = "",
                                                 Optional BestellOptionenVonLieferantNeuÜbernehmen As Boolean = False, Optional Bemerkung As String = "") As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungRow

        Dim NewRow As Belletra.Basis.tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungRow = dataTable.NewArtikel_FilialBest_WeiterleitungRow()
        With NewRow
            ' A non-empty SpezielleProgID files the row under another session; otherwise the
            ' current ProgID is used.
            .ProgID = If(String.IsNullOrEmpty(SpezielleProgID), Belletra.Basis.Variables.GlobalVar.ProgID, SpezielleProgID)
            .KundenNr = FilialNr 'Nutzung für Filial-/ Abteilungsbestellungen; hier: FilialNr=0
            .Artikelident = Artikelident
            .Menge = Menge
            .Partie = Partie

            ' The passed supplier is used only during batch ordering or when LieferantNrÜbernehmen
            ' is set. Otherwise the article's main supplier (HauptLieferant=-1) is preferred,
            ' falling back to the passed number if none is found or the query fails. For example,
            ' passed 17 with main supplier 42 gives 42.
            If Belletra.Basis.Variables.GlobalVar.BestellungInStapelbestellung Or LieferantNrÜbernehmen Then
                .LieferantNr = LieferantNr
            Else
                'versuchen wir ggf. den HauptLieferanten Vorzugeben
                Try
                    Dim tLieferantNr As Long = Quatero.Basis.Datentypen.UtilLong.NZ(Quatero.Basis.Datenbank.SQLConnect.GetOneValue($"SELECT LieferantNr FROM [Artikel Einkauf] WHERE (HauptLieferant=-1) AND Artikelident={Artikelident}"), 0)
                    If tLieferantNr > 0 Then
                        .LieferantNr = tLieferantNr
                    Else
                        .LieferantNr = LieferantNr
                    End If
                Catch ex As Exception
                    .LieferantNr = LieferantNr
                End Try


            End If

            .JetztBestellen = JetztBestellen
            .VerlagBest = VerlagBest
            .Vormerken = Vormerken
            ' Name, original supplier and recipient are set only when given; otherwise the columns
            ' keep their defaults.
            If Not String.IsNullOrEmpty(Abholername) Then .Abholername = Abholername
            If UrLieferantNr > 0 Then .UrLieferantNr = UrLieferantNr
            .UrBest_VorgangNr = UrBestVorgangNr
            .UrBest_AnfrageNr = UrBestAnfrageNr
            .UrBest_LfdNr = UrBestLfdNr

            If Adressat > 0 Then .Adressat = Adressat
            ' The shipping code "10" is stored as "U"; other codes are trimmed, so " P " becomes
            ' "P".
            If Not String.IsNullOrEmpty(VersandArt) Then .VersandArt = If(VersandArt.Equals("10"), "U", VersandArt.Trim())

            ' When set, the supplier's address record overrides shipping type, recipient and
            ' publisher-delivery flag assigned above. This lookup always uses the passed
            ' LieferantNr, even if a main supplier was chosen for the row. If no address is found,
            ' nothing is overridden.
            If BestellOptionenVonLieferantNeuÜbernehmen Then
                Dim tblAdr As DataTable = Quatero.Basis.Datenbank.SQLConnect.GetData($"SELECT VersandArt,BAG,Versandbedingung,Bestell_Verlagsauslieferung,Vormerken  FROM Adressen WHERE Gruppe={CType(BelleTra.Adressen.Allgemein.AdrGruppe.Lieferant, Integer)} AND Nummer={LieferantNr}", False)
                If tblAdr.Rows.Count > 0 Then
                    Dim oVsArt = tblAdr.Rows(0)("VersandArt")
                    Dim oAdrVorgabe = tblAdr.Rows(0)("BAG")
                    Dim oVsbedingung = tblAdr.Rows(0)("Versandbedingung")
                    Dim oBestVerlagsauslieferung = tblAdr.Rows(0)("Bestell_Verlagsauslieferung")
                    Dim oAdrVormerken = tblAdr.Rows(0)("Vormerken")

                    Dim iVersandArt As Integer = 0
                    ' A non-numeric shipping type from the address becomes 10 if the argument was
                    ' "U", otherwise -1. The resulting number is then written into VersandArt.
                    If Not Integer.TryParse(oVsArt, iVersandArt) Then
                        If VersandArt = "U" Then
                            iVersandArt = 10
                        Else
                            iVersandArt = -1
                        End If
                    End If

                    .VersandArt = iVersandArt
                    .Adressat = Quatero.Basis.Datentypen.UtilInt.NZ(oAdrVorgabe, 0)
                    .VerlagBest = Quatero.Basis.Datentypen.UtilBool.NZ(oBestVerlagsauslieferung, False)
                    ' A Vormerken argument of True is kept; the supplier setting can only add the
                    ' flag, never clear it.
                    .Vormerken = Vormerken OrElse Quatero.Basis.Datentypen.UtilBool.NZ(oAdrVormerken, False)
                End If
            End If
            .UnserZeichen = UnserZeichen
            .Bemerkung = Bemerkung

            ' Every new row starts not marked for deletion, as a non-branch order, with publisher
            ' quantity 0.
            .Löschen = False
            .FilialBestellung = False
            .MengeVerlag = 0
        End With

        ' Adding the row puts it into the table as a new row, so the next Update on that table
        ' inserts it.
        dataTable.AddArtikel_FilialBest_WeiterleitungRow(NewRow)

        Return NewRow
    End Function

End Class
