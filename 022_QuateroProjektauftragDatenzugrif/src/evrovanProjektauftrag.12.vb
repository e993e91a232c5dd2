' Copies a project order and its picture folder into a second database named by registry settings,
' computes labor and material unit prices of order positions from their data rows, and manages
' position codes: single letters, each tied to a bit value, that can be combined. Option Compare
' Text makes string comparisons with = and <> ignore case, which affects the catalog lookup, the
' letter checks and the change test on the current code. clsPositionsKennungen keeps the allowed
' combinations from PositionsKennungen plus a letter lookup. ListeMoeglicheKennungen turns the
' letters that MoeglichePositionsKennungen offers for the current code into entries, and the two
' insert helpers drop letters or bits that conflict with the one being added.
Option Compare Text

Imports Quatero.Artikel.Suchen
Imports Quatero.Projektauftrag
Imports Quatero.Adressen.Allgemein
Imports System.IO
Imports System.Data.SqlClient
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Artikel.Daten
Imports System.Runtime.CompilerServices
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo


Partial Public Class evrovanProjektauftrag


    Public Delegate Function DelAuftragDeleteBilderPfadFrage() As Boolean

    Public Delegate Function PosZusammenfassenHStufenFrage(ByVal HStufen As String) As Boolean

    ''' <summary>
    ''' TOP 14434, 14450, 14481
    ''' </summary>
    ''' <param name="ZielRegKey">im ZielRegKey steht die Mappen-Pfad-Information für die Datei</param>
    Public Shared Sub CopyAuftragZuDB(AuftragNr As String, ZielAuftragNr As String, ZielRegKey As String, ByRef Fehlertext As String)
        Dim StrDBAuftragNr As String = ""
        Dim dbZiel As New SqlConnection
        Dim ArySql() As String = SqlConnect.GetConnectionString.Split(";")
        ' Both the data file path and the target connection text are read from the registry under
        ' the key passed in, section "System"; a missing value yields "".
        Dim ProjektDateiMdb As String = GetSetting(ZielRegKey, "System", "DatenMDB", "")
        Dim quateroZiel As String = GetSetting(ZielRegKey, "System", "ODBC_Connect", "")
        Dim Pfad As String, SZielAuftragNr As String
        Dim DBZielName As String = ""

        ' A value without a trailing backslash, including an empty one, goes through
        ' UtilDienst.GetPathName before "Projektauftrag\" is appended; "D:\Daten\" becomes
        ' "D:\Daten\Projektauftrag\" directly.
        If Right(ProjektDateiMdb, 1) <> "\" Then
            ProjektDateiMdb = UtilDienst.GetPathName(ProjektDateiMdb) & "Projektauftrag\"
        Else
            ProjektDateiMdb = ProjektDateiMdb & "Projektauftrag\"
        End If
        Debug.Print(SqlConnect.ConnectionString)

        ' The catalog name comes from the current connection string, split on ";". The prefix test
        ' ignores case, and the value is whatever follows the first "=", so it stays "" when no
        ' Initial Catalog part exists.
        For Each s As String In ArySql
            If Left(s.Trim, 15) = "Initial Catalog" Then
                Dim TmpStr() As String = s.Split("=")
                DBZielName = TmpStr(1)
                Exit For
            End If
        Next

        ' The target connection is built from the registry's ODBC text, and it is opened even when
        ' no target number is given.
        dbZiel.ConnectionString = SqlHilf.GetSQLADOString(quateroZiel, False)

        dbZiel.Open()

        SZielAuftragNr = ZielAuftragNr

        ' An empty target number copies nothing and leaves Fehlertext untouched. Fehlertext is
        ' only written when something fails.
        If SZielAuftragNr <> "" Then
            Try
                ' A failure here lands in the outer Catch, so the picture folder is not copied.
                ' All four address groups are copied into the order's own addresses.
                CopyAuftragFromDBToDB(SqlConnect.GetSqlCon(), dbZiel, StrDBAuftragNr, AuftragNr, DBZielName, SZielAuftragNr, True, True, 1, 1, 1, True, True, False, True, TypProjektAdrKopieroption.KopierenInAuftragAdr, TypProjektAdrKopieroption.KopierenInAuftragAdr, TypProjektAdrKopieroption.KopierenInAuftragAdr, TypProjektAdrKopieroption.KopierenInAuftragAdr, 0, True)
                ' The inner Try reports a folder copy failure without undoing the database copy
                ' that already succeeded.
                Try
                    Pfad = GetAuftragPfad(AuftragNr, False)
                    If Directory.Exists(Pfad) Then 'existiert Pfad bzw überhaupt Bilderabspeicherung
                        ' CopyDirectory without the overwrite flag throws if a file already exists
                        ' in the target folder, whose name is made directory-safe from the target
                        ' number.
                        FileIO.FileSystem.CopyDirectory(Pfad, ProjektDateiMdb & UtilString.MakeValidDirName(SZielAuftragNr))
                    End If
                Catch ex As Exception
                    Fehlertext = ex.Message
                End Try

            Catch ex As Exception
                Fehlertext = ex.Message
            End Try
        End If
    End Sub

    Partial Public Class evrovanProjektauftragPosition


        ''' <summary>
        ''' Missing values count as 0. The surcharge factor (1 + ProzentZuAbschlag /
        ''' KleinteileRechnung) applies only to the minute and hourly parts. Example: 30 minutes at
        ''' 0.8 plus StundenBetrag 6 gives 30 before the factor. On a partial-invoice row the EP is
        ''' added on top without surcharge.
        ''' </summary>
        Public Shared Function LohnEinzelpreis(ByVal DS As DataRow) As Double
            Dim LohnPreis As Double = 0
            If StatusAbschlagRechnung = DS("Zeilentyp") Then
                LohnPreis = IIf(IsDBNull(DS("EP")), 0, DS("EP"))
            End If
            Return SetNachkomma(LohnPreis + (IIf(IsDBNull(DS("LohnMinuten")), 0, DS("LohnMinuten")) * IIf(IsDBNull(DS("PreisProLohnMinute")), 0, DS("PreisProLohnMinute")) + IIf(IsDBNull(DS("StundenBetrag")), 0, DS("StundenBetrag"))) * (1 + IIf(IsDBNull(DS("ProzentZuAbschlag")), 0, DS("ProzentZuAbschlag")) / KleinteileRechnung), 2)
        End Function

        ''' <summary>
        ''' Partial-invoice rows return 0 here because their EP is counted in LohnEinzelpreis.
        ''' Otherwise EP times Multi is rounded to two places, multiplied by the surcharge factor,
        ''' and rounded again. Example: EP 4.25, Multi 2 gives 8.50 before the factor. A missing
        ''' Multi yields 0.
        ''' </summary>
        Public Shared Function MaterialEinzelpreis(ByVal DS As DataRow) As Double
            If StatusAbschlagRechnung = DS("Zeilentyp") Then Return 0

            Return SetNachkomma(SetNachkomma(IIf(IsDBNull(DS("EP")), 0, DS("EP")) * IIf(IsDBNull(DS("Multi")), 0, DS("Multi")), 2) * (1 + IIf(IsDBNull(DS("ProzentZuAbschlag")), 0, DS("ProzentZuAbschlag")) / KleinteileRechnung), 2)
        End Function

        ''' <summary>
        ''' When EPAUFGL is set, the six share fields EPANTEL1 to EPANTEL6 must add up to labor plus
        ''' material within 0.01. Example: 30 + 8.5 against shares 20 and 18.5 passes. Missing
        ''' shares are skipped.
        ''' </summary>
        Public Shared Function EPAnteileKorrekt(ByVal DS As DataRow) As Boolean
            If DS("EPAUFGL") Then
                Dim EPanteile As Double = 0
                Dim I As Int16

                For I = 1 To 6
                    If Not IsDBNull(DS("EPANTEL" & I)) Then
                        EPanteile += DS("EPANTEL" & I)
                    End If
                Next
                Return Math.Abs(LohnEinzelpreis(DS) + MaterialEinzelpreis(DS) - EPanteile) < 0.01
            Else
                Return True
            End If
        End Function

    End Class



    ''' <summary>
    ''' Keeps a code string and a number that depends only on its length, not on which letters it
    ''' holds.
    ''' </summary>
    Private Class clsKennung

        Private intWert As Integer
        Private strKey As String

        Public Sub New(ByVal KennungString As String)

            ' The trimmed text decides the value. Blank or whitespace-only gives 0; otherwise the
            ' loop sums 2^0 through 2^(n-1), so "AB" gives 3 and "ABC" gives 7.
            strKey = Trim(KennungString)
            If strKey = "" Then
                intWert = 0
            Else
                Dim i As Integer
                For i = 1 To Len(strKey)
                    intWert += 2 ^ (i - 1)
                Next
            End If
            ' The stored key is the untrimmed text, overwriting the trimmed copy used for
            ' counting.
            strKey = KennungString
        End Sub

    End Class

    ''' <summary>
    ''' One code entry: its bit value, its letter string, the text for a drop-down, and whether a
    ''' GAEB bidder may choose it. The shorter constructors default that flag to False and the text
    ''' to "".
    ''' </summary>
    Public Class clsPositionsKennung

        Public Sub New(Kennung As Integer, KennungString As String, ADropDownText As String)
            Me.New(Kennung, KennungString, ADropDownText, False)
        End Sub

        Public Sub New(Kennung As Integer, KennungString As String, ADropDownText As String, WaehlbarAlsGAEBBieter As Boolean)
            Me.Kennung = Kennung
            Me.KennungString = KennungString
            Me.DropDownText = ADropDownText
            Me.WaehlbarAlsGAEBBieter = WaehlbarAlsGAEBBieter
        End Sub

        Public Sub New(Kennung As Integer, KennungString As String)
            Me.New(Kennung, KennungString, "", False)
        End Sub

        Public Property Kennung As Integer

        Public Property KennungString As String

        Public Property DropDownText As String

        Public Property WaehlbarAlsGAEBBieter As Boolean

    End Class

    Public Enum TypVorSchlussZahltext
        VorText = 1
        Schlußtext = 2
        Zahlungsbedingungen = 3
    End Enum

    ''' <summary>
    ''' Adresse2 and Bauherr share 1, and Adresse3 and Projekt share 2, so a stored value cannot
    ''' tell these names apart.
    ''' </summary>
    Public Enum TypAuftragAdresse
        cAuftragAdrGruppe_Adresse2 = 1
        cAuftragAdrGruppe_Bauherr = 1
        cAuftragAdrGruppe_Adresse3 = 2
        cAuftragAdrGruppe_Projekt = 2


        cAuftragAdrGruppe_AN = 10 'Auftragnehmer (Selbst)
        cAuftragAdrGruppe_AG = 11 'Auftraggeber

        cAuftragAdrGruppe_AusfOrt = 12 'Ausführungsort
        cAuftragAdrGruppe_BenachOrt = 13 'Benachrichtigung Ort
        cAuftragAdrGruppe_Bedarfstraeger = 14 'Bedarfsträger
        cAuftragAdrGruppe_Lieferadresse = 15 'Lieferadresse
        cAuftragAdrGruppe_Lieferant = 16 'Lieferant

        cAuftragAdrGruppe_Adresse1Orginal = 17 '(wird nicht gespeichert)
        cAuftragAdrGruppe_Adresse2Orginal = 18 '(wird nicht gespeichert)
        cAuftragAdrGruppe_Adresse3Orginal = 19 '(wird nicht gespeichert)
        cAuftragAdrGruppe_Adresse4Orginal = 20 '(wird nicht gespeichert)


        cAuftragAdrGruppe_Adresse1 = 21 'kann nie verwendet werden (Kopf = Auftraggeber
        cAuftragAdrGruppe_Adresse4 = 22
        cAuftragAdrGruppe_Sachbearbeiter = 23
        cAuftragAdrGruppe_Bauleiter = 24
    End Enum


    ''' <summary>
    ''' CopyAuftragZuDB passes KopierenInAuftragAdr for every address group.
    ''' </summary>
    Public Enum TypProjektAdrKopieroption
        NichtKopieren = 1
        KopierenÜberschreiben = 2
        KopierenNeueAdrNr = 3
        KopierenInAuftragAdr = 4
        Entfernen = 5

    End Enum

    Public Class clsPositionsKennungen

        ''' <summary>
        ''' Allowed combinations, both single letters and multi-letter strings, as returned by
        ''' PositionsKennungen.
        ''' </summary>
        Private aryKennungen() As clsPositionsKennung
        ''' <summary>
        ''' Single letters as keys, each mapped to its entry. VB Collection keys ignore case.
        ''' </summary>
        Private objKennungCol As Collection
        ''' <summary>
        ''' The same instance is cleared and refilled on each read, so bound views keep one list.
        ''' </summary>
        Private objListeMöglicheKennungen As ObservableCollection(Of clsPositionsKennung)
        Private blnGAEBModusBieter As Boolean = False

        ''' <summary>
        ''' Removes letters that cannot coexist with the one being added: V and A exclude each other
        ''' and E, E clears B, V, A, D and O, B clears E, and the pairs D/O and F/K are mutually
        ''' exclusive. Example: "VL" plus "A" gives "L". The added letter itself is not appended.
        ''' </summary>
        Public Function KorrektKennungStringForInsert(ByVal KennungString As String, KennungHinzu As Char) As String
            If CStr(KennungHinzu) = "V" Then
                KennungString = Replace(KennungString, "A", "")
                KennungString = Replace(KennungString, "E", "")
            End If
            If CStr(KennungHinzu) = "A" Then
                KennungString = Replace(KennungString, "V", "")
                KennungString = Replace(KennungString, "E", "")
            End If
            If CStr(KennungHinzu) = "E" Then
                KennungString = Replace(KennungString, "B", "")
                KennungString = Replace(KennungString, "V", "")
                KennungString = Replace(KennungString, "A", "")
                KennungString = Replace(KennungString, "D", "")
                KennungString = Replace(KennungString, "O", "")
            End If
            If CStr(KennungHinzu) = "B" Then
                KennungString = Replace(KennungString, "E", "")
            End If
            If CStr(KennungHinzu) = "D" Then
                KennungString = Replace(KennungString, "O", "")
            End If
            If CStr(KennungHinzu) = "O" Then
                KennungString = Replace(KennungString, "D", "")
            End If
            If CStr(KennungHinzu) = "F" Then
                KennungString = Replace(KennungString, "K", "")
            End If
            If CStr(KennungHinzu) = "K" Then
                KennungString = Replace(KennungString, "F", "")
            End If
            Return KennungString
        End Function


        ''' <summary>
        ''' Bit version of the string rule. Each mask is the sum of the constructor's values for the
        ''' letters removed there, e.g. 17 = A(16) + E(1) for V. Example: 21 (A, B, E) with a V
        ''' value gives 4. Several checks can fire for one added value, and the result is returned
        ''' as text.
        ''' </summary>
        Public Shared Function KorrektKennungNrForInsert(KennungNr As Integer, KennungHinzu As Integer) As String
            If AB_Pos_V(KennungHinzu) Then KennungNr = KennungNr And Not 17 '= 2^4 + 2^0
            If AB_Pos_A(KennungHinzu) Then KennungNr = KennungNr And Not 9 '= 2^3 + 2^0
            If AB_IsPaketEnde(KennungHinzu) Then KennungNr = KennungNr And Not 286 '= 2^8 + 2^4 + 2^3 + 2^2 + 2^1
            If AB_IsPaketAnfang(KennungHinzu) Then KennungNr = KennungNr And Not 1 '= 2^0
            If AB_PaketEinzelpreiseDrucken(KennungHinzu) Then KennungNr = KennungNr And Not 2 '= 2^1
            If AB_PaketOhneEinzelArtikel(KennungHinzu) Then KennungNr = KennungNr And Not 256 '= 2^8
            If AB_IsFixpreisArtikel(KennungHinzu) Then KennungNr = KennungNr And Not 1024 '= 2^10
            If AB_OhneBerechnung(KennungHinzu) Then KennungNr = KennungNr And Not 512 '= 2^9
            Return CStr(KennungNr)
        End Function

        Public Function ValidChar(C As Char) As Boolean
            ' A letter already in the current code, in any case, is rejected at once.
            If AktPositionsKennung Is Nothing OrElse AktPositionsKennung.IndexOf(C.ToString, StringComparison.InvariantCultureIgnoreCase) < 0 Then
                If blnGAEBModusBieter Then
                    ' nur Einzelkennungen erlaubt. Außerdem F (Fixpreis) und K (ohne Verrechnung)
                    Dim HStufe As Integer = 0
                    If CStr(C) = "F" OrElse CStr(C) = "K" Then
                        ' In bidder mode only F or K pass, and only if the whole code with the
                        ' letter appended passes AB_KennungStringCheck. A Nothing code counts as
                        ' just the letter.
                        If AB_KennungStringCheck(AktPositionsKennung & C, HStufe) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If

                Else
                    ' The scan stops at the first multi-letter entry, so only single letters
                    ' listed before it count. The order from PositionsKennungen matters, and the
                    ' letter must match exactly.
                    For Each K As clsPositionsKennung In aryKennungen
                        If K.KennungString.Length = 1 Then
                            If K.KennungString.IndexOf(C) >= 0 Then Return True
                        Else
                            Return False
                        End If
                    Next

                End If
                Return False
            End If
            Return False
        End Function

        Public Function ValidKennungString(S As String) As Boolean
            Return AB_KennungStringCheck(aryKennungen, S, 0)
        End Function

        Public ReadOnly Property ListeMoeglicheKennungen As ObservableCollection(Of clsPositionsKennung)
            Get
                ' Spaces are skipped. Every other offered letter must have a key in objKennungCol,
                ' otherwise the lookup throws.
                Dim strMoeglich As String = MoeglichePositionsKennungen()
                objListeMöglicheKennungen.Clear()
                For Each c As Char In strMoeglich
                    If CStr(c) <> " " Then objListeMöglicheKennungen.Add(objKennungCol(CStr(c)))
                Next
                Return objListeMöglicheKennungen
            End Get
        End Property

        Private strAktPositionsKennung As String
        Public Property AktPositionsKennung() As String
            Get
                Return strAktPositionsKennung
            End Get
            Set(value As String)
                ' The comparison ignores case and treats Nothing as "", so case-only changes are
                ' neither stored nor announced. Both names are raised because the list is derived
                ' from the current code.
                If strAktPositionsKennung <> value Then
                    strAktPositionsKennung = value
                    PropertyChanged("AktPositionsKennung")
                    PropertyChanged("ListeMoeglicheKennungen")
                End If
            End Set
        End Property

        Public Sub New(GAEBBieter As Boolean)
            MyBase.New()
            ' The combination table is loaded first. The letter lookup below is separate and
            ' covers single letters only.
            aryKennungen = PositionsKennungen()
            objKennungCol = New Collection
            objListeMöglicheKennungen = New ObservableCollection(Of clsPositionsKennung)
            blnGAEBModusBieter = GAEBBieter
            ' Letter-to-value table using the TypEvrovanPositionKennung bits.
            ' ListeMoeglicheKennungen looks letters up by these keys, so every single letter
            ' offered from PositionsKennungen needs an entry here. CreatePositionsKennung is
            ' overridable, so an override runs before a derived class's constructor body.
            objKennungCol.Add(CreatePositionsKennung(4, "B", "Paket Anfang"), "B")
            objKennungCol.Add(CreatePositionsKennung(1, "E", "Paket Ende"), "E")
            objKennungCol.Add(CreatePositionsKennung(16, "A", "Alternativ"), "A")
            objKennungCol.Add(CreatePositionsKennung(8, "V", "Eventual"), "V")
            objKennungCol.Add(CreatePositionsKennung(32, "P", "Pauschal"), "P")
            objKennungCol.Add(CreatePositionsKennung(512, "F", "Fixpreis"), "F")
            objKennungCol.Add(CreatePositionsKennung(128, "I", "Ignorieren"), "I")
            objKennungCol.Add(CreatePositionsKennung(64, "L", "Langtext ausgeben"), "L")
            objKennungCol.Add(CreatePositionsKennung(1024, "K", "ohne Verrechnung"), "K")
            objKennungCol.Add(CreatePositionsKennung(256, "D", "Einzelpreise ausgeben"), "D")
            objKennungCol.Add(CreatePositionsKennung(2, "O", "ohne Einzelartikel"), "O")
        End Sub

        Public Function MoeglichePositionsKennungen() As String
            Return MoeglichePositionsKennungen(AktPositionsKennung)
        End Function

        Public Function MoeglichePositionsKennungen(AktKennungString As String) As String
            Return MoeglichePositionsKennungen(aryKennungen, AktKennungString)
        End Function

        ''' <summary>
        ''' With no current code, all single-letter entries are offered. Otherwise, every
        ''' combination that contains each current letter, in any order, contributes its letters
        ''' once, so letters already present are offered again. Example: current "A" with entries
        ''' "A", "AL" and "VL" gives "AL".
        ''' </summary>
        Public Shared Function MoeglichePositionsKennungen(PosKennungen() As clsPositionsKennung,
                                            AktKennungString As String) As String
            Dim strMöglichkeiten As String = ""
            Dim objKennung As clsPositionsKennung
            Dim blnErfüllt As Boolean
            Dim chrC As Char

            If AktKennungString Is Nothing OrElse AktKennungString.Trim = "" Then
                For Each objKennung In PosKennungen
                    If objKennung.KennungString.Length = 1 Then
                        strMöglichkeiten &= objKennung.KennungString
                    End If
                Next
            Else
                ' After a package start (B), D and O are offered first if missing. Offering O
                ' while D is present relies on the insert helpers removing D when O is added.
                ' Example: "B" with entries "B" and "BP" gives "DOBP".
                If AktKennungString.IndexOf("B") >= 0 Then

                    If AktKennungString.IndexOf("D") < 0 Then strMöglichkeiten = "D"
                    If AktKennungString.IndexOf("O") < 0 Then strMöglichkeiten &= "O"

                End If
                For Each objKennung In PosKennungen
                    blnErfüllt = True
                    For Each chrC In AktKennungString
                        If objKennung.KennungString.IndexOf(chrC) < 0 Then
                            blnErfüllt = False
                            Exit For
                        End If
                    Next
                    If blnErfüllt Then
                        For Each chrC In objKennung.KennungString
                            If strMöglichkeiten.IndexOf(chrC) < 0 Then
                                strMöglichkeiten &= chrC
                            End If
                        Next
                    End If
                Next
            End If
            Return strMöglichkeiten
        End Function

        ''' <summary>
        ''' Does nothing here. Derived classes override it to pass change notices on, and it is
        ''' called from the property setter.
        ''' </summary>
        Public Overridable Sub PropertyChanged(Name As String)

        End Sub

        ''' <summary>
        ''' Factory hook used by the constructor. The Char widens to the String parameter, and an
        ''' override can return a derived entry.
        ''' </summary>
        Public Overridable Function CreatePositionsKennung(Kennung As Integer, KennungString As Char, ADropDownText As String) As clsPositionsKennung
            Return New clsPositionsKennung(Kennung, KennungString, ADropDownText)
        End Function

    End Class

End Class
