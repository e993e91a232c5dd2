' Outputs a stored register receipt, identified by register number and receipt number, as a
' printout, a preview, an emailed PDF or an SMS text. Drucken picks the layout and printer from
' the instance's flags and the global defaults. It builds one print job object and hands it to a
' print-forms object. The mail and SMS paths fall back to printing when no recipient is given or
' sending fails. GenerateSMSText reads the receipt's header, items and payments from the database,
' and GetBelegPDFDateiName supplies the temporary PDF path that the mail path writes and then
' deletes. The instance properties must be set, through a constructor or directly, before Drucken
' is called.
Option Explicit On
Option Strict Off
Imports Quatero.Basis.Datentypen
Imports Quatero.basis

Public Class Bon
    ''' <summary>
    ''' Together with BelegNr, identifies the receipt; both go into the print job and into the WHERE
    ''' clause of every query in GenerateSMSText.
    ''' </summary>
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer
    Public Property AlsFachbuch As Boolean = False
    ''' <summary>
    ''' When True, forces the A4 layout on the receipt printer and skips the global DefaultBeleg
    ''' setting entirely.
    ''' </summary>
    Public Property A4Bon As Boolean = False
    Public Property AdresseImmerDrucken As Boolean = False
    ''' <summary>
    ''' When True, Anzahl becomes 1, and on the mail and SMS paths one extra print is made before
    ''' sending.
    ''' </summary>
    Public Property MitKopie As Boolean = False
    ''' <summary>
    ''' Copied to the print job's VorlageNr for both jobs Drucken may build.
    ''' </summary>
    Public Property DruckVorlage As Integer = 1


    ''' <summary>
    ''' Druck eines Kassenbeleges
    ''' </summary>
    ''' <param name="Art">Drucken,Vorschau,PDFPerMail,SMS </param>
    ''' <param name="EmailAdresse">Email Adresse der Empfänger, wenn Art=PDFPerMail</param>
    Public Sub Drucken(Optional ByVal Art As DruckArt = DruckArt.Drucken, Optional ByVal EmailAdresse As System.Net.Mail.MailAddress = Nothing, Optional ByVal SMSNummer As String = "")
        ' Starts as the receipt printer; some layout choices below switch it to the closing-report
        ' printer.
        Dim strDrucker As String = Belletra.Basis.Variables.GlobalVar.Bondrucker
        Dim objAusdruckeEasy As New lorreZo.FormAusdrucke(Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.ConnectionString, False)
        objAusdruckeEasy.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        objAusdruckeEasy.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
        ' Passed as the second Print argument on the normal print paths: 1 with MitKopie,
        ' otherwise 0. The fallback prints after a failed send pass 0 directly instead.
        Dim Anzahl As Integer = 0
        If Me.MitKopie Then
            Anzahl = 1
        End If

        ' A4Bon overrides the defaults; otherwise DefaultBeleg decides, and its value 5 defers to
        ' DefaultDruckArt. Example: A4Bon False, DefaultBeleg 5 and DefaultDruckArt 2 give A4 on
        ' the closing-report printer. DefaultBeleg 0, 3 or any unlisted value gives A6 on the
        ' receipt printer.
        Dim Vorlage As lorreZo.KassenBelegeVorlage = lorreZo.KassenBelegeVorlage.A6

        If Me.A4Bon = True Then
            Vorlage = lorreZo.KassenBelegeVorlage.A4
        ElseIf Me.A4Bon = False Then
            Select Case Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben.DefaultBeleg
                Case 4 '(Beleg A4)"
                    Vorlage = lorreZo.KassenBelegeVorlage.FachBuch
                    strDrucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                Case 2 ' (Druckartautomatisch)
                    Vorlage = lorreZo.KassenBelegeVorlage.A4
                    strDrucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                Case 5 'Mit Druckart
                    Select Case Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben.DefaultDruckArt
                        Case 1 '(A6Automatisch)
                            Vorlage = lorreZo.KassenBelegeVorlage.A6
                        Case 2 '(A4Automatisch)	
                            Vorlage = lorreZo.KassenBelegeVorlage.A4
                            strDrucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                        Case 4 '(Beleg A4)"
                            Vorlage = lorreZo.KassenBelegeVorlage.FachBuch
                            strDrucker = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                        Case Else
                            Vorlage = lorreZo.KassenBelegeVorlage.A6
                    End Select
                Case Else   ' 0 = Kein Kassenbon; 3 = Bon automatisch
                    Vorlage = lorreZo.KassenBelegeVorlage.A6
            End Select
        End If


        ' Built once here and reused by every branch below, except the mail branch with a
        ' recipient, which builds its own job.
        Dim objKassenBon As lorreZo.clsKassenBelegDruck = New lorreZo.clsKassenBelegDruck(Me.KassenNr, BelegNr, Me.AlsFachbuch, CType(Vorlage, lorreZo.KassenBelegeVorlage), strDrucker, False)
        objKassenBon.AdresseDruckenErzwingen = Me.AdresseImmerDrucken
        objKassenBon.VorlageNr = Me.DruckVorlage
        objKassenBon.DruckAusKassiervorgang = True
        Try

            ' The parentheses matter, because And binds tighter than Or; without them a mail
            ' request would print here even without MitKopie. This print happens before sending,
            ' so the copy exists whether or not sending succeeds.
            If (Art = DruckArt.PDFPerMail Or Art = DruckArt.SMS) And Me.MitKopie Then
                objAusdruckeEasy.Print(objKassenBon, 0)
            End If
            If Art = DruckArt.PDFPerMail Then
                Dim json As String = ""
                Dim responseString = ""
                ' Without a recipient, a mail request becomes a normal print with Anzahl.
                If EmailAdresse Is Nothing Then
                    objAusdruckeEasy.Print(objKassenBon, Anzahl)
                Else
                    'erzeuge pdf vorher wenn email an adresse gesendet wird, die empfangsbestätigung darf nicht vorher gedruckt werden

                    objKassenBon = New lorreZo.clsKassenBelegDruck(Me.KassenNr, BelegNr, Me.AlsFachbuch, lorreZo.KassenBelegeVorlage.A4, strDrucker, False)
                    objKassenBon.AdresseDruckenErzwingen = Me.AdresseImmerDrucken
                    objKassenBon.VorlageNr = Me.DruckVorlage
                    ' This second job always uses the A4 layout, whatever Vorlage was chosen
                    ' above, and is exported straight to the PDF path for BelegNr.
                    objAusdruckeEasy.PDFExportAutoSave(objKassenBon, GetBelegPDFDateiName(BelegNr))
                    Dim myREdire As New List(Of String)
                    myREdire.Add(GetBelegPDFDateiName(BelegNr))


                    ' The PDF path goes in as the attachment list, and the subject and body come
                    ' from global settings. On a False result the user sees a notice, the failure
                    ' is logged and the A4 job is printed with count 0.
                    If Not Belletra.Basis.SMTPClient.sendMailSimple(EmailAdresse.Address, Belletra.Basis.Variables.GlobalVar.Kasse_DigitalerBeleg_Email_Betreff, Belletra.Basis.Variables.GlobalVar.Kasse_DigitalerBeleg_Email_Inhalt, False, "", "", myREdire, True) Then
                        Belletra.Basis.clsPushNotification.showPushInfo("Die Email konnte nicht gesendet werden. Beleg wird gedruckt", 30)
                        Belletra.Basis.Logging.Anlegen("Kassenbeleg Email konnte nicht gesendet werden")
                        objAusdruckeEasy.Print(objKassenBon, 0)
                    End If
                    ' Removes the temporary PDF whether or not sending succeeded, so a later call
                    ' for the same BelegNr writes it afresh.
                    If System.IO.File.Exists(GetBelegPDFDateiName(BelegNr)) Then
                        System.IO.File.Delete(GetBelegPDFDateiName(BelegNr))
                    End If
                End If
            ElseIf Art = DruckArt.SMS Then
                ' An empty number, or an empty text from a failed GenerateSMSText, falls back to
                ' printing with Anzahl.
                If SMSNummer = "" Then
                    objAusdruckeEasy.Print(objKassenBon, Anzahl)
                Else

                    Dim strSMStext As String = GenerateSMSText(Me.BelegNr, Me.KassenNr)
                    If strSMStext = "" Then
                        objAusdruckeEasy.Print(objKassenBon, Anzahl)
                    Else
                        ' On SendenOK False the returned MsgText is logged and the receipt is
                        ' printed with count 0. On success only a notice is shown and nothing is
                        ' printed.
                        Dim mySMSResult As Belletra.Basis.SMS.SMSSendResult = Belletra.Basis.SMS.SendSMS(SMSNummer, GenerateSMSText(BelegNr, KassenNr))
                        If mySMSResult.SendenOK = False Then
                            Belletra.Basis.clsPushNotification.showPushInfo("Es konnte keine SMS gesendet werden. Beleg wird gedruckt", 10)
                            Belletra.Basis.Logging.Anlegen("Kassenbeleg SMS konnte nicht gesendet werden. Result: " & mySMSResult.MsgText)
                            objAusdruckeEasy.Print(objKassenBon, 0)
                        Else
                            Belletra.Basis.clsPushNotification.showPushInfo("Es wurde eine SMS mit den Beleginformationen an den Kunden gesendet", 10)

                        End If


                    End If
                End If
            Else
                ' Only Vorschau shows the preview; Drucken and any other value print with Anzahl.
                If Art = DruckArt.Vorschau Then
                    objAusdruckeEasy.Preview(objKassenBon)
                Else
                    objAusdruckeEasy.Print(objKassenBon, Anzahl)
                End If
            End If

            ' Both references are cleared on success and on exception alike.
            objKassenBon = Nothing
            objAusdruckeEasy = Nothing
            Quatero.Basis.App.AccessDoEvents()
        Catch ex As Exception
            objKassenBon = Nothing
            objAusdruckeEasy = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Prints the given text as is on the receipt printer, without a stored receipt or layout
    ''' choice, and uses no instance property.
    ''' </summary>
    Public Sub Easyzvt_Datendrucken(ByVal Inhalt As String)
        Dim objAusdruckeEasy As New lorreZo.FormAusdrucke(Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.ConnectionString, False)
        objAusdruckeEasy.Datenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        objAusdruckeEasy.LokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
        Dim strDrucker As String = Belletra.Basis.Variables.GlobalVar.Bondrucker
        objAusdruckeEasy.AusgabeSimpleBonPrint(Inhalt, strDrucker, 0)
    End Sub

    ''' <summary>
    ''' Builds a plain-text summary of the receipt from three queries on the same register and
    ''' receipt number. Any exception, including a missing header row at Rows(0), is logged and
    ''' returns an empty string, which Drucken takes as its cue to print instead.
    ''' </summary>
    Private Function GenerateSMSText(ByVal BelegNr As Int32, ByVal KassenNr As Integer) As String
        Try
            Dim strTest As String = "Kassenbeleg für den Einkauf bei " & vbCrLf
            Dim myfirma As Belletra.basis.Firmierung = Belletra.Basis.Variables.GlobalVar.getFirmierung
            strTest &= myfirma.Name & ", " & vbCrLf
            strTest &= myfirma.Straße & ", " & vbCrLf
            strTest &= myfirma.PLZ & " " & myfirma.Ort & ". " & vbCrLf
            Dim dblNetto7 As Double = 0.0
            Dim dblNetto19 As Double = 0.0
            Dim dblNetto0 As Double = 0.0
            Dim dblGesamt As Double = 0.0
            Dim dblGegeben As Double = 0.0
            Dim dblRückgeld As Double = 0.0
            Dim dtbKopPos As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM Kassenbelege where BelegNr=" & BelegNr & " AND KassenNr=" & KassenNr)
            Dim dtbPositionen As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM KassenVorgänge where BelegNr=" & BelegNr & " AND KassenNr=" & KassenNr)
            Dim dtbZahlungen As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM KassenZahlungen where BelegNr=" & BelegNr & " AND KassenNr=" & KassenNr)
            strTest &= "Datum: " & dtbKopPos.Rows(0)("Datum").ToString & ", " & vbCrLf
            strTest &= "Kasse/Beleg: " & KassenNr.ToString & "/" & BelegNr.ToString & ", " & vbCrLf
            strTest &= "Positionen: " & vbCrLf
            ' One text line per item in table order, numbered from 1; null quantities and prices
            ' count as 0.
            For i As Integer = 0 To dtbPositionen.Rows.Count - 1
                strTest &= "Pos " & (i + 1).ToString & " - Menge " & UtilDouble.NZ(dtbPositionen.Rows(i)("Menge"), 0).ToString & " - VK " & UtilDouble.NZ(dtbPositionen.Rows(i)("VK"), 0).ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & " - " & Quatero.Basis.Datentypen.UtilString.NZ(dtbPositionen.Rows(i)("Matchcode")) & ", " & vbCrLf
                ' Tax codes 0 and 3 go to the 0% total, 2 to 19% and 1 to 7%, and any other code
                ' adds nothing. Each item adds quantity times price times r/(100+r), where r is
                ' the stored rate times 100. Example: Menge 2, VK 11.90 and MwstSatz 0.19 give
                ' 23.80 × 19 / 119 = 3.80.
                Select Case Quatero.Basis.Datentypen.UtilInt.NZ(dtbPositionen.Rows(i)("MWSt"), 0)
                    Case 0, 3 ' steuerfrei
                        dblNetto0 += UtilDouble.NZ(dtbPositionen.Rows(i)("Menge"), 0) * UtilDouble.NZ(dtbPositionen.Rows(i)("VK"), 0) * (UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0) / (100.0 + UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0)
                    Case 2
                        dblNetto19 += UtilDouble.NZ(dtbPositionen.Rows(i)("Menge"), 0) * UtilDouble.NZ(dtbPositionen.Rows(i)("VK"), 0) * (UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0) / (100.0 + UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0)
                    Case 1
                        dblNetto7 += UtilDouble.NZ(dtbPositionen.Rows(i)("Menge"), 0) * UtilDouble.NZ(dtbPositionen.Rows(i)("VK"), 0) * (UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0) / (100.0 + UtilDouble.NZ(dtbPositionen.Rows(i)("MwstSatz"), 0) * 100.0)
                End Select
            Next
            ' Sums over all payment rows, so a split payment yields one total each for amount,
            ' tendered money and change.
            For i As Integer = 0 To dtbZahlungen.Rows.Count - 1
                dblGesamt += UtilDouble.NZ(dtbZahlungen.Rows(i)("Zahlungsbetrag"))
                dblRückgeld += UtilDouble.NZ(dtbZahlungen.Rows(i)("Rückgabebetrag"))
                dblGegeben += UtilDouble.NZ(dtbZahlungen.Rows(i)("ÜbergabeBetrag"))
            Next
            strTest &= "Summe: " & dblGesamt.ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            strTest &= "Gegeben: " & dblGegeben.ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            strTest &= "Rückgeld: " & dblRückgeld.ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            ' A rate line appears only when its total is non-zero. Rate totals are rounded to two
            ' places, while Summe, Gegeben and Rückgeld are printed unrounded.
            If dblNetto19 <> 0.0 Then strTest &= "Mwst 19%: " & Math.Round(dblNetto19, 2).ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            If dblNetto7 <> 0.0 Then strTest &= "Mwst 7%: " & Math.Round(dblNetto7, 2).ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            If dblNetto0 <> 0.0 Then strTest &= "Mwst 0%: " & Math.Round(dblNetto0, 2).ToString & " " & Belletra.Basis.Variables.GlobalVar.HausWährung & ", " & vbCrLf
            ' The configured receipt text is appended last, with no separator.
            strTest &= Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben.Kasse_QuittungsText
            Return strTest
        Catch ex As Exception
            Belletra.Basis.Logging.Anlegen("SMS Text konnte nicht generiert werden - Error: " & ex.Message)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the PDF path for a receipt and creates the fixed folder first if it is missing. The
    ''' name uses only BelegNr, so receipts with the same number from different registers share one
    ''' file.
    ''' </summary>
    Public Function GetBelegPDFDateiName(ByVal BelegNr As Int32) As String
        Dim PFad As String = "C:\temp\Kasse\BelegePDF\"
        If Not System.IO.Directory.Exists(PFad) Then System.IO.Directory.CreateDirectory(PFad)
        PFad = System.IO.Path.Combine(PFad, BelegNr.ToString & ".pdf")
        Return PFad
    End Function

    ''' <summary>
    ''' Chooses the output path in Drucken; Drucken is also the default when Art is omitted.
    ''' </summary>
    Enum DruckArt
        Drucken
        Vorschau
        PDFPerMail
        SMS
    End Enum
    ''' <summary>
    ''' Leaves KassenNr and BelegNr at 0 until they are set.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal KassenNr As Integer, ByVal BelegNr As Integer, ByVal AlsFachbuch As Boolean, ByVal A4Bon As Boolean, Optional ByVal AdresseImmerDrucken As Boolean = False)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
        Me.AlsFachbuch = AlsFachbuch
        Me.A4Bon = A4Bon
        Me.AdresseImmerDrucken = AdresseImmerDrucken
    End Sub

    ''' <summary>
    ''' Leaves every flag at its default: the global-default layout, no copy and template 1.
    ''' </summary>
    Public Sub New(ByVal KassenNr As Integer, ByVal BelegNr As Integer)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
    End Sub

End Class
