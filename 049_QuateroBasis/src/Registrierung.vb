''' <summary>
''' Decides which program modules a user may run by reading one registration string, stored in
''' chunks in the MSysObjects2 table, parsing its "|", "+" and "-" separated hex fields, and writing
''' usage counts back into it. GetRegistrierung is the one read path and caches the joined string
''' for 26 seconds. SetRegistrierung is the one write path and clears both caches, while every
''' getter re-parses the string it receives. AusstattungPruefung, reached through
''' ModulFreigeschalten, combines the version check, access rights, per-module unlock dates and
''' usage counters, and calls host-supplied delegates to show dialogs. A separate scheme checks
''' digit-sum app keys and encoded strings for add-on apps stored under their own MSysObjects2 field
''' names.
''' </summary>
Public Class Registrierung
#Region " "

    ''' <summary>
    ''' UnKrString returns this text whenever the checksum does not match or decoding raises an
    ''' error.
    ''' </summary>
    Private Const strManipuliert As String = "Manipuliert"
    ''' <summary>
    ''' GetAusstatung returns these texts, and AusstattungErlaubt and AusstattungPruefung compare
    ''' its result against them.
    ''' </summary>
    Private Const strErlaubt = "1"
    Private Const strNichtErlaubt = "0"
    ''' <summary>
    ''' AppRegCheck compares this value with KrString of a given or stored "APPKL_" code. The value
    ''' only matches output made with the same GetKryptString key, so changing either side
    ''' invalidates all such codes.
    ''' </summary>
    Private Const strKeyKostenloseApp = "3349283292286281283269285279297281300276274278296276298282282299306278301178"

    ''' <summary>
    ''' Separators of the registration string. "|" splits the four top-level parts: date, customer
    ''' number and key; name and workplaces; the module list; the check digit. "+" separates module
    ''' entries, and "-" separates the fields inside a part or an entry.
    ''' </summary>
    Private Const strDel1 = "|"
    Private Const strDel2 = "-"
    Private Const strDel3 = "+"

    ''' <summary>
    ''' Every numeric field is stored as Hex(value + 100) and read back with CLng("&amp;H" &amp;
    ''' field) - 100. For example, module 9 becomes Hex(109) = "6D". fktVerschlüsseln applies the
    ''' same offset to each character code.
    ''' </summary>
    Private Const intHexSummand As Integer = 100

    ''' <summary>
    ''' Sentinels for the third field of a module entry, compared after hex decoding but without
    ''' removing the 100 offset. 999999 (Hex "F423F") means permanently unlocked and 888888 (Hex
    ''' "D9038") means not unlocked. Any other value is a ddMMyy expiry date plus 100.
    ''' </summary>
    Private Const lngImmerFrei As Long = 999999
    Private Const lngNichtFrei As Long = 888888

    ''' <summary>
    ''' Trial phases counted from GetRegDatum. From 90 days on, the remaining-days delegate is
    ''' raised once per process; from 150 days on, DelAnfang_Registrierung is invoked instead.
    ''' </summary>
    Public Const bytDaysToDialog As Byte = 90
    Public Const bytDaysToLocking As Byte = 150

    ''' <summary>
    ''' Set once the remaining-days notice has been handled, so the trial checks raise it only once
    ''' while the process runs; nothing in this class resets it.
    ''' </summary>
    Private Shared blnMeldungGezeigt As Boolean

#End Region

#Region "Variablen"
    ''' <summary>
    ''' Of these counters, only lngDelete and lngInsert change, both in SetRegistrierung; lngInsert
    ''' grows once per written chunk.
    ''' </summary>
    Shared lngDelete As Long
    Shared lngInsert As Long
    Shared lngUpdate As Long
    Shared lngSelect As Long
    ''' <summary>
    ''' Read cache for GetRegistrierung: strRegRead holds the joined chunks and datLastRead records
    ''' when they were loaded. SetRegistrierung sets datLastRead to Nothing so that the next read
    ''' reloads.
    ''' </summary>
    Shared datLastRead As Date
    Shared strRegRead As String
#End Region

#Region "Constanten"

    ''' <summary>
    ''' Field names under which add-on app codes are stored in MSysObjects2. AppRegCheck treats any
    ''' other row whose name starts with "APP_" and holds the same code as already owning that code.
    ''' </summary>
    Public Const AppKey_REB = "APP_REB 23.003-2009"
    Public Const AppKey_MobileOffer = "APP_MobileOffer"
    Public Const AppKey_MemoMeister = "APP_MemoMeister"
    Public Const AppKey_Craftnote = "APP_Craftnote"
#End Region

