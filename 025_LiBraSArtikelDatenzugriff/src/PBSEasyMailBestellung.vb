' Turns one supplier order into semicolon-separated order files and mails them as attachments to a
' configured address. LoadBestData reads the order lines together with article and customer
' reservation data and splits them into one or more PBSEasyBestellung objects, each made of a
' header record (100), position records (200) and an end record (300). WriteBestFiles writes each
' object to a file in a local folder, and SendeEmailBestellung sends all files in one mail and
' then deletes them. LoadBestData caches the supplier address row in aLieferant, which the sending
' methods read, so loading must run first. Option Compare Text makes the = string comparisons in
' this file case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables

Public Class PBSEasyMailBestellung
 

    ''' <summary>
    ''' Supplier address row shared between LoadBestData, which sets it, and the two mail methods,
    ''' which read its e-mail, name and customer number.
    ''' </summary>
    Dim aLieferant As Belletra.Basis.tblAdressen.AdressenRow = Nothing

    ''' <summary>
    ''' Returns one PBSEasyBestellung per group of order lines, an empty list when the order has no
    ''' lines with quantity above zero, or Nothing when the supplier has no GLN or an article has no
    ''' supplier article number.
    ''' </summary>
    Private Function LoadBestData(ByVal BestVorgangNr As Long) As List(Of PBSEasyBestellung)
        Dim dtBest As DataTable
        Dim adBest As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
        Dim alSum As List(Of PBSEasyBestellung) = New List(Of PBSEasyBestellung)
        Dim Lieferantennummer As Long
        ' Reset so that a failed supplier lookup below leaves Nothing rather than the supplier of
        ' an earlier call.
        aLieferant = Nothing

        Dim dtAnschrift As Belletra.Basis.tblAdressen.AdressenDataTable = Nothing
        Dim adAnschrift As New Belletra.Basis.tblAdressenTableAdapters.AdressenTableAdapter

        Dim adRes As New tblArtikel_KundenReservierungTableAdapters.Artikel_KundenReservierungTableAdapter

      
        ' Rows are sorted by customer number, processing mode and line number. The grouping loop
        ' depends on this order, because it only compares each row with the group currently open.
        dtBest = SqlConnect.GetData("SELECT isnull(k.KundenNr,0) as KundenNr, isnull(kd.VorgangNr, '') as ResVorgangNr, " & _
                                     " Isnull(k.Verarbeitungshinweis, '') as KundenreferenzNummer, isnull(k.InfoFlag, 0) as Verarbeitungsmodus, isnull(kd.LfdNr,0) as ResLfdNr, " & _
                                     " Isnull(a.GLN_Lieferant, '') as GLN_Lieferant, " & _
                                     " b.*, bd.LfdNr, bd.Artikelident as POS_Artikelident, bd.Menge as POS_Bestellmenge, " & _
                                     "a.ISBN as POS_EAN " & _
                                     " FROM Artikel_LieferantBestellungen b " & _
                                     "INNER JOIN Artikel_lieferantBestellungen_Details bd on b.VorgangNr = bd.VorgangNr " & _
                                     "INNER JOIN Artikel as a on bd.Artikelident = a.Artikelident " & _
                                     " LEFT OUTER JOIN Artikel_Kundenreservierung_Details kd on bd.VorgangNr = kd.Best_VorgangNr and bd.LfdNr = kd.Best_LfdNr " & _
                                     " LEFT OUTER JOIN Artikel_Kundenreservierung k on k.VorgangNr = kd.VorgangNr " & _
                                     "WHERE bd.Menge > 0 and b.VorgangNr=" & BestVorgangNr.ToString & " Order BY k.KundenNr, isnull(k.InfoFlag, 0), bd.LfdNr ASC")
        If dtBest IsNot Nothing Then
            If dtBest.Rows.Count > 0 Then
                ' All rows belong to the same order, so the supplier number is taken from the
                ' first row.
                Lieferantennummer = CLng(dtBest.Rows(0)("LieferantNr"))
                Try
                    ' Address group 3 is looked up by supplier number; any exception, such as a
                    ' missing row, is swallowed and aLieferant stays Nothing.
                    aLieferant = CType(adAnschrift.GetDataByGruppe_Nummer(CByte(3), CInt(Lieferantennummer)).Rows(0), Belletra.Basis.tblAdressen.AdressenRow)
                Catch ex As Exception

                End Try

                ' lKundenNr is the customer of the open group and i is its processing mode, with
                ' -1 meaning no group is open yet. iLfdNr numbers positions within a group and
                ' iLfdBest numbers the groups.
                Dim lKundenNr As Integer = -1
                Dim i As Integer = -1
                Dim iLfdNr As Integer = 0
                ' This initial object is replaced on the first row and is never added to the list.
                Dim sumBest As PBSEasyBestellung = New PBSEasyBestellung
                Dim iLfdBest As Integer = 0
                Dim newSumBest As Boolean = False
                For z As Integer = 0 To dtBest.Rows.Count - 1
                    newSumBest = False
                    ' A new group can start only on the first row, or when the open group's mode
                    ' is below 32 and this row's mode is 32. Example: rows (customer 0, mode 0),
                    ' (5, 0), (7, 32), (9, 32) give group 1 with customers 0 and 5, and group 2
                    ' with customers 7 and 9, because after i becomes 32 no further group starts.
                    If i = -1 Then
                        newSumBest = True
                    Else
                        ' Neue Bestellung aufgrund der unterschiedlichen Verarbeitungsarten starten
                        If i < 32 And CInt(dtBest.Rows(z)("Verarbeitungsmodus")) = 32 And Not CInt(dtBest.Rows(z)("Verarbeitungsmodus")) = i Then
                            newSumBest = True
                        End If

                    End If

                    ' A customer change alone does not split a group. The row must also qualify
                    ' through newSumBest.
                    If Not lKundenNr = CInt(dtBest.Rows(z)("KundenNr")) And newSumBest Then
                        ' Closes the previous group by storing its position count in the end
                        ' record.
                        sumBest.Satzende.AnzahlBestellpositionen = sumBest.Pos.Count
                        dtAnschrift = Nothing
                        sumBest = New PBSEasyBestellung
                        iLfdNr = 0
                        lKundenNr = CInt(dtBest.Rows(z)("KundenNr"))
                        i = CInt(dtBest.Rows(z)("Verarbeitungsmodus"))
                        If aLieferant.GLN.Trim = "" Then
                            Belletra.Basis.clsPushNotification.showPushInfo("Kein GLN beim Lieferanten gefunden. Bestellung wird abgebrochen.", 10)
                            Return Nothing
                        End If
                        ' The group is added before its positions are filled. Later changes still
                        ' reach it because the list holds the same object.
                        alSum.Add(sumBest)
                        ' Customer 0, the value the query substitutes for a missing reservation,
                        ' loads no address. dtAnschrift then stays Nothing, and no deviating
                        ' address is written.
                        If lKundenNr > 0 Then
                            dtAnschrift = adAnschrift.GetDataByGruppe_Nummer(CByte(1), lKundenNr)
                        End If
                        iLfdBest += 1
                        
                    End If
                    iLfdNr += 1

                    ' Header values are reassigned on every row, so the last row of a group
                    ' decides the creation date and the order timestamp.
                    sumBest.Kopf.AbsenderGLN = GlobalVar.getFirmierung.GLN
                    sumBest.Kopf.EmpfängerGLN = aLieferant.GLN
                    sumBest.Kopf.Erstellungsdatum = UtilDate.NZ(dtBest.Rows(z)("AnlageDatum"))
                    sumBest.Kopf.Bestelldatum = Now()
                    ' Order number is the order id plus the group counter, e.g. order 4711 gives
                    ' "4711-1", "4711-2".
                    sumBest.Kopf.Bestellnr = BestVorgangNr.ToString & "-" & _
                        iLfdBest.ToString
                    ' Only the first row of a group sets the end-customer reference and the
                    ' reference number, because later rows find the field already filled.
                    If sumBest.Kopf.Endkundenbestellnummer.Trim = "" Then sumBest.Kopf.Endkundenbestellnummer = CStr(dtBest.Rows(z)("KundenreferenzNummer").Trim)

                    If sumBest.Kopf.Referenznummer.Trim = "" Then sumBest.Kopf.Referenznummer = BestVorgangNr.ToString & dtBest.Rows(z)("LfdNr").ToString.PadLeft(3, "0"c)

                    ' Anschrift

                    If dtBest.Rows(z)("Verarbeitungsmodus") = 32 Then
                        ' Only mode-32 rows copy a deviating end-customer address, taken from the
                        ' customer that opened the group.
                        If dtAnschrift IsNot Nothing Then
                            Dim rw As Belletra.Basis.tblAdressen.AdressenRow
                            rw = CType(dtAnschrift.Rows(0), Belletra.Basis.tblAdressen.AdressenRow)
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Name1 = rw.Name1
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Name2 = rw.Name2
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Name3 = rw.Name3
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Strasse = rw.Strasse
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_PLZ = rw.PLZ
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Ort = rw.Ort
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Email = rw.eMail
                            sumBest.Kopf.AbweichendeEndkundenAnschrift_Telefon = rw.Telefon
                            ' An empty country or "D" (also "d" under text comparison) is written
                            ' as "DE"; any other value is copied unchanged.
                            If UtilString.NZ(dtAnschrift.Rows(0)("Land")) = "" Or UtilString.NZ(dtAnschrift.Rows(0)("Land")) = "D" Then
                                sumBest.Kopf.AbweichendeEndkundenAnschrift_Land = "DE"
                            Else
                                sumBest.Kopf.AbweichendeEndkundenAnschrift_Land = rw.Land
                            End If
                            rw = Nothing
                        End If

                    End If

                    Dim tmpPos As New PBSEasyBestellung_Pos
                    ' Supplier article number comes from [Artikel Einkauf] for this article and
                    ' supplier. A missing value aborts the whole order and discards groups built
                    ' so far.
                    tmpPos.LieferantenArtikelnummer = UtilString.NZ(SqlConnect.DLookUp("TitelNr", "[Artikel Einkauf]", "Artikelident=" & dtBest.Rows(z)("POS_Artikelident") & " AND LieferantNr=" & Lieferantennummer), "")
                    If tmpPos.LieferantenArtikelnummer.Trim = "" Then
                        Belletra.Basis.clsPushNotification.showPushInfo("Keine Artikelnummer des Lieferanten für Artikel EAN " & dtBest.Rows(z)("POS_EAN") & " gefunden. Bestellung wird abgebrochen.", 10)
                        Return Nothing
                    End If
                    ' Every position uses the unit "PCE", and its number counts from 1 within the
                    ' group.
                    tmpPos.Bestellmenge = CDbl(dtBest.Rows(z)("POS_Bestellmenge"))
                    tmpPos.EAN = CStr(dtBest.Rows(z)("POS_EAN"))
                    tmpPos.PosNr = iLfdNr
                    tmpPos.Masseinheit = "PCE"
                    sumBest.Pos.Add(tmpPos)
                Next
                ' The loop only closes a group when the next one starts, so the last group is
                ' closed here.
                sumBest.Satzende.AnzahlBestellpositionen = sumBest.Pos.Count

            End If
        End If


        Return alSum

    End Function

    ''' <summary>
    ''' Creates the folder if needed and writes each order to its own file. Only paths that exist
    ''' after writing are returned.
    ''' </summary>
    Private Function WriteBestFiles(ByVal DestPath As String, ByVal lstBest As List(Of PBSEasyBestellung)) As List(Of String)
        Dim FileToSent As List(Of String) = New List(Of String)
        Dim filename As String
        If Not IO.Directory.Exists(DestPath) Then
            IO.Directory.CreateDirectory(DestPath)
        End If
        For i As Integer = 0 To lstBest.Count - 1
            ' Name is built from the reference number and a date string, with extension .012, the
            ' header's message code.
            filename = "PBSEASYBEST_" & lstBest(i).Kopf.Referenznummer & "_" & UtilString.getDateStringForFilename(False, False, True) & ".012"

            IO.File.WriteAllText(System.IO.Path.Combine(DestPath, filename), lstBest(i).getBestString)
            If IO.File.Exists(IO.Path.Combine(DestPath, filename)) Then
                FileToSent.Add(IO.Path.Combine(DestPath, filename))
            End If
        Next
        Return FileToSent

    End Function

    ''' <summary>
    ''' Mails the supplier's address from aLieferant, so LoadBestData must have run first. No
    ''' attachments are passed.
    ''' </summary>
    Private Function SendMailBest(ByVal lstBest As List(Of String)) As Boolean
        Return Belletra.Basis.SMTPClient.sendMailEdit(aLieferant.eMail, "Bestellung", "Sehr geehrte Damen und HerrenHiermit bestellen wir folgende Artikel. ", "", "", Nothing, True, False)
    End Function

    ''' <summary>
    ''' Returns False when loading aborts, no file was written or the supplier row is missing.
    ''' Otherwise it returns the result of the mail send.
    ''' </summary>
    Public Function SendeEmailBestellung(ByVal BestVorgangNr As Long) As Boolean
        Dim lstBegin As List(Of PBSEasyBestellung) = LoadBestData(BestVorgangNr)
        If lstBegin Is Nothing Then Return False
        Dim lstFiles As List(Of String) = WriteBestFiles(GlobalVar.PBSNewtwork_MailBest_LocalPath, lstBegin)
        If lstFiles Is Nothing Then Return False
        If lstFiles.Count = 0 Then Return False
        If Not aLieferant Is Nothing Then
            Dim MailAddress As String = GlobalVar.PBSNewtwork_MailBest_MailAddress
            ' The mail goes to the configured address, not to the supplier. Its subject carries
            ' the order id, supplier name, our customer number at the supplier and today's date,
            ' and all written files are attached.
            Dim sErg As Boolean = Belletra.Basis.SMTPClient.sendMailEdit(MailAddress, "Bestellung " & BestVorgangNr.ToString & " - " & aLieferant.Name1 & " - Kd-Nr. " & aLieferant.Unsere_Kundennummer & " - " & Now.ToString("dd.MM.yyyy"), "Sehr geehrte Damen und Herren, " & Chr(13) & Chr(10) & "als Attachment erhalten Sie " & lstFiles.Count.ToString & " Bestellung(en)", "", "", lstFiles, True, False)
            ' Files are deleted whether or not sending succeeded.
            For i As Integer = 0 To lstFiles.Count - 1
                IO.File.Delete(lstFiles(i))
            Next
            Return sErg
        Else
            Return False
        End If
    End Function

#Region "Klassen"

    ''' <summary>
    ''' One order file: header, positions and end record, serialized in this order.
    ''' </summary>
    Public Class PBSEasyBestellung
        Public Property Kopf As PBSEasyBestellung_Kopf = New PBSEasyBestellung_Kopf
        Public Property Pos As List(Of PBSEasyBestellung_Pos) = New List(Of PBSEasyBestellung_Pos)
        Public Property Satzende As PBSEasyBestellung_End = New PBSEasyBestellung_End

        ''' <summary>
        ''' Returns an empty string when there is no header or no position. Otherwise each record
        ''' goes on its own line, ending with a line break.
        ''' </summary>
        Public Function getBestString() As String
            Dim s As String = ""
            Dim tmp As New System.Text.StringBuilder
            If Me.Kopf Is Nothing Then Return ""
            If Me.Pos Is Nothing Then Return ""
            If Me.Pos.Count = 0 Then Return ""

            tmp.AppendLine(Kopf.getString)
            For i As Integer = 0 To Pos.Count - 1
                tmp.AppendLine(Pos(i).getString)
            Next
            tmp.AppendLine(Satzende.getString)
            Return tmp.ToString

        End Function

    End Class

    ''' <summary>
    ''' Position record with code "200", serialized as 15 semicolon-terminated fields.
    ''' </summary>
    Public Class PBSEasyBestellung_Pos
        Public ReadOnly Property Satzkennzeichen As String
            Get
                Return "200"
            End Get
        End Property
        Public Property PosNr As Integer = 0
        Public Property LieferantenArtikelnummer As String = ""
        Public Property EAN As String = ""
        ''' <summary>
        ''' Appended using the current culture's number format, so 2.5 is written as "2,5" under a
        ''' German culture.
        ''' </summary>
        Public Property Bestellmenge As Double
        Public Property Masseinheit As String


        ''' <summary>
        ''' Nine empty fields, from i = 6 to 14, padding the record after the unit.
        ''' </summary>
        Private ReadOnly Property Stelle6Bis14
            Get
                Dim s As String = ""
                For i As Integer = 6 To 14
                    s &= ";"
                Next
                Return s
            End Get
        End Property

        Public Function getString() As String
            Dim tmp As New System.Text.StringBuilder
            tmp.Append(Satzkennzeichen).Append(";")    '1
            tmp.Append(PosNr.ToString).Append(";") ' 2
            tmp.Append(LieferantenArtikelnummer).Append(";")  '3
            tmp.Append(EAN).Append(";") '4
            tmp.Append(Bestellmenge).Append(";") '5
            tmp.Append(Masseinheit).Append(";") '6
            tmp.Append(Stelle6Bis14) '7..15
            Return tmp.ToString
        End Function


    End Class

    ''' <summary>
    ''' End record with code "300" and the number of positions, which LoadBestData sets when it
    ''' closes a group.
    ''' </summary>
    Public Class PBSEasyBestellung_End
        Public ReadOnly Property Satzkennzeichen As String
            Get
                Return "300"
            End Get
        End Property

        Public Property AnzahlBestellpositionen As Integer = 0

        Public Function getString() As String
            Dim tmp As New System.Text.StringBuilder
            tmp.Append(Satzkennzeichen).Append(";")
            tmp.Append(AnzahlBestellpositionen).Append(";")
            Return tmp.ToString

        End Function

    End Class

    ''' <summary>
    ''' Header record with fixed codes "100", "012", "Bestellung" and "220", followed by sender and
    ''' receiver GLN, dates, order data and an optional deviating end-customer address.
    ''' </summary>
    Public Class PBSEasyBestellung_Kopf
        Public ReadOnly Property Satzkennzeichen As String
            Get
                Return "100"
            End Get
        End Property
        Public ReadOnly Property Nachrichtenkennung As String
            Get
                Return "012"
            End Get
        End Property

        Public ReadOnly Property Nachrichtenname As String
            Get
                Return "Bestellung"
            End Get
        End Property

        Public ReadOnly Property NachrichtennameID As String
            Get
                Return "220"
            End Get
        End Property

        Public Property AbsenderGLN As String
        Public Property EmpfängerGLN As String

        Private m_Erstellungsdatum As DateTime
        Public Property Erstellungsdatum As DateTime
            Get
                Return m_Erstellungsdatum
            End Get
            Set(ByVal value As DateTime)
                m_Erstellungsdatum = value
            End Set
        End Property

        ''' <summary>
        ''' Creation date is written as yyMMdd and its time as HHmm; the order date uses the longer
        ''' yyyyMMdd.
        ''' </summary>
        Public ReadOnly Property ErstellungsdatumFormatted As String
            Get
                Return Erstellungsdatum.ToString("yyMMdd")
            End Get
        End Property

        Public ReadOnly Property ErstellungsUhrzeitFormatted As String
            Get
                Return Erstellungsdatum.ToString("HHmm")
            End Get
        End Property

        Private m_Bestelldatum As DateTime
        Public Property Bestelldatum As DateTime
            Get
                Return m_Bestelldatum
            End Get
            Set(ByVal value As DateTime)
                m_Bestelldatum = value
            End Set
        End Property

        Public ReadOnly Property BestelldatumFormatted As String
            Get
                Return Bestelldatum.ToString("yyyyMMdd")
            End Get
        End Property
        Public Property Bestellnr As String = ""

        ''' <summary>
        ''' Seven empty fields, from i = 10 to 16. When a debugger is attached, the last one holds
        ''' "1".
        ''' </summary>
        Private ReadOnly Property Stelle10Bis16
            Get
                Dim s As String = ""
                For i As Integer = 10 To 16
                    If i = 16 Then
                        If Debugger.IsAttached Then
                            s &= "1"
                        End If
                    End If
                    s &= ";"
                Next
                Return s
            End Get
        End Property

        Public Property Referenznummer As String = ""
        
        ''' <summary>
        ''' Empty fields 19 to 30, twelve semicolons.
        ''' </summary>
        Private ReadOnly Property Stelle18Bis29
            Get
                Dim s As String = ""
                For i As Integer = 18 To 29
                    s &= ";"
                Next
                Return s
            End Get
        End Property

        ''' <summary>
        ''' Twenty-five empty fields after the e-mail field.
        ''' </summary>
        Private ReadOnly Property Stelle41Bis65
            Get
                Dim s As String = ""
                For i As Integer = 41 To 65
                    s &= ";"
                Next
                Return s
            End Get
        End Property

        ''' <summary>
        ''' Thirty-four empty fields close the header after the end-customer order number.
        ''' </summary>
        Private ReadOnly Property Stelle67Bis100
            Get
                Dim s As String = ""
                For i As Integer = 67 To 100
                    s &= ";"
                Next
                Return s
            End Get
        End Property

        Public Property AbweichendeEndkundenAnschrift_Name1 As String
        Public Property AbweichendeEndkundenAnschrift_Name2 As String
        Public Property AbweichendeEndkundenAnschrift_Name3 As String
        Public Property AbweichendeEndkundenAnschrift_Strasse As String
        Public Property AbweichendeEndkundenAnschrift_PLZ As String
        Public Property AbweichendeEndkundenAnschrift_Ort As String
        Private m_AbweichendeEndkundenAnschrift_Land As String
        ''' <summary>
        ''' If no country was set, the getter returns "DE" as soon as Name1 holds text, and ""
        ''' otherwise. Nothing for Name1 also counts as "" in VB comparison.
        ''' </summary>
        Public Property AbweichendeEndkundenAnschrift_Land As String
            Get
                If m_AbweichendeEndkundenAnschrift_Land = "" Then
                    If AbweichendeEndkundenAnschrift_Name1 = "" Then
                        Return ""
                    Else
                        Return "DE"
                    End If
                Else
                    Return m_AbweichendeEndkundenAnschrift_Land
                End If
            End Get
            Set(ByVal value As String)
                m_AbweichendeEndkundenAnschrift_Land = value
            End Set
        End Property

        Public Property AbweichendeEndkundenAnschrift_Ansprechpartner As String
        Public Property AbweichendeEndkundenAnschrift_Telefon As String
        Public Property AbweichendeEndkundenAnschrift_Fax As String
        Public Property AbweichendeEndkundenAnschrift_Email As String

        Public Property Endkundenbestellnummer As String = ""

        ''' <summary>
        ''' Each value is followed by one semicolon, and the padding properties supply the empty
        ''' positions, so the header ends with a semicolon after field 101.
        ''' </summary>
        Public Function getString() As String
            Dim tmp As New System.Text.StringBuilder
            tmp.Append(Satzkennzeichen).Append(";") '1
            tmp.Append(Nachrichtenkennung).Append(";") '2
            tmp.Append(Nachrichtenname).Append(";") '3
            tmp.Append(NachrichtennameID).Append(";") '4
            tmp.Append(AbsenderGLN).Append(";") '5
            tmp.Append(EmpfängerGLN).Append(";") '6
            tmp.Append(ErstellungsdatumFormatted).Append(";") '7
            tmp.Append(ErstellungsUhrzeitFormatted).Append(";") '8
            tmp.Append(BestelldatumFormatted).Append(";") '9
            tmp.Append(Bestellnr).Append(";") '10
            tmp.Append(Stelle10Bis16) '11..17
            tmp.Append(Referenznummer).Append(";") '18
            tmp.Append(Stelle18Bis29) '19..30
            tmp.Append(AbweichendeEndkundenAnschrift_Name1).Append(";") '31
            tmp.Append(AbweichendeEndkundenAnschrift_Name2).Append(";") '32
            tmp.Append(AbweichendeEndkundenAnschrift_Name3).Append(";") '33
            tmp.Append(AbweichendeEndkundenAnschrift_Strasse).Append(";") '34
            tmp.Append(AbweichendeEndkundenAnschrift_PLZ).Append(";") '35
            tmp.Append(AbweichendeEndkundenAnschrift_Ort).Append(";") '36
            tmp.Append(AbweichendeEndkundenAnschrift_Land).Append(";") '37
            tmp.Append(AbweichendeEndkundenAnschrift_Ansprechpartner).Append(";") '38
            tmp.Append(AbweichendeEndkundenAnschrift_Telefon).Append(";") '39
            tmp.Append(AbweichendeEndkundenAnschrift_Fax).Append(";") '40
            tmp.Append(AbweichendeEndkundenAnschrift_Email).Append(";") '41
            tmp.Append(Stelle41Bis65) '42..66
            tmp.Append(Endkundenbestellnummer).Append(";") '67
            tmp.Append(Stelle67Bis100) '68..101
            
            Return tmp.ToString
        End Function

    End Class
#End Region

End Class
