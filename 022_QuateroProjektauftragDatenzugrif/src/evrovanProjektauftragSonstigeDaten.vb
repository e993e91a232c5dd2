' Holds the additional per-order settings stored as key/value rows in Auftrag_SonstDaten, where
' each row is identified by order number, status, SonstKey and a numeric WertID from
' TypSonstigeAuftragsDaten. SetAuftrag loads one order's rows into the properties in a single
' query. Most setters write straight back through the shared AuftragSaveSonstigeDaten and
' AuftragDeleteSonstigeDaten helpers and then raise PropertyChanged. Some properties instead read
' the database on every get through AuftragLoadSonstigeDaten. Option Compare Text makes string
' comparisons here case-insensitive, including the SonstKey match in SetAuftrag. The service date
' is a von/bis pair packed into one text value, so each of its two properties reads the other half
' before writing.
Option Compare Text
#Region "Imports"
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff.Projektauftrag
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters
#End Region

Public Class evrovanProjektauftragSonstigeDaten
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "Variables"
#Region "Konstanten"
    ''' <summary>
    ''' Semicolons instead of hyphens inside each date let a single "-" separate the von and bis
    ''' parts of the stored Leistungsdatum value; a stored pair looks like "yyyy;MM;dd-yyyy;MM;dd".
    ''' </summary>
    Private Const cFormatDatum As String = "yyyy;MM;dd"

    ''' <summary>
    ''' Backing field for KupferTagespreis; it is only kept in memory, filled by SetAuftrag and
    ''' never written to the database by the setter.
    ''' </summary>
    Dim dblKupferTagespreis As Double = 0
#End Region

#End Region