#Region "Applikationsspezifische Funktionen"



    ''' <summary>
    ''' Module numbers as stored in the registration string (Hex(number + 100) in the first field of
    ''' an entry) and as passed to Zugriffrecht_Konvert. The values are not contiguous, so a new
    ''' module needs an unused number and usually its own case in Zugriffrecht_Konvert and
    ''' GetBeschreibung.
    ''' </summary>
    Public Enum Modul
        ''' <summary>No single module: asks for the programme's release as a whole.</summary>
        Alles = 0
        Wärmebedarfsberechnung = 1
        HeizkörperAuslegung = 2
        EinrohrAuslegung = 3
        FlächenauszugFußbodenheizung = 4
        RohrnetzberechnungZweirohr = 5
        BrauchwasserBerechnung = 6
        AbwasserBerechnung = 7
        Adressen = 8
        Artikel = 9
        Datanorm = 10
        Kundendienst = 11
        Kundendienst_Profis = 12
        Regie = 13
        Auftragsbearbeitung = 14
        PlanungProjektierung = 15
        GAEB_Verarbeitung = 16
        Preisspiegel = 17
        KalkulationÜberschussrechnung = 18
        KalkulationDeckungsbeitrag = 19
        Bestellwesen = 20
        Lager = 21
        AufmasserfassungAufmassfortschreibung = 22
        Kostenüberwachung = 23
        Kreditoren = 24
        DebitorenMitMahnwesen = 25
        Kontoüberwachung = 26
        Energieberatung = 27
        Terminplaner = 28
        Kasse = 29
        Barcode = 30
        SOFA = 31
        Zeiterfassung_5User = 32
        Zeiterfassung_10User = 33
        Zeiterfassung_20User = 34
        ''' <summary>
        ''' These two take the values 53 and 54, so sorting by value does not keep the
        ''' time-recording variants together.
        ''' </summary>
        Zeiterfassung_50User = 53
        Zeiterfassung_75User = 54
        Zeiterfassung_UnbegrenztUser = 35
        GAEB_Handel = 36
        Mareon = 37
        PDA05 = 38
        PDA99 = 39
        Notebook = 40
        ELO = 41
        PIZ = 42
        DebitorenOhneMahnwesen = 43
        FIBU = 44
        ArbeitsAuftragOnline = 45
        TomTom = 46
        TomTomFahrz = 47
        Onlineaufträge = 48
        Docbox = 49
        ZUGFeRD = 50
        Werkzeugverwaltung = 51
        ChefKnopf = 52
        ''' <summary>
        ''' Values 60 to 62 follow a gap after 54. Like 48, 52, 53 and 54, they have no case in
        ''' GetBeschreibung or Zugriffrecht_Konvert, so they get "" and permission id 0.
        ''' </summary>
        Briefprogramm = 60
        AdressenOutlookexport = 61
        Auftragsannahme = 62
    End Enum

    ''' <summary>
    ''' Result categories tested by IstVersion. UnregLZV and RegLZV are decided from customer name
    ''' and number, Vollversion from a permanently unlocked module entry, and manipuliert from the
    ''' check digit; Vollversion and RegLZV can both hold at once.
    ''' </summary>
    Public Enum enuVersion
        UnregLZV = 1
        RegLZV = 2
        Vollversion = 3
        ''' <summary>A stored registration whose check digit does not fit.</summary>
        manipuliert = 4
    End Enum


#End Region

    Public Shared Function ModulFreigeschalten(nModul As Modul) As Boolean
        ' Shows messages by default; the two-argument overload makes the decision.
        Return ModulFreigeschalten(nModul, True)
    End Function
    ''' <summary>
    ''' Outside the .NET program mode, with an Access application attached, the Access macro of the
    ''' same name decides and its result is returned directly. Otherwise SubModulFreigeschalten
    ''' decides, and any exception it throws counts as unlocked.
    ''' </summary>
    Public Shared Function ModulFreigeschalten(nModul As Modul, nMeldungAusgeben As Boolean) As Boolean
        If App.ProgrammModus.ProgrammNetModus = False Then
            If Not App.AccessApplication Is Nothing Then
                Dim objExc As Object = App.AccessApplication.Run("ModulFreigeschalten", nModul, nMeldungAusgeben)
                Return objExc
            End If
        End If
        Try
            Return SubModulFreigeschalten(nModul, nMeldungAusgeben)
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Set by the UI layer. DelAnfang_Registrierung is called when the trial is past
    ''' bytDaysToLocking, DelRegistrierungResttage gets the remaining days between bytDaysToDialog
    ''' and bytDaysToLocking, and DelRegistrierungWartenfenster handles a locked module. When a
    ''' delegate is Nothing its dialog is skipped and the check carries on.
    ''' </summary>
    Public Shared DelAnfang_Registrierung As ShowAnfangRegistrierungDelegate = Nothing
    Public Shared DelRegistrierungWartenfenster As ShowRegistrierungWartenDelegate = Nothing
    Public Shared DelRegistrierungResttage As ShowRegistrierungResttageDelegate = Nothing

    Public Delegate Sub ShowAnfangRegistrierungDelegate()
    Public Delegate Sub ShowRegistrierungResttageDelegate(AnzahlTage As Integer)
    ''' <summary>
    ''' Receives the usage count including the current use. A nonzero result makes
    ''' AusstattungPruefung count the use and grant access.
    ''' </summary>
    Public Delegate Function ShowRegistrierungWartenDelegate(ByVal AnzahlGenutzt As Integer, _Modul As Modul) As Integer

    ''' <summary>
    ''' Sentinel dates far in the future. GetModulFreigeschalten_2 returns dtmImmerFrei for
    ''' permanent unlocks and dtmNichtFrei for modules that are not unlocked, so callers compare
    ''' against these functions rather than a real date.
    ''' </summary>
    Public Shared Function dtmImmerFrei() As Date
        Return DateSerial(2222, 1, 1)
    End Function

    Public Shared Function dtmNichtFrei() As Date
        Return DateSerial(2223, 1, 1)
    End Function

    ''' <summary>
    ''' Backs up the registration chunks into Vorgaben as "Sys_Value1", "Sys_Value2" and so on,
    ''' after removing the previous backup; RegistrierungRestaurieren copies them back.
    ''' </summary>
    Public Shared Sub RegistrierungSpeichern()
        Datenbank.SqlConnect.RunSql("DELETE FROM Vorgaben WHERE Feldname LIKE 'Sys_Value%'")
        Datenbank.SqlConnect.RunSql("INSERT INTO Vorgaben(Feldname,Wert) SELECT 'Sys_' + Feldname AS F, Wert FROM MSysObjects2 WHERE Feldname LIKE 'Value%'")
    End Sub
    ''' <summary>
    ''' Only when a backup exists ("Sys_Value1" is not empty) does it empty MSysObjects2, refill it
    ''' from the backup and return True; mid(Feldname,5,20) strips the four-character "Sys_" prefix.
    ''' Without a backup it returns False and changes nothing.
    ''' </summary>
    Public Shared Function RegistrierungRestaurieren() As Boolean

        If Vorgaben.VorgabeStr.GetVorgabewert("Sys_Value1") <> "" Then
            Datenbank.SqlConnect.RunSql("DELETE FROM MSysObjects2")
            Datenbank.SqlConnect.RunSql("INSERT INTO MSysObjects2(Feldname,Wert) SELECT mid(Feldname,5,20) AS F, Wert FROM Vorgaben WHERE Feldname LIKE 'Sys_Value%'")
            Return True
        End If

    End Function

    ''' <summary>
    ''' Cache of GetModulFreigeschalten results keyed "K" &amp; module number. SetRegistrierung
    ''' replaces it with an empty collection, so a changed registration is parsed again.
    ''' </summary>
    Private Shared objColFreigeschalten As Collection

    ''' <summary>
    ''' Returns False for a module without an entry, for a trial ("Testversion") and for a passed
    ''' expiry date. Only modules that have an entry are cached, so a missing one is parsed again on
    ''' every call.
    ''' </summary>
    Public Shared Function GetModulFreigeschalten(bytModul As Byte) As Boolean

        ' On Error Resume Next is relied on here. Reading a missing key from the collection raises
        ' an error, so Err.Number signals a cache miss, and errors from malformed entries let
        ' execution continue with the next statement.
        On Error Resume Next

        Dim blnDone As Boolean

        ' The collection is created lazily; TypeName returns "Nothing" for an unset reference.
        If TypeName(objColFreigeschalten) <> "Nothing" Then
            blnDone = objColFreigeschalten("K" & bytModul)
            If Err.Number = 0 Then
                Return blnDone
            End If
        Else
            objColFreigeschalten = New Collection
        End If


        Dim strE As String
        Dim i As Long
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String
        Dim strDate As String

        strE = GetRegistrierung(True)

        If Len(strE) > 0 And strE <> "Testversion" Then

            strArr = Strings.Split(strE, strDel1)
            ' The third top-level part is the module list. For example, "6D-69-D9038" is module 9
            ' with 5 uses and not unlocked.
            strStr = strArr(2)


            strArr = Strings.Split(strStr, strDel3)
            For i = 0 To UBound(strArr)
                strStr = strArr(i)
                strArr2 = Strings.Split(strStr, strDel2)

                strDate = strArr2(0)
                ' Module number = hex value - 100; for example "6D" gives 109 and then 9.
                strDate = CLng("&H" & strDate) - intHexSummand

                If strDate = bytModul Then
                    strDate = strArr2(2)
                    strDate = CLng("&H" & strDate)

                    If strDate = lngImmerFrei Then 'Immer Freigeschaltet
                        GetModulFreigeschalten = True
                        objColFreigeschalten.Add(True, "K" & bytModul)
                        Exit For
                    ElseIf strDate = lngNichtFrei Then
                        GetModulFreigeschalten = False
                        objColFreigeschalten.Add(False, "K" & bytModul)
                        Exit For
                    Else

                        ' Example: an expiry of 5 March 2025 is stored as 050325 + 100 = 50425 in
                        ' hex. Decoding gives 50425 - 100 = 50325, Right("0" & …, 6) restores the
                        ' lost leading zero as "050325", and day, month and two-digit year are
                        ' read as 05, 03 and 25.
                        strDate = strDate - intHexSummand
                        strDate = Right("0" & strDate, 6)

                        Err.Clear()
                        ' This first DateSerial only probes whether the parts form a valid date;
                        ' Err.Number then guards the real comparison.
                        DateSerial(Val(Mid(strDate, 5, 2)), Val(Mid(strDate, 3, 2)), Val(Strings.Left(strDate, 2)))
                        ' DateSerial gives midnight of the expiry day, so comparing with Now minus
                        ' one day keeps the module unlocked through the whole expiry day.
                        If Err.Number = 0 And DateSerial(Val(Mid(strDate, 5, 2)), Val(Mid(strDate, 3, 2)), Val(Strings.Left(strDate, 2))) > Now.AddDays(-1) Then
                            ' While a dated unlock is valid, the usage counter is raised to at
                            ' least 50. Module 99 is skipped because SetModulbenutzungen ignores
                            ' it and GetRegArbeitsplätze reads its counter as extra workplaces.
                            If bytModul <> 99 Then
                                If GetModulbenutzungen(bytModul) < 50 Then
                                    SetModulbenutzungen(bytModul, 50, False)
                                End If
                            End If
                            GetModulFreigeschalten = True
                            objColFreigeschalten.Add(True, "K" & bytModul)
                        Else
                            objColFreigeschalten.Add(False, "K" & bytModul)
                        End If


                        Exit For

                    End If
                End If
            Next

        End If


    End Function

    ''' <summary>
    ''' Returns the module's unlock state as a date: dtmImmerFrei, dtmNichtFrei, or the expiry date
    ''' if it is not before yesterday. A passed date, a missing entry or a trial all leave the
    ''' dtmNichtFrei set at the start.
    ''' </summary>
    Public Shared Function GetModulFreigeschalten_2(bytModul As Byte, Optional ByRef lngFahrzeuge As Long = 0) As Date

        On Error Resume Next

        Dim strE As String
        Dim i As Long
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String
        Dim strDate As String

        GetModulFreigeschalten_2 = Now

        GetModulFreigeschalten_2 = dtmNichtFrei()

        strE = GetRegistrierung(True)

        If Len(strE) > 0 And strE <> "Testversion" Then

            strArr = Strings.Split(strE, strDel1)
            strStr = strArr(2)


            strArr = Strings.Split(strStr, strDel3)
            For i = 0 To UBound(strArr)
                strStr = strArr(i)
                strArr2 = Strings.Split(strStr, strDel2)

                strDate = strArr2(0)
                strDate = CLng("&H" & strDate) - intHexSummand

                If strDate = bytModul Then
                    strDate = strArr2(2)
                    strDate = CLng("&H" & strDate)

                    ' For module 47, the raw third field is also handed back through lngFahrzeuge
                    ' as a count, with the sentinel 888888 mapped to 0. The same value is still
                    ' evaluated as sentinel or date below.
                    If bytModul = 47 Then
                        lngFahrzeuge = IIf(888888 = strDate, 0, strDate)
                    End If


                    If strDate = lngImmerFrei Then 'Immer Freigeschaltet
                        Return dtmImmerFrei()
                    ElseIf strDate = lngNichtFrei Then
                        Return dtmNichtFrei()
                    Else

                        ' Same date decoding and yesterday rule as in GetModulFreigeschalten.
                        strDate = strDate - intHexSummand
                        strDate = Right("0" & strDate, 6)

                        Err.Clear()
                        DateSerial(Val(Mid(strDate, 5, 2)), Val(Mid(strDate, 3, 2)), Val(Strings.Left(strDate, 2)))
                        If Err.Number = 0 And DateSerial(Val(Mid(strDate, 5, 2)), Val(Mid(strDate, 3, 2)), Val(Strings.Left(strDate, 2))) > Now.AddDays(-1) Then
                            Return DateSerial(Val(Mid(strDate, 5, 2)), Val(Mid(strDate, 3, 2)), Val(Strings.Left(strDate, 2)))
                        End If

                        Exit For

                    End If
                End If
            Next

        End If


    End Function

    ''' <summary>
    ''' RegLZV and UnregLZV are exact opposites; both treat the customer name "Testversion" or the
    ''' customer number "999999" as trial markers.
    ''' </summary>
    Public Shared Function IstVersion(bytVersion As enuVersion) As Boolean

        On Error Resume Next
        If bytVersion = enuVersion.Vollversion Then
            If IstVollversion() Then
                Return True
            End If
        ElseIf bytVersion = enuVersion.RegLZV Then
            If GetKundenname() <> "Testversion" And GetKundennummer() <> "999999" Then
                Return True
            End If
        ElseIf bytVersion = enuVersion.UnregLZV Then
            If GetKundenname() = "Testversion" Or GetKundennummer() = "999999" Then
                Return True
            End If
        ElseIf bytVersion = enuVersion.manipuliert Then
            ' A trial with no stored registration is never reported as manipulated.
            If GetRegistrierung(True) <> "Testversion" AndAlso Not RegKeyOK(GetRegistrierung(True)) Then
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' True when any module entry carries the permanent sentinel 999999, whatever its module
    ''' number. Entries with fewer than three fields are skipped.
    ''' </summary>
    Public Shared Function IstVollversion() As Boolean

        On Error Resume Next

        Dim strE As String
        Dim i As Long
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String
        Dim strDate As String

        strE = GetRegistrierung(True)

        If Len(strE) > 0 And strE <> "Testversion" Then

            strArr = Strings.Split(strE, strDel1)
            strStr = strArr(2)


            strArr = Strings.Split(strStr, strDel3)
            For i = 0 To UBound(strArr)
                strStr = strArr(i)
                strArr2 = Strings.Split(strStr, strDel2)

                If strArr2.Length >= 3 Then
                    strDate = strArr2(2)
                    strDate = CLng("&H" & strDate)

                    If strDate = "" Then
                    Else
                        If strDate = lngImmerFrei Then 'Immer Freigeschaltet
                            IstVollversion = True
                            Exit For
                        End If
                    End If
                End If
            Next

        End If


    End Function

    ''' <summary>
    ''' The registration date is the first "-" field of the string, which opens part 0, and is
    ''' decoded like the module dates. On a trial, a fresh serial is written via SetRegistrierung
    ''' first and Now is returned. An undecodable date gives 9 September 1999, which is already past
    ''' both trial limits.
    ''' </summary>
    Public Shared Function GetRegDatum() As Date

        On Error Resume Next

        Dim strE As String
        Dim strF As String

        Dim strArr() As String


        strE = GetRegistrierung(True)

        If strE = "Testversion" Then
            SetRegistrierung(GetSerialNummer())

            Return Now
        End If

        strArr = Strings.Split(strE, strDel2)
        strF = strArr(0)
        strF = CLng("&H" & strF)
        strF = strF - intHexSummand
        strF = Right("0" & strF, 6)

        Err.Clear()
        DateSerial(Val(Mid(strF, 5, 2)), Val(Mid(strF, 3, 2)), Val(Strings.Left(strF, 2)))
        If Err.Number = 0 Then
            Return DateSerial(Val(Mid(strF, 5, 2)), Val(Mid(strF, 3, 2)), Val(Strings.Left(strF, 2)))
        Else
            Return DateSerial(1999, 9, 9)
        End If

    End Function

    ''' <summary>
    ''' Workplaces = second "-" field of part 1 minus 100, plus module 99's usage counter while
    ''' module 99 is unlocked; trials and unregistered installations always get 1. Example: field
    ''' "65" is 101, giving 1 workplace; with module 99 at count 2 the result is 3.
    ''' </summary>
    Public Shared Function GetRegArbeitsplätze() As Long

        On Error Resume Next

        Dim strArbeitsplätze As String
        Dim strE As String

        Dim strArr() As String
        Dim strArr2() As String
        Dim strArbeitsplätze2 As String

        Dim bytFrei As Byte

        strE = GetRegistrierung(True)

        If strE = "Testversion" Then
            Return 1
        End If
        If IstVersion(enuVersion.UnregLZV) Then
            Return 1
        End If

        strArr = Strings.Split(strE, strDel1)


        strArbeitsplätze = strArr(1)

        strArr2 = Strings.Split(strArbeitsplätze, strDel2)

        strArbeitsplätze2 = strArr2(1)

        strArbeitsplätze2 = CLng("&H" & strArbeitsplätze2)

        strArbeitsplätze2 = strArbeitsplätze2 - intHexSummand

        If GetModulFreigeschalten(99) = True Then
            bytFrei = GetModulbenutzungen(99)
        End If


        Return strArbeitsplätze2 + bytFrei

    End Function

    ''' <summary>
    ''' Returns the module's usage counter (second field minus 100), or 0 when it has no entry. The
    ''' match is on hex text: module 9 looks for "6D", and since Hex returns uppercase, stored
    ''' fields must be uppercase to match.
    ''' </summary>
    Public Shared Function GetModulbenutzungen(bytModul As Byte) As Integer

        On Error Resume Next

        Dim strSuch As String

        Dim strE As String
        Dim i As Integer
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String


        Dim strDate As String

        strSuch = Hex(bytModul + intHexSummand)

        strE = GetRegistrierung(True)

        strArr = Strings.Split(strE, strDel1)
        strStr = strArr(2)


        strArr = Strings.Split(strStr, strDel3)
        For i = 0 To UBound(strArr)
            strStr = strArr(i)
            strArr2 = Strings.Split(strStr, strDel2)

            If strArr2(0) = strSuch Then
                GetModulbenutzungen = CLng("&H" & strArr2(1)) - intHexSummand
                Exit Function
            End If
        Next

    End Function

    ''' <summary>
    ''' Changes one module's counter and writes the whole string back with a new check digit. With
    ''' blnAdd the count grows by lngAnzahl, capped at 1000; without it the count is set to
    ''' lngAnzahl. Module 99 is never changed here.
    ''' </summary>
    Public Shared Sub SetModulbenutzungen(bytModul As Byte, Optional lngAnzahl As Long = 1, Optional blnAdd As Boolean = True)
        Try

            If bytModul = 99 Then Exit Sub


            Dim strE As String
            Dim i As Long
            Dim strArr() As String
            Dim strStr As String
            Dim strArr2() As String
            Dim strArr3() As String
            Dim lng1 As Long
            Dim strSuch As String
            Dim blnFound As Boolean

            Erase strArr2
            strSuch = Hex(bytModul + intHexSummand)

            strE = GetRegistrierung(True)


            strArr = Strings.Split(strE, strDel1)
            strStr = strArr(2)

            ' If part 2 is empty the loop is skipped and i stays 0, so the ReDim below creates a
            ' one-entry list.
            If Len(strStr) > 0 Then

                strArr2 = Strings.Split(strStr, strDel3)
                For i = 0 To UBound(strArr2)
                    strStr = strArr2(i)
                    strArr3 = Strings.Split(strStr, strDel2)
                    If strArr3(0) = strSuch Then
                        lng1 = CLng("&H" & strArr3(1)) - intHexSummand


                        If blnAdd Then
                            Dim l As Long = lng1 + lngAnzahl
                            If l > 1000 Then l = 1000
                            strArr3(1) = Hex(l + intHexSummand)

                        Else
                            strArr3(1) = Hex(lngAnzahl + intHexSummand)
                        End If

                        strArr2(i) = strArr3(0) & strDel2 & strArr3(1) & strDel2 & strArr3(2)
                        blnFound = True
                        Exit For
                    End If
                Next
            Else

            End If
            ' After a completed For loop, i equals UBound + 1, so ReDim Preserve appends one entry
            ' after the last one. The new entry's third field is the not-unlocked sentinel, so
            ' counting a use never unlocks a module.
            If blnFound = False Then

                ReDim Preserve strArr2(i)
                strArr2(i) = Hex(bytModul + intHexSummand) & strDel2 & Hex(lngAnzahl + intHexSummand) & strDel2 & Hex(lngNichtFrei)
            End If

            ' Only parts 0 and 1 are copied over. The old check digit is dropped and recomputed
            ' over the rebuilt parts 0 to 2, exactly the span RegKeyOK checks.
            strStr = ""
            strStr = strStr & strArr(0) & strDel1                                            'Kunden-Nr
            strStr = strStr & strArr(1) & strDel1                                            'Arbeitsplaetze
            For i = 0 To UBound(strArr2)
                strStr = strStr & strArr2(i) & strDel3
            Next
            ' Removes the trailing "+" left by the loop.
            strStr = Strings.Left(strStr, Strings.Len(strStr) - 1)

            strStr = strStr & strDel1 & GetPrüfziffer(strStr)

            SetRegistrierung(strStr)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates the stored serial or builds a new one. A stored serial passes when date, customer
    ''' number and key each decode to six digits and the key contains the sum of the first four date
    ''' digits and the last four customer digits. In that case an empty string is returned and
    ''' blnCreateNewSerNr stays False; otherwise blnCreateNewSerNr is set and a new trial serial is
    ''' returned.
    ''' </summary>
    Public Shared Function GetSerialNummer(Optional ByRef blnCreateNewSerNr As Boolean = False) As String
        On Error Resume Next
        Dim strSerialnummer As String
        Dim strSerialnummer2 As String
        Dim strStr As String
        Dim strE As String
        Dim strArr() As String
        Dim lngdate As String
        Dim lngkdnr As String
        Dim lngseriennr As String
        Dim strKeyvalue As String
        Dim strKeyvalueTest As String


        GetSerialNummer = ""
        strSerialnummer = ""
        strKeyvalue = ""
        blnCreateNewSerNr = False

        strE = GetRegistrierung()

        If Len(strE) > 0 And strE <> "Testversion" Then


            strArr = Strings.Split(strE, strDel2)


            lngdate = strArr(0)
            lngdate = CLng("&H" & lngdate)
            lngdate = lngdate - intHexSummand

            lngkdnr = strArr(1)
            lngkdnr = CLng("&H" & lngkdnr)
            lngkdnr = lngkdnr - intHexSummand

            lngseriennr = strArr(2)
            lngseriennr = CLng("&H" & lngseriennr)
            lngseriennr = lngseriennr - intHexSummand

            If Len(lngdate) = 6 And Len(lngkdnr) = 6 And Len(lngseriennr) = 6 Then

                strKeyvalueTest = CLng(Strings.Left(lngdate, 4)) + CLng(Strings.Right(lngkdnr, 4))

                If InStr(1, lngseriennr, strKeyvalueTest) > 0 Then
                    GetSerialNummer = strKeyvalue
                    Exit Function
                Else
                    blnCreateNewSerNr = True
                End If


            Else
                blnCreateNewSerNr = True
            End If

        Else
            blnCreateNewSerNr = True
        End If

        ' Example for 5 March 2025: the date is "050325" and the key part is 0503 + 9999 = 10502.
        ' Right("54321" & "10502", 6) gives "110502". The stored fields are Hex(50425),
        ' Hex(999999) = "F423F" and Hex(110602).
        If blnCreateNewSerNr = True Then
            lngdate = Format(Now, "ddMMyy")
            lngkdnr = "999999"

            lngkdnr = Right("00000" & lngkdnr, 6)


            strKeyvalueTest = (CLng(Strings.Left(lngdate, 4)) + CLng(Strings.Right(lngkdnr, 4)))


            lngdate = lngdate + 100
            lngdate = Hex(lngdate)

            ' The trial customer number 999999 is stored without the offset. GetKundennummer skips
            ' the subtraction for that value, and SerNrOK accepts "F423F" for it.
            If lngkdnr <> "999999" Then
                lngkdnr = lngkdnr + 100
            End If
            lngkdnr = Hex(lngkdnr)


            lngseriennr = Right("54321" & strKeyvalueTest, 6)
            lngseriennr = lngseriennr + 100
            lngseriennr = Hex(lngseriennr)

            strSerialnummer = lngdate & strDel2 & lngkdnr & strDel2 & lngseriennr
        End If

        GetSerialNummer = strSerialnummer

    End Function

    ''' <summary>
    ''' The customer name is the first "-" field of part 1, encoded by fktVerschlüsseln. An empty
    ''' result comes back as "Testversion", which IstVersion treats as a trial.
    ''' </summary>
    Public Shared Function GetKundenname() As String

        On Error Resume Next

        Dim strE As String
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String
        Dim strKdName As String

        strE = GetRegistrierung(True)

        strArr = Strings.Split(strE, strDel1)
        strStr = strArr(1)

        strArr2 = Strings.Split(strStr, strDel2)

        strKdName = strArr2(0)

        strKdName = fktEntschlüsseln(strKdName)

        If Len(strKdName) = 0 Then
            Return "Testversion"
        Else
            Return strKdName
        End If


    End Function

    ''' <summary>
    ''' The customer number is the second "-" field of part 0 minus 100. The trial value 999999 is
    ''' returned unchanged, and an empty result is reported as "999999".
    ''' </summary>
    Public Shared Function GetKundennummer() As String

        On Error Resume Next

        Dim strE As String
        Dim strArr() As String
        Dim strStr As String
        Dim strArr2() As String
        Dim strKdNr As String

        strE = GetRegistrierung(True)

        strArr = Strings.Split(strE, strDel1)
        strStr = strArr(0)


        strArr2 = Strings.Split(strStr, strDel2)


        strKdNr = strArr2(1)
        strKdNr = CLng("&H" & strKdNr)

        If strKdNr <> "999999" Then
            strKdNr = strKdNr - intHexSummand
        End If


        If Len(strKdNr) = 0 Then
            Return "999999"
        Else
            Return strKdNr
        End If


    End Function

    ''' <summary>
    ''' Recomputes GetPrüfziffer over parts 0 to 2 joined with "|" and compares it with the number
    ''' in part 3.
    ''' </summary>
    Public Shared Function RegKeyOK(strValue As String) As Boolean
        On Error Resume Next

        Dim strArr() As String
        Dim strHash As Double
        Dim strE As String
        Dim strZiffer As Double

        strArr = Strings.Split(strValue, strDel1)
        strE = strArr(0) & strDel1 & strArr(1) & strDel1 & strArr(2)
        strZiffer = CLng(strArr(3))
        If strZiffer <> GetPrüfziffer(strE) Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reads all "Value…" rows, joins them in Feldname order and caches the result for 26 seconds.
    ''' More than 20 characters counts as a registration and an empty result as "Testversion".
    ''' Anything in between triggers one restore from the Vorgaben backup; the recursive call passes
    ''' False so it cannot restore again.
    ''' </summary>
    Public Shared Function GetRegistrierung(Optional ByVal BeiNichtVorhandenRestaurieren As Boolean = True) As String
        On Error Resume Next
        ' Reloads when nothing is cached or the cache is older than 26 seconds, so an empty cache
        ' always reloads.
        If strRegRead = "" Or Now > datLastRead.AddSeconds(26) Then
            ' MAX with GROUP BY yields one value per field name even when a name occurs twice.
            Dim Dt As DataTable = Datenbank.SqlConnect.OpenDataset("SELECT MAX([Wert]) AS MWert, Feldname FROM [MSysObjects2] WHERE Feldname LIKE 'Value%' GROUP BY Feldname ORDER BY Feldname ").Tables(0)
            strRegRead = ""
            For Each r As DataRow In Dt.Rows
                strRegRead &= r("MWert")
            Next
            datLastRead = Now
        End If


        If Len(strRegRead) > 20 Then
            Return strRegRead
        ElseIf Len(strRegRead) > 0 Then
            If BeiNichtVorhandenRestaurieren = True Then
                RegistrierungRestaurieren()
                Return GetRegistrierung(False)
            Else
                Return strRegRead
            End If
        Else
            Return "Testversion"
        End If


    End Function

    ''' <summary>
    ''' Deletes the old chunks and writes strReg in 200-character pieces as Value1, Value2 and so
    ''' on, after invalidating both caches so later reads parse the new string. Example: 450
    ''' characters become Value1 (1–200), Value2 (201–400) and Value3 (the last 50). The Byte
    ''' counter allows at most 255 chunks.
    ''' </summary>
    Public Shared Function SetRegistrierung(strReg As String)

        On Error Resume Next

        objColFreigeschalten = New Collection
        lngDelete += 1

        Datenbank.SqlConnect.RunSql("DELETE FROM [MSysObjects2] WHERE Feldname LIKE 'Value%'")

        Dim i As Byte

        datLastRead = Nothing
        Do

            lngInsert += 1
            Debug.Print(lngInsert & " Reg.Einfügen")


            i += 1
            Dim s As String = Strings.Left(strReg, 200)
            ' Single quotes are doubled so the chunk stays one SQL string literal.
            Datenbank.SqlConnect.RunSql("INSERT INTO [MSysObjects2] ([Feldname], [Wert]) VALUES ('Value" & i & "', '" & Replace(s, "'", "''") & "')")

            If Len(strReg) > 200 Then
                strReg = Mid(strReg, 201, Len(strReg) - 200)
            Else
                Exit Do
            End If
        Loop

    End Function

    ''' <summary>
    ''' Encodes each character as Hex(code + 100) followed by "G"; "A" (65) becomes "A5G". "G" is
    ''' not a hex digit, so it can act as the separator.
    ''' </summary>
    Public Shared Function fktVerschlüsseln(strValue As String) As String
        Dim lng1 As Long
        Dim strStr As String
        Dim strStr_Asc As Integer
        Dim strStr_AscHex As String
        Dim strResult As String

        strResult = ""

        If Len(strValue) > 0 Then
            For lng1 = 1 To Len(strValue)

                strStr = Mid(strValue, lng1, 1)
                strStr_Asc = Asc(strStr)


                strStr_Asc = strStr_Asc + intHexSummand


                strStr_AscHex = Hex(strStr_Asc)


                strResult = strResult & strStr_AscHex & "G"
            Next
        End If


        Return strResult

    End Function

    ''' <summary>
    ''' Reverses fktVerschlüsseln. The encoded text ends with "G", so the last split element is
    ''' empty and the loop stops at UBound - 1.
    ''' </summary>
    Public Shared Function fktEntschlüsseln(strValue As String) As String

        On Error Resume Next

        Dim lng1 As Long
        Dim strArr() As String
        Dim strStr As Integer
        Dim strStr_A As String
        Dim strResult As String


        strResult = ""

        If Len(strValue) = 0 Then Return strResult


        strArr = Strings.Split(strValue, "G")

        For lng1 = 0 To UBound(strArr) - 1

            strStr_A = strArr(lng1)
            strStr = CLng("&H" & strStr_A)

            strStr = strStr - intHexSummand
            strStr_A = Chr(strStr)
            strResult = strResult & strStr_A

        Next

        Return strResult

    End Function


    ''' <summary>
    ''' The check digit is the digit sum of the total of all character codes. For "AB", 65 + 66 =
    ''' 131, then 1 + 3 + 1 = 5.
    ''' </summary>
    Public Shared Function GetPrüfziffer(strValue As String) As Integer

        On Error Resume Next

        Dim lng1 As Long
        Dim strChar As String
        Dim intChar As Integer
        Dim lngASCII As Long
        Dim strASCII As String
        Dim intZiffer As Integer

        For lng1 = 1 To Len(strValue)
            strChar = Mid(strValue, lng1, 1)
            intChar = Asc(strChar)
            lngASCII = lngASCII + intChar
        Next
        strASCII = CStr(lngASCII)

        For lng1 = 1 To Len(strASCII)
            intZiffer = intZiffer + CByte(Mid(strASCII, lng1, 1))
        Next

        Return intZiffer

    End Function


    Public Sub fktShowRegMsg(lngTage As Long)
        If Debugger.IsAttached Then Debugger.Break()

    End Sub

    ''' <summary>
    ''' Creates the COM object registered as "Registrierung.Application" by late binding and returns
    ''' the result of its OpenReg.
    ''' </summary>
    Public Shared Function StartExtReg(strKdNr As String, strKdName As String, ByRef strAPs As String, strRegKey As String, strEMail As String, strAusstattung As String) As String

        On Error Resume Next

        Dim lng1 As Long
        Dim obj As Object

        obj = CreateObject("Registrierung.Application")


        StartExtReg = obj.OpenReg(strKdNr, strKdName, strAPs, strRegKey, strEMail, strAusstattung)

    End Function

    ''' <summary>
    ''' Moves chunks Value1, Value2 and so on from Vorgaben into MSysObjects2, deleting each from
    ''' Vorgaben once copied, and stops at the first missing number. Without Value1 in Vorgaben
    ''' nothing happens.
    ''' </summary>
    Public Shared Sub ReorgNewReg()

        On Error Resume Next

        Dim strE As String
        Dim strE_Value As String
        Dim i As Byte
        Dim strSQL As String


        strE = Datenbank.SqlConnect.DLookUp("Wert", "Vorgaben", "[Feldname] = 'Value1'")
        If Len(strE) = 0 Then Exit Sub

        Do
            i = i + 1

            strE = ""

            strE = Datenbank.SqlConnect.DLookUp("[Wert]", "[Vorgaben]", "[Feldname] = 'Value" & i & "'")

            If Len(strE) > 0 Then
                strSQL = "INSERT INTO [MSysObjects2] ([Feldname], [Wert]) VALUES ('Value" & i & "', '" & Replace(strE, "'", "''") & "')"

                Datenbank.SqlConnect.RunSql(strSQL)

                strSQL = "DELETE FROM [Vorgaben] WHERE [Feldname] = 'Value" & i & "'"

                Datenbank.SqlConnect.RunSql(strSQL)

            Else
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Digit sum of S; Val of a non-digit is 0, so placeholders add nothing.
    ''' </summary>
    Private Shared Function QSumNumeric(ByVal S As String) As Long
        Dim pos As Long

        For pos = 1 To Len(S)
            QSumNumeric = QSumNumeric + Val(Mid(S, pos, 1))
        Next
    End Function

    ''' <summary>
    ''' Replaces every non-digit in S with a digit so the digit sum of the result equals QS. Each
    ''' random digit is redrawn until the running sum stays at or below QS and the remaining
    ''' placeholders, at 9 each, can still reach QS. Once QS is met, leftover placeholders become
    ''' "0". Example: "6x3xx" with QS 21 has digit sum 9, so its three placeholders must add 12.
    ''' </summary>
    Public Shared Function MakeBlock(ByVal S As String, ByVal QS As Integer) As String
        Dim pos As Integer, QS_akt As Integer, akt As Integer
        Dim Sn As String
        MakeBlock = ""
        Sn = S

        Dim anz As Integer
        For pos = 1 To Len(S)
            If Not IsNumeric(Mid(S, pos, 1)) Then anz += 1
        Next
        ' When 9 * anz < QS minus the current sum, even all nines cannot reach QS, and the Else
        ' branch is taken.
        If Not (9 * anz < QS - QSumNumeric(S)) Then
            QS_akt = QSumNumeric(S)
            For pos = 1 To Len(S)
                If Not IsNumeric(Mid(S, pos, 1)) Then
                    Do
                        akt = Rnd(1) * 9
                    Loop While Not (akt + QS_akt <= QS And akt + QS_akt + (anz - 1) * 9 >= QS)
                    Mid(Sn, pos, 1) = Trim(Str(akt))
                    anz -= 1
                    QS_akt += akt
                End If
                If QS_akt = QS Then
                    If anz Then
                        For akt = 1 To Len(Sn)
                            If Not IsNumeric(Mid(Sn, akt, 1)) Then
                                Mid(Sn, akt, 1) = "0"
                            End If
                        Next
                        anz = 0
                    End If
                    MakeBlock = Sn
                    Exit For
                End If
            Next pos
        Else
            Stop 'string nicht lang genug
        End If
    End Function

    ''' <summary>
    ''' Builds a dated app key: four 5-digit blocks joined by "-", each with digit sum 21, which
    ''' AppCheckKey reads as a dated key. Example for 5 March 2025: day 5 Xor 33 = 36 gives "6x3xx",
    ''' month 3 Xor 33 = 34 gives "x4xx3", and year 25 Xor 33 = 56 gives "x6x5x". The fourth block
    ''' only carries the digit sum.
    ''' </summary>
    Public Shared Function MakeAppKeyBegrenzt(LaufzeitBis As Date) As String
        Dim tag As String
        Dim monat As String
        Dim Jahr As String

        tag = DateAndTime.Day(LaufzeitBis) Xor &H21
        monat = Month(LaufzeitBis) Xor &H21
        ' Xor binds more loosely than subtraction, so this is (Year - 2000) Xor &H21, formatted to
        ' two digits.
        Jahr = Format(Year(LaufzeitBis) - 2000 Xor &H21, "00")

        ' Digit positions must match AppCheckKey. The day's ones digit goes at position 1 and its
        ' tens at 3; the month's at 2 and 5; the year's at 2 and 4.
        MakeAppKeyBegrenzt = MakeBlock(Mid(tag, 2, 1) & "x" & Mid(tag, 1, 1) & "xx", 21) & "-" _
         & MakeBlock("x" & Mid(monat, 2, 1) & "xx" & Mid(monat, 1, 1), 21) & "-" _
         & MakeBlock("x" & Mid(Jahr, 2, 1) & "x" & Mid(Jahr, 1, 1) & "x", 21) & "-" _
         & MakeBlock(StrDup(5, "x"), 21)


    End Function
    ''' <summary>
    ''' Updates the row whose Feldname is AppName with Key, or adds it if missing; Update writes the
    ''' change to the database.
    ''' </summary>
    Public Shared Sub SetAppRegistrierung(AppName As String, Key As String)
        Using S As New DataSets.tblMSysObjects2TableAdapters.MSysObjects2TableAdapter
            Dim T As DataSets.tblMSysObjects2.MSysObjects2DataTable = S.GetDataByFeldname(AppName)
            If T.Rows.Count > 0 Then
                T.Rows(0).Item("Wert") = Key
            Else
                T.AddMSysObjects2Row(AppName, Key)
            End If
            S.Update(T)
        End Using

    End Sub

    ''' <summary>
    ''' Maps a key to display text and returns "manipuliert" when AppCheckKey rejects it. True is
    ''' passed so an expired dated key is not rejected for that reason alone.
    ''' </summary>
    Public Shared Function GetAppLZFromKey(strValue As String) As String
        Dim LaufzeitBis As Date
        If AppCheckKey(strValue, LaufzeitBis, True) Then
            If LaufzeitBis = dtmImmerFrei() Then
                Return "unbegrenzt"
            Else
                Return Format(LaufzeitBis, "dd.MM.yyyy")
            End If
        Else
            Return "manipuliert"
        End If

    End Function

    ''' <summary>
    ''' Accepts a key of at least 20 characters with four "-" separated blocks whose first five
    ''' digits each sum to 20 or 21. If any block sums to 21, the key is dated: the date is rebuilt
    ''' from MakeAppKeyBegrenzt's digit positions and XORed back with &amp;H21. An expired date
    ''' fails unless AufrufFürLaufzeitErmittlung is True. If every block sums to 20, the key is
    ''' permanent and LaufzeitBis is set to dtmImmerFrei.
    ''' </summary>
    Public Shared Function AppCheckKey(strValue As String, LaufzeitBis As Date, Optional AufrufFürLaufzeitErmittlung As Boolean = False) As Boolean
        Dim ary() As String
        Dim summe As Integer
        Dim i As Integer
        Dim j As Byte
        Dim unbegrenzt As Boolean
        Dim tag As String
        Dim monat As String
        Dim Jahr As String
        Dim tmp As String

        AppCheckKey = True

        ' A well-formed key is four 5-digit blocks plus three dashes, 23 characters.
        If Len(strValue) < 20 Then AppCheckKey = False : Exit Function

        ary = Strings.Split(strValue, "-")

        If UBound(ary) <> 3 Then AppCheckKey = False : Exit Function


        For j = 0 To UBound(ary)
            summe = 0
            For i = 1 To 5
                summe = summe + Int(Mid(ary(j), i, 1))
            Next i
            If summe = 21 Then
                unbegrenzt = True
            ElseIf summe = 20 Then

            Else
                AppCheckKey = False
                Exit Function
            End If
        Next j

        If unbegrenzt Then
            ' Example: block "6?3??" gives "3" & "6" = 36, and 36 Xor 33 = 5, the day.
            tag = Val(Mid(ary(0), 3, 1) & Left(ary(0), 1)) Xor &H21
            monat = Val(Mid(ary(1), 5, 1) & Mid(ary(1), 2, 1)) Xor &H21
            Jahr = Val(Mid(ary(2), 4, 1) & Mid(ary(2), 2, 1)) Xor &H21

            LaufzeitBis = DateSerial(2000 + Jahr, monat, tag)
            ' Compared with today's date at midnight, so a key stays valid through its expiry day.
            If LaufzeitBis < Date.Today Then
                If AufrufFürLaufzeitErmittlung Then
                    AppCheckKey = True
                Else
                    AppCheckKey = False
                End If
            End If
        Else
            LaufzeitBis = dtmImmerFrei() 'unbegrenzt
        End If
        Exit Function
errbeh:
        AppCheckKey = False
        Resume Next

    End Function

    ''' <summary>
    ''' Codes for "APPKL_" apps pass only when their KrString equals strKeyKostenloseApp. Other apps
    ''' pass when no other "APP_" row stores the same code and AppCheckKey accepts it, so one key
    ''' cannot register two apps. An empty Code means the value stored under AppName is used.
    ''' </summary>
    Public Shared Function AppRegCheck(AppName As String, Code As String) As Boolean
        If Microsoft.VisualBasic.Left(AppName, 6) = "APPKL_" Then

            'bereits registriert oder nicht?
            If Code = "" Then
                Using S As New DataSets.tblMSysObjects2TableAdapters.MSysObjects2TableAdapter
                    Dim T As DataSets.tblMSysObjects2.MSysObjects2DataTable = S.GetDataByFeldname(AppName)
                    If T.Rows.Count > 0 Then
                        Code = T.Rows(0).Item("Wert").ToString
                    End If
                End Using
            End If

            If KrString(Code) = strKeyKostenloseApp Then
                AppRegCheck = True
            Else
                AppRegCheck = False
            End If

            Exit Function
        End If
        If Code = "" Then
            Using S As New DataSets.tblMSysObjects2TableAdapters.MSysObjects2TableAdapter
                Dim T As DataSets.tblMSysObjects2.MSysObjects2DataTable = S.GetDataByFeldname(AppName)
                If T.Rows.Count > 0 Then
                    Code = T.Rows(0).Item("Wert").ToString
                End If
            End Using
        End If
        AppRegCheck = False
        Dim ts As DataTable = Datenbank.SqlConnect.OpenDataset("SELECT Feldname From MSysObjects2 WHERE (FeldName LIKE 'APP_%'  AND FeldName <> '" & Replace(AppName, "'", "''") & "') AND WERT='" & Replace(Code, "'", "''") & "'").Tables(0)
        If ts.Rows.Count = 0 Then
            ' Passing Nothing means no runtime is requested, so an expired dated key fails here.
            AppRegCheck = AppCheckKey(Code, Nothing)
        End If
    End Function


#Region "Encrypt UnEncrypt"


    ''' <summary>
    ''' Each input character's code plus the code of the matching GetKryptString character (the key
    ''' repeats cyclically) is appended in decimal. A checksum then adds CLng of the 4-character
    ''' window starting at every position; the last windows are shorter. The output is: count of
    ''' checksum digits beyond three, the first three checksum digits, the body, then the remaining
    ''' checksum digits. UnKrString relies on this exact layout.
    ''' </summary>
    Public Shared Function KrString(ZuKript As String) As String
        'ZuKrypt

        Dim strKryptString As String
        Dim m As Long
        Dim j As Long
        Dim char1 As String
        Dim char2 As String
        Dim char3 As String
        strKryptString = GetKryptString()
        KrString = ""

        m = Len(ZuKript)
        j = 1
        Dim i As Long
        For i = 1 To m
            char1 = Mid$(ZuKript, i, 1)
            char2 = Mid$(strKryptString, j, 1)
            char3 = Asc(char1) + Asc(char2)
            KrString = KrString & char3
            j = j + 1
            If j > Len(strKryptString) Then j = 1
        Next i

        Dim summe As Long
        summe = 0
        m = Len(KrString)
        For i = 1 To m
            Dim strChar As String
            strChar = Mid(KrString, i, 4)
            summe = summe + CLng(strChar)
        Next i
        Dim strSumme As String
        strSumme = summe
        m = Len(strSumme) - 3
        ' Example: checksum 123456 gives m = 3, so the result is "3" & "123" & body & "456".
        KrString = m & Left(strSumme, 3) & KrString & Mid(strSumme, 4)
    End Function

    ''' <summary>
    ''' Reads the digit count and rebuilds the checksum from the first three digits and the last
    ''' lenSumme digits, then recomputes it over the body. Only on a match does it subtract the key
    ''' character codes from 3-digit groups; a mismatch or error returns strManipuliert. Reading
    ''' 3-digit groups assumes every sum written by KrString had three digits.
    ''' </summary>
    Public Shared Function UnKrString(ZuUnKript As String) As String
        On Error GoTo errbeh2
        'ZuUnKrypt && check of validation
        Dim strUnKryptString As String
        Dim m As Long
        Dim i As Long
        Dim j As Long
        Dim char1 As String
        Dim char2 As String
        Dim char3 As String

        UnKrString = ""
        m = Len(ZuUnKript)

        Dim strKryptString As String
        Dim strSummaTest As String
        Dim strSumme As String

        Dim lenSumme As Long
        Dim Zusatzstellen As Long

        Dim summa As Long
        Dim summatest As Long

        ' mit (12| 255 Ers.Schlüssel exakt wie Krypt)
        strKryptString = GetKryptString()

        Zusatzstellen = 3
        lenSumme = Left(ZuUnKript, 1)
        ZuUnKript = Mid$(ZuUnKript, 2)
        ' Checksum = the three leading digits followed by the lenSumme trailing digits, mirroring
        ' how KrString split it.
        summatest = Left(ZuUnKript, Zusatzstellen) & Right(ZuUnKript, lenSumme)
        m = m - 1 - lenSumme - Zusatzstellen
        ZuUnKript = Mid$(ZuUnKript, Zusatzstellen + 1, m)

        Dim strChar As String
        summa = 0
        For i = 1 To m
            strChar = Mid(ZuUnKript, i, 4)
            summa = summa + CLng(strChar)
        Next i
        If summa = summatest Then
            i = 1
            j = 1
            On Error GoTo errbeh
            Do While i <= m
                char1 = Mid$(ZuUnKript, i, 3)
                char2 = Mid$(strKryptString, j, 1)
                char3 = Chr(CLng(char1) - Asc(char2))
                UnKrString = UnKrString & char3
                j = j + 1
                If j > Len(strKryptString) Then
                    j = 1
                End If
                i = i + 3
            Loop
            Exit Function
        End If
        UnKrString = strManipuliert
        Exit Function
errbeh:

        MsgBox("char1='" & char1 & "' char2: '" & char2 & "' ASC=" & Asc(char2) & " j=" & j)

        UnKrString = strManipuliert
        Exit Function
errbeh2:
        UnKrString = strManipuliert

    End Function

    ''' <summary>
    ''' Builds the fixed key for KrString and UnKrString from the Choose list of character codes,
    ''' stopping at the -1 terminator. Changing the list invalidates every encoded value, including
    ''' strKeyKostenloseApp.
    ''' </summary>
    Private Shared Function GetKryptString() As String
        Dim strKryptString As String
        strKryptString = ""
        Dim i As Integer
        i = 1
        Do
            Dim j As Integer
            j = Choose(i, 80, 76, 65, 67, 69, 72, 79, 76, 68, 69, 82, -1)

            If j > 0 Then
                strKryptString = strKryptString & Chr(j)
            Else
                Exit Do
            End If
            i = i + 1
        Loop
        Return strKryptString
    End Function

#End Region

#Region "Trialfunktionen"
    ''' <summary>
    ''' For full or registered versions, GetModulFreigeschalten alone decides; otherwise the
    ''' trial-phase checks run and GetAusstatung's answer is used.
    ''' </summary>
    Public Shared Function AusstattungErlaubt(ModulNummer As Integer) As Boolean
        Dim d As Date
        If IstVersion(enuVersion.Vollversion) Or IstVersion(enuVersion.RegLZV) Then
            Return GetModulFreigeschalten(ModulNummer)
        End If
        d = GetRegDatum()
        If d.AddDays(bytDaysToLocking) < Now Then
        ElseIf d.AddDays(bytDaysToDialog) < Now Then

            If blnMeldungGezeigt = False Then
                Dim lngResttage As Long
                lngResttage = DateDiff("d", Now, d.AddDays(bytDaysToLocking))
                blnMeldungGezeigt = True
            End If
        End If
        Return GetAusstatung(ModulNummer) = strErlaubt

    End Function

    ''' <summary>
    ''' Full or registered versions are answered from GetModulFreigeschalten. Otherwise the trial
    ''' phase is checked, with DelAnfang_Registrierung invoked past 150 days, and the result is
    ''' strNichtErlaubt. The local variables shadow the class constants with the same texts.
    ''' </summary>
    Public Shared Function GetAusstatung(INum As Integer) As String

        Dim d As Date
        Dim l As Long
        Dim strErlaubt = "1"
        Dim strNichtErlaubt = "0"
        If IstVersion(enuVersion.Vollversion) Or IstVersion(enuVersion.RegLZV) Then
            If GetModulFreigeschalten(INum) Then
                Return strErlaubt
            Else
                Return strNichtErlaubt
            End If
        End If

        d = GetRegDatum()

        If d.AddDays(bytDaysToLocking) < Now Then

            If Not DelAnfang_Registrierung Is Nothing Then
                DelAnfang_Registrierung.Invoke()
            End If

        ElseIf d.AddDays(bytDaysToDialog) < Now Then
            If blnMeldungGezeigt = False Then
                l = DateDiff("d", Now, d.AddDays(bytDaysToLocking))
                blnMeldungGezeigt = True
            End If

        End If
        Return strNichtErlaubt
    End Function

    ''' <summary>
    ''' MeldungAusgeben is passed both as the message switch and as the permission-check switch.
    ''' </summary>
    Public Shared Function SubModulFreigeschalten(ModulNummer As Integer, Optional MeldungAusgeben As Boolean = True) As Boolean
        On Error GoTo errbeh

        If AusstattungPruefung(ModulNummer, MeldungAusgeben, MeldungAusgeben) Then
            Return True
        Else
            Return False
        End If
errbeh:
        Resume Next
        SubModulFreigeschalten = False
    End Function

    ''' <summary>
    ''' For a full or registered version, an unlocked module passes after the access-right check; a
    ''' locked one passes only when the wait-dialog delegate returns nonzero, which also counts one
    ''' more use. For a trial, the locking or remaining-days delegate may be raised first and access
    ''' rights are then checked. FIBU, DebitorenOhneMahnwesen and PIZ always pass, Datanorm also
    ''' passes when SOFA is allowed, and the others go through the wait dialog. Without
    ''' MeldungAusgeben or a delegate, a locked module gives False.
    ''' </summary>
    Public Shared Function AusstattungPruefung(ModulNummer As Modul, Optional MeldungAusgeben As Boolean = True, Optional ZugriffberechtigungPrüfen As Boolean = True) As Boolean

        Dim d As Date

        Dim b As Boolean = False

        If IstVersion(enuVersion.Vollversion) Or IstVersion(enuVersion.RegLZV) Then
            If ZugriffberechtigungPrüfen = True Then
                ' Zugriffrecht_Konvert supplies the permission id; a module without a mapping gets
                ' 0.
                If ZugriffRecht.Berechtigt(Zugriffrecht_Konvert(ModulNummer), True) = False Then Return False
            End If

            Dim blnBenutzungErlaubt As Boolean
            blnBenutzungErlaubt = GetModulFreigeschalten(ModulNummer)
            If Not blnBenutzungErlaubt Then
                Dim lngBenutzungen As Long
                lngBenutzungen = GetModulbenutzungen(ModulNummer)

                If MeldungAusgeben Then
                    If Not DelRegistrierungWartenfenster Is Nothing Then
                        ' The dialog gets the number of the coming use, which is the current count
                        ' plus 1.
                        b = DelRegistrierungWartenfenster.Invoke(lngBenutzungen + 1, ModulNummer)
                    End If
                    If b Then
                        SetModulbenutzungen(ModulNummer)
                        Return b
                    End If
                End If
            Else
                Return True
            End If

        Else

            d = GetRegDatum()

            If d.AddDays(bytDaysToLocking) < Now Then

                If Not DelAnfang_Registrierung Is Nothing Then
                    DelAnfang_Registrierung.Invoke()
                End If

            ElseIf d.AddDays(bytDaysToDialog) < Now Then
                If blnMeldungGezeigt = False Then

                    Dim l As Integer
                    ' Example: registered 100 days ago gives 150 - 100 = 50 remaining days for
                    ' DelRegistrierungResttage.
                    l = DateDiff("d", Now, d.AddDays(bytDaysToLocking))

                    If Not DelRegistrierungResttage Is Nothing Then
                        DelRegistrierungResttage.Invoke(l)
                    End If

                    blnMeldungGezeigt = True
                End If
            End If

            If ZugriffberechtigungPrüfen = True Then
                If ZugriffRecht.Berechtigt(Zugriffrecht_Konvert(ModulNummer), True) = False Then Return False
            End If

            If ModulNummer = Modul.FIBU Then
                Return True
            End If
            If ModulNummer = Modul.DebitorenOhneMahnwesen Then
                Return True
            End If
            If ModulNummer = Modul.PIZ Then
                Return True
            End If

            If GetAusstatung(ModulNummer) = strErlaubt Then
                Return True
            End If

            If ModulNummer = Registrierung.Modul.Datanorm Then
                If GetAusstatung(Registrierung.Modul.SOFA) = strErlaubt Then
                    Return True
                End If
            End If

            If GetAusstatung(ModulNummer) = strNichtErlaubt Then
                Dim i As Integer
                i = GetModulbenutzungen(ModulNummer)
                If MeldungAusgeben Then
                    If Not DelRegistrierungWartenfenster Is Nothing Then
                        b = DelRegistrierungWartenfenster.Invoke(i + 1, ModulNummer)
                    End If
                    If b Then
                        SetModulbenutzungen(ModulNummer)
                        Return b
                    End If
                End If

            End If

            If GetAusstatung(ModulNummer) = strManipuliert Then
                Dim i As Integer = 999
                If MeldungAusgeben Then
                    If Not DelRegistrierungWartenfenster Is Nothing Then
                        b = DelRegistrierungWartenfenster.Invoke(i + 1, ModulNummer)
                    End If
                    If b Then
                        SetModulbenutzungen(ModulNummer)
                        Return b
                    End If
                End If

            End If


            Return False

        End If

    End Function

    ''' <summary>
    ''' Full and registered versions return at once. For trials, it runs the same trial-phase check
    ''' as AusstattungPruefung and raises the locking or remaining-days delegate.
    ''' </summary>
    Public Shared Sub SetKKlicke(INum As Integer)
        If IstVersion(enuVersion.Vollversion) OrElse _
             IstVersion(enuVersion.RegLZV) Then
            Exit Sub
        End If

        Dim d As Date
        Dim L As Long

        Dim strBefore As String
        Dim strMiddle As String
        Dim strAfter As String
        Dim strEncrypted As String
        Dim strKeyVal As String

        Dim posKeyVal As Integer

        d = GetRegDatum()

        If d.AddDays(bytDaysToLocking) < Now Then

            If Not DelAnfang_Registrierung Is Nothing Then
                DelAnfang_Registrierung.Invoke()
            End If

        ElseIf d.AddDays(bytDaysToDialog) < Now Then
            If blnMeldungGezeigt = False Then


                L = DateDiff("d", Now, d.AddDays(bytDaysToLocking))


                If Not DelRegistrierungResttage Is Nothing Then
                    DelRegistrierungResttage.Invoke(L)
                End If

                blnMeldungGezeigt = True
            End If

        End If

        strEncrypted = UnKrString(strManipuliert)

        posKeyVal = InStr(1, strEncrypted, "]") + (INum - 1) * 3
        strBefore = Left(strEncrypted, posKeyVal)
        strAfter = Mid(strEncrypted, posKeyVal + 4)
        strKeyVal = Mid(strEncrypted, posKeyVal + 1, 3)
        Dim einsmehr As Integer = CInt(strKeyVal) + 1
        If einsmehr > 999 Then einsmehr = 999
        strKeyVal = einsmehr
        If Len(strKeyVal) = 1 Then
            strKeyVal = "00" & strKeyVal
        ElseIf Len(strKeyVal) = 2 Then
            strKeyVal = "0" & strKeyVal
        End If
        strEncrypted = strBefore & strKeyVal & strAfter


    End Sub


    ''' <summary>
    ''' Display text for each module; modules without a case, such as 0, 48 and 52 or above, return
    ''' "".
    ''' </summary>
    Public Shared Function GetBeschreibung(ModulNummer As Modul) As String

        Select Case ModulNummer

            Case Modul.Wärmebedarfsberechnung
                GetBeschreibung = "Wärmebedarfsberechnung"
            Case Modul.HeizkörperAuslegung
                GetBeschreibung = "Heizkörper-Auslegung"
            Case Modul.EinrohrAuslegung
                GetBeschreibung = "Einrohr-Auslegung"
            Case Modul.FlächenauszugFußbodenheizung
                GetBeschreibung = "Flächenauszug Fußbodenheizung"
            Case Modul.RohrnetzberechnungZweirohr
                GetBeschreibung = "Rohrnetzberechnung Zweirohr"
            Case Modul.BrauchwasserBerechnung
                GetBeschreibung = "Brauchwasser - Berechnung"
            Case Modul.AbwasserBerechnung
                GetBeschreibung = "Abwasser - Berechnung"
            Case Modul.Adressen
                GetBeschreibung = "Adressverwaltung (1100)"
            Case Modul.Artikel
                GetBeschreibung = "Artikelverwaltung (1200)"
            Case Modul.Datanorm
                GetBeschreibung = "DATANORM - Verarbeitung (1210)"
            Case Modul.Kundendienst
                GetBeschreibung = "Kundendienst (1110)"
            Case Modul.Kundendienst_Profis
                GetBeschreibung = "Zusatzmodul Kundendienst (1110)"
            Case Modul.Regie
                GetBeschreibung = "Regieauftrag (2200)"
            Case Modul.Auftragsbearbeitung
                GetBeschreibung = "Projektauftrag (2100)"
            Case Modul.PlanungProjektierung
                GetBeschreibung = "GAEB - Verarbeitung Planer(2140)"
            Case Modul.GAEB_Verarbeitung
                GetBeschreibung = "GAEB - Verarbeitung für Handwerk (2130)"
            Case Modul.Preisspiegel
                GetBeschreibung = "Preisspiegel (2150)"
            Case Modul.KalkulationÜberschussrechnung
                GetBeschreibung = "Kalkulation/Überschußrechnung (2110)"
            Case Modul.KalkulationDeckungsbeitrag
                GetBeschreibung = "Zusatzmodul Kalkulation/Deckungsbeitrag (2110)"
            Case Modul.Bestellwesen
                GetBeschreibung = "Bestellwesen (4300)"
            Case Modul.Lager
                GetBeschreibung = "Lagerverwaltung (1230)"
            Case Modul.AufmasserfassungAufmassfortschreibung
                GetBeschreibung = "Aufmaßbearbeitung (2120)"
            Case Modul.Kostenüberwachung
                GetBeschreibung = "Baustellenüberwachung (4200)"
            Case Modul.Kreditoren
                GetBeschreibung = "Kreditorenverwaltung (3200)"
            Case Modul.DebitorenMitMahnwesen
                GetBeschreibung = "Debitorenverwaltung (3100)"
            Case Modul.Kontoüberwachung
                GetBeschreibung = "Kontoüberwachung (3300)"
            Case Modul.Energieberatung
                GetBeschreibung = "Energieberatung ()"
            Case Modul.Terminplaner
                GetBeschreibung = "Zeitplaner / Time - Management (4600)"
            Case Modul.Kasse
                GetBeschreibung = "Kasse (4400)"
            Case Modul.Barcode
                GetBeschreibung = "Barcode Verarbeitung (1220)"
            Case Modul.SOFA
                GetBeschreibung = "SOFA (SOF)"
            Case Modul.Zeiterfassung_5User
                GetBeschreibung = "Zeiterfassung 5 Mitarbeiter"
            Case Modul.Zeiterfassung_10User
                GetBeschreibung = "Zeiterfassung 10 Mitarbeiter"
            Case Modul.Zeiterfassung_20User
                GetBeschreibung = "Zeiterfassung 20 Mitarbeiter"
            Case Modul.Zeiterfassung_UnbegrenztUser
                GetBeschreibung = "Zeiterfassung 99 Mitarbeiter"
            Case Modul.GAEB_Handel
                GetBeschreibung = "GAEB - Verarbeitung Handel"
            Case Modul.Mareon
                GetBeschreibung = "Mareon Webservice - Schnittstelle"
            Case Modul.PDA05
                GetBeschreibung = "EVROVAN Pocket 5 Mitarbeiter"
            Case Modul.PDA99
                GetBeschreibung = "EVROVAN Pocket 99 Mitarbeiter"
            Case Modul.Notebook
                GetBeschreibung = "EVROVAN Notebook"
            Case Modul.ELO
                GetBeschreibung = "Elo - Dokumentarchivierung"
            Case Modul.PIZ
                GetBeschreibung = "PIZ (Profit-Info-Zentrum)"
            Case Modul.DebitorenOhneMahnwesen
                GetBeschreibung = "Debitorenverwaltung (ohne Mahnwesen)"
            Case Modul.FIBU
                GetBeschreibung = "FIBU - Finanzbuchhaltung"
            Case Modul.ArbeitsAuftragOnline
                GetBeschreibung = "Arbeitsauftrag online"
            Case Modul.TomTom
                GetBeschreibung = "TomTom"
            Case Modul.TomTomFahrz
                GetBeschreibung = "TomTom Fahrzeuge"
            Case Modul.Docbox
                GetBeschreibung = "Docbox Schnittstelle"
            Case Modul.ZUGFeRD
                GetBeschreibung = "ZUGFeRD Schnittstelle"
            Case Modul.Werkzeugverwaltung
                GetBeschreibung = "Werkzeugverwaltung"
            Case Else
                GetBeschreibung = ""
        End Select

    End Function

    ''' <summary>
    ''' Maps a module number to the permission id passed to ZugriffRecht.Berechtigt. Several modules
    ''' share an id: 8 and 11 give 19, 10 and 31 give 21, 16 and 36 give 28, 28 and 32–35 give 40,
    ''' 38 and 39 give 55. Numbers without a case, such as 0, 48, 52–54 and 60–62, return 0.
    ''' </summary>
    Private Shared Function Zugriffrecht_Konvert(Nr As Integer) As Integer
        Select Case Nr
            Case 1
                Return 12
            Case 2
                Return 13
            Case 3
                Return 14
            Case 4
                Return 15
            Case 5
                Return 16
            Case 6
                Return 17
            Case 7
                Return 18
            Case 8
                Return 19
            Case 9
                Return 20
            Case 10
                Return 21
            Case 11
                Return 19
            Case 12
                Return 22
            Case 13
                Return 24
            Case 14
                Return 26
            Case 15
                Return 27
            Case 16
                Return 28
            Case 17
                Return 29
            Case 18
                Return 30
            Case 19
                Return 31
            Case 20
                Return 32
            Case 21
                Return 33
            Case 22
                Return 34
            Case 23
                Return 35
            Case 24
                Return 37
            Case 25
                Return 63
            Case 26
                Return 39
            Case 27
                Return 25
            Case 28
                Return 40
            Case 29
                Return 5
            Case 30
                Return 42
            Case 31
                Return 21
            Case 32, 33, 34, 35
                Return 40
            Case 36
                Return 28
            Case 37
                Return 54
            Case 38, 39
                Return 55
            Case 40
                Return 56
            Case 41
                Return 59
            Case 42
                Return 58
            Case 43
                Return 38
            Case 44
                Return 64
            Case 45
                Return 65
            Case 46
                Return 67
            Case 47
                Return 68
            Case 49
                Return 75
            Case 50
                Return 76
            Case 51
                Return 82
        End Select
    End Function

#End Region

#Region "Reg.dll"
    ''' <summary>
    ''' Compares two "-" separated keys. The first fields must match, and the second fields too,
    ''' unless the private key carries "F423F" (Hex of 999999, the trial customer number). When only
    ''' the second field differs, the user is asked for a code through CheckKCK.
    ''' </summary>
    Public Shared Function SerNrOK(strPublicKey As String, strPrivateKey As String) As Boolean
        On Error Resume Next

        Dim strArrPublic() As String
        Dim strArrPrivate() As String
        strArrPublic = Strings.Split(strPublicKey, "-")
        strArrPrivate = Strings.Split(strPrivateKey, "-")

        If strArrPrivate(0) = strArrPublic(0) Then
            If strArrPrivate(1) = strArrPublic(1) Or strArrPrivate(1) = "F423F" Then
                Return True
            Else
                Return CheckKCK()
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds the expected code from Now: the digit sum of Format(Now, "ddmmyyyy"), a letter from
    ''' the day and a letter from Format(Now, "mm"). A day below 20 maps to Chr(day + 64), so day 5
    ''' gives "E"; from 20 on it maps to Chr(day + 59), so day 20 gives "O". The result is compared
    ''' with what the user types into the InputBox.
    ''' </summary>
    Private Shared Function CheckKCK() As Boolean
        On Error Resume Next
        Dim strKey As String
        Dim strUserKey As String
        Dim strArr() As String

        Dim bytIndex As Byte
        Dim bytLoop As Byte
        Dim lngSum As Long
        Dim strSum As String
        Dim strDay As String

        strKey = Format(Now, "ddmmyyyy")

        bytIndex = 1

        Do
            lngSum = lngSum + Mid(strKey, bytIndex, 1)
            bytIndex = bytIndex + 1
        Loop Until bytIndex > 8

        strKey = Format(Now, "dd")

        Dim strStr1, strStr2, strStr3 As String

        If strKey < 20 Then
            strStr1 = Chr(strKey + 64)
        Else
            strStr1 = Chr(strKey + 59)
        End If

        strKey = Format(Now, "mm")
        strStr2 = Chr(strKey + 78)

        strKey = lngSum & strStr1 & strStr2
        strUserKey = InputBox("Bitte den KCK eingeben:", "Titel")
        If strKey = strUserKey Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "REB"
    ''' <summary>
    ''' Each wrapper checks one app's MSysObjects2 field name through CheckAppRegistiert.
    ''' </summary>
    Public Shared Function REBRegistriert(AppFreischaltenDel As DelAppFreigeschalten) As Boolean
        Return CheckAppRegistiert(AppKey_REB, AppFreischaltenDel)
    End Function
    Public Shared Function MobileOfferRegistriert(AppFreischaltenDel As DelAppFreigeschalten) As Boolean
        Return CheckAppRegistiert(AppKey_MobileOffer, AppFreischaltenDel)
    End Function
    Public Shared Function MemoMeisterRegistriert(AppFreischaltenDel As DelAppFreigeschalten) As Boolean
        Return CheckAppRegistiert(AppKey_MemoMeister, AppFreischaltenDel)
    End Function
    Public Shared Function CraftnoteRegistriert(AppFreischaltenDel As DelAppFreigeschalten) As Boolean
        Return CheckAppRegistiert(AppKey_Craftnote, AppFreischaltenDel)
    End Function
    Public Delegate Function DelAppFreigeschalten(AppKey As String) As Boolean

    ''' <summary>
    ''' The stored registration is tried first; if it fails, the caller's delegate receives the
    ''' field name and its answer decides. With no delegate the result is False.
    ''' </summary>
    Public Shared Function CheckAppRegistiert(AppKey As String, AppFreischaltenDel As DelAppFreigeschalten)
        If AppRegCheck(AppKey, "") Then
            Return True
        Else
            If Not AppFreischaltenDel Is Nothing Then
                If AppFreischaltenDel.Invoke(AppKey) Then
                    Return True
                End If
            End If
            Return False
        End If
    End Function

#End Region

End Class
