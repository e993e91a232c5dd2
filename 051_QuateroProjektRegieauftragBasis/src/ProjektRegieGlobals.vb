' Shared helpers for project and Regie orders: enums for position types, copy flags and statuses,
' a date parser, a stock booking through the late-bound Quatero.Lager booking class, a registry
' list of recently edited orders, OZ formatting and a wage cost formula. Temp files and update
' checkers sit in shared fields that last as long as the process. One shared timer, created at the
' first registration with a positive interval, calls every registered checker in BWDoCheck and
' restarts after each pass. DoFremdUpdateCheck runs the same pass at once.
Option Compare Text

Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Registry
Imports Quatero.Lager

Public Class ProjektRegieGlobals

    ''' <summary>
    ''' Created on first use and never emptied, so every file added stays tracked with AutoDelete
    ''' set for the life of the process.
    ''' </summary>
    Private Shared objTempFiles As ObjectModel.Collection(Of clsTempFile)
    ''' <summary>
    ''' WithEvents lets BWDoCheck handle Elapsed, which System.Timers.Timer raises on a thread-pool
    ''' thread.
    ''' </summary>
    Protected Shared WithEvents objBWUpdateCheck As Timers.Timer
    Private Shared objListCheckForFremdupdate As List(Of ICheckAufFremdUpdate)

    ''' <summary>
    ''' Values step by ten; the hierarchy levels run from Z_MinHierarchiestufe to
    ''' Z_MaxHierarchiestufe, that is Titel, Los, Abschnitt and Hauptabschnitt.
    ''' </summary>
    Public Enum ProjektauftragPositionsarten
        Z_Pos = 0
        Z_Titel = 10
        Z_Los = 20
        Z_Abschnitt = 30
        Z_Hauptabschnitt = 40
        Z_Fremdleistung = 50
        Z_StundenLohn = 60
        Z_Zuschlag = 70
        Z_ZwischenSumme = 80
        Z_Seitenvorschub = 90
        Z_Leerzeilen = 100
        Z_GesamtSumme = 110
        Z_Textbaustein = 120
        Z_EUR_Zuschlag = 130
        Z_Arbeitswert = 140

        ''' <summary>
        ''' These names share values with Z_Titel and Z_Hauptabschnitt, so turning 10 or 40 back
        ''' into a name can give either one.
        ''' </summary>
        Z_MinHierarchiestufe = 10
        Z_MaxHierarchiestufe = 40
    End Enum

    Public Enum RegieauftragPositionsarten
        Z_Pos = 0
        Z_Titel = 10
        Z_Fremdleistung = 50
        Z_StundenLohn = 60
        Z_Zuschlag = 70
        Z_ZwischenSumme = 80
        Z_Seitenvorschub = 90
        Z_Leerzeilen = 100
        Z_GesamtSumme = 110
        Z_Textbaustein = 120
        Z_EUR_Zuschlag = 130

        Z_MinHierarchiestufe = 10
        ''' <summary>
        ''' A Regie order has one hierarchy level only, Titel.
        ''' </summary>
        Z_MaxHierarchiestufe = 10
    End Enum

    Public Enum TypProjektAdrKopieroption
        NichtKopieren = 1
        KopierenÜberschreiben = 2
        KopierenNeueAdrNr = 3
        KopierenInAuftragAdr = 4
        Entfernen = 5
    End Enum

    ''' <summary>
    ''' Bit flags combined with Or and tested with And; each option has its own bit, and 4 is
    ''' unused.
    ''' </summary>
    Public Enum TypPositionKopieroptionen
        NichtFestgelegt = 0 '&H00 Kann keine echte Option sein
        ZuGrKopieren = 1 '&H01
        MultiVonQuelleKopieren = 2 '&H02
        PreisProLohnminKopieren = 8 '&H08
        PreisProLohnminVonZielUebernehmen = 16 '&H10
        KurztextUebernehmen = 32 '&H20 
        MaterialUebernehmen = 64 '&H40 Ist die Materialstundensumme
        LohnUebernehmen = 128 '&H80
        DateilinksKopieren = 256 '&H100
        LangtextUebernehmen = 512 '&H200
        AufmassSpalteUebernehmen = 1024 '&H400
        NACHTRKZ_Uebernehmen = 2048 '&H800 ACHTUNG!!! Dieser wert wird impliziert kopiert, er darf nicht fest gesetzt/abgefragt werden!
        ' Regie copy flags (passed by the Regieauftrag, free bits above the copy options).
        AmEndeEinfügenUndUmnummerieren = 4096 '&H1000
        OptionFügeKapitelAnUeberschrift = 8192 '&H2000
        VonProjekt_Rechnung_nach_Gutschrift = 16384 '&H4000
        ' Project order copy flags: price, mean wage, order number, quantity, alternatives, the
        ' position's data, heating label, sub positions and notes, and how the copy is placed.
        MitOhneEP = 32768 '&H8000
        MittelwertLohnEK_Anwenden = 65536 '&H10000
        HkZ_BstrNrübernehmen = 131072 '&H20000
        Mengeübernehmen = 262144 '&H40000
        MitAlternativ = 524288 '&H80000
        Daten = 1048576 '&H100000
        Heatinglabel = 2097152 '&H200000
        Unterpositionen = 4194304 '&H400000
        DELNotizen = 8388608 '&H800000
        ReplaceAll = 16777216 '&H1000000
        BC_Löschen = 33554432 '&H2000000
        UseTargetPositionenCollection = 67108864 '&H4000000
        OhneDateilinks = 134217728 '&H8000000

        'Alle direkt kopierten Spalten
        AllesKopieren = ZuGrKopieren + MultiVonQuelleKopieren + PreisProLohnminKopieren + KurztextUebernehmen + MaterialUebernehmen + LohnUebernehmen + DateilinksKopieren + LangtextUebernehmen + NACHTRKZ_Uebernehmen
        ''' <summary>
        ''' AllesKopieren sums to 3051 (1+2+8+32+64+128+256+512+2048), so this is 3051 + 1024 =
        ''' 4075; because the bits are distinct, the sum equals combining them with Or.
        ''' </summary>
        AllesKopierenInklAufmaßspalte = AllesKopieren + AufmassSpalteUebernehmen
    End Enum

    ''' <summary>
    ''' Project statuses run from 10 to 80 in steps of ten and Regie statuses from 0 to 8; the
    ''' ranges do not overlap, so the number alone tells the kind of order, and the Min and Max
    ''' names are aliases for the ends of each range.
    ''' </summary>
    Public Enum TypAuftragStatus
        MinStatus = 10

        StatusBlankett = 10
        StatusAngebot = 20
        StatusMaterialBedarf = 30
        StatusAuftragBestätigung = 40
        StatusLieferschein = 50
        StatusAbschlagRechnung = 60
        StatusSchlußRechnung = 70
        StatusGutschrift = 80

        MaxStatus = 80

        MinRegieStatus = 0

        RegieAngebot = 0
        RegieRechnung = 1
        RegieLieferschein = 2
        RegieSammelrechnung = 3
        RegieGutschrift = 4
        RegieArbeitsauftrag = 5
        RegieWartungsauftrag = 6
        RegieWartungsrechnung = 7
        RegieAuftrag = 8

        MaxRegieStatus = 8
    End Enum

    ''' <summary>
    ''' Expects year;month;day; the three parts are converted implicitly to integers, so a
    ''' non-numeric part throws, and DateSerial rolls an out-of-range month or day over (month 13
    ''' becomes January of the next year). Any other number of parts, such as a string without
    ''' semicolons, gives Nothing.
    ''' </summary>
    Public Shared Function GetDateFromString(S As String) As Date?
        Dim xArr() As String
        xArr = S.Split(CChar(";"))
        If xArr.Length = 3 Then
            Return DateSerial(xArr(0), xArr(1), xArr(2))
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Looks up the article by HKZ and BestellNr with an exact match. If it is found, a receipt
    ''' goes into LagerFürZugang and then an issue comes out of LagerFürAbgang, both through one
    ''' booking object; a quantity of zero or less skips its booking. The result is 0 when nothing
    ''' is booked.
    ''' </summary>
    Public Shared Function LagerBuchen(Quelle As Byte, AuftragNr As String, _HKZ As String, _BestellNr As String, _
                                       _BuchungsDatum As Date, Kommission As String, MengeAbgang As Double, _
                                       LagerFürAbgang As Integer, MengeZugang As Double, LagerFürZugang As Integer, _
                                       LagerEigenenHändlerBuchen As Boolean) As Integer
        Dim ArtikelSatzVerarbeiten As ArtikelSatzVerarbeiten
        Dim FehlerMeldungPrüfeZugngLgr As String = ""
        ' Buchen stands in Quatero.Lager, a part that uses this one, so it is loaded at run time
        ' (late bound) rather than referenced.
        Dim Lagerbuchung As Object = New Quatero.Basis.Datentypen.ClassLoader("Quatero.Lager", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Quatero.Lager.dll"), "Quatero.Lager.Buchen").GetInctance(True)
        Dim Result As Integer = 0
        Dim BuchDatum As Date = _BuchungsDatum

        ArtikelSatzVerarbeiten = New ArtikelSatzVerarbeiten
        ArtikelSatzVerarbeiten.BestellNr = _BestellNr
        ArtikelSatzVerarbeiten.HKZ = _HKZ
        ArtikelSatzVerarbeiten.EinkaufBerechnen = True
        ArtikelSatzVerarbeiten.LangTextLesen = False
        If ArtikelSatzVerarbeiten.OpenTabelleForBestellNummerSuche("=") > 0 Then
            ArtikelSatzVerarbeiten.ReadFirst()
            ' Every member of Lagerbuchung is late bound, so a wrong name or type fails only when
            ' the line runs.
            Lagerbuchung.BuchEk = ArtikelSatzVerarbeiten.m_ArtikelSatz.EK
            Lagerbuchung.ArtikelID = ArtikelSatzVerarbeiten.m_ArtikelSatz.ArtikelID
            Lagerbuchung.HKZ = _HKZ
            Lagerbuchung.BestellNr = _BestellNr
            ' Choose is 1-based: Quelle 1 gives the Regie prefix and 2 the Auftrag prefix; any
            ' other value makes Choose return Nothing, leaving just the space and the number.
            Lagerbuchung.AbgangsOrt = Choose(Quelle, "Regie:", "Auftrag:") & " " & AuftragNr
            If Kommission = "" Then
                Lagerbuchung.Kommission = "keine"
            Else
                Lagerbuchung.Kommission = Left(Kommission, 30)
            End If
            ' Values set so far stay on the object for both bookings; only Lager, BuchMenge and
            ' BuchungsArt change between them.
            Lagerbuchung.VerkaufAddieren = True
            Lagerbuchung.LagerBuchen = True
            Lagerbuchung.LieferscheinNr = Choose(Quelle, "Regie", "Auftrag") & " " & AuftragNr
            Lagerbuchung.BuchDatum = BuchDatum

            'Zugang buchen
            If MengeZugang > 0 Then
                Lagerbuchung.Lager = LagerFürZugang
                Lagerbuchung.BuchMenge = MengeZugang
                Lagerbuchung.BuchungsArt = 1 'Buchen.BuchArt.Zugang
                Lagerbuchung.Buchen(False)
                Result = Lagerbuchung.AbgangID
            End If

            'Abgang buchen
            If MengeAbgang > 0 Then
                Lagerbuchung.Lager = LagerFürAbgang
                Lagerbuchung.BuchMenge = MengeAbgang
                Lagerbuchung.BuchungsArt = 2 'Buchen.BuchArt.Abgang
                Lagerbuchung.Buchen(False)
                ' When both quantities are positive, this ID from the issue replaces the one from
                ' the receipt.
                Result = Lagerbuchung.AbgangID
            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Each call adds a new entry, even when the same file name is already listed.
    ''' </summary>
    Public Shared Sub AddTempFile(Filename As String)
        Dim TF As New clsTempFile(Filename)
        TF.AutoDelete = True
        If objTempFiles Is Nothing Then
            objTempFiles = New ObjectModel.Collection(Of clsTempFile)
        End If
        objTempFiles.Add(TF)
    End Sub


    ''' <summary>
    ''' Keeps six order numbers under RegKey1 to RegKey6, with slot 1 the newest; nothing is written
    ''' when AuftragNr is already in slot 1.
    ''' </summary>
    Public Shared Sub AddVorgangToLastEdited(AuftragNr As String, RegSection As RegistrySection, RegKey As String)
        Dim xNr As String
        Dim xTemp() As String
        Dim xInsertPos As Integer = 1
        ' The shift starts from this slot: the slot where AuftragNr was found, otherwise 5.
        Dim xExisting As Integer = 5

        If RegistryStr.GetSetting(RegSection, RegKey & "1") <> AuftragNr Then
            ' Indexes 1 to 6 match the key suffixes.
            ReDim xTemp(6)
            For i As Integer = 1 To 6
                xTemp(i) = ""
            Next

            For f As Integer = 1 To 6
                xNr = RegistryStr.GetSetting(RegSection, RegKey & f, "")
                If xNr <> "" Then
                    xTemp(f) = xNr
                    'Falls noch vorhanden, den Index merken
                    If xNr = AuftragNr Then
                        xExisting = f
                    End If
                End If
            Next

            'Da der Vorgang noch nicht Existiert, alle nach unten kopieren
            For f As Integer = xExisting To 2 Step -1
                If xTemp(f - xInsertPos) = AuftragNr Then
                    xInsertPos = 2
                Else
                    xTemp(f) = xTemp(f - xInsertPos)
                End If
            Next

            xTemp(1) = AuftragNr
            For f As Integer = 1 To 6
                RegistryStr.SaveSetting(RegSection, RegKey & f, xTemp(f))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Puts a dot before each OZ character whose mask character differs from the previous one, so
    ''' runs of equal mask characters mark the segments. Example: OZ 0102003 with mask 1122333 gives
    ''' 01.02.003. Beyond the end of the mask, Mid returns an empty string and no more dots are
    ''' added.
    ''' </summary>
    Public Shared Function FormatiereOZ(ByVal OZ As String, ByVal OZMaske As String) As String
        Dim xTrenner As String
        Dim xRet As String = ""
        Dim Len As Short
        Dim xI As Short

        xTrenner = Left(OZMaske, 1)
        Len = CShort(Strings.Len(OZ))

        For xI = 1 To Len
            If Mid(OZMaske, xI, 1) <> xTrenner And Mid(OZMaske, xI, 1) <> "" Then
                xRet = xRet & "."
                xTrenner = Mid(OZMaske, xI, 1)
            End If
            xRet = xRet & Mid(OZ, xI, 1)
        Next

        Return xRet
    End Function

    ''' <summary>
    ''' Removes the Auslösung from the hourly price, divides out LohnGebKosten plus Gemeinkosten,
    ''' applies LohnGebKosten alone again and adds the Auslösung back. Example with 1 per minute,
    ''' Gemeinkosten 50, LohnGebKosten 30 and Auslösung 6: (60 - 6) / 1.8 * 1.3 + 6 = 45. A
    ''' DivGemeinLohngeb of 0 yields NaN, not an exception.
    ''' </summary>
    Public Shared Function CalcLohnSelbstkosten(PreisProMinute As Double, Gemeinkosten As Double, LohnGebKosten As Double, AuslösungProStd As Double, _
                                                Optional DivGemeinLohngeb As Double = 100) As Double
        Return (PreisProMinute * 60 - AuslösungProStd) / (1 + (LohnGebKosten + Gemeinkosten) / DivGemeinLohngeb) * (1 + LohnGebKosten / DivGemeinLohngeb) + AuslösungProStd
    End Function


    ''' <summary>
    ''' The {0} placeholder is replaced with the label for Art. PJ is used for the Auftrag module
    ''' and KT for any other. SonstKey follows the text with no separator. Replace acts on the whole
    ''' text, so a {0} inside AuftragNr or SonstKey is replaced too.
    ''' </summary>
    Public Shared Sub LogSonstKeyÄnderung(Quelle As ProgLog.EvrovanModul, Art As evrovanProjektauftrag.TypAuftragStatus, AuftragNr As String, SonstKey As String, _
                                          Optional LfdNr As String = "")
        Dim xText As String
        xText = "{0} für " & IIf(Quelle = ProgLog.EvrovanModul.Auftrag, "PJ", "KT") & " Vorgang '" & AuftragNr & "' manuell angefordert" & _
                SonstKey & IIf(LfdNr <> "", ": LfdNr:'" & LfdNr & "'", "")
        Anlegen(Quelle, xText.Replace("{0}", evrovanProjektauftrag.GetSonstKeyBezeichnungFürLog(Art)))
    End Sub

    ''' <summary>
    ''' The interval comes in seconds from the registry, with -1 as the default. A positive value
    ''' registers E once; the first such call creates and starts the timer, so later changes to the
    ''' setting leave its interval alone. A value of -1 stores 0 and registers nothing; 0 or any
    ''' other negative value does nothing.
    ''' </summary>
    Public Shared Sub Register4UpdateCheck(E As ICheckAufFremdUpdate)
        Dim xWait As Integer

        xWait = RegistryInt.GetSetting(RegistrySection.Allgemein, "NET_UpdateCheckIntervall", -1)
        If xWait > 0 Then
            If objListCheckForFremdupdate Is Nothing Then
                objListCheckForFremdupdate = New List(Of ICheckAufFremdUpdate)
            End If

            If objBWUpdateCheck Is Nothing Then
                objBWUpdateCheck = New Timers.Timer(xWait * 1000)
                objBWUpdateCheck.Start()
            End If

            If Not objListCheckForFremdupdate.Contains(E) Then
                objListCheckForFremdupdate.Add(E)
            End If
        ElseIf xWait = -1 Then
            RegistryInt.SaveSetting(RegistrySection.Allgemein, "NET_UpdateCheckIntervall", 0)
        End If
    End Sub

    ''' <summary>
    ''' Only leaves the list; the timer keeps running even with no checkers left.
    ''' </summary>
    Public Shared Sub Unregister4UpdateCheck(E As ICheckAufFremdUpdate)
        If objListCheckForFremdupdate IsNot Nothing AndAlso objListCheckForFremdupdate.Contains(E) Then
            objListCheckForFremdupdate.Remove(E)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the caller's thread; since BWDoCheck stops and starts the timer, this also restarts
    ''' the countdown.
    ''' </summary>
    Public Shared Sub DoFremdUpdateCheck()
        BWDoCheck(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The timer is stopped so it cannot fire during the pass, which makes the interval count from
    ''' the end of each pass. Checkers that throw are collected and removed after the loop, because
    ''' removing them inside it would break the enumeration. If the list changes during the loop,
    ''' the outer Try ends the pass quietly.
    ''' </summary>
    Private Shared Sub BWDoCheck(sender As Object, e As Timers.ElapsedEventArgs) Handles objBWUpdateCheck.Elapsed
        Dim xCol As Collection

        If objBWUpdateCheck IsNot Nothing Then
            objBWUpdateCheck.Stop()
        End If
        If objListCheckForFremdupdate IsNot Nothing Then
            xCol = New Collection
            Try
                For Each xCheck In objListCheckForFremdupdate
                    Try
                        xCheck.CheckAufFremdUpdate()
                    Catch ex As Exception
                        xCol.Add(xCheck)
                    End Try
                Next
            Catch ex As Exception
            End Try
            For Each xCheck As ICheckAufFremdUpdate In xCol
                Try
                    objListCheckForFremdupdate.Remove(xCheck)
                Catch ex As Exception

                End Try
            Next
        End If
        If objBWUpdateCheck IsNot Nothing Then
            objBWUpdateCheck.Start()
        End If
    End Sub

    Public Delegate Sub DelegateRegievorgangAufrufen(VorgangNr As String)
End Class
