''' <summary>
''' Builds fixed-layout order files from an order's positions, writes them to an OUT folder under
''' the order data path, sends them to the chosen supplier through clsFTPorder, and acts on the
''' reply. CreateAndSendBestellung drives the flow: it picks a file name for the supplier, and has
''' BWA_DatenErzeugen build one text line per position after the two check functions accept that
''' position. It then hands the file to SendeBestellung, which sends, archives and deletes it and
''' returns the reply string. That reply decides whether the user sees an error, the articles are
''' exported, or a report file is processed through clsMeldedatei. Umbestellen separately copies the
''' undelivered positions of an existing order into a new order on the owning form.
''' </summary>
Public Class clsBestellen

    ''' <summary>
    ''' Owning order form, passed to WaitHandler.show while the order is being sent.
    ''' </summary>
    Dim objGALRIVIK_order As GALRIVIK_OrderV2
    Dim objutil As New clsUtils
    ''' <summary>
    ''' Order settings handed to clsFTPorder and clsMeldedatei, and used for the archive path in
    ''' SendeBestellung; the OUT path comes from Grunddaten.SettingsOrder instead.
    ''' </summary>
    Dim settings As clsSettingsOrder
    Dim objStrings As New clsString
    ''' <summary>
    ''' Database handle passed on to report processing and to saveOrder in Umbestellen.
    ''' </summary>
    Dim objDB As clsBaseDB

    Public Sub New(ByRef frmGALRIVIK_Order As GALRIVIK_OrderV2, ByVal settings As clsSettingsOrder, SQLDB As clsBaseDB)
        objGALRIVIK_order = frmGALRIVIK_Order
        Me.settings = settings
        Me.objDB = SQLDB
    End Sub

    ''' <summary>
    ''' Returns BestellungAbgebrochen when no file content or file name can be made or the send
    ''' reply is "FAIL". Returns NichtAllesLieferbar only when the order's flags say a report was
    ''' processed and not everything is deliverable. Returns BestellungOK otherwise, including after
    ''' an "UNSURE" reply or an empty reply. The order is ByRef because the export and report steps
    ''' work on its positions.
    ''' </summary>
    Public Function CreateAndSendBestellung(ByRef order As clsBaseOrder) As BestellungSendenResult
        Dim BestellDatenString As String = ""
        Dim FTPFileName As String = ""
        Dim MeldedateiPfad As String = ""

        Dim objExport As New clsExport

        LogDB.LogEintrag(LOGMODUL.ORDER, "Bestellung wird gestartet, Vorgang: " & order.VorgangNr & " (Status: " & order.Status & ")")

        ' The file name needs the supplier only, so it is fixed before any data is built. An enum
        ' value with no case here leaves FTPFileName empty, and the check below then aborts the
        ' order.
        Select Case order.Barsortiment
            Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                FTPFileName = "Best_Koe_" & order.VorgangNr.ToString & "_" & objutil.getDateStringForFilename(True, False, False) & ".dat"
            Case BestellenBeiBarsortiment.KNV
                FTPFileName = "BEST_KNV_" & order.VorgangNr.ToString & "_" & objutil.getDateStringForFilename(True, False, False) & ".BWS"
            Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                FTPFileName = "BEST_Bratavan_" & order.VorgangNr.ToString & "_" & objutil.getDateStringForFilename(True, False, False) & ".XYZ"
            Case BestellenBeiBarsortiment.Umbreit
                ' The Umbreit name uses the own Verkehrsnummer and a differently flagged date
                ' string instead of the order number, and it has no extension.
                FTPFileName = "S_" & Grunddaten.UmbreitZugang.propVerkehrsnummer & "_" & objutil.getDateStringForFilename(False, False, False)
            Case BestellenBeiBarsortiment.IBU
                FTPFileName = "BEST_IBU_.BWA" & order.VorgangNr.ToString & "_" & objutil.getDateStringForFilename(True, False, False) & ".BWS"
            Case BestellenBeiBarsortiment.Buchfreund
                ' This route goes through an API object and returns its result at once, so no file
                ' is written and no wait indicator is shown.
                Dim objBuchfreundAPI As New clsBuchfreundAPI
                Return objBuchfreundAPI.startBestellung(order)
        End Select

        WaitHandler.show(objGALRIVIK_order)
        ' Both folders must exist before FileWriteLine writes into OUT and SendeBestellung copies
        ' into BestSend.
        objutil.checkAndCreateFolder(Grunddaten.SettingsOrder.PfadBestelldaten & "BestSend\")
        objutil.checkAndCreateFolder(Grunddaten.SettingsOrder.PfadBestelldaten & "OUT\")

        ' An empty string here means a position failed validation, and the user has already been
        ' told why.
        BestellDatenString = BWA_DatenErzeugen(order)

        ' Both values are needed to write and send the file; either one being empty aborts the
        ' order without sending anything.
        If BestellDatenString <> "" And FTPFileName <> "" Then
            ' FileMode.Create overwrites a file of the same name left in OUT.
            objutil.FileWriteLine(Grunddaten.SettingsOrder.PfadBestelldaten & "OUT\", FTPFileName, BestellDatenString, IO.FileMode.Create)
            LogDB.LogEintrag(LOGMODUL.ORDER, "Bestelldatei wurde erzeugt. (Datei: " & FTPFileName & ")")
            ' Returns "FAIL", "OK", "UNSURE", an empty string, or any other text, which is taken
            ' as the path of a report file.
            MeldedateiPfad = SendeBestellung(Grunddaten.SettingsOrder.PfadBestelldaten & "OUT\", FTPFileName, order.Barsortiment)

            ' An empty reply skips all handling and falls through to the final flag check.
            If MeldedateiPfad <> "" Then
                Select Case MeldedateiPfad
                    Case ""
                    Case "FAIL"
                        objutil.showMessageOK("Die Bestellung konnte nicht versendet werden.", "Fehler beim Senden")
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim bestellen - response: FAIL")

                        Try
                            Kill(FTPFileName)
                        Catch ex As Exception

                        End Try

                        ' Only this reply aborts after the file was written; the Kill above
                        ' ignores any error.
                        Return BestellungSendenResult.BestellungAbgebrochen

                    Case "OK"
                        'Artikel exportieren
                        If Grunddaten.SettingsOrder.ExportArtikelNachBestellung = True Then
                            Dim i As Integer
                            For i = 0 To order.Positionen.Count - 1
                                order.Positionen(i).WurdeBestellt = True
                                order.Positionen(i).WarenkorbMarkiert = True
                            Next
                            objExport.ExportListArtikel(order.Positionen)
                        End If

                        LogDB.LogEintrag(LOGMODUL.ORDER, "Bestellung erfolgreich übertragen - response: OK")
                        objutil.showPushInfo("Vielen dank für Ihren Auftrag." & vbCrLf & "Die Bestellung wurde erfolgreich versendet", 10)
                    ' After the warning and the delete attempt there is no Return, so the method
                    ' goes on to the final check and usually reports success.
                    Case "UNSURE"
                        objutil.showMessageOK("Die Bestellserver haben eine unerwartete Rückmeldung verursacht. Bitte kontaktieren Sie Ihr Barsortiment um sicher zu gehen, dass die Bestellung angekommen ist.", "Fehler beim Senden")
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim bestellen - response: UNSURE")

                        Try
                            Kill(FTPFileName)
                        Catch ex As Exception

                        End Try
                    ' Any other reply is treated as a report file path. The order goes ByRef into
                    ' processing before the final check reads its flags.
                    Case Else
                        Meldedatei_Verarbeiten(order, MeldedateiPfad)
                        objutil.showPushInfo("Vielen dank für Ihren Auftrag." & vbCrLf & "Die Bestellung wurde erfolgreich versendet", 10)
                End Select
            End If
        Else
            Return BestellungSendenResult.BestellungAbgebrochen
        End If

        ' Both flags are needed so that an order whose report was never processed is not reported
        ' as partly deliverable.
        If order.isAllesLieferbar = False And order.isMeldeDateiVerarbeitet = True Then
            Return BestellungSendenResult.NichtAllesLieferbar
        End If

        Return BestellungSendenResult.BestellungOK
    End Function

    ''' <summary>
    ''' A new clsMeldedatei is made for each call from the shared utility, settings and database
    ''' objects.
    ''' </summary>
    Private Sub Meldedatei_Verarbeiten(ByRef order As clsBaseOrder, PfadMeldedatei As String)
        Dim objMeldeDatei As New clsMeldedatei(objutil, settings, objDB)
        objMeldeDatei.MeldedateiVerarbeiten(order, PfadMeldedatei)
    End Sub

    ''' <summary>
    ''' Returns "" when the folder path is empty, the file is missing or the supplier has no case.
    ''' Returns "FAIL" only if the FTP object cannot be built. Otherwise it returns whatever the
    ''' supplier's send method replies.
    ''' </summary>
    Private Function SendeBestellung(folderpath As String, filename As String, BestellenBei As BestellenBeiBarsortiment) As String
        Dim objFTP As clsFTPorder
        Dim strResponse As String = ""
        Dim strUmbAnsprechpartner As String = ""

        If folderpath <> "" Then
            If IO.File.Exists(folderpath & filename) Then
                Try
                    objFTP = New clsFTPorder(settings)
                Catch ex As Exception
                    objutil.showMessageOK("Beim Aufrufen einer Programmkomponente (FTP) ist ein Fehler aufgetreten. Bitte Informieren Sie den Nordwerk Support.", "SCHWERER FEHLER")
                    Return "FAIL"
                End Try


                ' strUmbAnsprechpartner only names the archive copy. An enum value with no case
                ' sends nothing, but the file is still archived with an empty name part and then
                ' deleted.
                Select Case BestellenBei
                    Case BestellenBeiBarsortiment.KNV
                        strResponse = objFTP.sendOrder_KNV(folderpath, filename, Grunddaten.KNVZugang)
                        strUmbAnsprechpartner = "KNV"
                    Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                        strResponse = objFTP.sendOrder_KOE(folderpath, filename, Grunddaten.KOEZugang)
                        strUmbAnsprechpartner = "KOE"
                    Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                        strResponse = objFTP.sendOrder_Bratavan(folderpath, filename, Grunddaten.BratavanZugang)
                        strUmbAnsprechpartner = "Bratavan"
                    Case BestellenBeiBarsortiment.Umbreit
                        strResponse = objFTP.sendOrder_Umbreit(folderpath, filename, Grunddaten.UmbreitZugang)
                        strUmbAnsprechpartner = "Umbreit"
                    Case BestellenBeiBarsortiment.IBU
                        strResponse = objFTP.sendOrder_IBU(folderpath, filename, Grunddaten.IBUZugang)
                        strUmbAnsprechpartner = "IBU"
                End Select

                ' The copy comes before the delete in one Try. If the copy throws, the Kill is
                ' skipped as well and the file stays in the folder, but the send reply is still
                ' returned.
                Try
                    'Bestelldatei Archivieren
                    System.IO.File.Copy(folderpath & filename, settings.PfadBestelldaten & "\BestSend\" & "Best_" & strUmbAnsprechpartner & "_" & objutil.getDateStringForFilename(True, False, False) & ".txt")
                    'Bestellung löschen
                    Kill(folderpath & filename)
                Catch ex As Exception

                End Try
            End If
        End If

        Return strResponse
    End Function

    ''' <summary>
    ''' Opens a follow-up order for positions with an outstanding quantity, after up to three Yes/No
    ''' prompts. Returns False when the user declines a repeat, or when an exception is thrown.
    ''' Returns True otherwise, even when the status does not fit or nothing was moved.
    ''' </summary>
    Public Function Umbestellen(objorder As clsBaseOrder, ByVal BestellenBei As BestellenBeiBarsortiment, frmGALRIVIKOrder As GALRIVIK_OrderV2) As Boolean
        Dim listArtikel As List(Of clsBaseArtikel) = Nothing
        Dim objArtikel As clsBaseArtikel
        Try

            If objorder IsNot Nothing Then
                ' Only orders with status "LT", or with status "BE" where not everything is
                ' deliverable, can be reordered; any other status skips straight to the list
                ' check, which finds nothing.
                If (objorder.Status = "LT") Or (objorder.Status = "BE" And objorder.isAllesLieferbar = False) Then
                    If objorder.isUmbestellt Then
                        If objutil.showMessageYesNo("Dieser Vorgang wurde bereits umbestellt, soll er nochmal umbestellt werden?", "Umbestellen", "Vorgang nochmal umbestellen", "Vorgang nicht umbestellen", MessageBoxStyle.Standard) = vbNo Then
                            Return False
                        End If
                    End If

                    ' Answering No leaves listArtikel as Nothing, so the order is neither changed
                    ' nor saved and no new order is made.
                    If objutil.showMessageYesNo("Sollen allen nicht vollständig gelieferten Titel in einen neuen Vorgang verschoben werden?", "Umbestellen", "Titel umbestellen", "Nicht umbestellen", MessageBoxStyle.Standard) = vbYes Then
                        listArtikel = New List(Of clsBaseArtikel)
                        For i As Integer = 0 To objorder.Positionen.Count - 1
                            ' Only positions with fewer items assigned than ordered are
                            ' candidates.
                            If objorder.Positionen(i).MengeBestellen > objorder.Positionen(i).MengeZugeweiesen Then
                                Dim objConvert As New clsConvert
                                ' Stripping leading zeros lets "017" and "17" match the same case.
                                Select Case objConvert.removeLeadingNullFromString(objorder.Positionen(i).Meldenummer, "")
                                    ' For these report codes, a position is moved only when FTP
                                    ' sending is active for KNV, Umbreit, Bratavan or IBU. The
                                    ' Könemann setting is not checked here.
                                    Case "17", "19", "24", "41", "43", "60", "61", "62"
                                        If Grunddaten.KNVZugang.FTPSendenAktiv = True Or Grunddaten.UmbreitZugang.FTPSendenAktiv = True Or Grunddaten.BratavanZugang.FTPSendenAktiv Or Grunddaten.IBUZugang.FTPSendenAktiv Then
                                            ' Positions already marked Vormerken are never moved,
                                            ' whatever their report code.
                                            If objorder.Positionen(i).Vormerken = False Then
                                                objArtikel = CType(objorder.Positionen(i).Clone(), clsBaseArtikel)
                                                ' A publisher order at Könemann or Bratavan keeps the
                                                ' publisher route of that supplier. All other
                                                ' positions go to the supplier chosen by the caller.
                                                If objArtikel.Verlagsbestellung = True And objArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann Then
                                                    objArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
                                                ElseIf objArtikel.Verlagsbestellung = True And objArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan Then
                                                    objArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
                                                Else
                                                    objArtikel.BestellenBei = BestellenBei
                                                End If

                                                ' The copy orders only what is still open; for
                                                ' example, 5 ordered with 2 assigned gives a new
                                                ' position for 3.
                                                objArtikel.MengeBestellen = objArtikel.MengeBestellen - objArtikel.MengeZugeweiesen
                                                listArtikel.Add(objArtikel)
                                            End If
                                        End If
                                    Case Else
                                        If objorder.Positionen(i).Vormerken = False Then
                                            objArtikel = CType(objorder.Positionen(i).Clone(), clsBaseArtikel)
                                            objArtikel.BestellenBei = BestellenBei
                                            objArtikel.MengeBestellen = objArtikel.MengeBestellen - objArtikel.MengeZugeweiesen
                                            listArtikel.Add(objArtikel)
                                        End If
                                End Select
                            End If
                        Next
                        ' The original order is marked and saved even when no position qualified,
                        ' so it is closed without a follow-up order.
                        objorder.isUmbestellt = True
                        objorder.BestellungGeschlossen = True
                        objutil.saveOrder(objorder, settings.PfadBestelldaten, objDB, True)
                    End If
                End If

                ' listArtikel is Nothing when the user declined the move, and empty when no
                ' position qualified; in both cases no order is created.
                If listArtikel IsNot Nothing AndAlso listArtikel.Count > 0 Then
                    If objutil.showMessageYesNo("Soll bei allen nicht lieferbaren Positionen das Vormerkkennzeichen gesetzt werden?", "Vormerken?", "Vormerken", "Nicht vormerken", MessageBoxStyle.Standard) = vbYes Then
                        For i As Integer = 0 To listArtikel.Count - 1
                            ' The answer applies to all moved positions together, and a Yes only
                            ' adds the mark.
                            listArtikel(i).Vormerken = True
                        Next
                    End If
                    ' The new order is built by the form from the cloned positions, so the
                    ' original order's positions are left unchanged.
                    frmGALRIVIKOrder.createOrder(listArtikel, True, True)
                End If
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Accepts a position if it has any one of the six numbers, whichever supplier it goes to; only
    ''' a position with all six empty is rejected.
    ''' </summary>
    Private Function checkPositionBestNummer(artikel As clsBaseArtikel, Barsortiment As BestellenBeiBarsortiment) As Boolean
        If artikel.EAN = "" And artikel.ISBN = "" And artikel.KNVNummer = "" And artikel.BratavanNummer = "" And artikel.KOENummer = "" And artikel.UmbreitNummer = "" Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Decides whether the Verkehrsnummer that BWA_DatenErzeugen will write for this position is
    ''' set. A stock order (LagerBestellung) needs the supplier's stock number, and any other order
    ''' needs the normal one.
    ''' </summary>
    Private Function checkPositionVKN(artikel As clsBaseArtikel, Barsortiment As BestellenBeiBarsortiment) As Boolean
        Select Case Barsortiment
            Case BestellenBeiBarsortiment.KNV
                If artikel.LagerBestellung = False And Grunddaten.KNVZugang.propVerkehrsnummer <> "" Then
                    Return True
                ElseIf artikel.LagerBestellung = True And Grunddaten.KNVZugang.propVerkehrsnummerLager <> "" Then
                    Return True
                Else
                    Return False
                End If
            Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                If artikel.LagerBestellung = False And Grunddaten.KOEZugang.propVerkehrsnummer <> "" Then
                    Return True
                ElseIf artikel.LagerBestellung = True And Grunddaten.KOEZugang.propVerkehrsnummerLager <> "" Then
                    Return True
                Else
                    Return False
                End If
            Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                If artikel.LagerBestellung = False And Grunddaten.BratavanZugang.propVerkehrsnummer <> "" Then
                    Return True
                ElseIf artikel.LagerBestellung = True And Grunddaten.BratavanZugang.propVerkehrsnummerLager <> "" Then
                    Return True
                Else
                    Return False
                End If
            Case BestellenBeiBarsortiment.Umbreit
                If artikel.LagerBestellung = False And Grunddaten.UmbreitZugang.propVerkehrsnummer <> "" Then
                    Return True
                ElseIf artikel.LagerBestellung = True And Grunddaten.UmbreitZugang.propVerkehrsnummerLager <> "" Then
                    Return True
                Else
                    Return False
                End If
            Case BestellenBeiBarsortiment.IBU
                ' This checks IBUVerkehrsnummer, but the line also writes EigeneVerkehrsnummer as
                ' the own number, and that one is not checked here.
                If Grunddaten.IBUZugang.IBUVerkehrsnummer <> "" Then
                    Return True
                Else
                    Return False
                End If

            Case Else
                ' Every other value is rejected, so BWA_DatenErzeugen stops at the first position.
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Builds one line per position, each ending in "*9999" and CRLF. Each line holds a record
    ''' type, the own number and the supplier number (each padded to 10), today's date, the order
    ''' reference, an article number (13) with qualifier, a quantity, a unit code and then optional
    ''' "*"-tagged fields. It returns "" when the order has no positions, or when any position fails
    ''' a check; lines built before that are then discarded.
    ''' </summary>
    Private Function BWA_DatenErzeugen(order As clsBaseOrder) As String
        Dim returnstring As String = ""
        Dim objEan As New clsEAN

        For iposition As Integer = 0 To order.Positionen.Count - 1
            ' Validation runs per position inside the loop, so the first bad position ends the
            ' build with a message.
            If checkPositionBestNummer(order.Positionen(iposition), order.Barsortiment) = False Then
                objutil.showMessageOK("Der Bestellvorgang kann nicht abgesendet werden, da eine oder mehrere Positionen keine Bestellnummer besitzen.", "Fehler in den Positionen")
                Return ""
            End If

            If checkPositionVKN(order.Positionen(iposition), order.Barsortiment) = False Then
                objutil.showMessageOK("Bestellung kann nicht abgeschlossen werden, da eine Verkehrsnummer nicht eingetragen ist.", "Fehler in den Einstellungen")
                Return ""
            End If

            ' The record type is "B103" only for IBU with BestellsatzAustria set; every other case
            ' writes "B101".
            If Grunddaten.IBUZugang.BestellsatzAustria = True And order.Barsortiment = BestellenBeiBarsortiment.IBU Then
                returnstring = returnstring & "B103"
            Else
                returnstring = returnstring & "B101"
            End If

            ' The own Verkehrsnummer is trimmed and padded on the right to 10 characters; for
            ' example, "12345" becomes "12345" plus five spaces. A longer value is not cut.
            Select Case order.Barsortiment
                Case BestellenBeiBarsortiment.KNV
                    If order.Positionen(iposition).LagerBestellung = True Then
                        returnstring = returnstring & Trim(Grunddaten.KNVZugang.propVerkehrsnummerLager.ToString).PadRight(10)
                    Else
                        returnstring = returnstring & Trim(Grunddaten.KNVZugang.propVerkehrsnummer.ToString).PadRight(10)
                    End If

                Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                    If order.Positionen(iposition).LagerBestellung = True Then
                        returnstring = returnstring & Trim(Grunddaten.KOEZugang.propVerkehrsnummerLager.ToString).PadRight(10)
                    Else
                        returnstring = returnstring & Trim(Grunddaten.KOEZugang.propVerkehrsnummer.ToString).PadRight(10)
                    End If

                Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                    If order.Positionen(iposition).LagerBestellung = True Then
                        returnstring = returnstring & Trim(Grunddaten.BratavanZugang.propVerkehrsnummerLager.ToString).PadRight(10)
                    Else
                        returnstring = returnstring & Trim(Grunddaten.BratavanZugang.propVerkehrsnummer.ToString).PadRight(10)
                    End If

                Case BestellenBeiBarsortiment.Umbreit
                    If order.Positionen(iposition).LagerBestellung = True Then
                        returnstring = returnstring & Trim(Grunddaten.UmbreitZugang.propVerkehrsnummerLager.ToString).PadRight(10)
                    Else
                        returnstring = returnstring & Trim(Grunddaten.UmbreitZugang.propVerkehrsnummer.ToString).PadRight(10)
                    End If

                Case BestellenBeiBarsortiment.IBU
                    returnstring = returnstring & Trim(Grunddaten.IBUZugang.EigeneVerkehrsnummer.ToString).PadRight(10)
            End Select

            ' Qualifier for the own number just written.
            returnstring = returnstring & "VD"

            ' The supplier number is followed by its own qualifier, so every case appends either
            ' "VD" or "IB".
            Select Case order.Barsortiment
                Case BestellenBeiBarsortiment.KNV
                    If order.Positionen(iposition).Verlagsbestellung = True Then
                        returnstring = returnstring & Trim(Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt).PadRight(10) & "VD"
                    Else
                        returnstring = returnstring & Trim(Grunddaten.KNVZugang.VKN_KNV_BS).PadRight(10) & "VD"
                    End If
                ' Publisher orders through Könemann or Bratavan send "0" with qualifier IB instead of
                ' the supplier's Verkehrsnummer.
                Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                    If order.Positionen(iposition).Verlagsbestellung = True Then
                        returnstring = returnstring & "0".PadRight(10) & "IB"
                    Else
                        returnstring = returnstring & Trim(Grunddaten.KOEZugang.VerkehrsnummerVonKOE).PadRight(10) & "VD"
                    End If
                Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                    If order.Positionen(iposition).Verlagsbestellung = True Then
                        returnstring = returnstring & "0".PadRight(10) & "IB"
                    Else
                        ' This supplier number is padded on the left, so it is right-aligned in
                        ' its 10 characters.
                        returnstring = returnstring & Trim(Grunddaten.BratavanZugang.VerkehrsnummerVonBratavan).PadLeft(10) & "VD"
                    End If
                Case BestellenBeiBarsortiment.Umbreit
                    returnstring = returnstring & Trim(Grunddaten.UmbreitZugang.VerkehrsnummerVonUmbreit).PadRight(10) & "VD"
                Case BestellenBeiBarsortiment.IBU
                    returnstring = returnstring & Trim(Grunddaten.IBUZugang.IBUVerkehrsnummer).PadRight(10) & "VD"
            End Select

            ' Today's date as eight digits, year then zero-padded month and day.
            returnstring = returnstring & Date.Now.Year.ToString & Format(Date.Now.Month, "00") & Format(Date.Now.Day, "00")
            ' The order number is filled with zeros on the right to six characters and the
            ' internal line number with zeros on the left to four. For example, order 123 and line
            ' "7" give "123000" and "0007".
            returnstring = returnstring & order.VorgangNr.ToString.PadRight(6, "0"c) & order.Positionen(iposition).LfdNrIntern.PadLeft(4, "0"c)

            ' EAN takes precedence over ISBN, and both have hyphens removed. Supplier-specific
            ' numbers are used only for their own supplier, and a Bratavan number is also accepted
            ' for Könemann.
            If order.Positionen(iposition).EAN <> "" Then
                objEan.Value = order.Positionen(iposition).EAN
                ' Removing hyphens lets a hyphenated value fit 13 characters. The value is padded
                ' to 13 but not cut.
                returnstring = returnstring & Replace(order.Positionen(iposition).EAN, "-", "").PadRight(13)
                returnstring = returnstring & "EN"
            ElseIf order.Positionen(iposition).ISBN <> "" Then
                objEan.Value = order.Positionen(iposition).ISBN
                returnstring = returnstring & Replace(order.Positionen(iposition).ISBN, "-", "").PadRight(13)
                returnstring = returnstring & "IB"
            ElseIf order.Positionen(iposition).KNVNummer <> "" And order.Barsortiment = BestellenBeiBarsortiment.KNV Then
                returnstring = returnstring & order.Positionen(iposition).KNVNummer.PadRight(13)
                returnstring = returnstring & "KN"
            ElseIf order.Positionen(iposition).BratavanNummer <> "" And (order.Barsortiment = BestellenBeiBarsortiment.Bratavan Or order.Barsortiment = BestellenBeiBarsortiment.Bratavan_Verlag Or order.Barsortiment = BestellenBeiBarsortiment.Könemann Or order.Barsortiment = BestellenBeiBarsortiment.Könemann_Verlag) Then
                returnstring = returnstring & order.Positionen(iposition).BratavanNummer.PadRight(13)
                returnstring = returnstring & "LI"
            ElseIf order.Positionen(iposition).UmbreitNummer <> "" And order.Barsortiment = BestellenBeiBarsortiment.Umbreit Then
                returnstring = returnstring & order.Positionen(iposition).UmbreitNummer.PadRight(13)
                returnstring = returnstring & "UM"
            End If

            ' When none of the number branches above matched, for example a position with only a
            ' KNV number sent to Umbreit, no number or qualifier is written, and the quantity
            ' follows the reference directly. The quantity is zero-padded to four digits, so 12
            ' becomes "0012"; more digits are not cut.
            returnstring = returnstring & order.Positionen(iposition).MengeBestellen.ToString.PadLeft(4, "0"c)

            ' Every line gets exactly one of the two unit codes, chosen by PartieNutzen.
            If order.Positionen(iposition).PartieNutzen = True Then
                returnstring = returnstring & "NP"
            Else
                returnstring = returnstring & "ST"
            End If

            ' KNV adds one more field after the unit code when PartieNutzen is set.
            If order.Positionen(iposition).PartieNutzen = True And order.Barsortiment = BestellenBeiBarsortiment.KNV Then
                returnstring = returnstring & "*1021J"
            End If

            ' "*" is removed because it starts each optional field. The name is cut to 35
            ' characters for Könemann and Bratavan and to 40 for the others, and IBU gets no name
            ' field.
            If order.Positionen(iposition).Abholername <> "" Then
                If order.Barsortiment = BestellenBeiBarsortiment.Könemann Or order.Barsortiment = BestellenBeiBarsortiment.Könemann_Verlag Or order.Barsortiment = BestellenBeiBarsortiment.Bratavan Or order.Barsortiment = BestellenBeiBarsortiment.Bratavan_Verlag Then
                    returnstring = returnstring & "*9010" & Left(objStrings.UmlauteErsetzenXML(order.Positionen(iposition).Abholername).Replace("*", ""), 35)
                ElseIf order.Barsortiment <> BestellenBeiBarsortiment.IBU Then
                    returnstring = returnstring & "*9010" & Left(objStrings.UmlauteErsetzenXML(order.Positionen(iposition).Abholername).Replace("*", ""), 40)
                End If
            End If

            If order.Positionen(iposition).Abteilungskennzeichen <> "" Then
                ' The department mark is trimmed and has its umlauts replaced, but it keeps any
                ' "*" and is not shortened.
                returnstring = returnstring & "*1051" & Trim(objStrings.UmlauteErsetzenXML(order.Positionen(iposition).Abteilungskennzeichen))
            End If

            ' Publisher orders at Könemann or Bratavan get this extra field, matching the "IB"
            ' supplier field written above.
            Select Case order.Barsortiment
                Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                    If order.Positionen(iposition).Verlagsbestellung = True Then
                        returnstring = returnstring & "*100199999"
                    End If
                Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                    If order.Positionen(iposition).Verlagsbestellung = True Then
                        returnstring = returnstring & "*100199999"
                    End If
            End Select

            If order.Positionen(iposition).Bestellkennzeichen <> "" Then
                ' Trimming happens after "*" is removed and before the cut to 15 characters.
                returnstring = returnstring & "*1003" & Left(Trim(objStrings.UmlauteErsetzenXML(order.Positionen(iposition).Bestellkennzeichen).Replace("*", "")), 15)
            End If

            ' Publisher orders get neither the J nor the N field. Otherwise, Vormerken writes J,
            ' and N is written for every supplier except the Könemann, Bratavan and IBU cases,
            ' which get no field.
            If order.Positionen(iposition).Verlagsbestellung = False Then
                If order.Positionen(iposition).Vormerken = True Then
                    returnstring = returnstring & "*1045J"
                Else
                    Select Case order.Barsortiment
                        Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.IBU, BestellenBeiBarsortiment.Könemann_Verlag, BestellenBeiBarsortiment.Bratavan_Verlag

                        Case Else
                            returnstring = returnstring & "*1045N"
                    End Select
                End If
            End If

            ' The IBU clearing field is added only when a password is configured.
            If order.Barsortiment = BestellenBeiBarsortiment.IBU Then
                If Grunddaten.IBUZugang.ClearingPassword <> "" Then
                    returnstring = returnstring & "*9217" & Grunddaten.IBUZugang.ClearingPassword
                End If
            End If


            returnstring = returnstring & ""
            returnstring = returnstring & ""
            returnstring = returnstring & ""
            returnstring = returnstring & ""
            returnstring = returnstring & ""
            ' Each line ends with this closing tag and then CRLF, so the file has one line per
            ' position.
            returnstring = returnstring & "*9999"
            returnstring = returnstring & vbCrLf
        Next
        ' A non-empty result holds at least one full line, because validation failures return
        ' before anything is returned here.
        Return returnstring
    End Function


End Class
