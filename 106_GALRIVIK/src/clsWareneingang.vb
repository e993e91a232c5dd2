' Reads two kinds of fixed-width supplier files and applies them to stored orders. clsMeldedatei
' parses a report file into position records, copies report codes, assigned quantities,
' reservation flags and dates onto the matching order, and then saves it. clsWareneingang starts
' the supplier-specific downloads and collects delivery files from a folder by filename patterns.
' It parses their L101 lines into delivery positions, and ELSVerarbeiten moves each matching order
' in status BE to LL or LT before archiving the file. Both parsers read 1-based Mid columns and
' mark a malformed line Fehlerhaft instead of stopping.
Imports System.IO

Public Class clsMeldedatei
    Private objUtil As clsUtils
    Private settings As clsSettingsOrder
    Private objConvert As New clsConvert
    Private objStrings As New clsString
    Private objDB As clsBaseDB


    Public Sub New(objutil As clsUtils, settingsorder As clsSettingsOrder, ByRef SQLDB As clsBaseDB)
        objUtil = objutil
        objDB = SQLDB
        settings = settingsorder
    End Sub

    ''' <summary>
    ''' Returns True once matching positions are updated and the order is saved, and False if the
    ''' loop or the save throws. The parse and the log entry run before the Try, so an error there
    ''' reaches the caller. isAllesLieferbar is only ever set to False here, so its starting value
    ''' comes from the order.
    ''' </summary>
    Public Function MeldedateiVerarbeiten(ByRef order As clsBaseOrder, PfadMeldeDatei As String) As Boolean
        Dim meldedatei As New clsBaseMeldedatei(PfadMeldeDatei, Date.Now)
        meldedatei.Positionen = ParseMeldedatei(meldedatei.DateiPfad)
        LogDB.LogEintrag(LOGMODUL.ORDER, "Rückmeldung wird verarbeitet (Datei: " & PfadMeldeDatei & ")")
        Try

            Dim idx As Integer
            Dim idy As Integer
            For idx = 0 To meldedatei.Positionen.Count - 1
                ' Vorgangnr had its leading zeros removed during parsing, so a record with 00042
                ' is compared as 42. Any matching record marks the order as processed, even if
                ' none of its positions match.
                If meldedatei.Positionen(idx).Vorgangnr = order.VorgangNr Then
                    order.isMeldeDateiVerarbeitet = True
                    'Checken, ob hier nur eine einzige Bestellposition dabei ist, oder ob mehrere Positionen enthalten waren.

                    For idy = 0 To order.Positionen.Count - 1
                        ' Position numbers are compared after leading zeros are stripped, e.g.
                        ' "00003" becomes "3". And binds tighter than Or, so the Bratavan branch
                        ' needs a non-empty number, qualifier LI and equal trimmed values
                        ' together. EAN and ISBN are compared with hyphens removed.
                        If meldedatei.Positionen(idx).PositionsNr = order.Positionen(idy).LfdNrIntern AndAlso _
                            (meldedatei.Positionen(idx).Artikelnummer = Replace(order.Positionen(idy).EAN, "-", "") Or _
                            meldedatei.Positionen(idx).Artikelnummer = Replace(order.Positionen(idy).ISBN, "-", "") Or _
                            meldedatei.Positionen(idx).Artikelnummer <> "" And meldedatei.Positionen(idx).QualifierArtikelnummer = "LI" And Trim(meldedatei.Positionen(idx).Artikelnummer) = Trim(order.Positionen(idy).BratavanNummer)) Then

                            ' Each matching record overwrites these values, so if several records
                            ' match one position, the last one in the file wins.
                            order.Positionen(idy).Meldenummer = meldedatei.Positionen(idx).Meldenummer
                            order.Positionen(idy).MengeZugeweiesen = meldedatei.Positionen(idx).gelieferteTeilmenge
                            If meldedatei.Positionen(idx).Vormerkkennzeichen = "J" Then
                                order.Positionen(idy).Vormerken = True
                            Else
                                order.Positionen(idy).Vormerken = False
                            End If

                            'Prüfen ob nur teilweise lieferbar
                            If meldedatei.Positionen(idx).gelieferteTeilmenge < order.Positionen(idy).MengeBestellen Then
                                If order.Positionen(idy).Vormerken = False Then
                                    ' Leading zeros are removed before matching, so a code read as
                                    ' 021 is handled as 21. Without reservation, every code other
                                    ' than 21, 22 and 23 marks the order not fully deliverable.
                                    Select Case objConvert.removeLeadingNullFromString(order.Positionen(idy).Meldenummer, "")
                                        Case "21", "22", "23"
                                            'Nicht Lieferbar.
                                            'Liefertermin später
                                        Case Else
                                            order.isAllesLieferbar = False
                                    End Select
                                Else
                                    ' With reservation the rule is reversed: only the listed codes
                                    ' mark the order not fully deliverable, and all others leave
                                    ' it unchanged.
                                    Select Case objConvert.removeLeadingNullFromString(order.Positionen(idy).Meldenummer, "")
                                        Case "7", "17", "19", "24", "41", "43", "60", "61", "62"
                                            order.isAllesLieferbar = False
                                    End Select
                                End If
                            End If

                            order.Positionen(idy).Lieferbarkeitsdatum = meldedatei.Positionen(idx).Lieferdatum
                        End If
                    Next
                End If
            Next

            ' Saved after all records are applied, whether or not any record matched.
            objUtil.saveOrder(order, settings.PfadBestelldaten, Me.objDB, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Splits the file on vbNewLine, skips blank lines and reads each line by fixed 1-based
    ''' columns, e.g. Vorgangnr 39–43, PositionsNr 44–48, Artikelnummer 49–61, Meldenummer 64–66 and
    ''' quantity 76–79. Everything from column 80 is split on '*' into OptionalPart.
    ''' </summary>
    Private Function ParseMeldedatei(Dateipfad As String) As List(Of clsBaseMeldedateiPosition)
        Dim meldedatei As clsBaseMeldedateiPosition
        Dim strDatei As String = objUtil.FileToString(Dateipfad)
        Dim ar As String() = Split(strDatei, vbNewLine)

        Dim meldedateiliste As New List(Of clsBaseMeldedateiPosition)
        For idx = 0 To ar.Count - 1
            If Not Trim(ar(idx)) = "" Then
                meldedatei = New clsBaseMeldedateiPosition
                ' From here, an error in any statement jumps to Err_Handler, which flags the
                ' current record and resumes at the statement after the failing one. A bad line
                ' therefore still ends up in the list with whatever fields were read.
                On Error GoTo Err_Handler
                meldedatei.SatzArt = Mid(ar(idx), 1, 4)
                meldedatei.VKNAbsender = Trim(Mid(ar(idx), 5, 10))
                meldedatei.QualifierAbsender = Mid(ar(idx), 15, 2)
                ' A sender or receiver qualifier other than VD flags the record but does not drop
                ' it; it is still added to the list with Fehlerhaft set.
                If Not meldedatei.QualifierAbsender = "VD" Then
                    meldedatei.Fehlerhaft = True
                End If
                meldedatei.VKNEmpfaenger = Trim(Mid(ar(idx), 17, 10))
                meldedatei.QualifierEmpfaenger = Mid(ar(idx), 27, 2)
                If Not meldedatei.QualifierEmpfaenger = "VD" Then
                    meldedatei.Fehlerhaft = True
                End If
                meldedatei.ReferenznummerRueckmeldung = Mid(ar(idx), 29, 10)
                meldedatei.Vorgangnr = Trim(objConvert.removeLeadingNullFromString(Mid(ar(idx), 39, 5), ""))
                meldedatei.PositionsNr = Trim(objConvert.removeLeadingNullFromString(Mid(ar(idx), 44, 5), ""))
                meldedatei.Artikelnummer = Mid(ar(idx), 49, 13)
                meldedatei.QualifierArtikelnummer = Mid(ar(idx), 62, 2)
                meldedatei.Meldenummer = Trim(Mid(ar(idx), 64, 3))
                meldedatei.Vormerkkennzeichen = Trim(Mid(ar(idx), 67, 1))
                If meldedatei.Vormerkkennzeichen = "" Then 'Wenn es an der üblichen stelle nicht ist, dann prüfen, ob es im Bereich für die Zusatzinfos ist.
                    ' Falls back to the *1045 entry of the extra-data section when column 67 is
                    ' blank.
                    meldedatei.Vormerkkennzeichen = objStrings.ParseOnix(ar(idx), "*1045", "*", False)
                End If
                meldedatei.Lieferdatum = Trim(Mid(ar(idx), 68, 8))
                meldedatei.gelieferteTeilmenge = Trim(Mid(ar(idx), 76, 4))
                meldedatei.OptionalPart = Mid(ar(idx), 80).Split("*"c)
                meldedateiliste.Add(meldedatei)
            End If
        Next

        Return meldedateiliste
        Exit Function
Err_Handler:
        If Not meldedatei Is Nothing Then meldedatei.Fehlerhaft = True
        Resume Next
    End Function
End Class

''' <summary>
''' Holds a download client built from the same settings that supply the order data path used for
''' saving and archiving.
''' </summary>
Public Class clsWareneingang
    Private objElSLoader As clsFTPorder
    Private ELSfilter As String = ""
    Private objUtil As New clsUtils
    Private objConvert As New clsConvert
    Private settingsOrder As clsSettingsOrder
    Private objDB As clsBaseDB


    Public Sub New(Filter As String, settingsOrder As clsSettingsOrder, SQLDB As clsBaseDB)
        Me.ELSfilter = Filter
        Me.settingsOrder = settingsOrder
        objElSLoader = New clsFTPorder(settingsOrder)
        objDB = SQLDB
    End Sub

    ''' <summary>
    ''' Each doWareneingang method only forwards the supplier access object, the target folder and
    ''' True to the download client. The methods differ only in the receive method they call.
    ''' </summary>
    Public Sub doWareneingangKOE(objKOE As clsKOEZugang, SaveTo As String)
        objElSLoader.ReceiveELS_KOE(SaveTo, True, objKOE)
    End Sub

    Public Sub doWareneingangKNV(objKNV As clsKNVZugang, SaveTo As String)
        objElSLoader.ReceiveELS_KNV(SaveTo, True, objKNV)
    End Sub

    Public Sub doWareneingangUmbreit(objUmbreit As clsUmbreitZugang, SaveTo As String)
        objElSLoader.ReceiveELS_Umbreit(SaveTo, True, objUmbreit)
    End Sub

    Public Sub doWareneingangBratavan(objBratavan As clsBratavanZugang, SaveTo As String)
        objElSLoader.ReceiveELS_bratavan(SaveTo, True, objBratavan)
    End Sub

    ''' <summary>
    ''' Returns Nothing, after showing a message, when the folder is missing and cannot be created,
    ''' so callers must handle Nothing as well as an empty list. Patterns are searched in turn and
    ''' empty ones are skipped, so a file matched by two patterns is loaded twice. idx numbers the
    ''' files 1, 2, 3 across all patterns.
    ''' </summary>
    Public Function getELSList(Pfad As String, filter As String()) As List(Of clsBaseELS)
        Dim elsliste As New List(Of clsBaseELS)
        Dim ELS As clsBaseELS = Nothing
        Dim strELS As String = ""
        Dim idx As Integer = 0


        If Not Directory.Exists(Pfad) Then
            Try
                Directory.CreateDirectory(Pfad)
            Catch ex As Exception
                objUtil.showMessageOK("Der Pfad konnte nicht angelegt werden. Die ELS Verarbeitung wird nun geschlossen.", "Fehler beim Erstellen des Ordners")
                Return Nothing
            End Try
        End If

        For idx2 = 0 To filter.Count - 1
            If Not filter(idx2) = "" Then
                For Each Datei In Directory.GetFiles(Pfad, filter(idx2))
                    idx = idx + 1
                    ELS = New clsBaseELS(Datei, idx, File.GetCreationTime(Datei))
                    strELS = objUtil.FileToString(Datei)
                    ' A file that is empty or only whitespace is still listed, but its Positionen
                    ' stays at the clsBaseELS default.
                    If Trim(strELS) <> "" Then
                        ELS.Positionen = parseELS(strELS)
                    End If
                    elsliste.Add(ELS)
                Next
            End If
        Next

        Return elsliste
    End Function

    ''' <summary>
    ''' Every non-blank line becomes one position with the common header fields filled. Only L101
    ''' lines get delivery data, while M101 and any other record type keep just the header. Errors
    ''' flag the current position through the same On Error/Resume Next pattern as the report
    ''' parser.
    ''' </summary>
    Private Function parseELS(strPosition As String) As List(Of clsBaseELSPosition)
        Dim Liste As New List(Of clsBaseELSPosition)
        Dim ar As String() = Split(strPosition, vbNewLine)
        Dim meldePosition As clsBaseELSPosition = Nothing
        Dim rrr As String = ""

        For i = 0 To ar.Count - 1
            If Not Trim(ar(i)) = "" Then
                meldePosition = New clsBaseELSPosition
                On Error GoTo Err_Handler

                'Allgemeine Daten einfügen
                meldePosition.SatzArt = Mid(ar(i), 1, 4)
                meldePosition.VKNAbsender = Trim(Mid(ar(i), 5, 10))
                meldePosition.QualifierAbsender = Mid(ar(i), 15, 2)
                If Not meldePosition.QualifierAbsender = "VD" Then
                    meldePosition.Fehlerhaft = True
                End If
                meldePosition.VKNEmpfaenger = Trim(Mid(ar(i), 17, 10))
                meldePosition.QualifierEmpfaenger = Mid(ar(i), 27, 2)
                If Not meldePosition.QualifierEmpfaenger = "VD" Then
                    meldePosition.Fehlerhaft = True
                End If

                'Checken, welcher Satzart es ist und entsprechend den aussagekräftigen Teil einfügen.
                If meldePosition.SatzArt = "M101" Then
                ElseIf meldePosition.SatzArt = "L101" Then
                    insertLieferdaten(ar(i), meldePosition)
                End If

                Liste.Add(meldePosition)
            End If
        Next

        Return Liste
        Exit Function
Err_Handler:
        If Not meldePosition Is Nothing Then meldePosition.Fehlerhaft = True
        Resume Next
    End Function

    ''' <summary>
    ''' Fills the same header columns and applies the same VD checks that parseELS applies inline to
    ''' each line.
    ''' </summary>
    Private Sub insertMeldedaten(M101 As String, ByRef aPosition As clsBaseELSPosition)
        aPosition.SatzArt = Mid(M101, 1, 4)
        aPosition.VKNAbsender = Trim(Mid(M101, 5, 10))
        aPosition.QualifierAbsender = Mid(M101, 15, 2)
        If Not aPosition.QualifierAbsender = "VD" Then
            aPosition.Fehlerhaft = True
        End If
        aPosition.VKNEmpfaenger = Trim(Mid(M101, 17, 10))
        aPosition.QualifierEmpfaenger = Mid(M101, 27, 2)
        If Not aPosition.QualifierEmpfaenger = "VD" Then
            aPosition.Fehlerhaft = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the L101 delivery fields by fixed columns: slip date 29–36 as yyyyMMdd, slip number
    ''' 37–46, order number 51–60, article 61–73 with qualifier 74–75, quantity 76–79 and price
    ''' 80–94. Further fields are the price qualifier 95–96, WKZ 97–99, discount 100–107, VAT type
    ''' 108 and extra data from column 109.
    ''' </summary>
    Private Sub insertLieferdaten(L101 As String, ByRef aPosition As clsBaseELSPosition)
        aPosition.LieferscheinDatum = (objConvert.StringToDatetime(Mid(L101, 29, 8), "yyyyMMdd")).ToString
        aPosition.Lieferscheinnummer = Trim(objConvert.removeLeadingNullFromString(Mid(L101, 37, 10), ""))

        ' Leading zeros are removed so this matches VorgangNr.ToString in ELSVerarbeiten, e.g.
        ' 0000000042 becomes 42.
        aPosition.BestellungVorgangNr = objConvert.removeLeadingNullFromString(Mid(L101, 51, 10), "")
        aPosition.Artikelnummer = Mid(L101, 61, 13)
        aPosition.QualifierArtikelnummer = Mid(L101, 74, 2)

        aPosition.MengeGeliefert = Trim(objConvert.removeLeadingNullFromString(Mid(L101, 76, 4), ""))
        ' An empty result is stored as 0, so the quantity always holds a value.
        If aPosition.MengeGeliefert = "" Then
            aPosition.MengeGeliefert = "0"
        End If

        aPosition.Preis = getBWAPreis(Mid(L101, 80, 15))

        Dim QualPreis As String = UCase(Trim(Mid(L101, 95, 2)))
        ' The code is upper-cased and trimmed first, and an unknown code leaves QualifierPreis at
        ' its previous value.
        If QualPreis = "AP" Then
            aPosition.QualifierPreis = QuailifierPreisELS.Abonnementpreis
        ElseIf QualPreis = "FP" Then
            aPosition.QualifierPreis = QuailifierPreisELS.FreierPreis
        ElseIf QualPreis = "LP" Then
            aPosition.QualifierPreis = QuailifierPreisELS.GebundenerLadenpris
        ElseIf QualPreis = "SP" Then
            aPosition.QualifierPreis = QuailifierPreisELS.Subskriptionspreis
        ElseIf QualPreis = "VR" Then
            aPosition.QualifierPreis = QuailifierPreisELS.Vorbestelltpreis
        End If

        aPosition.QualifierWKZ = Trim(Mid(L101, 97, 3))
        Dim rrr As String = Mid(L101, 100, 8)
        ' The eight digits are read as four integer and four fractional digits, e.g. 00150000
        ' becomes 0015,0000, which CDbl parses with the current culture. A non-numeric field
        ' throws into the handler of parseELS, which flags the position and skips the fields after
        ' this one.
        aPosition.Rabatt = CDbl(Left(rrr, 4) & "," & Right(rrr, 4))

        Dim TypMWST As String = Trim(Mid(L101, 108, 1))
        ' Codes other than 0, 1 and 2 leave MWST unchanged.
        If TypMWST = "0" Then
            'Nicht festgelegt.
            aPosition.MWST = TypMWSTArt.NichtDefiniert
        ElseIf TypMWST = "1" Then
            aPosition.MWST = TypMWSTArt.Halb
        ElseIf TypMWST = "2" Then
            aPosition.MWST = TypMWSTArt.Voll
        End If
        aPosition.OptionalPart = Mid(L101, 109).Split("*"c)

    End Sub

    ''' <summary>
    ''' Example: 000000000012345 gives 1 from the first 11 digits once leading zeros are removed and
    ''' 2345 from the last four, so 1,2345 is parsed. A parse failure returns 0.
    ''' </summary>
    Private Function getBWAPreis(strText) As Double
        Dim strPreis As String = ""
        Dim Preis As Double = 0.0

        'Der Preis ist ohne Trennzeichen in einem 15 stelligen String gespeichert. Davon sind die ersten 11 stellen Euro und die letzten 4 Cent.
        strPreis = objConvert.removeLeadingNullFromString(Left(strText, 11), "0") & "," & Right(strText, 4)
        Try
            Preis = CDbl(strPreis)
        Catch ex As Exception
            Preis = 0.0
        End Try

        Return Preis
    End Function
    ''' <summary>
    ''' Only orders in status BE are touched. A delivery position matches when its zero-stripped
    ''' order number equals VorgangNr.ToString. The order then takes the slip date and number and
    ''' becomes LL and closed. The first order position whose EAN or ISBN equals the article number
    ''' gets the delivered quantity and a single discount entry, and setting idx3 to Count ends that
    ''' inner loop.
    ''' </summary>
    Public Sub ELSVerarbeiten(ELS As clsBaseELS, ByRef listOrders As List(Of clsBaseOrder))

        If Not ELS Is Nothing Then
            For idx = 0 To listOrders.Count - 1
                If listOrders(idx).Status = "BE" Then
                    For idx2 = 0 To ELS.Positionen.Count - 1
                        If ELS.Positionen(idx2).BestellungVorgangNr = listOrders(idx).VorgangNr.ToString Then
                            'Wenn das gleich ist, alle Daten vom ELS in den Bestellvorgang übertragen.
                            listOrders(idx).Lieferdatum = ELS.Positionen(idx2).LieferscheinDatum
                            listOrders(idx).Lieferscheinnummer = ELS.Positionen(idx2).Lieferscheinnummer
                            listOrders(idx).Status = "LL"
                            listOrders(idx).BestellungGeschlossen = True
                            For idx3 = 0 To listOrders(idx).Positionen.Count - 1
                                If ELS.Positionen(idx2).Artikelnummer = listOrders(idx).Positionen(idx3).EAN _
                                    Or ELS.Positionen(idx2).Artikelnummer = listOrders(idx).Positionen(idx3).ISBN Then
                                    listOrders(idx).Positionen(idx3).MengeZugeweiesen = ELS.Positionen(idx2).MengeGeliefert
                                    listOrders(idx).Positionen(idx3).Rabatt.clearCollection()
                                    listOrders(idx).Positionen(idx3).Rabatt.Add(ELS.Positionen(idx2).Rabatt.ToString)
                                    idx3 = listOrders(idx).Positionen.Count
                                End If
                            Next
                        End If
                    Next

                    'Checken, ob alles bestellt wurde.
                    For idx2 = 0 To listOrders(idx).Positionen.Count - 1
                        ' Any position with less assigned than ordered turns the order to LT and
                        ' stops the check. This also runs for BE orders that no delivery position
                        ' matched, which become LT if anything is outstanding.
                        If listOrders(idx).Positionen(idx2).MengeBestellen > listOrders(idx).Positionen(idx2).MengeZugeweiesen Then
                            listOrders(idx).Status = "LT"
                            idx2 = listOrders(idx).Positionen.Count
                        End If
                    Next

                    ' Each BE order is saved after the check, whether it was matched or not.
                    objUtil.saveOrder(listOrders(idx), settingsOrder.PfadBestelldaten, Me.objDB, True)
                End If
            Next
        End If

        'jetzt ist die Datei ordentlich verarbeitet worden; Zeit zum Archivieren.
        Try
            ' Copies the file into ELSArchiv under the Bestelldaten path with a date suffix and
            ' .txt, then passes the original to SendFileToPaperBin. Any exception here, including
            ' one from a Nothing ELS, is swallowed, so the method returns normally.
            objUtil.checkAndCreateFolder(settingsOrder.PfadBestelldaten & "\ELSArchiv")
            File.Copy(ELS.DateiPfad, settingsOrder.PfadBestelldaten & "\ELSArchiv\" & ELS.Dateiname & "_" & objUtil.getDateStringForFilename(True, False, False) & ".txt")
            objUtil.SendFileToPaperBin(ELS.DateiPfad)
        Catch ex As Exception
            'failed;
        End Try

    End Sub

    ''' <summary>
    ''' Erstellt eine ELS Datei und schreibt sie ins temporäre Verzeichnis
    ''' </summary>
    ''' <param name="objOrder">Bestellung, für die eine ELS Datei erstellt werden soll</param>
    Public Sub createELS(objOrder As clsBaseOrder)
        ' Runs only with a debugger attached and an order given; otherwise nothing is written.
        If Debugger.IsAttached And Not objOrder Is Nothing Then


            Dim strELS As String = ""

            For idx = 0 To objOrder.Positionen.Count - 1

                strELS = "L10199999     VD" & "11111     VD" & Date.Now.Year.ToString _
                    & Date.Now.Month.ToString & Date.Now.Day.ToString & "1234567890"

                ' Position number and VorgangNr are zero-padded to 5 and 10 digits, e.g. position
                ' 1 of order 42 gives 00001 and 0000000042.
                strELS = strELS & (idx + 1).ToString.PadLeft(5).Replace(" ", "0") _
                & objOrder.VorgangNr.ToString.PadLeft(10).Replace(" ", "0")

                ' Uses the EAN with qualifier EN when present, and otherwise the ISBN with hyphens
                ' removed and qualifier IS.
                If Not objOrder.Positionen(idx).EAN = "" Then
                    strELS = strELS _
                        & objOrder.Positionen(idx).EAN.Replace("-", "").PadRight(13) _
                        & "EN"
                Else
                    strELS = strELS _
                        & objOrder.Positionen(idx).ISBN.Replace("-", "").PadLeft(13) _
                        & "IS"
                End If

                strELS = strELS & "0001"
                strELS = strELS & "000000000000000"
                strELS = strELS & "LPEUR"
                strELS = strELS & "000030001"
                ' Each position produces one line written with FileMode.Append to a file named
                ' after VorgangNr in C:\TEMP\.
                objUtil.FileWriteLine("C:\TEMP\", objOrder.VorgangNr.ToString & ".els", strELS, FileMode.Append)
                strELS = ""
            Next
        End If

    End Sub

End Class