#Region "Properties"
    ''' <summary>
    ''' Druckvorlage_Blankett and Druckvorlage_MaterialBedarf fall back to its
    ''' AuftragDaten.DruckFormVorlage when no row is stored, and to 1 when this is Nothing.
    ''' </summary>
    Public Property Projektauftrag As clsProjektauftrag
    ''' <summary>
    ''' Set by SetAuftrag; every setter below that saves or deletes uses this as the order number,
    ''' so SetAuftrag or a direct assignment must come first.
    ''' </summary>
    Public Property AuftragNr As String
    Public Property AuftragStatus As Integer
    ''' <summary>
    ''' After SetAuftrag this holds the adjusted key, which is blank when the status maps to the
    ''' same sub-position source as status 20.
    ''' </summary>
    Public Property SonstKey As String
    Public Property AdrZuHänden_Betreiber As String
    Public Property AdrZuHänden_Projekt As String
    Public Property KeineLohnMinAusArtikelÜbernehmen As String
    Public Property D93_AnfrageNrKunde As String

    Public Property Sachbearbeiter As String
    Public Property RechnungsAbschlußUnterdrücken As Boolean

    Public Property Warenkorb_PreisepflegeOption As Integer
    Public Property PosBemerkungenDrucken As Boolean
    Public Property NurPosBemerkungenDrucken As Boolean
    Public Property NachtragsAngeboteMöglich As Boolean

    ''' <summary>
    ''' Unlike the other stored settings, assigning here only raises PropertyChanged and does not
    ''' persist the price.
    ''' </summary>
    Public Property KupferTagespreis() As Double
        Get
            KupferTagespreis = dblKupferTagespreis
        End Get
        Set(ByVal value As Double)
            dblKupferTagespreis = value
            PropertyChanged("KupferTagespreis")

        End Set
    End Property


    ''' <summary>
    ''' Default indexed property returning the von part of the service date; its parameters, not the
    ''' instance's AuftragStatus and SonstKey, select the row, while AuftragNr comes from the
    ''' instance. The getter returns a DateTime converted to String, with 12/31/1899 meaning no
    ''' date.
    ''' </summary>
    Default Public Property Leistungsdatum(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String) As String
        Get
            Dim oRet As String = ""
            ' 12/31/1899 is the "no date" marker throughout the Leistungsdatum code;
            ' GetVonBisLeistungsdatum keeps or resets the values to it.
            Dim _VonDatum As DateTime = #12/31/1899#
            Dim _BisDatum As DateTime = #12/31/1899#
            GetVonBisLeistungsdatum(AuftragStatus, SonstKey, _VonDatum, _BisDatum)
            Return _VonDatum
        End Get
        Set(ByVal value As String)

            ' Clearing von keeps any existing bis: with no bis the whole row is deleted, otherwise
            ' the value is rewritten as "-" plus the bis date, which GetVonBisLeistungsdatum reads
            ' back as bis only.
            If value Is Nothing OrElse value = "" Then
                If BisLeistungsdatum(AuftragStatus, SonstKey) = #12/31/1899# Then
                    AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, SonstKey, AuftragStatus, True)
                Else
                    Dim _bisDatum As DateTime = BisLeistungsdatum(AuftragStatus, SonstKey)
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, "-" & Format(_bisDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                End If
            ElseIf IsDate(value) Then
                ' With a bis date present the stored value becomes "von-bis", e.g.
                ' "yyyy;MM;dd-yyyy;MM;dd"; without one only the von date is stored, which the
                ' reader treats as von with no bis.
                Dim _vonDatum As DateTime = CDate(value)
                If BisLeistungsdatum(AuftragStatus, SonstKey) = #12/31/1899# Then
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, Format(_vonDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                Else
                    Dim _bisDatum As DateTime = BisLeistungsdatum(AuftragStatus, SonstKey)
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, Format(_vonDatum, cFormatDatum) & "-" & Format(_bisDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                End If
            Else
                If Debugger.IsAttached Then
                    Debug.Print("Ups da stimmt was nicht")
                End If
                ' A non-date value is stored unchanged; when it is read back, any exception in
                ' GetDateFromString leaves the affected half at the 12/31/1899 marker.
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, value, SonstKey, AuftragStatus, True)
            End If

            ' Raised on every path, after the database write.
            PropertyChanged("Leistungsdatum")
        End Set
    End Property

    ''' <summary>
    ''' Mirror of Leistungsdatum for the bis half; both write the same WertID row, so setting either
    ''' half first reads the other half from the database and then rewrites the combined value.
    ''' </summary>
    Public Property BisLeistungsdatum(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String) As String
        Get
            Dim oRet As String = ""
            Dim _VonDatum As DateTime = #12/31/1899#
            Dim _BisDatum As DateTime = #12/31/1899#
            GetVonBisLeistungsdatum(AuftragStatus, SonstKey, _VonDatum, _BisDatum)
            Return _BisDatum
        End Get
        Set(ByVal value As String)

            ' Clearing bis with no von deletes the row; with a von present only the von date is
            ' written back.
            If value Is Nothing OrElse value = "" Then
                If Me.Leistungsdatum(AuftragStatus, SonstKey) = #12/31/1899# Then
                    AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, SonstKey, AuftragStatus, True)
                Else
                    Dim _vonDatum As DateTime = Me.Leistungsdatum(AuftragStatus, SonstKey)
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, Format(_vonDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                End If
            ElseIf IsDate(value) Then
                Dim _bisDatum As DateTime = CDate(value)
                If Me.Leistungsdatum(AuftragStatus, SonstKey) = #12/31/1899# Then
                    ' Only bis is known, so the leading "-" keeps it in the second position when
                    ' the value is split.
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, "-" & Format(_bisDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                Else
                    Dim _vonDatum As DateTime = Me.Leistungsdatum(AuftragStatus, SonstKey)
                    AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, Format(_vonDatum, cFormatDatum) & "-" & Format(_bisDatum, cFormatDatum), SonstKey, AuftragStatus, True)
                End If
            Else
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, value, SonstKey, AuftragStatus, True)
            End If

            ' Raises "Leistungsdatum", not "BisLeistungsdatum", so listeners get one notification
            ' name for both halves.
            PropertyChanged("Leistungsdatum")
        End Set
    End Property

    ''' <summary>
    ''' Parses the stored service-date text into von and bis; callers must preset both ByRef
    ''' arguments to 12/31/1899, because the single-date branch leaves them untouched when parsing
    ''' throws. Loads with MehrereAngeboteMöglich True and without falling back to earlier statuses.
    ''' </summary>
    Private Sub GetVonBisLeistungsdatum(ByVal _AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal _SonstKey As String, ByRef _VonDatum As DateTime, ByRef _BisDatum As DateTime)

        Dim sWert As String = ""
        AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Leistungsdatum, sWert, _SonstKey, _AuftragStatus, "", True)
        If sWert <> "" Then
            ' A "-" means the two-part format: "-bis" splits into an empty first part and the bis
            ' part, "von-bis" into both.
            If InStr(sWert, "-", CompareMethod.Text) > 0 Then
                Dim arrL() = sWert.Split("-"c)
                ' Only the first two parts are used, and each is parsed in its own Try so a
                ' failure in one part keeps the other.
                If arrL.Length >= 2 Then
                    For i As Integer = 0 To 1
                        Try
                            If i = 0 Then
                                _VonDatum = GetDateFromString(arrL(i))
                            ElseIf i = 1 Then
                                _BisDatum = GetDateFromString(arrL(i))
                            End If
                        Catch ex As Exception
                            If i = 0 Then
                                _VonDatum = #12/31/1899#
                            ElseIf i = 1 Then
                                _BisDatum = #12/31/1899#
                            End If
                        End Try
                    Next
                End If
            Else
                ' No hyphen means a von date only, so bis is set to the marker; if parsing throws,
                ' both outputs keep what the caller passed in.
                Try
                    _VonDatum = GetDateFromString(sWert)
                    _BisDatum = #12/31/1899#
                Catch ex As Exception
                End Try
            End If
        Else
            ' No stored row, or an empty value, gives the marker for both halves.
            _VonDatum = #12/31/1899#
            _BisDatum = _VonDatum
        End If
    End Sub

    ''' <summary>
    ''' SetAuftrag fills this field directly from a status-0 row, so loading does not trigger the
    ''' setter's database write.
    ''' </summary>
    Private blnZahlzielZuMonatsende As Boolean = False
    Public Property ZahlzielZuMonatsende As Boolean
        Get
            Return blnZahlzielZuMonatsende
        End Get
        Set(ByVal value As Boolean)
            Me.blnZahlzielZuMonatsende = value
            ' False is stored by deleting the row rather than saving "0"; SonstKey and status
            ' default to "" and 0, the order-level row that SetAuftrag reads among its Status=0
            ' rows.
            If Not value Then
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZahlzielZumMonatsende)
            Else
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZahlzielZumMonatsende, "1")
            End If
            PropertyChanged("ZahlzielZuMonatsende")

        End Set
    End Property

    Private blnSkontozielZuMonatsende As Boolean
    Public Property SkontozielZuMonatsende As Boolean
        Get
            Return blnSkontozielZuMonatsende
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern as ZahlzielZuMonatsende: a "1" row at status 0 when True, no row when
            ' False.
            Me.blnSkontozielZuMonatsende = value
            If Not value Then
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SkontozielZumMonatsende)
            Else
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SkontozielZumMonatsende, "1")
            End If
            PropertyChanged("SkontozielZuMonatsende")

        End Set
    End Property

    Private blnLieferscheinBemerkungsposErzeugen As Boolean
    Public Property LieferscheinBemerkungsposErzeugen As Boolean
        Get
            Return blnLieferscheinBemerkungsposErzeugen
        End Get
        Set(ByVal value As Boolean)
            ' SetAuftrag fills this through the property, so loading a row for this setting also
            ' rewrites it to the database and raises PropertyChanged.
            blnLieferscheinBemerkungsposErzeugen = value
            If Not value Then
                ' Unlike the two payment flags, this row is keyed by the instance's SonstKey and
                ' AuftragStatus, so SetAuftrag must have run for the right status first.
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LieferscheinBemerkungsposErzeugen, Me.SonstKey, Me.AuftragStatus)
            Else
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LieferscheinBemerkungsposErzeugen, "1", Me.SonstKey, Me.AuftragStatus)
            End If
            PropertyChanged("LieferscheinBemerkungsposErzeugen")

        End Set
    End Property

    Private blnAufmassDetailsREBKonform As Boolean
    Public Property AufmassDetailsREBKonform As Boolean
        Get
            Return blnAufmassDetailsREBKonform
        End Get
        Set(ByVal value As Boolean)
            ' SetAuftrag reads no row for this setting, so the getter only returns what was last
            ' assigned on this instance; the stored row is order-level with status 0.
            blnAufmassDetailsREBKonform = value
            If Not value Then
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassDetails_REBKonform)

            Else
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassDetails_REBKonform, "1")

            End If
            PropertyChanged("AufmassDetailsREBKonform")
        End Set
    End Property

    ''' <summary>
    ''' Indexed by invoice number, which serves as the SonstKey of a row at status 60; the getter
    ''' reads the database each time and returns "" when no row exists.
    ''' </summary>
    Public Property ABRechZusammengestelltNach(ByVal Rechnr As String) As String
        Get
            Dim sWert As String = ""
            If AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ABRechZusammengestelltNach, sWert, Rechnr, 60) Then
                Return sWert
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            ' An empty string deletes the row instead of storing an empty value.
            If value <> "" Then
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ABRechZusammengestelltNach, value, Rechnr, 60)
            Else
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ABRechZusammengestelltNach, Rechnr, 60)
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Numeric WertID values stored in Auftrag_SonstDaten; the numbers are persisted, so existing
    ''' members must keep their values. Declaration order does not follow the numbers (17, 67 and 71
    ''' appear out of sequence), so a new member's value has to be checked against the whole list.
    ''' </summary>
    Enum TypSonstigeAuftragsDaten
        AdrZuHänden_Betreiber = 2
        AdrZuHänden_Projekt = 3
        KeineLohnMinAusArtikelÜbernehmen = 4
        D93_AnfrageNrKunde = 5
        Sachbearbeiter = 6
        RechnungsAbschlußUnterdrücken = 7 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        Warenkorb_PreispflegeOption = 8
        LastEinzelansichtTab = 9 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        VorgangGesperrtDurchUser = 10  'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        PosBemerkungenDrucken = 11 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        NurPosBemerkungenDrucken = 12 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        UPosLfdZaehler = 13 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        PosLfdZaehler = 17
        AufträgeFürPreisüberwachung = 14
        NachtragsAngeboteAktiv = 15 'immer auftrag betreffend, in den anderen Tabellen ist das SonstKey Relevant, hier nicht, da es auch kein Prj-Bezug hat
        Verkäufer = 16

        KupferTagespreis = 18
        BleiTagespreis = 19
        AluTagespreis = 20
        SilberTagespreis = 21
        GoldTagespreis = 22
        PlatinTagespreis = 23
        WolframTagespreis = 24
        ChromTagespreis = 25
        GummiTagespreis = 26
        KadmiumTagespreis = 27
        MagnesiumTagespreis = 28
        MessingTagespreis = 29
        NickelTagespreis = 30
        ZinkTagespreis = 31
        ZinnTagespreis = 32
        KryptonitTagespreis = 33

        ZahlzielZumMonatsende = 40
        SkontozielZumMonatsende = 41

        Preisgruppe = 42
        LieferscheinBemerkungsposErzeugen = 43
        AufmassDetails_REBKonform = 44

        ABRechZusammengestelltNach = 45
        BankverbindungZahlungseingang = 46
        AuswahlMengenAnzeige = 47
        AuswahlDruckZusatztexte = 48

        Leistungsdatum = 49

        AufmassAppImportDatum = 50
        AufmassAppImportVon = 51
        AufmassAppImportBlattNr = 52
        AufmassAppImportAbsender = 53
        AufmassAppImportSendeDatum = 54
        AufmassAppImportAnlageDatumApp = 55
        AufmassAppSendeDatum = 67

        PauschalArtikelDrucken = 56

        EinheitArbeitswerte = 57
        PreisProArbeitswert = 58
        UseArbeitswerte = 59

        FilesPfadStatusAbhängig = 60

        InterneBemerkung = 61
        PaketPosGPAusgeben = 62
        eMailAdresseRechnung = 63
        eMailAdresseCCRechnung = 64
        eMailAdresseBCCRechnung = 65
        Kommission = 66
        MaxWert = 67
        Druckvorlage_Blankett = 68
        Druckvorlage_MatBedarf = 69
        LeitwegID = 70
        ReferenznummerKunde = 72
        BestelldatumKunde = 73
        EigeneKundennummer = 74
        SachbearbeiterKunde = 75
        AdrNrSachbearbeiter = 76
        ZUGFeRDVariante = 71
        WeitereZUGFeRD_Dateien = 77
        ' ZUGFeRD
        ZUGFeRD_CrLfZeichen = 78
        ' ZUGFeRD Ende
        BeschreibungLeistungszeitraum = 79
    End Enum

    ''' <summary>
    ''' Loads all settings of one order for the given key and status in one query and fills the
    ''' properties; properties without a matching row keep their previous values, and the key
    ''' actually used is stored in SonstKey.
    ''' </summary>
    Public Sub SetAuftrag(ByVal Con As SqlConnection, ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus)
        Dim SonstKeyLokal As String
        ' Statuses that share the sub-position source of status 20 use a blank key;
        ' AuftragDeleteSonstigeDaten applies the same test.
        If evrovanProjektauftrag.AB_GetUnterPositionenSource(AuftragStatus) = evrovanProjektauftrag.AB_GetUnterPositionenSource(20) Then
            SonstKeyLokal = ""
        Else
            SonstKeyLokal = SonstKey
        End If

        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = AuftragStatus
        Me.SonstKey = SonstKeyLokal
        Dim ArtDaten As TypSonstigeAuftragsDaten
        ' Fetches the rows for this exact key and status plus every status-0 row of the order;
        ' quotes in the order number and key are doubled because both are concatenated into the
        ' SQL text.
        Dim DS As DataSet = evrovanProjektauftrag.OpenDataset(Con, "SELECT * FROM Auftrag_SonstDaten WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND ((SonstKey='" & Replace(SonstKeyLokal, "'", "''") & "' AND Status=" & AuftragStatus & ") OR (Status=0))")
        Dim dr As DataRow              'nur des Auftrags, nicht des Unterauftrags
        For Each dr In DS.Tables(0).Rows
            ' WertID is cast into the enum, so a number without a matching Case changes nothing.
            ArtDaten = CInt(dr("WertID"))
            ' Rows with a NULL value are skipped entirely.
            If Not IsDBNull(dr("Wert")) Then
                ' Rows with the exact key and status take this branch, the key compared
                ' case-insensitively under Option Compare Text; all other rows, mainly the
                ' status-0 ones, go to the second Select, which also covers the address,
                ' payment-term and remark fields.
                If dr("SonstKey").ToString = SonstKeyLokal AndAlso dr("Status") = AuftragStatus Then
                    Select Case ArtDaten
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter
                            Me.Sachbearbeiter = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken
                            ' The text value is compared late-bound with 0, so "1" gives True and
                            ' "0" gives False; a non-numeric value throws.
                            Me.RechnungsAbschlußUnterdrücken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Warenkorb_PreispflegeOption
                            Me.Warenkorb_PreisepflegeOption = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosBemerkungenDrucken
                            Me.PosBemerkungenDrucken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.NurPosBemerkungenDrucken
                            Me.NurPosBemerkungenDrucken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.NachtragsAngeboteAktiv
                            Me.NachtragsAngeboteMöglich = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.KupferTagespreis
                            ' A value that cannot be converted to Double sets the price to 0
                            ' instead of stopping the load.
                            Try
                                Me.KupferTagespreis = CDbl(dr("Wert"))
                            Catch ex As Exception
                                Me.KupferTagespreis = 0
                            End Try
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LieferscheinBemerkungsposErzeugen
                            Me.LieferscheinBemerkungsposErzeugen = dr("Wert") <> 0
                        ' These WertIDs match a Case with no body, so they are read past without
                        ' changing any property.
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LastEinzelansichtTab
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.VorgangGesperrtDurchUser
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UPosLfdZaehler
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufträgeFürPreisüberwachung
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosLfdZaehler
                    End Select

                Else
                    ' Rows are handled in query order, so a setting present both in a status-0 row
                    ' and in an exact row ends with whichever row comes last.
                    Select Case ArtDaten
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrZuHänden_Betreiber
                            Me.AdrZuHänden_Betreiber = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrZuHänden_Projekt
                            Me.AdrZuHänden_Projekt = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.KeineLohnMinAusArtikelÜbernehmen
                            Me.KeineLohnMinAusArtikelÜbernehmen = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.D93_AnfrageNrKunde
                            Me.D93_AnfrageNrKunde = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter
                            Me.Sachbearbeiter = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken
                            Me.RechnungsAbschlußUnterdrücken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Warenkorb_PreispflegeOption
                            Me.Warenkorb_PreisepflegeOption = dr("Wert")
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosBemerkungenDrucken
                            Me.PosBemerkungenDrucken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.NurPosBemerkungenDrucken
                            Me.NurPosBemerkungenDrucken = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.NachtragsAngeboteAktiv
                            Me.NachtragsAngeboteMöglich = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZahlzielZumMonatsende
                            ' Assigns the backing field, not the property, so loading does not
                            ' call the setter that would save or delete the row.
                            blnZahlzielZuMonatsende = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SkontozielZumMonatsende
                            blnSkontozielZuMonatsende = dr("Wert") <> 0
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LastEinzelansichtTab
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.VorgangGesperrtDurchUser
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UPosLfdZaehler
                        Case evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufträgeFürPreisüberwachung
                    End Select

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when the order has any Sachbearbeiter row; 6 is the Sachbearbeiter WertID, and the
    ''' lookup ignores status and SonstKey.
    ''' </summary>
    Public Shared Function ExistsSachbearbeiter(ByVal AuftragNr As String) As Boolean
        Dim Tbl As tblAuftrag_SonstDaten.Auftrag_SonstDatenDataTable
        Using ta As New Auftrag_SonstDatenTableAdapter
            Tbl = ta.GetDataByAuftragNr_WertID(AuftragNr, 6)
        End Using

        Return Tbl.Rows.Count > 0

    End Function


    ''' <summary>
    ''' Read from the database on every get, from the order-level row at status 10 with a blank key.
    ''' </summary>
    Public Property Druckvorlage_Blankett() As Integer
        Get
            Dim sWert As String = ""
            If AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_Blankett, sWert, "", 10) Then
                ' CInt throws if the stored text is not numeric.
                Return CInt(sWert)
            Else
                If Not Projektauftrag Is Nothing Then
                    Return Projektauftrag.AuftragDaten.DruckFormVorlage
                Else
                    Return 1
                End If
            End If
        End Get
        Set(ByVal value As Integer)
            ' For an Integer, comparing with Nothing compares with 0, so assigning 0 deletes the
            ' row and the getter falls back to the default.
            If value <> Nothing Then
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_Blankett, CStr(value), "", 10)
            Else
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_Blankett, "", 10)
            End If
            PropertyChanged("Druckvorlage_Blankett")

        End Set
    End Property

    Public Property Druckvorlage_MaterialBedarf() As Integer
        Get
            Dim sWert As String = ""
            ' Stored at status 30; a non-numeric stored value is treated like a missing row and
            ' yields the fallback template.
            If AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_MatBedarf, sWert, "", 30) AndAlso IsNumeric(sWert) Then
                Return CInt(sWert)
            Else
                If Not Projektauftrag Is Nothing Then
                    Return Projektauftrag.AuftragDaten.DruckFormVorlage
                Else
                    Return 1
                End If
            End If
        End Get
        Set(ByVal value As Integer)
            If value <> Nothing Then
                AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_MatBedarf, CStr(value), "", 30)
            Else
                AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Druckvorlage_MatBedarf, "", 30)
            End If
            PropertyChanged("Druckvorlage_MaterialBedarf")

        End Set
    End Property

    ''' <summary>
    ''' Reads one setting and returns True when a row exists, with its text in Wert; otherwise Wert
    ''' becomes ReturnDefault and the result is False. Only the first matching row is used.
    ''' </summary>
    Public Shared Function AuftragLoadSonstigeDaten(ByVal AuftragNr As String, ByVal Art As TypSonstigeAuftragsDaten, ByRef Wert As String, Optional ByVal SonstKey As String = "", Optional ByVal AuftragStatus As Integer = 0, Optional ByVal ReturnDefault As String = "", Optional ByVal MehrereAngeboteMöglich As Boolean = False, Optional ByVal CheckVorgängerStatus As Boolean = False) As Boolean
        Dim Tbl As tblAuftrag_SonstDaten.Auftrag_SonstDatenDataTable
        Dim Ta As New Auftrag_SonstDatenTableAdapter
        Dim dr As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow

        ' SonstKeyRelevant decides whether the key is part of the lookup; when it is not, rows
        ' with any key match for this order, status and WertID.
        If Not evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, MehrereAngeboteMöglich) Then
            Tbl = Ta.GetDataByAuftragNrStatusWertID(AuftragNr, CShort(AuftragStatus), Art)
        Else
            Tbl = Ta.GetDataByAuftragNrStatusSonstKeyWertID(AuftragNr, CShort(AuftragStatus), SonstKey, Art)
        End If

        If Tbl.Rows.Count > 0 Then
            dr = Tbl.Rows(0)
            Wert = dr.Wert
            Return True
        Else
            If CheckVorgängerStatus Then
                ' With CheckVorgängerStatus a missing value is looked up at an earlier status: one
                ' mapping to 40 retries at status 20 with a blank key, one mapping to 50, 60 or 80
                ' retries at 40 with MehrereAngeboteMöglich True. The retries pass
                ' CheckVorgängerStatus False, so a miss at a status mapping to 60 tries 40 but
                ' never goes on to 20.
                If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = 40 Then

                    Return AuftragLoadSonstigeDaten(AuftragNr, Art, Wert, , 20, ReturnDefault)

                Else
                    Select Case evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
                        Case 50, 60, 80
                            Return AuftragLoadSonstigeDaten(AuftragNr, Art, Wert, , 40, ReturnDefault, True)

                        Case Else
                            ' Other statuses have no earlier status to try.
                            Wert = ReturnDefault
                            Return False
                    End Select

                End If
            Else
                Wert = ReturnDefault
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes one setting by deleting any existing rows for the same order, key, status and WertID
    ''' and then inserting the new value, leaving one row for that combination. Both statements
    ''' reuse one command and its parameters.
    ''' </summary>
    Public Shared Sub AuftragSaveSonstigeDaten(ByVal objCon As SqlConnection, ByVal AuftragNR As String, ByVal Art As TypSonstigeAuftragsDaten, ByVal Wert As String, Optional ByVal SonstKey As String = "", Optional ByVal AuftragStatus As Integer = 0, Optional ByVal MehrereAngeboteMöglich As Boolean = False)
        Dim Key As String
        Dim com As New SqlCommand

        ' The key is stored only when SonstKeyRelevant says so; otherwise the row gets a blank
        ' key, which matches how AuftragLoadSonstigeDaten then looks it up without a key.
        If evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, MehrereAngeboteMöglich) Then
            Key = SonstKey
        Else
            Key = ""
        End If

        ' Nothing falls back to the shared connection from SqlConnect.GetSqlCon.
        If objCon Is Nothing Then
            com.Connection = SqlConnect.GetSqlCon
        Else
            com.Connection = objCon
        End If
        com.CommandType = CommandType.Text


        'Falls vorhanden Wert löschen
        com.CommandText = "DELETE FROM Auftrag_SonstDaten WHERE AuftragNr=@AuftragNr AND SonstKey=@SonstKey AND Status=@AuftragStatus AND WertID=@Art"
        ' Parameters are declared once and kept for the INSERT below; AuftragNr and SonstKey are
        ' sized to 10 characters.
        com.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
        com.Parameters.Add("@SonstKey", SqlDbType.VarChar, 10)
        com.Parameters.Add("@AuftragStatus", SqlDbType.Int)
        com.Parameters.Add("@Art", SqlDbType.Int)
        com.Parameters("@AuftragNr").Value = AuftragNR
        com.Parameters("@SonstKey").Value = Key
        com.Parameters("@AuftragStatus").Value = AuftragStatus
        com.Parameters("@Art").Value = CInt(Art)
        com.ExecuteNonQuery()

        'Wert neu einfügen
        com.Parameters.Add("@Wert", SqlDbType.Text)
        com.Parameters("@Wert").Value = UtilString.NZ(Wert)
        ' Values are inserted by position, so the table's column order must be AuftragNr, Status,
        ' SonstKey, WertID, Wert.
        com.CommandText = "INSERT INTO Auftrag_SonstDaten VALUES(@AuftragNR,@AuftragStatus,@SonstKey,@Art,@Wert)"
        com.ExecuteNonQuery()

        com.CommandText = "UPDATE FROM Auftrag_SonstDaten WHERE AuftragNr=@AuftragNr AND SonstKey=@SonstKey AND Status=@AuftragStatus AND WertID=@Art"

    End Sub

    ''' <summary>
    ''' Removes one setting's rows for the order, key, status and WertID; finding no row is not
    ''' treated as an error.
    ''' </summary>
    Public Shared Sub AuftragDeleteSonstigeDaten(ByVal objCon As SqlConnection, ByVal AuftragNR As String, ByVal Art As TypSonstigeAuftragsDaten, Optional ByVal SonstKey As String = "", Optional ByVal AuftragStatus As Integer = 0, Optional ByVal MehrereAngeboteMöglich As Boolean = False)
        Dim Key As String
        Dim com As New SqlCommand

        ' The key is chosen by the sub-position-source test against status 20, not by
        ' SonstKeyRelevant as in the save; for a delete to remove a saved row, both rules must
        ' give the same key for that status.
        If Not MehrereAngeboteMöglich AndAlso evrovanProjektauftrag.AB_GetUnterPositionenSource(AuftragStatus) = evrovanProjektauftrag.AB_GetUnterPositionenSource(20) Then
            Key = ""
        Else
            Key = SonstKey
        End If

        ' Used as given, with no fallback when objCon is Nothing.
        com.Connection = objCon
        com.CommandType = CommandType.Text

        com.CommandText = "DELETE FROM Auftrag_SonstDaten WHERE AuftragNr=@AuftragNr AND SonstKey=@SonstKey AND Status=@AuftragStatus AND WertID=@Art"
        com.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
        com.Parameters.Add("@SonstKey", SqlDbType.VarChar, 10)
        com.Parameters.Add("@AuftragStatus", SqlDbType.Int)
        com.Parameters.Add("@Art", SqlDbType.Int)
        com.Parameters("@AuftragNr").Value = AuftragNR
        com.Parameters("@SonstKey").Value = Key
        com.Parameters("@AuftragStatus").Value = AuftragStatus
        com.Parameters("@Art").Value = Art
        com.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The interface event is private under another name so that the name PropertyChanged stays
    ''' free for the raising method below.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Setters call this after their database work; derived classes can override it to intercept
    ''' the notifications.
    ''' </summary>
    Protected Overridable Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))

    End Sub


End Class
