' Batch-creates maintenance orders, maintenance invoices or work orders from the rows a
' workstation has selected in the KD_TEMP_AdressenArbeitsAufträge temp table. WartungAnlegen reads
' the selected rows and gets price and grouping choices either from a dialog or from its argument,
' storing them in the class fields. For each row it creates a transaction header through
' KopfdatenSetzen, adds the line items through VorgangsElementeAnlegen, and writes the new numbers
' back to the temp row. The fields must be set before KopfdatenSetzen runs, because it reads them
' for every header. A wait window shows progress.
Imports Quatero.WebService.TelbeNia.RegieVorgang.VorgangsElemente
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung
Imports Quatero.Regie_Utilities
Imports Quatero.Artikel.Daten

Public Class StapelVerarbeitung
    Implements Basis.IRegieDatenStapelverarbeitung
    ''' <summary>
    ''' Key for this program's rows in KleinteilStapelDruck. TabelleSortieren deletes and inserts
    ''' rows under this value, and the grouped query in WartungAnlegen filters on it.
    ''' </summary>
    Private m_ProgId As String = UtilString.NZ(AllgemeineFunktionen.GetProgId())
    ''' <summary>
    ''' Selects the calculation type in KopfdatenSetzen: 1 gives "L", 2 gives "Z", and any other
    ''' value falls back to "L". WartungAnlegen sets it from the dialog or from its PreisArt
    ''' argument.
    ''' </summary>
    Private Preiswahl As Byte = 1
    ''' <summary>
    ''' WartungAnlegen sets this for each row before calling KopfdatenSetzen. When it is True, the
    ''' appointment date is not taken from the row's Fälligkeit column.
    ''' </summary>
    Private RechnungSchreiben As Boolean
    ''' <summary>
    ''' Filled from the price dialog. KopfdatenSetzen uses WunschMonteur_Suchname as the fitter when
    ''' a row has no Monteur of its own.
    ''' </summary>
    Private WunschMonteur_Nummer As Integer = 0
    Private WunschMonteur_Suchname As String = ""
    Private WunschMonteur_Name1 As String = ""
    ''' <summary>
    ''' Gewerk and Kostenstelle come from the dialog and are copied into every header as Bezeichnung
    ''' and Kostenstelle_1. They stay empty when PreisArt is non-zero, because no dialog is shown
    ''' then.
    ''' </summary>
    Private Gewerk As String = ""
    Private Kostenstelle As String = ""

    ''' <summary>
    ''' Doubles each single quote so the value can be placed inside a '...' literal in the
    ''' concatenated SQL. For example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Inserts one KleinteilStapelDruck row for h_Sort unless that Sort is already listed in
    ''' MerkeSort(1..MaxStapel). The Sort column receives i, SortOrg receives the temp row's
    ''' original Sort, and the customer key depends on the grouping mode chosen by the caller.
    ''' Returns False after showing a message when the limit is hit or an exception occurs.
    ''' </summary>
    Private Function TabelleSortieren_Schreiben(ByRef MaxStapel As Integer, ByVal MerkeSort() As Integer, ByVal h_Sort As Integer, ByVal h_KundenNummer As Integer, ByVal h_gruppe As Integer, ByVal i As Integer) As Boolean
        Try
            Dim z As Integer
            Dim neu As Boolean = True
            ' Scans the whole array. Slot 0 and unfilled slots hold 0.
            For z = 1 To MaxStapel
                If MerkeSort(z) = h_Sort Then
                    neu = False
                    Exit For
                End If
            Next
            If neu Then
                ' The row is written before the limit check, so the insert that reaches the limit
                ' stays in the table.
                RegieAuftrag.SqlConnector.RunSql("INSERT INTO KleinteilStapelDruck  (ProgId,Sort,KundenNummer,Gruppe,SortOrg) Values ('" & SqlText(m_ProgId) & "'," & i & "," & h_KundenNummer & ", " & h_gruppe & "," & h_Sort & ")")
                i = i + 1
                ' MaxStapel is 5000 in every call from TabelleSortieren, which matches the count
                ' in the message.
                If i >= MaxStapel Then
                    EvrovanMsgBox.Show("Sie könnern nur 5000 Rechnungen auf einmal drucken", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return False
                End If
                ' Remembering the Sort lets later calls for the same temp row skip the insert.
                MerkeSort(i) = h_Sort
            End If
        Catch XE As Exception
            MsgBox(XE.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' After a row has been written, this fetches every temp row of the same workstation with the
    ''' same invoice address group and number and sends each one through TabelleSortieren_Schreiben.
    ''' The aim is to place records with that invoice address next to the first one. The query
    ''' always matches on the Rech_ columns, but the key values passed on follow the Zusammenfassen
    ''' mode.
    ''' </summary>
    Private Function TabelleSortieren_WeitereRechnungen(ByVal RechnerID As String, ByVal Zusammenfassen As Integer, ByRef MaxStapel As Integer, ByRef MerkeSort() As Integer, ByRef h_Sort As Integer, ByRef h_KundenNummer As Integer, ByRef h_gruppe As Integer, ByRef i As Integer) As Boolean
        Try
            Dim sr As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KD_TEMP_AdressenArbeitsAufträge WHERE RechnerID='" & SqlText(RechnerID) & "' AND Rech_AdrGruppe=" & h_gruppe & " AND Rech_AdrNummer=" & h_KundenNummer & " ORDER BY RECH_AdrGruppe,Rech_AdrNummer,Sort")

            For Each r As DataRow In sr.Rows
                h_Sort = r("Sort")
                ' Mode 2 keys on the invoice address and mode 1 on the work site address. With any
                ' other value the key variables keep what the caller passed in.
                If Zusammenfassen = 2 Then
                    h_KundenNummer = r("Rech_AdrNummer")
                    h_gruppe = r("Rech_AdrGruppe")
                ElseIf Zusammenfassen = 1 Then
                    h_KundenNummer = r("AdrNummer")
                    h_gruppe = r("AdrGruppe")
                End If
                Me.TabelleSortieren_Schreiben(MaxStapel, MerkeSort, h_Sort, h_KundenNummer, h_gruppe, i)
            Next
            Return True
        Catch XE As Exception
            MsgBox(XE.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds this program's print order in KleinteilStapelDruck from all temp rows of the given
    ''' workstation. Each row in Sort order is written itself and then followed by the rows sharing
    ''' its invoice address. Returns False when the 5000 limit is reached or an exception occurs.
    ''' </summary>
    Private Function TabelleSortieren(ByVal ZusammenFassen As Integer, ByVal RechnerID As String) As Boolean
        ' Declared with bounds 0..5000. Counting starts at 1, so slot 0 is never filled.
        Dim MerkeSort(5000) As Integer
        Dim h_KundenNummer As Long, h_gruppe As Integer
        Dim h_Sort As Long

        ' The result stays True unless a later step returns False.
        TabelleSortieren = True
        ' Old rows of this ProgId are removed first, so the SortOrg join in WartungAnlegen only
        ' sees the order built now.
        RegieAuftrag.SqlConnector.RunSql("DELETE FROM KleinteilStapelDruck WHERE ProgID='" & SqlText(m_ProgId) & "'")

        Try
            Dim k As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT * FROM KD_Temp_AdressenArbeitsAufträge WHERE RechnerID='" & SqlText(RechnerID) & "' ORDER BY Sort")
            If k.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each r As DataRow In k.Rows
                    h_Sort = r("Sort")
                    If ZusammenFassen = 2 Then
                        h_KundenNummer = r("Rech_AdrNummer")
                        h_gruppe = r("Rech_AdrGruppe")
                    ElseIf ZusammenFassen = 1 Then
                        h_KundenNummer = r("AdrNummer")
                        h_gruppe = r("AdrGruppe")
                    End If
                    If Me.TabelleSortieren_Schreiben(5000, MerkeSort, h_Sort, h_KundenNummer, h_gruppe, i) = False Then
                        Return False
                    End If
                    ' The return value of this call is not checked. Only a False from the single
                    ' write above stops the loop.
                    Me.TabelleSortieren_WeitereRechnungen(RechnerID, ZusammenFassen, 5000, MerkeSort, h_Sort, h_KundenNummer, h_gruppe, i)
                Next
            End If
        Catch XE As Exception
            MsgBox(XE.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the invoice address columns of a temp row into Adr. Rech_ZuHänden goes into Name3 and
    ''' Rech_Name3 into Name4; both come from the Adressen join aliases in WartungAnlegen's queries.
    ''' If an exception occurs, a message is shown and Adr remains only partly filled.
    ''' </summary>
    Private Sub RechnungAdresseSchreiben(ByRef Adr As Anschrift.Rechnung, ByVal r As DataRow)
        Try
            Adr.VertretenDurch = UtilString.NZ(r("Vertreten"))
            Adr.Gruppe = UtilInt.NZ(r("Rech_AdrGruppe"))
            Adr.Suchname = UtilString.NZ(r("Rech_Suchname"))
            Adr.KundenNummer = UtilInt.NZ(r("Rech_AdrNummer"))
            Adr.Anrede = UtilString.NZ(r("Rech_Anrede"))
            Adr.Name1 = UtilString.NZ(r("Rech_Name1"))
            Adr.Name2 = UtilString.NZ(r("Rech_Name2"))
            Adr.Name3 = UtilString.NZ(r("Rech_ZuHänden"))
            Adr.Name4 = UtilString.NZ(r("Rech_Name3"))
            Adr.Straße = UtilString.NZ(r("Rech_Straße"))
            Adr.PLZ = UtilString.NZ(r("Rech_PLZ"))
            Adr.Telefon = UtilString.NZ(r("Rech_Telefon"))
            Adr.Handy = UtilString.NZ(r("Rech_SMS"))
            Adr.Ort = UtilString.NZ(r("Rech_Ort"))
            Adr.Land = UtilString.NZ(r("Rech_Land"))
        Catch XE As Exception
            MsgBox(XE.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the postal address columns. Name3 and Name4 are always blanked. There is no Try here,
    ''' so a missing column raises into KopfdatenSetzen's handler, which returns False.
    ''' </summary>
    Private Sub PostAdresseSchreiben(ByRef Adr As Anschrift.Post, ByVal r As DataRow)
        Adr.Gruppe = UtilInt.NZ(r("Post_AdrGruppe"))
        Adr.Suchname = UtilString.NZ(r("Post_Suchname"))
        Adr.KundenNummer = UtilInt.NZ(r("Post_AdrNummer"))
        Adr.Anrede = UtilString.NZ(r("Post_Anrede"))
        Adr.Name1 = UtilString.NZ(r("Post_Name1"))
        Adr.Name2 = UtilString.NZ(r("Post_Name2"))
        Adr.Name3 = ""
        Adr.Name4 = ""
        Adr.Straße = UtilString.NZ(r("Post_Straße"))
        Adr.PLZ = UtilString.NZ(r("Post_PLZ"))
        Adr.Telefon = UtilString.NZ(r("Post_Telefon"))
        Adr.Ort = UtilString.NZ(r("Post_Ort"))
        Adr.Land = UtilString.NZ(r("Post_Land"))
    End Sub

    ''' <summary>
    ''' Only group and customer number are taken for the housing company address.
    ''' </summary>
    Private Sub WobauAdresseSchreiben(ByRef Adr As Anschrift.WoBau, ByVal r As DataRow)
        Adr.Gruppe = UtilInt.NZ(r("WoBau_AdrGruppe"))
        Adr.KundenNummer = UtilInt.NZ(r("Wobau_AdrNummer"))
    End Sub

    ''' <summary>
    ''' Fills the work site address from the unprefixed columns. When UtilInt.NumLeer reports
    ''' AdrNummer as empty, every field except Name4 is read from the RECH_ columns instead, so the
    ''' invoice address stands in as the work site. Name4 always comes from the unprefixed Name3
    ''' column.
    ''' </summary>
    Private Sub ArbeisstellenAdresseSchreiben(ByRef Adr As Anschrift.Arbeitsstelle, ByVal r As DataRow)
        Dim Prefix As String = ""

        If (UtilInt.NumLeer(r("AdrNummer"))) Then
            Prefix = "RECH_"
        End If

        Adr.Gruppe = UtilInt.NZ(r(Prefix & "AdrGruppe"))
        Adr.Suchname = UtilString.NZ(r(Prefix & "Suchname"))
        Adr.KundenNummer = UtilInt.NZ(r(Prefix & "AdrNummer"))
        Adr.Anrede = UtilString.NZ(r(Prefix & "Anrede"))
        Adr.Name1 = UtilString.NZ(r(Prefix & "Name1"))
        Adr.Name2 = UtilString.NZ(r(Prefix & "Name2"))
        Adr.Name4 = UtilString.NZ(r("Name3"))
        Adr.Straße = UtilString.NZ(r(Prefix & "Straße"))
        Adr.PLZ = UtilString.NZ(r(Prefix & "PLZ"))
        Adr.Telefon = UtilString.NZ(r(Prefix & "Telefon"))
        Adr.Handy = UtilString.NZ(r(Prefix & "SMS"))
        Adr.Ort = UtilString.NZ(r(Prefix & "Ort"))
        Adr.Land = UtilString.NZ(r(Prefix & "Land"))
    End Sub

    ''' <summary>
    ''' Fills the header of clsRegieAuftrag from one temp row and creates the transaction through
    ''' VorgangAnlegen. NeueAuftragsNummer is passed on ByRef, so WartungAnlegen can use the
    ''' resulting order number in its temp table update. Returns False when the invoice address is
    ''' incomplete or any step throws. Passing True for RechnungenZusammenfassen blanks the work
    ''' site address.
    ''' </summary>
    Private Function KopfdatenSetzen(ByRef clsRegieAuftrag As RegieAuftrag, ByVal r As DataRow, ByRef NeueAuftragsNummer As String, ByVal RechnungenZusammenfassen As Boolean) As Boolean
        Try
            KopfdatenSetzen = True

            Dim RechnungsAdresse As New Anschrift.Rechnung
            Dim ArbeitsAdresse As New Anschrift.Arbeitsstelle
            Dim WobauAdresse As New Anschrift.WoBau
            Dim PostAdresse As New Anschrift.Post
            ' This default is always replaced by VorgangsArtBestimmen before it is used.
            Dim VorgangsArt As RegieAuftrag.RegieArten = RegieAuftrag.RegieArten.Wartungsauftrag
            Dim vzs As TerminDaten

            ' Or evaluates both checks, and an empty value in either one rejects the row. The
            ' warning is shown inside its own Try, so even if showing it fails, the function still
            ' returns False without creating a header.
            If (UtilInt.NumLeer(r("Rech_AdrNummer")) Or UtilInt.NumLeer(r("Rech_AdrGruppe"))) Then
                Try
                    EvrovanMsgBox.Show("Achtung - Sie haben eine ungültige Rechnungsadresse angegeben. Bitte überprüfen Sie Ihre Kundendienstdaten", EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonOKOnly, "Stapelverarbeitung: " & UtilString.NZ(r("Suchname")))
                Catch XE As Exception
                End Try
                Return False
            Else
                clsRegieAuftrag.KundenNummer = r("Rech_AdrNummer")
                clsRegieAuftrag.KundenGruppe = r("Rech_AdrGruppe")
                Select Case Me.Preiswahl
                    Case 1
                        clsRegieAuftrag.Auftrag.KalkulationsArt = "L"
                    Case 2
                        clsRegieAuftrag.Auftrag.KalkulationsArt = "Z"
                    Case Else
                        clsRegieAuftrag.Auftrag.KalkulationsArt = "L"
                End Select
                VorgangsArt = Me.VorgangsArtBestimmen(r)

                'Rechnungsadresse schreiben
                Me.RechnungAdresseSchreiben(RechnungsAdresse, r)
                'Arbeitsadresse schreiben
                If RechnungenZusammenfassen = False Then
                    Me.ArbeisstellenAdresseSchreiben(ArbeitsAdresse, r)
                Else
                    ArbeitsAdresse.Gruppe = 0
                    ArbeitsAdresse.Suchname = ""
                    ArbeitsAdresse.KundenNummer = 0
                End If
                'WoBau_Adresse schreiben
                Me.WobauAdresseSchreiben(WobauAdresse, r)
                'PostAdresse schreiben
                Me.PostAdresseSchreiben(PostAdresse, r)

                clsRegieAuftrag.Auftrag.Kostenstelle_1 = Me.Kostenstelle
                clsRegieAuftrag.Auftrag.Bezeichnung = Me.Gewerk
                ' The row's own fitter takes priority, and the dialog's fitter is the fallback. If
                ' both are empty, MonteurNummer and MonteurName are left as they are.
                If Not UtilString.IsStringLeer(r("Monteur")) Then
                    clsRegieAuftrag.Auftrag.Monteur = r("Monteur")
                Else
                    clsRegieAuftrag.Auftrag.Monteur = UtilString.NZ(Me.WunschMonteur_Suchname)
                End If
                If Not UtilString.IsStringLeer(clsRegieAuftrag.Auftrag.Monteur) Then
                    ' The fitter is looked up in Adressen by search name within group 4, with one
                    ' lookup for the number and one for the name. UtilInt.NZ and UtilString.NZ
                    ' supply defaults when no match is found.
                    clsRegieAuftrag.MonteurNummer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Adressen", "Suchname='" & SqlText(clsRegieAuftrag.Auftrag.Monteur) & "' AND Gruppe=4"))
                    clsRegieAuftrag.MonteurName = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Suchname='" & SqlText(clsRegieAuftrag.Auftrag.Monteur) & "' AND Gruppe=4"))
                End If
                clsRegieAuftrag.Auftrag.AusstattungsNummer = UtilInt.NZ(r("AusstattungsNummer"))
                clsRegieAuftrag.Auftrag.SonderBemerkung = UtilString.NZ(r("SonderBemerkung"))
                clsRegieAuftrag.Auftrag.VorNummer = UtilString.NZ(r("VorNummer"))
                clsRegieAuftrag.Auftrag.SchlussNummer = UtilString.NZ(r("SchlussNummer"))
                clsRegieAuftrag.Auftrag.ZahlNummer = UtilString.NZ(r("ZahlNummer"))
                clsRegieAuftrag.Auftrag.Sachbearbeiter = ""
                clsRegieAuftrag.Auftrag.FälligkeitsID = UtilInt.NZ(r("FällID"))
                clsRegieAuftrag.Auftrag.ABA_Status = UtilString.NZ(r("ABA_Status"))

                vzs = New TerminDaten
                ' For invoices no appointment date is set. Orders get the row's due date in short
                ' date format.
                If Me.RechnungSchreiben = False Then
                    vzs.Termin = UtilDate.NZ(r("Fälligkeit")).ToShortDateString
                End If
                ' The row's remark is copied into the work order only when the global setting asks
                ' for it.
                If VorgabenVerwalten.globalVorgaben.GetKDBemerkungInArbeitsauftragÜbernehmen = True Then
                    vzs.ArbeitsauftragBemerkung = UtilString.NZ(r("Bemerkung"))
                End If
                vzs.Termin_Art = UtilInt.NZ(r("Termin_Art"))
                ' An empty duration in the row falls back to the global default duration.
                If Not UtilDouble.NumLeer(r("Termin_Dauer")) Then
                    vzs.Termin_Dauer = UtilDouble.NZ(r("Termin_Dauer"))
                Else
                    vzs.Termin_Dauer = VorgabenVerwalten.globalVorgaben.Termin_Dauer
                End If
                vzs.VorherAnrufen = UtilBool.NZ(r("Vorher anrufen"))
                vzs.Erteilt_Am = UtilDate.NZ(r("Erteilt_am"))
                vzs.Erteilt_Durch = UtilString.NZ(r("Erteilt_Durch"))
                vzs.Erteilt_Wie = UtilString.NZ(r("Erteilt_Wie"))

                ' Creates the transaction with the derived kind, the four addresses, the
                ' calculation type and the appointment data. The three trailing flags are passed
                ' as False.
                clsRegieAuftrag.VorgangAnlegen(VorgangsArt, NeueAuftragsNummer, "", False, "", RechnungsAdresse, ArbeitsAdresse, WobauAdresse, PostAdresse, clsRegieAuftrag.Auftrag.KalkulationsArt, vzs, False, False, False)
            End If
        Catch XE As Exception
            MsgBox(XE.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rechnung takes priority over ArbeitsAuftrag. If both flags are set the result is
    ''' Wartungsrechnung, and if neither is set it is Wartungsauftrag. Null flags count as False.
    ''' </summary>
    Private Function VorgangsArtBestimmen(ByVal r As DataRow) As RegieAuftrag.RegieArten
        If UtilBool.NZ(r("Rechnung"), False) Then
            Return RegieAuftrag.RegieArten.Wartungsrechnung
        ElseIf UtilBool.NZ(r("ArbeitsAuftrag"), False) Then
            Return RegieAuftrag.RegieArten.Arbeitsauftrag
        Else
            Return RegieAuftrag.RegieArten.Wartungsauftrag
        End If
    End Function

    ''' <summary>
    ''' Copies the KD_Positionen lines of the equipment referenced by the row's PositionsID into the
    ''' transaction. Each line follows the same pattern: AddArtikel, then setting fields, then
    ''' DatenSchreiben. When several records share one header, a caption line is written first.
    ''' Exceptions are shown as a message and end the loop for this row only.
    ''' </summary>
    Private Sub VorgangsElementeAnlegen(ByVal VorgangsNummer As String, ByVal VorgangsArt As RegieAuftrag.RegieArten, ByVal r_AusstattungRS As DataRow, ByVal RechnungZusammenfassen As Integer, ByVal MehrRechnungenVorhanden As Boolean, ByVal clsRegieAuftrag As RegieAuftrag)
        ' And evaluates both operands. With WA_OhneMaterial set, maintenance orders get no lines
        ' at all.
        If VorgangsArt = RegieAuftrag.RegieArten.Wartungsauftrag And VorgabenVerwalten.globalVorgaben.WA_OhneMaterial Then
            Return
        End If
        Dim FirstZeile As Boolean = True
        ' von holds the Zähler of the first written line and bis that of the most recent article
        ' line. Together they give the range that a "ZU" subtotal line sums.
        Dim von As Long
        Dim bis As Long
        Try
            Dim PositionsID As Long = UtilInt.NZ(r_AusstattungRS("PositionsID"), 0)
            Dim strSQL As String

            strSQL = "SELECT ZeilenNr, ArtikelIdent, HKZ, BestellNummer, VK, Menge, Kennziffer, Paket, Kurztext, Wartung, Rechnung FROM KD_Positionen"
            strSQL &= " WHERE KopfID=" & PositionsID

            Dim PositionsSatz As DataTable = RegieAuftrag.SqlConnector.GetData(strSQL)

            ' If the equipment has no lines, no caption line is written either.
            If PositionsSatz.Rows.Count = 0 Then
                'Keine Positionsdaten vorhanden
                Return
            End If


            Dim Positionen As New Positionsdaten(VorgangsNummer)

            ' The caption line has zero prices. It is marked "TP" when grouping by work site, or
            ' when the invoice address equals the work site. For example, group 1 number 100 on
            ' both sides gives "1100" = "1100". Otherwise it is marked "TR" and also lists the
            ' work site's name, street and town.
            If MehrRechnungenVorhanden And RechnungZusammenfassen > 0 Then
                Positionen.AddArtikel("AP")
                Positionen.Langtext_Drucken = True
                Positionen.Vk1 = 0.0
                Positionen.Vk2 = 0.0
                If (RechnungZusammenfassen = 1 Or (r_AusstattungRS("Rech_AdrGruppe") & r_AusstattungRS("Rech_AdrNummer")) = (r_AusstattungRS("AdrGruppe") & r_AusstattungRS("AdrNummer"))) Then
                    Positionen.Kennziffer = "TP"
                    Positionen.Langtext = "Leistung für: " & Trim(UtilString.NZ(r_AusstattungRS("AusstattungsBezeichnung")))
                Else
                    Positionen.Kennziffer = "TR"
                    Positionen.Langtext = "Leistung für: " & Trim(UtilString.NZ(r_AusstattungRS("AusstattungsBezeichnung"))) & vbCrLf & Trim(UtilString.NZ(r_AusstattungRS("Name1"))) & ", " & Trim(UtilString.NZ(r_AusstattungRS("Name2"))) & vbCrLf & Trim(UtilString.NZ(r_AusstattungRS("Straße"))) & vbCrLf & Trim(UtilString.NZ(r_AusstattungRS("PLZ"))) & " " & Trim(UtilString.NZ(r_AusstattungRS("Ort")))
                End If
                Positionen.DatenSchreiben()
            End If

            For Each r As DataRow In PositionsSatz.Rows

                ' Maintenance orders only get lines flagged Wartung, and maintenance invoices only
                ' lines flagged Rechnung. Any other kind takes every line.
                If VorgangsArt = RegieAuftrag.RegieArten.Wartungsauftrag And Not UtilBool.NZ(r("Wartung")) Then
                    'Das Element wird nicht geschrieben, es ist nur für Rechnungen sichtbar.
                    Continue For
                ElseIf VorgangsArt = RegieAuftrag.RegieArten.Wartungsrechnung And Not UtilBool.NZ(r("Rechnung")) Then
                    Continue For
                Else
                    Positionen.AddArtikel("AP")
                    Positionen.KalkulationsArt = clsRegieAuftrag.Auftrag.KalkulationsArt
                    If FirstZeile Then
                        von = Positionen.Zähler
                        FirstZeile = False
                    End If

                    ' The article's Kennung is looked up by manufacturer code and order number,
                    ' then converted into the line's code by KennzifferSetzen. A missing article
                    ' gives 0.
                    Dim Kennz As Integer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Kennung", "Artikel", "HKZ='" & SqlText(UtilString.NZ(r("HKZ"))) & "' AND BestellNr='" & SqlText(UtilString.NZ(r("BestellNummer"))) & "'"), 0)

                    Positionen.Kennziffer = AllgemeineFunktionen.KennzifferSetzen(UtilInt.NZ(Kennz, 0))
                    Positionen.HKZ = UtilString.NZ(r("HKZ"), "")
                    Positionen.BestellNummer = UtilString.NZ(r("BestellNummer"), "")
                    Positionen.ArtikelIdent = CInt(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & SqlText(UtilString.NZ(Positionen.HKZ)) & "' AND BestellNr='" & SqlText(UtilString.NZ(Positionen.BestellNummer)) & "'"))
                    ' A line found in the article master gets the article data. Otherwise it
                    ' becomes the free text line handled further below.
                    If Not UtilInt.NumLeer(Positionen.ArtikelIdent) Then
                        Positionen.ArtikelDatenInSatzSchreiben(Positionen.ArtikelIdent, "", "")
                        ' Without a stored selling price, only "LP" lines get a price: the
                        ' purchase price rounded to 2 decimals, with multipliers of 1. With a
                        ' stored price, the multiplier is VK divided by EK. For example, VK 150
                        ' and EK 100 give Multi 1.5.
                        If UtilDouble.NumLeer(r("VK")) Then
                            If UtilString.NZ(Positionen.Kennziffer, "AP") = "LP" Then
                                Positionen.Vk1 = UtilDouble.SetNachkomma(UtilDouble.NZ(Positionen.Ek, 0), 2)
                                Positionen.Vk2 = UtilDouble.SetNachkomma(UtilDouble.NZ(Positionen.Ek, 0), 2)
                                Positionen.Multi = 1
                                Positionen.MultiZuschlag = 1
                            End If
                        Else
                            Positionen.Brutto = UtilDouble.NZ(r("VK"))
                            Positionen.Vk1 = UtilDouble.NZ(r("VK"))
                            Positionen.Vk2 = UtilDouble.NZ(r("VK"))
                            If Not UtilDouble.NumLeer(Positionen.Ek) Then
                                Positionen.Multi = Positionen.Vk1 / Positionen.Ek
                                Positionen.MultiZuschlag = Positionen.Multi
                            End If
                        End If
                        ' Both branches do the same thing: a line whose multiplier is still 0 gets
                        ' the global default multiplier. If Vk2 is also empty, Vk2 becomes Ek
                        ' times that multiplier; for example, EK 80 with a default of 1.25 gives
                        ' Vk2 100.
                        If UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe, 0) <> 1 AndAlso UtilDouble.NZ(Positionen.Multi, 0) = 0 Then
                            Positionen.Multi = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe)
                            If UtilDouble.NumLeer(Positionen.Vk2) Then
                                Positionen.MultiZuschlag = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe)
                                Positionen.Vk2 = Positionen.Ek * Positionen.MultiZuschlag
                            End If
                        ElseIf UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe, 0) = 1 And UtilDouble.NZ(Positionen.Multi, 0) = 0 Then
                            Positionen.Multi = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe)
                            If UtilDouble.NumLeer(Positionen.Vk2) Then
                                Positionen.MultiZuschlag = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiVorgabe)
                                Positionen.Vk2 = Positionen.Ek * Positionen.MultiZuschlag
                            End If
                        End If
                        ' A "ZU" line sums the article lines from von to bis through Berechnungen,
                        ' using the header's calculation type.
                        If Positionen.Kennziffer = "ZU" Then
                            Positionen.VonPos = von
                            Positionen.BisPos = bis
                            Positionen.KalkulationsArt = clsRegieAuftrag.Auftrag.KalkulationsArt
                            Dim Berechnung As New Berechnungen(clsRegieAuftrag.Auftrag.Nummer)
                            Berechnung.VorgangSummeBerechnen(Positionen.VonPos, Positionen.BisPos, clsRegieAuftrag.Auftrag.KalkulationsArt, Positionen.LaufendeNummer, True, Positionen.Zähler)
                        End If
                        ' This runs after the ZU handling, so a ZU line's own Zähler becomes the
                        ' new end of the range.
                        bis = Positionen.Zähler
                    Else
                        ' A free text line takes Kurztext, neutral multipliers and no article
                        ' details. A stored price is used as the purchase price as well as both
                        ' selling prices.
                        Positionen.Text1 = UtilString.NZ(r("Kurztext"))
                        Positionen.Langtext = ""
                        Positionen.Multi = 1
                        Positionen.MultiZuschlag = 1
                        Positionen.LohnMinuten = 0
                        Positionen.MatchCode = ""
                        Positionen.Ek = 0
                        Positionen.Text2 = ""
                        Positionen.Text3 = ""
                        Positionen.MengenEinheit = ""
                        If Not UtilDouble.NumLeer(r("VK")) Then
                            Positionen.Vk1 = r("VK")
                            Positionen.Vk2 = r("VK")
                            Positionen.Ek = r("VK")
                        End If
                    End If
                    Positionen.Stueck = UtilDouble.NZ(r("Menge"))
                    Positionen.PaketMenge = 1
                    Dim reg As New Artikel_GlobalVar
                    Positionen.Lagernummer = UtilInt.NZ(reg.Hauptlager)

                    ' The original line number is kept only when records are not combined. In
                    ' combined mode LaufendeNummer is not set here.
                    If RechnungZusammenfassen = 0 Then
                        Positionen.LaufendeNummer = UtilInt.NZ(r("ZeilenNr"))
                    End If
                    Positionen.Paket = UtilString.NZ(r("Paket"))
                    ' Package marker "A" sets Kennung 4 / "B", and "E" sets Kennung 1 / "E". Any
                    ' other value leaves both unchanged.
                    If Positionen.Paket = "A" Then
                        Positionen.Kennung = 4
                        Positionen.KennungString = "B"
                    ElseIf Positionen.Paket = "E" Then
                        Positionen.Kennung = 1
                        Positionen.KennungString = "E"
                    End If
                    ' The header discount is stored negated on each line; for example, 10 becomes
                    ' -10. An empty discount gives 0.
                    Dim Rabatt As Double = clsRegieAuftrag.Auftrag.Rabatt
                    Positionen.Rabatt = 0
                    If Not UtilDouble.NumLeer(Rabatt) Then
                        Positionen.Rabatt = Rabatt * (-1)
                    End If
                    ' The quantity is read again, and an empty value is set to exactly 0.
                    Positionen.Stueck = UtilDouble.NZ(r("Menge"))
                    If UtilDouble.NumLeer(Positionen.Stueck) Then
                        Positionen.Stueck = 0.0
                    End If

                    ' Special codes replace the text and quantity: a blank line counts 1, while
                    ' page breaks and totals count 0. "ZU" keeps its values.
                    Select Case Positionen.Kennziffer
                        Case "LZ"
                            Positionen.Text1 = "Leerzeile wird eingefügt"
                            Positionen.Stueck = 1.0
                        Case "SV"
                            Positionen.Text1 = "Seitenvorschub"
                            Positionen.Stueck = 0.0
                        Case "SU"
                            Positionen.Text1 = "Summe bilden mit Endzusammenstellung"
                            Positionen.Stueck = 0.0
                        Case "ZU"

                    End Select
                    Positionen.DatenSchreiben()
                End If
            Next
        Catch XE As Exception
            MsgBox(XE.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' These delegates let calls on the wait window be routed through Invoke.
    ''' </summary>
    Private Delegate Sub del_FormWarteClose()
    Private Delegate Sub del_FormWarteStopSetzen()

    Private m_frmWarte As Regie_WarteFenster
    ''' <summary>
    ''' Creates the wait window on first use and updates its total and current counts. Passing False
    ''' stops it through Invoke on the window's own thread. m_frmWarte is not reset afterwards, so a
    ''' later batch reuses the same instance. All exceptions are swallowed, so display problems do
    ''' not stop the batch.
    ''' </summary>
    Private Sub DateienWarteAnzSetzen(ByVal WarteFensterAnzeigen As Boolean, ByVal AnzahlElemente As Integer, ByVal AktElement As Integer)
        Try
            If Not WarteFensterAnzeigen Then
                If m_frmWarte IsNot Nothing Then
                    Me.m_frmWarte.Invoke(New del_FormWarteStopSetzen(AddressOf m_frmWarte.StopSetzen))
                End If
            Else
                If m_frmWarte Is Nothing Then m_frmWarte = New Regie_WarteFenster
                m_frmWarte.AnzahlVorgänge = UtilInt.NZ(AnzahlElemente, 0)
                m_frmWarte.AktuellerVorgang = UtilInt.NZ(AktElement, 0)
                m_frmWarte.Show()
                m_frmWarte.AnzeigeSetzen()
            End If
        Catch XE As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point for the batch. PreisArt 0 opens the price dialog, and any other value is used
    ''' directly as the price choice. Returns False when the dialog is cancelled or an exception
    ''' occurs. Otherwise it returns True, including when no rows are selected.
    ''' </summary>
    Public Function WartungAnlegen(ByVal PreisArt As Byte, ByVal RechnerID As String) As Boolean Implements Quatero.Basis.IRegieDatenStapelverarbeitung.WartungAnlegen
        Dim RechnungZusammenfassen As Integer = 0
        Try
            Dim rs As DataTable
            ' The grouped query joins KleinteilStapelDruck on SortOrg and orders by its Sort
            ' column, so rows come in the order TabelleSortieren built for this ProgId.
            If RechnungZusammenfassen > 0 Then
                'Kundentempdaten nach Sortierung überprüfen und einen Tabelle mit Sortierung erstellen
                TabelleSortieren(RechnungZusammenfassen, RechnerID)
                Dim strsql As String
                strsql = "SELECT KD_Temp_AdressenArbeitsaufträge.*,RechAdr.zuHänden As Rech_zuHänden, RechAdr.Name3 As Rech_Name3 FROM KD_TEMP_AdressenArbeitsAufträge"
                strsql = strsql & " LEFT JOIN Adressen As RechAdr ON (KD_TEMP_AdressenArbeitsAufträge.Rech_AdrNummer=RechAdr.Nummer AND KD_TEMP_AdressenArbeitsAufträge.Rech_AdrGruppe=RechAdr.Gruppe)"
                strsql = strsql & " INNER JOIN KleinteilStapelDruck ON KleinteilStapelDruck.SortOrg = KD_Temp_AdressenArbeitsaufträge.Sort"
                strsql = strsql & " WHERE isnull(KD_TEMP_AdressenArbeitsAufträge.Selektiert,0)<>0 And isnull(KD_TEMP_AdressenArbeitsAufträge.Übergeben,0)=0"
                strsql = strsql & " AND KD_Temp_AdressenArbeitsaufträge.RechnerID='" & SqlText(RechnerID) & "'"
                strsql = strsql & " AND KleinteilStapelDruck.ProgID='" & SqlText(m_ProgId) & "'"
                strsql = strsql & " ORDER BY KleinteilStapelDruck.Sort;"
                rs = RegieAuftrag.SqlConnector.GetData(strsql)
            Else
                ' This query takes only rows that are selected and not yet transferred for this
                ' workstation. Ordering by invoice address puts equal invoice addresses next to
                ' each other, which the key comparison in the loop relies on.
                Dim strSQL1 As String = "SELECT KD_TEMP_AdressenArbeitsAufträge.*, RechAdr.zuHänden As Rech_zuHänden, RechAdr.Name3 As Rech_Name3 FROM KD_TEMP_AdressenArbeitsAufträge LEFT JOIN Adressen As RechAdr ON (KD_TEMP_AdressenArbeitsAufträge.Rech_AdrNummer=RechAdr.Nummer AND KD_TEMP_AdressenArbeitsAufträge.Rech_AdrGruppe=RechAdr.Gruppe) WHERE isnull(KD_TEMP_AdressenArbeitsAufträge.Selektiert,0)<>0 And isnull(KD_TEMP_AdressenArbeitsAufträge.Übergeben,0)=0 AND RechnerID='" & SqlText(RechnerID) & "' ORDER BY Rech_AdrGruppe, Rech_AdrNummer"
                rs = RegieAuftrag.SqlConnector.GetData(strSQL1)
            End If
            Dim strAuftragsID As String = ""
            Dim MerkeKundenID As Double
            Dim MehrRechnungenVorhanden As Boolean = False
            Dim clsRegieAuftrag As New RegieAuftrag
            If rs.Rows.Count > 0 Then
                Dim strAuftragsNummer As String
                If UtilInt.NZ(PreisArt, 0) = 0 Then
                    ' The dialog is pre-filled with the first row's fitter. It also supplies the
                    ' grouping mode: 0 gives each row its own header, 1 groups by work site and 2
                    ' groups by invoice address.
                    Dim f As New Regie_PreisWahl
                    f.MonteurSuchname = UtilString.NZ(rs.Rows(0)("Monteur"))
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Me.Preiswahl = f.PreisWahl
                        RechnungZusammenfassen = f.RechnungZusammenfassen
                        Me.WunschMonteur_Nummer = f.Monteur
                        Me.WunschMonteur_Suchname = UtilString.NZ(f.MonteurSuchname)
                        Me.WunschMonteur_Name1 = UtilString.NZ(f.MonteurName1)
                        Me.Gewerk = f.Gewerk
                        Me.Kostenstelle = f.Kostenstelle
                    Else
                        Return False
                    End If
                Else
                    Me.Preiswahl = PreisArt
                End If
                MehrRechnungenVorhanden = False
                Dim AusstattungsCounter As Integer = 0
                Dim VorgangsArt As RegieAuftrag.RegieArten = RegieAuftrag.RegieArten.Wartungsauftrag 'VorgangsArt Vorbelegen...
                Me.DateienWarteAnzSetzen(True, rs.Rows.Count, 0)
                '====================================================
                'Wartungsauftrag anlegen
                '====================================================
                Dim AktDatei As Integer = 1
                Dim VorgangkopfSchreiben As Boolean = True
                For Each r As DataRow In rs.Rows
                    VorgangkopfSchreiben = True
                    Me.DateienWarteAnzSetzen(True, rs.Rows.Count, AktDatei)
                    strAuftragsNummer = ""
                    ' Rows are checked again for selected and not transferred, so rows that fail
                    ' this test are skipped but still counted in the progress total.
                    If UtilBool.NZ(r("Selektiert")) And Not UtilBool.NZ(r("Übergeben")) Then
                        VorgangsArt = Me.VorgangsArtBestimmen(r)
                        Me.RechnungSchreiben = (VorgangsArt = RegieAuftrag.RegieArten.Wartungsrechnung)
                        ' In mode 2 a new header starts only when the invoice key changes.
                        ' MerkeKundenID holds group and number concatenated and converted to a
                        ' number; for example, group 1 and number 4711 give 14711.
                        ' MehrRechnungenVorhanden is True when the workstation has more than one
                        ' temp row for that invoice address.
                        If RechnungZusammenfassen = 2 Then 'Prüfen ob nur Rechnungsadresse gleich
                            If (MerkeKundenID <> (r("Rech_AdrGruppe") & r("Rech_AdrNummer"))) Then
                                AusstattungsCounter = 0
                                MehrRechnungenVorhanden = (RegieAuftrag.SqlConnector.DCount("Rech_AdrNummer", "KD_TEMP_AdressenArbeitsAufträge", "Rech_AdrGruppe=" & r("Rech_AdrGruppe") & " AND Rech_AdrNummer=" & r("Rech_AdrNummer") & " AND KD_Temp_AdressenArbeitsaufträge.RechnerID='" & SqlText(RechnerID) & "'") > 1)
                                VorgangkopfSchreiben = Me.KopfdatenSetzen(clsRegieAuftrag, r, strAuftragsNummer, MehrRechnungenVorhanden)
                                MerkeKundenID = r("Rech_AdrGruppe") & r("Rech_AdrNummer")
                            End If
                        ElseIf (RechnungZusammenfassen = 1) Then 'Arbeitsstelle + Rechnungsadresse muss gleich sein
                            If (MerkeKundenID <> (r("AdrGruppe") & r("AdrNummer"))) Then
                                AusstattungsCounter = 0
                                MehrRechnungenVorhanden = (RegieAuftrag.SqlConnector.DCount("AdrNummer", "KD_TEMP_AdressenArbeitsAufträge", "AdrGruppe=" & r("AdrGruppe") & " AND AdrNummer=" & r("AdrNummer") & " AND KD_Temp_AdressenArbeitsaufträge.RechnerID='" & SqlText(RechnerID) & "'") > 1)
                                'Neue Auftragsnummer einlesen und Kopfdaten schreiben
                                VorgangkopfSchreiben = Me.KopfdatenSetzen(clsRegieAuftrag, r, strAuftragsNummer, False)
                                MerkeKundenID = r("AdrGruppe") & r("AdrNummer")
                            End If
                        Else
                            ' Without grouping, every row gets its own header, and the counter
                            ' restarts for each row.
                            AusstattungsCounter = 0
                            VorgangkopfSchreiben = Me.KopfdatenSetzen(clsRegieAuftrag, r, strAuftragsNummer, False)
                        End If
                        ' The work site address is cleared when exactly one record has already
                        ' been added to the current header. This applies in every mode except 1.
                        If AusstattungsCounter = 1 And RechnungZusammenfassen <> 1 Then
                            clsRegieAuftrag.AdresseArbeit = Nothing
                        End If
                        ' Work orders get no lines here, and neither do rows whose header could
                        ' not be created.
                        If VorgangsArt <> RegieAuftrag.RegieArten.Arbeitsauftrag And VorgangkopfSchreiben Then 'Bei Arbeitsauftrag erst bei der Rechnungsschreibung korrektes Material anlegen
                            ' This empty branch repeats the early exit at the start of
                            ' VorgangsElementeAnlegen for maintenance orders without material.
                            If (VorgangsArt = RegieAuftrag.RegieArten.Wartungsauftrag) AndAlso VorgabenVerwalten.globalVorgaben.WA_OhneMaterial Then
                            Else
                                Me.VorgangsElementeAnlegen(clsRegieAuftrag.VorgangsNummer, VorgangsArt, r, RechnungZusammenfassen, MehrRechnungenVorhanden, clsRegieAuftrag)
                            End If
                            AusstattungsCounter += 1
                        End If
                        AktDatei += 1
                        'Temptabelle updaten mit Auftragsnummer
                        If VorgangkopfSchreiben Then 'Auftrag übernehmen
                            ' Links the temp row to the transaction and order number by its Sort
                            ' value. Rows with a failed header stay unlinked.
                            RegieAuftrag.SqlConnector.RunSql("Update KD_TEMP_AdressenArbeitsaufträge SET KT_VorgangsNr='" & clsRegieAuftrag.Auftrag.Nummer & "', KT_AuftragsNr='" & strAuftragsNummer & "' WHERE Sort=" & r("Sort"))
                        End If
                    End If
                Next
                '====================================================
                Me.DateienWarteAnzSetzen(False, 0, 0)
            End If
            Return True
        Catch XE As Exception
            MsgBox(XE.ToString)
            Return False
        End Try
    End Function

End Class
